Imports pelnodexVarSetup.clsVarSetup

''' <summary>Jobs of 월별 처방리스트 (frmOrderMonthList), 자보산재환자리스트 and 진료명단일괄변경 (frmJrBatch), opened through clsDaysOrder on rows the test writes.</summary>
Public Class JobTests_OrderMonthJaboJrBatch

    ''' <summary>
    ''' Login record handed to the clsDaysOrder entry points that take a user; its Bu of 01 is the
    ''' same unit code that Rows writes into doctor_saup, ch_saup and the jinryo01 tables.
    ''' </summary>
    Private Shared ReadOnly User As New userRecord With {.ID = "admin", .Name = "관리자", .Part = "1", .Bu = "01"}
    ''' <summary>
    ''' Shared ReadOnly fields are set once per run, so every test and the rows it writes agree on
    ''' one day and one month, even if the run crosses midnight.
    ''' </summary>
    Private Shared ReadOnly Today As String = Format(Date.Now, "yyyyMMdd")
    ''' <summary>
    ''' The yyyyMM prefix of Today serves as the suffix of the month tables jy and jr, and is also
    ''' joined with a two-digit day (Month &amp; "02") to place orders on a fixed day of the month.
    ''' </summary>
    Private Shared ReadOnly Month As String = Left(Today, 6)

    ''' <summary>
    ''' A western doctor of unit 01; inpatients M1501 (an oral drug, hcode 03, and an injection, hcode 04) and M1502 (an oral drug)
    ''' with this month's orders; outpatient visit of M1503 (자보, 07) today with its insurance row.
    ''' </summary>
    Private Shared Sub Rows()
        ' Master rows use REPLACE so reruns overwrite them, while it and ich are emptied and
        ' refilled; the ich rows copy it_auto from the it rows just inserted, so the it insert
        ' must come first. The LIKE 'M150%' deletes also clear the M1504 stay a later test adds.
        Db.Exec($"REPLACE INTO cs2002.doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('77', '닥터김', '01', '01', '20000101', '');
                 REPLACE INTO cs2002.wj (wj_chart, wj_suname) VALUES ('M1501', '월처방'), ('M1502', '둘째환자');
                 DELETE FROM cs2002.ich WHERE ch_chart LIKE 'M150%'; DELETE FROM cs2002.it WHERE it_chart LIKE 'M150%';
                 INSERT INTO cs2002.it (it_chart, it_ibymd, it_suname, it_sex, it_birthday) VALUES ('M1501', '{Month}01', '월처방', 'M', '19800101'), ('M1502', '{Month}01', '둘째환자', 'F', '19700101');
                 INSERT INTO cs2002.ich (ch_itauto, ch_saup, ch_chart, ch_yuhyung, ch_kwamok, ch_gubun, ch_ibymd, ch_startymd)
                   SELECT it_auto, '01', it_chart, '01', '01', '0', it_ibymd, it_ibymd FROM cs2002.it WHERE it_chart LIKE 'M150%';
                 DELETE FROM cs2002.bh WHERE bh_chart = 'M1503';
                 INSERT INTO cs2002.bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho, bh_acceptno) VALUES ('M1503', '07', '{Month}01', '33333', 'ACC-1503')")
        ' Both month tables must exist before the statements below delete from and insert into
        ' jinryo01's jy and jr of the month.
        TableCreate(myCon, "jinryo", WSREC.JinryoDir & "01", "jy" & Month)
        TableCreate(myCon, "jinryo", WSREC.JinryoDir & "01", "jr" & Month)
        ' M1501 gets two lines on day 02 (the oral one at ilto 1, haesu 3, plus the injection) and
        ' M1502 one oral line on day 03, so 월내복약 is listed twice. The jr row is an outpatient
        ' visit (weibgu 2) of M1503 today with doctor 77, which the 자보 test reads back.
        Db.Exec($"DELETE FROM jinryo01.jy{Month} WHERE jy_chart LIKE 'M150%'; DELETE FROM jinryo01.jr{Month} WHERE jr_chart LIKE 'M150%';
                 INSERT INTO jinryo01.jy{Month} (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_ilto, jy_haesu, jy_hcode, jy_dc) VALUES
                   ('01', '1', 'M1501', '01', '{Month}02', 1, 'M15A', '월내복약', 1, 3, '03', ''), ('01', '1', 'M1501', '01', '{Month}02', 2, 'M15B', '월주사약', 1, 1, '04', ''),
                   ('01', '1', 'M1502', '01', '{Month}03', 1, 'M15A', '월내복약', 2, 2, '03', '');
                 INSERT INTO jinryo01.jr{Month} (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_suname, jr_sex, jr_age, jr_etc1)
                   VALUES ('01', '2', 'M1503', '07', '77', '{Today}', '자보외래', 'F', 41, '1')")
    End Sub

    ''' <summary>
    ''' Keeps empty texts, so IndexOf on the returned list gives the sheet row number.
    ''' </summary>
    Private Shared Function Texts(sheet As FarPoint.Win.Spread.SheetView, label As String) As List(Of String)
        Dim col = sheet.Columns(label).Index
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, col).Text).ToList()
    End Function

    ''' <summary>A click as the control raises it from the mouse (Click, and a box's own state change).</summary>
    Private Shared Sub ClickOn(c As Control)
        ' CheckBox has no PerformClick, so its protected OnClick is raised instead.
        Screens.Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes the test rows and opens the list for unit 01 with the 한방 flag off; the form is looked
    ''' up by name, so the result is Nothing if no such form is open.
    ''' </summary>
    Private Shared Function OpenMonthList() As frmOrderMonthList
        Rows()
        Call New clsDaysOrder().orderMonthList("01", "", User, False)
        Return Application.OpenForms("frmOrderMonthList")
    End Function

    ''' <summary>
    ''' Unit 01 also has a doctor of kwamok 80; its setting kSetup11 alone tells whether it is searched as 양방 (the orders of
    ''' M1501 and M1502 in jinryo01) or 한방 (M1504, a stay of kwamok 80, with its order in han01).
    ''' </summary>
    <Fact>
    Public Sub MonthListSearchesAUnitAs양방Or한방ByItsSetting()
        ' Rows comes first because its LIKE 'M150%' deletes remove any M1504 stay left by an
        ' earlier run before M1504 is inserted again below.
        Rows()
        ' The 한방 orders go to han01, so this month table must exist before the insert below writes
        ' M1504's order there.
        TableCreate(myCon, "jinryo", WSREC.MisDir & "01", "jy" & Month)
        Db.Exec($"REPLACE INTO cs2002.doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('M8', '한방의', '80', '01', '20000101', '');
                 INSERT INTO cs2002.it (it_chart, it_ibymd, it_suname) VALUES ('M1504', '{Month}01', '한방환자');
                 INSERT INTO cs2002.ich (ch_itauto, ch_saup, ch_chart, ch_yuhyung, ch_kwamok, ch_gubun, ch_ibymd, ch_startymd)
                   SELECT it_auto, '01', it_chart, '01', '80', '0', it_ibymd, it_ibymd FROM cs2002.it WHERE it_chart = 'M1504';
                 DELETE FROM han01.jy{Month} WHERE jy_chart = 'M1504';
                 INSERT INTO han01.jy{Month} (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_ymd, jy_dup, jy_yscode, jy_myung, jy_ilto, jy_haesu, jy_hcode, jy_dc)
                   VALUES ('01', '1', 'M1504', '01', '{Month}02', 1, 'M15H', '월한방약', 1, 2, '03', '')")
        ' WKSREC is shared program state, so the unit's setting is saved here and restored in
        ' Finally whatever the assertions do.
        Dim kSetup11 As String = WKSREC(1).kSetup11
        Dim found As New List(Of String)
        Try
            For Each setting In {"N", "Y"}
                WKSREC(1).kSetup11 = setting
                ' The program opens a 한방 unit's list in 한방 mode.
                Call New clsDaysOrder().orderMonthList("01", "", User, setting = "Y")
                ' Disposing each round's form lets the next orderMonthList call open a fresh one
                ' that OpenForms then finds.
                Using frm As frmOrderMonthList = Application.OpenForms("frmOrderMonthList")
                    frm.btnSearch.PerformClick()
                    Dim sheet = frm.spr_list.Sheets(0), names = Texts(sheet, "명칭")
                    ' Each entry joins chk_Type2's caption, the names starting with 월 in sheet
                    ' order, and the day-02 cell of the first row of the mode's drug; in 양방 mode
                    ' that is M1501's line, ilto 1 and haesu 3 shown as 1/3.
                    found.Add(frm.chk_Type2.Text & " " & String.Join(",", names.Where(Function(n) n.StartsWith("월"))) & " " &
                              sheet.Cells(names.IndexOf(If(setting = "Y", "월한방약", "월내복약")), sheet.Columns(Month & "02").Index).Text)
                End Using
            Next
        Finally
            ' Removes the kwamok-80 doctor and M1504's stay so that unit 01 is no longer mixed for
            ' the other tests.
            WKSREC(1).kSetup11 = kSetup11
            Db.Exec("DELETE FROM cs2002.doctor WHERE doctor_code = 'M8'; DELETE FROM cs2002.ich WHERE ch_chart = 'M1504'; DELETE FROM cs2002.it WHERE it_chart = 'M1504'")
        End Try
        ' 양방 mode lists both patients' jinryo01 lines and captions chk_Type2 주사; 한방 mode lists
        ' only M1504's han01 line and captions it 시술.
        Assert.Equal({"주사 월내복약,월주사약,월내복약 1/3", "시술 월한방약 1/2"}, found)
    End Sub

    <Fact>
    Public Sub MonthListUntickedAllFiltersByTheTickedCategory()
        Using frm = OpenMonthList()
            ' Unticking 전체 is what enables the category boxes, as the two asserts check.
            ClickOn(frm.chk_Type0)
            Assert.False(frm.chk_Type0.Checked)
            Assert.True(frm.chk_Type2.Enabled)
            ClickOn(frm.chk_Type2)
            ' With chk_Type2 alone ticked, the search keeps the hcode-04 injection line and drops
            ' the hcode-03 oral lines.
            frm.btnSearch.PerformClick()
            Dim names = Texts(frm.spr_list.Sheets(0), "명칭")
            Assert.Contains("월주사약", names)
            Assert.DoesNotContain("월내복약", names)
        End Using
    End Sub

    <Fact>
    Public Sub MonthListChartSearchButtonPicksThePatient()
        Using frm = OpenMonthList()
            frm.txtChart.Text = "M1502"
            ' The chart box hosts child buttons; pressing the one not captioned ALL resolves the
            ' typed chart into the box's Tag, which the search then uses.
            DirectCast(frm.txtChart.Controls.Cast(Of Control).First(Function(b) b.Text <> "ALL"), Button).PerformClick()
            Assert.Equal("M1502", frm.txtChart.Tag)
            frm.btnSearch.PerformClick()
            ' Blank chart cells are skipped, so exactly one non-blank chart must remain, and it
            ' must be M1502.
            Assert.Equal({"M1502"}, Texts(frm.spr_list.Sheets(0), "차트번호").Where(Function(t) t <> ""))
        End Using
    End Sub

    <Fact>
    Public Sub MonthListExcelCarriesTheSheetsTitles()
        ' A file left by an earlier run is deleted so the columns read below can only come from
        ' this export.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "j15-monthlist.xlsx")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' The save dialog is modal, so a 100 ms timer, whose ticks still run inside the dialog's
        ' message loop, fills in the path and presses Save.
        Using frm = OpenMonthList(), answer = Screens.AnswerMessages(), save As New Timer With {.Interval = 100}
            AddHandler save.Tick, Sub()
                                      Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                      If dlg Is Nothing Then Return
                                      ' Stopping before acting keeps the dialog from being handled
                                      ' twice if another tick arrives while Save runs.
                                      save.Stop()
                                      ' The file-name box is found by its default text ending in
                                      ' .xlsx and is overwritten with the temp path.
                                      dlg.Controls.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".xlsx")).Text = file
                                      dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                  End Sub
            save.Start()
            frm.btnSearch.PerformClick()
            frm.btnExcel.PerformClick()
        End Using
        ' GetColumns with True reads the first sheet row as headers, giving the grid's column
        ' titles in order, with the day columns starting at 1일 after the six fixed ones.
        Dim titles = MiniExcelLibs.MiniExcel.GetColumns(file, True).Cast(Of String).ToList()
        Assert.Equal({"병실", "차트번호", "수진자명", "성/나이", "코드", "명칭", "1일"}, titles.Take(7))
    End Sub

    <Fact>
    Public Sub JaboOutpatientRowCarriesThePatientAndItsInsurance()
        Rows()
        Call New clsDaysOrder().JaboSanjaeLoad(User)
        Using frm As frm자보산재환자리스트 = Application.OpenForms("frm자보산재환자리스트")
            frm.optWe.Checked = True
            frm.btnSearch.PerformClick()
            Dim sheet = frm.spr.Sheets(0)
            ' The row is found by its chart text, so M1503's visit is checked wherever the search
            ' places it.
            Dim r = Texts(sheet, "차트").IndexOf("M1503")
            ' Name, sex, age and doctor come from the jr visit row, while 사업기호 and 사고접수번호 come
            ' from M1503's bh insurance row.
            Assert.Equal({"자보외래", "F", "41", "77", "33333", "ACC-1503"},
                         {"수진자", "성", "나이", "진찰", "사업기호", "사고접수번호"}.Select(Function(c) sheet.Cells(r, sheet.Columns(c).Index).Text))
        End Using
    End Sub

    ''' <summary>Opens frmJrBatch on the outpatient visits of 진료구분 and runs act on it once the list is loaded.</summary>
    Private Shared Sub OnJrBatch(act As Action(Of frmJrBatch))
        ' The rows are written before the screen opens so its first load sees them; the assert
        ' fails when WhenShown returns False.
        Rows()
        Assert.True(Screens.WhenShown("frmJrBatch", Sub() Call New clsDaysOrder().JrBatchLoad(False, Nothing, "2"),
                                      Sub(f) act(DirectCast(f, frmJrBatch))))
    End Sub

    <Fact>
    Public Sub JrBatchHeaderClickOnAListOnlySheetLeavesItsRows()
        Dim names As List(Of String) = Nothing
        OnJrBatch(Sub(frm)
                      CsCombo.SelectedValue(frm.cmbGubun) = "진료구분"
                      frm.btnSearch.PerformClick()
                      ' Row -1 addresses the column header, so this is a left click on the 수진자
                      ' header.
                      Screens.Mouse(frm.spr, -1, frm.spr.ActiveSheet.Columns("수진자").Index, MouseButtons.Left, "OnColumnHeaderMouseClick")
                      names = Texts(frm.spr.ActiveSheet, "수진자")
                  End Sub)
        Assert.Contains("자보외래", names)
    End Sub

    <Fact>
    Public Sub JrBatchSecondEnterMovesToTheNextInstitution()
        ' Two gubun-04 institutions share the prefix 시험병원, so one search text matches both 951 and
        ' 952.
        Db.Exec("REPLACE INTO cs2002.dp (dp_gubun, dp_code, dp_myung) VALUES ('04', '951', '시험병원하나'), ('04', '952', '시험병원둘')")
        Dim picked As New List(Of String)
        OnJrBatch(Sub(frm)
                      frm.txtDpCodeSearch.Text = "시험병원"
                      For i As Integer = 1 To 2
                          Screens.Raise(frm.txtDpCodeSearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                          ' Reads the combo after each Enter: the first press must select 951 and
                          ' the second must move on to 952.
                          picked.Add(CsCombo.SelectedValue(frm.cmbDpCode))
                      Next
                  End Sub)
        Assert.Equal({"951", "952"}, picked)
    End Sub

End Class
