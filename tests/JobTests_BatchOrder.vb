Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread

''' <summary>The ward tree, consult tab, batch-code and PRN trees of frmBatchOrder and the header check box of frmBatchBase_New, opened through clsDaysOrder.</summary>
Public Class JobTests_BatchOrder

    ''' <summary>
    ''' Fixed user for every test. Its ID and name are what BatchOrder and batchBase receive.
    ''' </summary>
    Private Shared ReadOnly User As New userRecord With {.ID = "bo_user", .Name = "일괄", .Part = "1", .Bu = "01"}

    ''' <summary>Inpatient BO9201 (ward 102 "2병동", room 102/0304/01) with a consultation, batch-code group 92 and PRN group BOP92.</summary>
    Private Shared Sub Rows()
        ' Each test calls this first. Rows keyed by chart BO9201 are deleted and inserted again,
        ' and the rest are written with REPLACE, so each test starts from the same patient, ward,
        ' consultation, batch-code and PRN rows whatever an earlier test saved.
        Db.Exec("REPLACE INTO cs2002.doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('78', '닥터배치', '01', '01', '20000101', '');
                 DELETE FROM cs2002.it WHERE it_chart = 'BO9201'; DELETE FROM cs2002.ich WHERE ch_chart = 'BO9201'; DELETE FROM cs2002.consult WHERE con_chart = 'BO9201';
                 INSERT INTO cs2002.it (it_chart, it_ibymd, it_teymd, it_auto, it_suname, it_birthday, it_jumin, it_sex, it_jinchal, it_bscode, it_gubun)
                   VALUES ('BO9201', '20240301', '', 90201, '병동환자', '19800101', '8001011234567', 'M', '78', '102030401', '1');
                 INSERT INTO cs2002.ich (ch_itauto, ch_saup, ch_chart, ch_yuhyung, ch_kwamok, ch_ibymd, ch_startymd, ch_endymd, ch_jabo)
                   VALUES (90201, '01', 'BO9201', '04', '01', '20240301', '20240301', '', '0');
                 REPLACE INTO cs2002.bsbase (bsb_index, bsb_station, bsb_ward, bsb_wardname) VALUES ('2', '01', '102', '2병동');
                 INSERT INTO cs2002.consult (con_saup, con_chart, con_ibymd, con_suname, con_sex, con_nai, con_bscode, con_kwamok, con_tojinchal, con_toyuhyung, con_ymd)
                   VALUES ('01', 'BO9201', '20240301', '병동환자', 'M', '44', '102030401', '01', '78', '04', '20240310');
                 REPLACE INTO cs2002.yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bodanga, ys_jungji) VALUES ('BOY201', 'A2', '묶음약', '03', '01', '100', '');
                 REPLACE INTO cs2002.batchcode (bc_gubun, bc_index, bc_yscode, bc_ysmyung, bc_myung) VALUES ('', '92', 'BOY201', '묶음약', '묶음92약');
                 REPLACE INTO cs2002.kt (kt_code, kt_myung) VALUES ('6192', '묶음92');
                 REPLACE INTO cs2002.mc (mc_code, mc_myung, mc_hmcode, mc_jinchal) VALUES ('BOP92', 'PRN92', '97', '00');
                 REPLACE INTO cs2002.mce (mce_code, mce_dup, mce_yscode, mce_chamgo) VALUES ('BOP92', 1, 'BOY201', ''), ('BOP92', 2, '', '지시92')")
    End Sub

    Private Shared Function OpenBatchOrder() As frmBatchOrder
        ' BatchOrder returns with its form still open, so the form is fetched by name from
        ' OpenForms; it stays open until the test disposes it. CalYmd 20240315 is the order date
        ' the saves below are expected to use.
        Call New clsDaysOrder().BatchOrder("01", False, User, CalYmd:="20240315")
        Return CType(Application.OpenForms("frmBatchOrder"), frmBatchOrder)
    End Function

    ''' <summary>
    ''' Collects a column's texts by its tag. IndexOf on the result gives -1 when a code or chart is
    ''' absent, and the Cells call that follows then fails rather than reading a wrong row.
    ''' </summary>
    Private Shared Function Texts(sheet As SheetView, tag As String) As List(Of String)
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, sheet.Columns(tag).Index).Text).ToList()
    End Function

    ''' <summary>The group named name of the bundle tab, expanded, then double-clicked as the tree gets it from the mouse.</summary>
    Private Shared Sub DoubleClickGroup(frm As frmBatchOrder, name As String)
        ' Tab 1 holds the bundle tree. The group is expanded first, and the protected
        ' OnNodeMouseDoubleClick is raised with a click count of 2, so the form's own double-click
        ' handler runs as it would for the mouse.
        frm.tabCode.SelectedTabIndex = 1
        Dim group = frm.adt_BatchCodeList.Nodes.First(Function(n) n.Text = name)
        group.Expand()
        Screens.Raise(frm.adt_BatchCodeList, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(group, MouseButtons.Left, 2, 0, 0))
    End Sub

    <Fact>
    Public Sub WardTreeMovesItsPatientsIntoTheBatchList()
        Rows()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' Under ko-KR a date shows as yyyy-MM-dd, which the 입원일자 check expects. The old culture is
        ' restored in Finally so later tests (they run one at a time) keep theirs.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Try
            Using frm = OpenBatchOrder()
                frm.tabList.SelectedTabIndex = 1
                Assert.Contains(frm.adt_BsList.Nodes, Function(n) n.Text = "2병동")
                frm.btn전체이동.PerformClick()
                Dim sheet = frm.spr_BatchIbWon.Sheets(0)
                Dim r = Texts(sheet, "차트번호").IndexOf("BO9201")
                ' The expected room 102/0304/01 is it_bscode 102030401 split as ward, room and
                ' bed; 2024-03-01 is it_ibymd.
                Assert.Equal({"보험", "102/0304/01", "2024-03-01"},
                             {sheet.Cells(r, sheet.Columns("유형").Index).Text, sheet.Cells(r, sheet.Columns("병실").Index).Text, sheet.Cells(r, sheet.Columns("입원일자").Index).Text})
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub ConsultPatientGetsPrnOrderOfItsStay()
        Rows()
        ' Old odr rows of the chart are cleared, so the Scalar below reads only the row this save
        ' writes.
        Db.Exec("DELETE FROM cs2002.odr WHERE or_chart = 'BO9201'")
        ' The timer answers the save's message boxes with Yes or OK. The form is disposed inside
        ' it, so any box raised while closing is still answered.
        Using answer = Screens.AnswerMessages()
            Using frm = OpenBatchOrder()
                frm.XtraTabControls.SelectedTabPageIndex = 1
                Dim ys = frm.pnlYs.Controls.OfType(Of ComPublic.frmYscodes)().First()
                ys.Pick(Texts(ys.sprYs.Sheets(0), "코드").IndexOf("BOY201"))
                frm.tabList.SelectedTabIndex = 2
                frm.tsmiConsult전체이동.PerformClick()
                frm.btnSave.PerformClick()
            End Using
        End Using
        ' The saved PRN order is expected to take its stay's admission date (20240301) as or_ibymd
        ' and the batch date CalYmd (20240315) as or_ymd.
        Assert.Equal("20240301|20240315|BOY201", Db.Scalar("SELECT CONCAT(or_ibymd, '|', or_ymd, '|', or_code) FROM cs2002.odr WHERE or_chart = 'BO9201'"))
    End Sub

    <Fact>
    Public Sub BatchCodeGroupGoesIntoTheOrderSheet()
        Rows()
        Using frm = OpenBatchOrder()
            ' The group is named by kt row 6192. The line it adds is expected to show bc_myung
            ' (묶음92약) rather than the code's own name.
            DoubleClickGroup(frm, "묶음92")
            Dim sheet = frm.pnlCb.Controls.OfType(Of ComPublic.frmPrescriptions)().First().sprCb.Sheets("진료내역")
            Assert.Equal("BOY201|묶음92약", sheet.Cells(0, sheet.Columns("코드").Index).Text & "|" & sheet.Cells(0, sheet.Columns("명칭").Index).Text)
        End Using
    End Sub

    <Fact>
    Public Sub PrnGroupGoesIntoThePrnSheet()
        Rows()
        Using frm = OpenBatchOrder()
            frm.XtraTabControls.SelectedTabPageIndex = 1
            ' Tab page 1 shows the PRN tree, whose group is named by mc_myung PRN92.
            DoubleClickGroup(frm, "PRN92")
            Dim sheet = frm.pnlPRNspr.Controls.OfType(Of ComPublic.frmPrescriptions)().First().sprCb.Sheets("PRN")
            Assert.Equal({"BOY201", ""}, Texts(sheet, "코드").Take(2).ToArray())
            Assert.Equal({"묶음약", "지시92"}, Texts(sheet, "명칭").Take(2).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub TypedDoseAndDaysGiveTheSavedAmount()
        Rows()
        ' CalYmd falls in 2024-03, so the jr202403 and jy202403 tables must exist. Earlier rows of
        ' the chart are deleted so the Scalar reads only this save.
        Db.Exec("CREATE TABLE IF NOT EXISTS jinryo01.jr202403 LIKE jinryo01.jr; CREATE TABLE IF NOT EXISTS jinryo01.jy202403 LIKE jinryo01.jy;
                 DELETE FROM jinryo01.jy202403 WHERE jy_chart = 'BO9201'")
        Using answer = Screens.AnswerMessages()
            Using frm = OpenBatchOrder()
                Dim ys = frm.pnlYs.Controls.OfType(Of ComPublic.frmYscodes)().First()
                ys.Pick(Texts(ys.sprYs.Sheets(0), "코드").IndexOf("BOY201"))
                Dim cb = frm.pnlCb.Controls.OfType(Of ComPublic.frmPrescriptions)().First().sprCb
                ' The expected amount 600 is jk_bodanga 100 × dose 2 × total 3.
                Screens.TypeIn(cb, 0, "일투", "2")
                Screens.TypeIn(cb, 0, "총투", "3")
                Dim list = frm.spr_IbwonList.Sheets(0)
                ' Column 0 of the list is the selection check box. Only the checked patient is
                ' moved by btn_PIMoveSel before the save.
                list.Cells(Texts(list, "차트번호").IndexOf("BO9201"), 0).Value = True
                frm.btn_PIMoveSel.PerformClick()
                frm.btnSave.PerformClick()
            End Using
        End Using
        Assert.Equal("2|3|600", Db.Scalar("SELECT CONCAT(jy_ilto, '|', jy_chongto, '|', jy_kumak) FROM jinryo01.jy202403 WHERE jy_chart = 'BO9201' AND jy_yscode = 'BOY201'"))
    End Sub

    <Fact>
    Public Sub BatchBaseHeaderCheckBoxShowsAndHidesItsCodes()
        ' Work-code group 92 of kind C: its name comes from kt 6392, and it holds one code line.
        Db.Exec("REPLACE INTO cs2002.kt (kt_code, kt_myung) VALUES ('6392', '작업92');
                 DELETE FROM cs2002.batchcode WHERE bc_gubun = 'C';
                 INSERT INTO cs2002.batchcode (bc_gubun, bc_index, bc_yscode, bc_ysmyung, bc_myung) VALUES ('C', '92', 'BOY201', '묶음약', '작업92약')")
        Dim shown As New List(Of Boolean)
        ' batchBase shows its form as a dialog from inside the call, so the checks run through
        ' WhenShown's timer while the dialog is up. WhenShown gives False, and the assert fails,
        ' if the form never shows.
        Assert.True(Screens.WhenShown("frmBatchBase_New", Sub() Call New clsDaysOrder().batchBase("C", User),
                                      Sub(form)
                                          Dim f = CType(form, frmBatchBase_New)
                                          f.sTabSeek.SelectedTabIndex = 1
                                          ' Two clicks on the first row's check box are expected
                                          ' to toggle its code row (row 1): shown after the first
                                          ' click, hidden after the second.
                                          For i As Integer = 1 To 2
                                              Screens.Mouse(f.sprSeek, 0, 0, MouseButtons.Left, "OnCellMouseClick")
                                              shown.Add(f.sprSeek.Sheets(0).Rows(1).Visible)
                                          Next
                                      End Sub))
        Assert.Equal({True, False}, shown.ToArray())
    End Sub

End Class
