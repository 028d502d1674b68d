Imports System.Reflection
Imports pelnodexVarSetup.clsVarSetup

''' <summary>
''' The jobs of the brought-in medication screen (frmSelfMedicine) and its dialogs, run through clsDaysOrder and the
''' screen's own controls on patient 7101 (visit 2026-11-20, in hospital since 2026-11-01) and the rows the test writes.
''' </summary>
Public Class JobTests_SelfMedicine

    ''' <summary>
    ''' Same login record as the other job tests, passed to selfMedicineAdd and MakeCode_SelfMed.
    ''' </summary>
    Private Shared ReadOnly User As New userRecord With {.ID = "admin", .Name = "관리자", .Part = "1", .Bu = "01"}

    Private Shared Sub Rows()
        ' ys gives SMJ01 three days (ilto 1, haesu 3) and SMJ02 two, which sets how many days each
        ' is ordered on save. jk, yj and yakga link both codes to drug codes, with two price rows
        ' for 641900071 so the newer can be told apart. dp code 32 is removed for the editor test,
        ' and 31 is written with its yoyangkiho.
        Db.Exec("REPLACE INTO cs2002.wj (wj_chart, wj_suname, wj_jumin, wj_enctype) VALUES ('7101', '지참저장', '8001011234567', ''), ('7102', '지참이력', '8001011234567', '');
                 DELETE FROM cs2002.bh WHERE bh_chart IN ('7101', '7102');
                 INSERT INTO cs2002.bh (bh_chart, bh_yuhyung, bh_chymd, bh_saupkiho) VALUES ('7101', '01', '20200101', '11111'), ('7102', '01', '20200101', '11111');
                 REPLACE INTO cs2002.it (it_chart, it_ibymd, it_teymd) VALUES ('7101', '20261101', ''), ('7102', '20261101', '');
                 REPLACE INTO cs2002.doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('77', '닥터김', '01', '01', '20000101', '');
                 REPLACE INTO cs2002.ys (ys_code, ys_hmcode, ys_yakgu, ys_ilto, ys_haesu, ys_day, ys_yongbup) VALUES ('SMJ01', '0390', '3', 1, 3, 3, '식후30분'), ('SMJ02', '0390', '3', 2, 2, 2, '식전');
                 REPLACE INTO cs2002.jk (jk_code, jk_ymd, jk_ycode, jk_kormyung) VALUES ('SMJ01', '20260101', '641900071', '저장정'), ('SMJ02', '20260101', '641900072', '저장캡슐');
                 REPLACE INTO cs2002.yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, ys_yakgu, ys_jungji)
                   VALUES ('SMJ01', '641900071', '저장정', '03', '90', '3', ''), ('SMJ02', '641900072', '저장캡슐', '03', '90', '3', '');
                 REPLACE INTO cs2002.yakga (ya_code, ya_ymd, ya_toyeo, ya_myung, ya_site, ya_bigub, ya_danga)
                   VALUES ('641900071', '20250101', '내복', '저장정', '한빛제약', '급여', '100'), ('641900071', '20260101', '내복', '저장정', '한빛제약', '급여', '120');
                 DELETE FROM cs2002.dp WHERE dp_gubun = '04' AND dp_code = '32';
                 REPLACE INTO cs2002.dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho) VALUES ('04', '31', '한빛의원', '12345678')")
        ' Each month table is made if missing and cleared for both charts; Left(t, 2) gives the
        ' column prefix, so jy202610 is cleared by jy_chart.
        For Each t In {"jr202611", "jy202611", "sy202611", "jy202610"}
            TableCreate(myCon, "jinryo", "jinryo01", t)
            Db.Exec($"DELETE FROM jinryo01.{t} WHERE {Left(t, 2)}_chart IN ('7101', '7102')")
        Next
        ' The brought-in drug history and the self-medicine history are cleared too, so every test
        ' starts with no earlier lines for either chart.
        TableCreate(myCon, "history", "cs2002", "d00008000")
        Db.Exec("DELETE FROM cs2002.d00008000 WHERE dd_chart IN ('7101', '7102'); DELETE FROM cs2002.selfmedicinehistory WHERE smh_chart IN ('7101', '7102')")
    End Sub

    ''' <summary>Opens the screen for the visit of chart through clsDaysOrder.selfMedicineAdd and runs act on it once shown.</summary>
    Private Shared Sub Open(act As Action(Of frmSelfMedicine), Optional chart As String = "7101", Optional emrSign As Integer = 0)
        ' Opens the screen for a visit of the stay in unit 01 with doctor 77, passing emrSign as
        ' tEMRSIGN; the assert fails when WhenShown returns False.
        Assert.True(Screens.WhenShown("frmSelfMedicine", Sub() Call New clsDaysOrder().selfMedicineAdd(myCon, Nothing, Nothing, 0, "01", "1", chart, "01", "77", "20261120", "20261101", "", User, tEMRSIGN:=emrSign, PJinchal:=""),
                                      Sub(f) act(DirectCast(f, frmSelfMedicine))))
    End Sub

    ''' <summary>Double-clicks the code in the code list, which enters it in the next row of the grid with its days.</summary>
    Private Shared Sub AddCode(frm As frmSelfMedicine, code As String)
        Dim sh = frm.sprCode.Sheets(0)
        ' The row is picked by its code in column 0 and gets a mouse-down before the double-click;
        ' First throws when the code is not listed.
        Screens.Mouse(frm.sprCode, Enumerable.Range(0, sh.RowCount).First(Function(r) sh.Cells(r, 0).Text = code), 0, MouseButtons.Left, "OnCellMouseDown", "OnCellMouseDoubleClick")
    End Sub

    ''' <summary>A started timer that runs act once on the first shown form that match accepts (a dialog opened from inside a job).</summary>
    Private Shared Function WhenOpen(match As Func(Of Form, Boolean), act As Action(Of Form)) As Timer
        ' A WinForms timer ticks on the UI thread, so it keeps firing while a job shows a modal
        ' dialog and can drive that dialog.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If f Is Nothing Then Return
                               ' Stopping before act runs means act runs once even if it opens
                               ' another modal loop where more ticks arrive; callers dispose the
                               ' timer with Using, which also stops it if nothing matched.
                               t.Stop()
                               act(f)
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Sub Save(frm As frmSelfMedicine)
        ' Message boxes raised by the save are answered only while this Using block is open.
        Using Screens.AnswerMessages()
            frm.cmdSave.PerformClick()
        End Using
    End Sub

    Private Shared Function Lines(sql As String) As String
        ' Concatenating with an empty string turns a NULL result, such as GROUP_CONCAT over no
        ' rows, into an empty string so it compares with the expected text.
        Return Db.Scalar(sql) & ""
    End Function

    <Fact>
    Public Sub SaveOrdersEachDrugOnEachOfItsDaysAsEnteredAndKeepsItsHistoryFromTheVisitDate()
        Rows()
        Open(Sub(frm)
                 AddCode(frm, "SMJ01")
                 AddCode(frm, "SMJ02")
                 ' Only row 0 (SMJ01) gets a remark, and its single quotes must reach every table
                 ' unchanged.
                 frm.sprSelf.Sheets(0).Cells(0, frm.sprSelf.Sheets(0).Columns("참고사항").Index).Value = "식후 'PRN'"
                 Save(frm)
             End Sub)

        ' SMJ01 runs three days and SMJ02 two from the visit day, giving five lines over three
        ' days with the remark on SMJ01's only; jy, sy and the history table must all hold these
        ' five.
        Dim orders = "20261120 SMJ01 식후 'PRN'|20261120 SMJ02 |20261121 SMJ01 식후 'PRN'|20261121 SMJ02 |20261122 SMJ01 식후 'PRN'"
        ' One visit row per ordered day, three in all, since the longer drug runs three days.
        Assert.Equal("20261120|20261121|20261122", Lines("SELECT GROUP_CONCAT(jr_ymd ORDER BY jr_ymd SEPARATOR '|') FROM jinryo01.jr202611 WHERE jr_chart = '7101'"))
        Assert.Equal(orders, Lines("SELECT GROUP_CONCAT(jy_ymd, ' ', jy_yscode, ' ', jy_chamgo ORDER BY jy_ymd, jy_yscode SEPARATOR '|') FROM jinryo01.jy202611 WHERE jy_chart = '7101'"))
        Assert.Equal(orders, Lines("SELECT GROUP_CONCAT(sy_ymd, ' ', sy_yscode, ' ', sy_chamgo ORDER BY sy_ymd, sy_yscode SEPARATOR '|') FROM jinryo01.sy202611 WHERE sy_chart = '7101'"))
        Assert.Equal(orders, Lines("SELECT GROUP_CONCAT(dd_ymd, ' ', dd_code, ' ', dd_chamgo ORDER BY dd_ymd, dd_code SEPARATOR '|') FROM cs2002.d00008000 WHERE dd_chart = '7101' AND dd_gubun = 'B'"))
        ' One history row per drug, both starting on the visit day and ending on that drug's last
        ' ordered day; the three-day drug comes first because of the descending end.
        Assert.Equal("20261120-20261122|20261120-20261121", Lines("SELECT GROUP_CONCAT(smh_symd, '-', smh_eymd ORDER BY smh_eymd DESC SEPARATOR '|') FROM cs2002.selfmedicinehistory WHERE smh_chart = '7101'"))
    End Sub

    <Fact>
    Public Sub SaveOnADayOfTwoVisitsKeepsEachOrderOnceInTheHistory()
        Rows()
        ' A second visit on the same day by doctor 78 gives the save two visit rows for that day,
        ' yet the history must hold SMJ01 only once.
        Db.Exec("INSERT INTO jinryo01.jr202611 (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd, jr_dc) VALUES ('01', '1', '7101', '01', '78', '20261120', '')")
        Open(Sub(frm)
                 AddCode(frm, "SMJ01")
                 Save(frm)
             End Sub)
        Assert.Equal("20261120 SMJ01", Lines("SELECT GROUP_CONCAT(dd_ymd, ' ', dd_code SEPARATOR '|') FROM cs2002.d00008000 WHERE dd_chart = '7101' AND dd_ymd = '20261120'"))
    End Sub

    <Fact>
    Public Sub SaveWithEmrSignMakesTheYearsSignTableAndAsksForTheSignature()
        Rows()
        ' Dropping the year's sign table first lets the count below show that the save created it.
        Db.Exec("DROP TABLE IF EXISTS cs2002.emrsign2026")
        ' Setup240 is shared setup state, so it is reset in Finally even if the screen fails.
        WSREC.Setup240 = "Y"
        Try
            ' The sign service stand-in never signs, so the save stops at its request.
            Open(Sub(frm)
                     AddCode(frm, "SMJ01")
                     Save(frm)
                 End Sub, emrSign:=1)
        Finally
            WSREC.Setup240 = ""
        End Try
        Assert.Equal(1L, CLng(Db.Scalar("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'cs2002' AND table_name = 'emrsign2026'")))
        ' No order line reaches jy202611, even though the sign table was made, because the save
        ' stops at the signature request.
        Assert.Equal(0L, CLng(Db.Scalar("SELECT COUNT(*) FROM jinryo01.jy202611 WHERE jy_chart = '7101'")))
    End Sub

    <Fact>
    Public Sub DrugInformationShowsTheNewestPriceRowAndTheLinkedCodes()
        Rows()
        Dim text As String = Nothing
        Open(Sub(frm)
                 Dim sh = frm.sprCode.Sheets(0)
                 ' Right-clicking column 1 of SMJ01's row selects it for the 의약품정보조회 menu item
                 ' pressed below.
                 Screens.Mouse(frm.sprCode, Enumerable.Range(0, sh.RowCount).First(Function(r) sh.Cells(r, 0).Text = "SMJ01"), 1, MouseButtons.Right, "OnCellMouseDown", "OnCellMouseClick")
                 Using WhenOpen(Function(x) x.GetType().Name.Contains("MessageBox"), Sub(box)
                                                                                     ' The box is a form that holds its text in a
                                                                                     ' non-public msgbox_text field, read by reflection
                                                                                     ' before OK closes it.
                                                                                     text = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)
                                                                                     box.DialogResult = DialogResult.OK
                                                                                 End Sub)
                     frm.의약품정보조회.PerformClick()
                 End Using
             End Sub)
        Assert.Contains("약가코드: 641900071", text)
        Assert.Contains("명칭: 저장정 (내복)", text)
        ' Of the two yakga rows for 641900071, the info shows the newer row's price of 120, not
        ' 100.
        Assert.Contains("단가: 120", text)
        Assert.Contains("적용일: 20260101", text)
        ' The linked ys code is reached through the yj row that maps SMJ01 to 641900071.
        Assert.Contains("약수가코드: SMJ01  저장정", text)
    End Sub

    <Fact>
    Public Sub CodeEnteredTakesTheNameInForceOnTheVisitDay()
        Rows()
        ' This row renames SMJ01 from a day after the visit, so the grid must keep the name in
        ' force on the visit day; Finally removes it because the other tests expect one name.
        Db.Exec("REPLACE INTO cs2002.jk (jk_code, jk_ymd, jk_ycode, jk_kormyung) VALUES ('SMJ01', '20270101', '641900071', '새저장정')")
        Try
            Open(Sub(frm)
                     AddCode(frm, "SMJ01")
                     Dim sh = frm.sprSelf.Sheets(0)
                     Assert.Equal("저장정", sh.Cells(0, sh.Columns("약수가명칭").Index).Text)
                 End Sub)
        Finally
            Db.Exec("DELETE FROM cs2002.jk WHERE jk_code = 'SMJ01' AND jk_ymd = '20270101'")
        End Try
    End Sub

    <Fact>
    Public Sub RepeatMethodOrdersTheRowOnlyOnTheChosenDays()
        Rows()
        Open(Sub(frm)
                 AddCode(frm, "SMJ01")
                 AddCode(frm, "SMJ02")
                 ' Right-clicking row 0 makes SMJ01 the row the repeat-method item applies to.
                 Screens.Mouse(frm.sprSelf, 0, 1, MouseButtons.Right, "OnCellMouseDown", "OnCellMouseClick")
                 Using WhenOpen(Function(x) x.Text = "처방반복방법선택", Sub(dlg)
                                                                    Dim list = dlg.Controls.OfType(Of ListBox)().First()
                                                                    list.SelectedIndex = 1 ' 격일
                                                                    dlg.DialogResult = DialogResult.OK
                                                                End Sub)
                     frm.처방반복방법선택.PerformClick()
                 End Using
                 Assert.Equal("격일", frm.sprSelf.Sheets(0).Cells(0, frm.sprSelf.Sheets(0).Columns("반복방법").Index).Text)
                 Save(frm)
             End Sub)
        ' With 격일, SMJ01's three days shrink to the first and third, while SMJ02 keeps both of its
        ' days.
        Assert.Equal("20261120 SMJ01|20261120 SMJ02|20261121 SMJ02|20261122 SMJ01",
                     Lines("SELECT GROUP_CONCAT(jy_ymd, ' ', jy_yscode ORDER BY jy_ymd, jy_yscode SEPARATOR '|') FROM jinryo01.jy202611 WHERE jy_chart = '7101'"))
    End Sub

    <Fact>
    Public Sub ScrollingTheHistoryToItsLastRowLoadsTheOlderDates()
        Rows()
        ' 25 visit dates before the visit with one brought-in drug each; a load takes the newest 20.
        Db.Exec("INSERT INTO cs2002.d00008000 (dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_gupyeo, dd_hcode, dd_mcode, dd_seq)
                   SELECT '01', '1', '7102', '01', '77', CONCAT('202610', LPAD(seq, 2, '0')), 1, 'B', 'SMJ01', '저장정', '1', '3', '1', '8', '03', '90', '1' FROM seq_1_to_25;
                 INSERT INTO jinryo01.jy202610 (jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_milto, jy_dc, jy_ordernumber)
                   SELECT '01', '1', '7102', '01', '77', CONCAT('202610', LPAD(seq, 2, '0')), 1, '0', CONCAT('00000202610', LPAD(seq, 2, '0'), '090000000') FROM seq_1_to_25")
        ' Takes the last row's date before each scroll burst. The first load holds the newest 20
        ' of 25 dates, so the last row shows the sixth day; scrolling loads the five older ones,
        ' and the next burst finds none and leaves the first day last.
        Dim oldest As New List(Of String)
        Open(Sub(frm)
                 Dim sh = frm.sprHistory.Sheets(0)
                 ' The user turns the mouse wheel down to the end of the list, twice: the second time finds no older date.
                 For i As Integer = 0 To 2
                     oldest.Add(sh.Cells(sh.RowCount - 1, sh.Columns("일자").Index).Text)
                     ' Twenty wheel notches down (delta -120 each), with DoEvents after each, so
                     ' the grid scrolls and any load it starts finishes before the next read.
                     For n As Integer = 1 To 20
                         Screens.Raise(frm.sprHistory, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 10, 10, -120))
                         Application.DoEvents()
                     Next
                 Next
             End Sub, chart:="7102")
        Assert.Equal({"20261006", "20261001", "20261001"}, oldest)
    End Sub

    <Fact>
    Public Sub InstitutionEditorAddsAnInstitutionAndReturnsToTheScreen()
        Rows()
        ' The institution editor is reached through Ref.PelnodexKicho, so a host instance is set
        ' before the label is clicked.
        Ref.PelnodexKicho = New Host.Kicho
        Dim shown As New List(Of String)
        Open(Sub(frm)
                 Using WhenOpen(Function(x) x.Text.StartsWith("dp 04"), Sub(editor)
                                                                          shown.Add("editor enabled " & editor.Enabled)
                                                                          ' Code 32 was deleted by Rows, so the added row is a
                                                                          ' new institution carrying yoyangkiho 87654321.
                                                                          CType(editor.Controls.OfType(Of DataGridView)().First().DataSource, DataTable).Rows.Add("04", "32", "새별병원", "87654321")
                                                                          editor.Controls.OfType(Of Button)().First().PerformClick()
                                                                      End Sub)
                     Screens.Raise(frm.lblHospital, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                 End Using
                 ' Once the editor returns, the screen must be enabled again and its hospital
                 ' combo must list the new name, as the asserts check.
                 shown.Add("screen enabled " & frm.Enabled)
                 shown.AddRange(frm.cmbHospital.Properties.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
             End Sub)
        Assert.Equal({"editor enabled True", "screen enabled True"}, shown.Take(2))
        Assert.Contains("새별병원", shown)
        Assert.Equal("87654321", Lines("SELECT dp_yoyangkiho FROM cs2002.dp WHERE dp_gubun = '04' AND dp_myung = '새별병원'"))
    End Sub

    <Fact>
    Public Sub SaveAfterChoosingTheReferringInstitutionKeepsItInTheHistory()
        Rows()
        Open(Sub(frm)
                 AddCode(frm, "SMJ02")
                 Screens.Mouse(frm.sprSelf, 0, 1, MouseButtons.Right, "OnCellMouseDown", "OnCellMouseClick")
                 Using WhenOpen(Function(x) TypeOf x Is frmSelfMedicineHistoryAdd, Sub(dlg)
                                                                                     Dim list = CType(dlg, frmSelfMedicineHistoryAdd).sprList
                                                                                     ' Picks the list row whose column 1 reads 한빛의원, the
                                                                                     ' dp 31 row written by Rows.
                                                                                     list.Sheets(0).SetActiveCell(Enumerable.Range(0, list.Sheets(0).RowCount).First(Function(r) list.Sheets(0).Cells(r, 1).Text = "한빛의원"), 0)
                                                                                     CType(dlg, frmSelfMedicineHistoryAdd).btnChoice.PerformClick()
                                                                                 End Sub)
                     frm.지참약이력추가ToolStripMenuItem.PerformClick()
                 End Using
                 ' The screen must be usable again once the dialog returns.
                 Assert.True(frm.Enabled)
                 Save(frm)
             End Sub)
        ' The history keeps the chosen institution's name and yoyangkiho, with SMJ02's two days as
        ' its start and end, and its two jy lines show the orders were still saved.
        Assert.Equal("한빛의원|12345678|20261120|20261121", Lines("SELECT CONCAT_WS('|', smh_hospitalname, smh_yoyangkiho, smh_symd, smh_eymd) FROM cs2002.selfmedicinehistory WHERE smh_chart = '7101'"))
        Assert.Equal(2L, CLng(Db.Scalar("SELECT COUNT(*) FROM jinryo01.jy202611 WHERE jy_chart = '7101'")))
    End Sub

    <Fact>
    Public Sub MakeCodeSelfMedKeepsAHalfDailyDose()
        Rows()
        Dim code As String
        Using WhenOpen(Function(x) TypeOf x Is frmSelfMedSetting, Sub(dlg)
                                                                    ' The dialog comes up inside MakeCode_SelfMed, so
                                                                    ' the timer is started first; 0.5 is a daily dose
                                                                    ' below one.
                                                                    CType(dlg, frmSelfMedSetting).diIlto.Value = 0.5
                                                                    CType(dlg, frmSelfMedSetting).btnAdd.PerformClick()
                                                                End Sub)
            code = New clsDaysOrder().MakeCode_SelfMed(User, "641900071", "저장정", "20261120", "내복")
        End Using
        ' The new code's ys_ilto must read back as 0.5, not as a rounded whole number.
        Assert.Equal(0.5, CDbl(Db.Scalar($"SELECT ys_ilto FROM cs2002.ys WHERE ys_code = '{code}'")))
    End Sub

End Class
