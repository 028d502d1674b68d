Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread

''' <summary>The jobs of frmDaysWardRecord (일자별 환자기록) opened through clsDaysOrder.daysWardRecord, on the rows of chart DW0001 on 2098-11-15.</summary>
Public Class JobTests_DaysWardRecord

    Private Shared ReadOnly User As New userRecord With {.ID = "admin", .Name = "관리자", .Part = "1", .Bu = "01"}

    ''' <summary>Writes the chart's rows, opens the screen on its day and chart, runs job on it and closes it.</summary>
    Private Shared Sub OnScreen(job As Action(Of frmDaysWardRecord))
        ' The chart's rows in each table are deleted before the inserts, so every run sees the
        ' same set: one jy order on visit 990101, one odr row of gubun C, progress notes A and B,
        ' two ns records of which only the 0930 one has ns_etc4 1, two vs rows of which only the
        ' 0800 one holds a glucose, and one ptprogress row. The assertions depend on exactly these
        ' rows.
        Db.Exec("CREATE TABLE IF NOT EXISTS jinryo01.jr209811 LIKE jinryo01.jr; CREATE TABLE IF NOT EXISTS jinryo01.jy209811 LIKE jinryo01.jy;
                 REPLACE INTO cs2002.wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES ('DW0001', '기록환자', 'F', '19700101');
                 REPLACE INTO jinryo01.jr209811 (jr_auto, jr_saup, jr_weibgu, jr_yuhyung, jr_ymd, jr_chart, jr_jinchal, jr_suname, jr_sex, jr_birthday)
                   VALUES (990101, '01', '1', '01', '20981115', 'DW0001', '77', '기록환자', 'F', '19700101');
                 DELETE FROM jinryo01.jy209811 WHERE jy_chart = 'DW0001';
                 INSERT INTO jinryo01.jy209811 (jy_jrauto, jy_chart, jy_yuhyung, jy_jinchal, jy_dup, jy_yscode, jy_myung, jy_ilto, jy_haesu, jy_chongto, jy_orderday, jy_orderchongto)
                   VALUES (990101, 'DW0001', '01', '77', 1, 'DWDRUG', '기록약', 1, 1, 1, '20981115', 1);
                 DELETE FROM cs2002.odr WHERE or_chart = 'DW0001';
                 INSERT INTO cs2002.odr (or_saup, or_chart, or_ymd, or_eymd, or_gubun, or_code, or_myung, or_ilto, or_haesu, or_chongto)
                   VALUES ('01', 'DW0001', '20981115', '20981120', 'C', 'DWPRN', '해열정', '1', '1', '1');
                 DELETE FROM cs2002.progressnote WHERE prog_chart = 'DW0001';
                 INSERT INTO cs2002.progressnote (prog_saup, prog_weibgu, prog_chart, prog_ymd, prog_time, prog_gubun, prog_progress)
                   VALUES ('01', '1', 'DW0001', '20981115', '1000', 'A', '경과 양호'), ('01', '1', 'DW0001', '20981115', '1100', 'B', '지시 내용');
                 DELETE FROM cs2002.ns WHERE ns_chart = 'DW0001';
                 INSERT INTO cs2002.ns (ns_chart, ns_ymd, ns_time, ns_neyong1, ns_neyong2, ns_etc4)
                   VALUES ('DW0001', '20981115', '0930', '발열 있음', '해열제 투여', '1'), ('DW0001', '20981115', '1400', '두통 호소', '안정', '0');
                 DELETE FROM cs2002.vs WHERE vs_chart = 'DW0001';
                 INSERT INTO cs2002.vs (vs_chart, vs_ymd, vs_time, vs_nurse, vs_maekbak, vs_glucose)
                   VALUES ('DW0001', '20981115', '0800', '간호사A', '72', '110'), ('DW0001', '20981115', '1200', '간호사A', '75', '');
                 DELETE FROM cs2002.ptprogress WHERE pp_chart = 'DW0001';
                 INSERT INTO cs2002.ptprogress (pp_chart, pp_ymd, pp_weibgu, pp_yscode, pp_ysmyung) VALUES ('DW0001', '20981115', '1', 'PT01', '운동치료')")
        ' The next line takes the form from OpenForms, so this call returns with the form shown
        ' and still open.
        Call New clsDaysOrder().daysWardRecord(myCon, Nothing, Nothing, "", User, "", False)
        Using frm As frmDaysWardRecord = Application.OpenForms("frmDaysWardRecord")
            ' Start, end and chart are set before job, so every search covers only the test's day
            ' and chart; a job may still move them, as the end-before-start test does.
            frm.SearchDateInput.Value = #11/15/2098#
            frm.dt_Eymd.Value = #11/15/2098#
            frm.TxtChartH1.Text = "DW0001"
            ' Closing in Finally keeps a failing job from leaving the screen open for the next
            ' test, and Using then disposes it.
            Try
                job(frm)
            Finally
                frm.Close()
            End Try
        End Using
    End Sub

    ''' <summary>Switches to the tab and presses 조회, until the search is done.</summary>
    Private Shared Sub Search(frm As frmDaysWardRecord, tab As Integer)
        frm.Tab_DaysWard.SelectedTabIndex = tab
        frm.btnSearch.PerformClick()
        ' DoEvents keeps the UI thread running while the search works; the loop ends once
        ' btnSearch is enabled again, or at once if the button never became disabled.
        Do Until frm.btnSearch.Enabled
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Public Sub SearchListsTheChartsRecordsOnEachTab()
        OnScreen(Sub(frm)
                     ' Each pair's position is the tab index Search receives, so the pairs must
                     ' stay in tab order: 0 orders, 1 odr, 2 and 3 progress notes A and B, 4 ns, 5
                     ' vs, 6 ptprogress.
                     Dim columns = {(frm.spr_jyRead, "명칭"), (frm.spr_prnRead, "코드"), (frm.spr_pgNoteReadA, "명칭"), (frm.spr_pgNoteReadB, "명칭"),
                                    (frm.spr_nsRead, "간호문제"), (frm.spr_vsRead, "간호사"), (frm.spr_ptProgressRead, "치료명칭")}
                     Dim shown As New List(Of String)
                     For tab As Integer = 0 To columns.Length - 1
                         Search(frm, tab)
                         Dim sheet As SheetView = columns(tab).Item1.Sheets(0)
                         ' Only row 0 is read from each sheet; on the odr tab the expected text is
                         ' the code DWPRN, not its name.
                         shown.Add(sheet.Cells(0, sheet.Columns(columns(tab).Item2).Index).Text)
                     Next
                     Assert.Equal({"기록약", "DWPRN", "경과 양호", "지시 내용", "발열 있음", "간호사A", "운동치료"}, shown)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OrderSearchWithTheEndBeforeTheStartListsTheStartDay()
        OnScreen(Sub(frm)
                     ' The end is set one day before the start, and the order on the start day
                     ' must still be listed.
                     frm.dt_Eymd.Value = #11/14/2098#
                     Dim search As Task = frm.mSearch()
                     Do Until search.IsCompleted
                         Application.DoEvents()
                     Loop
                     ' Wait returns at once because the task has already completed, but it
                     ' rethrows any failure of the search, so the test fails on it.
                     search.Wait()
                     Assert.Equal("기록약", frm.spr_jyRead.Sheets(0).Cells(0, frm.spr_jyRead.Sheets(0).Columns("명칭").Index).Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub TabSwitchShowsTheChosenTabsOptions()
        OnScreen(Sub(frm)
                     ' No search is needed, because changing the tab index alone decides which
                     ' option controls are visible.
                     frm.Tab_DaysWard.SelectedTabIndex = 4
                     Assert.Equal({False, True, True}, {frm.chk_DC.Visible, frm.chk_NsImportant.Visible, frm.cmbShift.Visible})
                     frm.Tab_DaysWard.SelectedTabIndex = 5
                     Assert.Equal({True, False}, {frm.chkBST.Visible, frm.chk_NsImportant.Visible})
                     frm.Tab_DaysWard.SelectedTabIndex = 1
                     Assert.Equal({True, False}, {frm.chkUsePrn.Visible, frm.chkBST.Visible})
                 End Sub)
    End Sub

    <Fact>
    Public Sub TickingBSTReloadsTheVitalSignsThatHoldABloodSugar()
        OnScreen(Sub(frm)
                     Search(frm, 5)
                     ' The assertions follow at once, so the reload that BST triggers must finish
                     ' while Checked is being set; the 1200 row, whose glucose is empty, drops out
                     ' and leaves 1 row.
                     frm.chkBST.Checked = True
                     With frm.spr_vsRead.Sheets(0)
                         Assert.Equal(1, .RowCount)
                         Assert.Equal("110", .Cells(0, .Columns("BST").Index).Text)
                     End With
                 End Sub)
    End Sub

    <Fact>
    Public Sub CancellingAnImportantNursingRecordClearsItsMarkAndReloadsTheList()
        OnScreen(Sub(frm)
                     Search(frm, 4)
                     ' Row 0 must be the 0930 record, the only one with ns_etc4 1; the right click
                     ' on its column 6 opens the ctms menu used by the next step.
                     Screens.Mouse(frm.spr_nsRead, 0, 6, MouseButtons.Right, "OnCellMouseClick")
                     Using Screens.AnswerMessages()
                         frm.중요간호기록취소.PerformClick()
                     End Using
                     ' The menu opened by the right click is closed so that it does not stay open
                     ' past the job.
                     frm.ctms.Close()
                     ' ns_etc4 of the 0930 record is back to 0 and both records are still listed,
                     ' so the cancel clears the mark without dropping the row.
                     Assert.Equal("0", Db.Scalar("SELECT ns_etc4 FROM cs2002.ns WHERE ns_chart = 'DW0001' AND ns_time = '0930'"))
                     Assert.Equal(2, frm.spr_nsRead.Sheets(0).RowCount)
                 End Sub)
    End Sub

    ''' <summary>Ctrl+F on the spread, then the keyword and the test's day in the popup, and 찾기.</summary>
    Private Shared Sub KeywordSearch(spr As FpSpread, keyword As String)
        ' The popup is found by its caption right after the key event returns, so it must be shown
        ' without blocking; its day range is set to the test's day because the chart's rows exist
        ' only on that day.
        Screens.Raise(spr, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F))
        Dim popup As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.Text = "키워드 검색")
        ' Controls("name") searches only the popup's direct children, so these controls must sit
        ' on the form itself.
        popup.Controls("txtKeyword").Text = keyword
        CType(popup.Controls("dtSymd"), DateTimePicker).Value = #11/15/2098#
        CType(popup.Controls("dtEymd"), DateTimePicker).Value = #11/15/2098#
        CType(popup.Controls("btnSearch"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub KeywordSearchShowsTheRecordsOwnTextHighlighted()
        OnScreen(Sub(frm)
                     frm.Tab_DaysWard.SelectedTabIndex = 4
                     KeywordSearch(frm.spr_nsRead, "발열")
                     frm.Tab_DaysWard.SelectedTabIndex = 3
                     KeywordSearch(frm.spr_pgNoteReadB, "지시")
                     Dim nursing = frm.spr_nsRead.Sheets(0).Cells(0, frm.spr_nsRead.Sheets(0).Columns("간호문제").Index)
                     Dim order = frm.spr_pgNoteReadB.Sheets(0).Cells(0, frm.spr_pgNoteReadB.Sheets(0).Columns("명칭").Index)
                     ' Of the two ns records only the 발열 one matches, so one row is left.
                     Assert.Equal(1, frm.spr_nsRead.Sheets(0).RowCount)
                     Assert.Equal({"발열 있음", "지시 내용"}, {nursing.Text, order.Text})
                     ' Value holds RTF while Text holds the plain record text, so each cell keeps
                     ' the formatted version alongside the readable one.
                     Assert.All({nursing.Value, order.Value}, Sub(rtf) Assert.StartsWith("{\rtf", CStr(rtf)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ColumnOrderSavedFromTheSheetCornerMovesTheVitalSignColumnsNowAndWhenReopened()
        ' It joins the labels of vs columns 6 to 9 and adds whether Blood is visible; after the
        ' save it reads "간호사,BST,혈압고,혈압저|Blood False".
        Dim order = Function(frm As frmDaysWardRecord) String.Join(",", Enumerable.Range(6, 4).Select(Function(c) frm.spr_vsRead.Sheets(0).Columns(c).Label)) &
                                                        "|Blood " & frm.spr_vsRead.Sheets(0).Columns("Blood").Visible
        Dim saved As String = "", reopened As String = ""
        ' Saved layouts for the program are removed before and after, so the screen starts from
        ' its default order and no later test inherits the change.
        Db.Exec("DELETE FROM cs2002.spreadcolumn WHERE sc_program = '일자별환자기록'")
        Try
            OnScreen(Sub(frm)
                         ' The column dialog shows modally: a timer puts BST first, unticks Blood and saves.
                         Using t As New Timer With {.Interval = 100}
                             AddHandler t.Tick, Sub()
                                                    ' Only a visible dialog with this caption counts;
                                                    ' until one appears, each tick returns and waits for
                                                    ' the next.
                                                    Dim dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = "열 위치 변경" AndAlso f.Visible)
                                                    If dlg Is Nothing Then Return
                                                    t.Stop()
                                                    Dim lst = CType(dlg.Controls("lstColumns"), CheckedListBox)
                                                    lst.SelectedIndex = lst.Items.IndexOf("BST")
                                                    ' The loop ends only when BST reaches index 0, so it
                                                    ' relies on btnUp moving the selection along with
                                                    ' the item.
                                                    Do While lst.SelectedIndex > 0
                                                        CType(dlg.Controls("btnUp"), Button).PerformClick()
                                                    Loop
                                                    lst.SetItemChecked(lst.Items.IndexOf("Blood"), False)
                                                    CType(dlg.Controls("btnSave"), Button).PerformClick()
                                                End Sub
                             t.Start()
                             frm.Tab_DaysWard.SelectedTabIndex = 5
                             ' A right click at 3,3, the sheet's top-left corner, opens ctms, and
                             ' the 열위치변경 item then shows the dialog that the timer answers.
                             Screens.Raise(frm.spr_vsRead, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 3, 3, 0))
                             frm.열위치변경.PerformClick()
                         End Using
                         frm.ctms.Close()
                         ' It is read after the menu closes, so it reflects the layout the save
                         ' applied to the open screen.
                         saved = order(frm)
                     End Sub)
            ' A fresh screen reads the layout without any search, so matching saved shows that the
            ' order was stored and loaded again.
            OnScreen(Sub(frm) reopened = order(frm))
        Finally
            Db.Exec("DELETE FROM cs2002.spreadcolumn WHERE sc_program = '일자별환자기록'")
        End Try
        Assert.Equal("간호사,BST,혈압고,혈압저|Blood False", saved)
        Assert.Equal(saved, reopened)
    End Sub

End Class
