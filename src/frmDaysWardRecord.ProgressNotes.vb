' Loads ward progress notes of one category for a date range into a FarPoint sheet, and wires
' keyboard and mouse handlers on the form's grids. Both reader methods build one MySQL query from
' the form's filter controls (station, jinchal, chart, sort buttons) plus optional keywords. They
' then fill the sheet row by row, printing patient, date and room only when these change, unless
' chkOverlap is checked. Ctrl+F on either grid opens a keyword search loaded by reflection and
' hands it a delegate that reruns a read with the chosen dates and keywords. A right-click on
' spr_nsRead gathers the Auto values of the chosen rows into the context menu's Tag before showing
' it.
Option Strict Off
Option Explicit On

Imports ComPublic.clsKeyword
Imports pelnodexCalculateStructure
Imports pelnodexModels.pelnodexEnum
Imports pelnodexModels.pelnodexEnumFormTitle
Imports pelnodexModels.pelnodexModels
Imports pelnodexModels.pelnodexModelsConst
Imports pelnodexVarSetup.varCommon
Imports ComPublic.clsCommandText
Imports ComPublic.clsMsSql
Imports ComPublic.clsDataTableFn
Imports ComPublic.clsSpd
Imports ComPublic.clsStationType
Imports ComPublic.clsWhere
Imports ComPublic.FuncExtension
Imports ComPublic.clsDoctor
Imports ComPublic.clsFpSpread
Imports ComPublic.clsAscServer
Imports ComPublic.clsConvenientLib
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Method"
    ''' <summary>
    ''' Fills sv with notes of category Gubun. sDt and eDt fall back to SearchDateInput and dt_Eymd
    ''' when left at their default, which equals Nothing for a Date. With a non-empty ListKeyWord,
    ''' the query also filters on prog_progress, and the note column shows RTF built from the
    ''' keywords instead of the stored RTF.
    ''' </summary>
    Public Sub progressNoteReadA(ByVal sv As FarPoint.Win.Spread.SheetView, ByVal Gubun As String, Optional ByVal sDt As Date = #12:00:00 AM#, Optional ByVal eDt As Date = #12:00:00 AM#, Optional ListKeyWord As List(Of String) = Nothing)
        Dim OverlapRows As Boolean
        OverlapRows = chkOverlap.Checked

        Dim dt As DataTable
        Dim sSql As String
        Dim sByDongs As String = ""

        ' stationSeek turns the selected station into the list placed in the IN clause further
        ' down; a value of zero or less leaves the station filter off.
        If Val(com_bydong.SelectedValue) > 0 Then
            sByDongs = stationSeek(com_bydong.SelectedValue)
        End If

        Dim sSDate As String = Format(If(sDt = Nothing, SearchDateInput.Value, sDt), "yyyyMMdd")
        Dim sEDate As String = Format(If(eDt = Nothing, dt_Eymd.Value, eDt), "yyyyMMdd")
        Dim sJinChal As String = com_jinchal.SelectedValue

        ' A jinchal value of zero or less means no jinchal filter; a non-numeric value is also
        ' dropped, because Val gives 0 for it.
        If Val(sJinChal) <= 0 Then sJinChal = ""

        ' Stays False here, so the station filter below is always emitted as HAVING.
        Dim EnsureRow As Boolean = False '앞에서 이미 읽었는지 확인

        ' The returned function takes a column name and yields the keyword condition; it is only
        ' used when the list has items.
        Dim sWhereKeywordIn As Func(Of String, String) = WhereKeywordIn(ListKeyWord)

        ' Clears the sheet first, so an empty result leaves no stale rows.
        sv.RowCount = 0

        sSql = " SELECT prog_ymd, prog_chart, prog_time, prog_progress, prog_rtf, prog_username, wj_suname, wj_sex ,wj_birthday "
        ' Picks the latest bsh row on or before the note's date and packs it as bscode
        ' right-padded to 9 characters followed by jinchal. For example, bscode 3011205 with
        ' jinchal 12 gives "3011205  12", which the loop later splits at characters 9 and 10.
        sSql &= ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = prog_chart AND bsh_ymd <= prog_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        sSql &= " FROM progressnote"
        sSql &= " INNER JOIN wj "
        sSql &= " ON prog_chart = wj_chart "

        ' Appending "" turns a Nothing argument into an empty string before escaping.
        sSql &= " WHERE prog_gubun = '" & MySqlHelper.EscapeString(Gubun & "") & "'"
        sSql &= "   AND prog_saup = '" & MySqlHelper.EscapeString(Saup & "") & "'"

        sSql &= "   AND prog_weibgu = '1' "
        sSql &= "   AND prog_ymd >= '" & sSDate & "'"
        sSql &= "   AND prog_ymd <= '" & sEDate & "'"

        If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
            sSql &= String.Format(" AND {0} ", sWhereKeywordIn("prog_progress"))
        End If

        If sJinChal <> "" Then
            sSql &= "   AND prog_jinchal = '" & MySqlHelper.EscapeString(sJinChal) & "'"
        End If

        sSql &= "   AND prog_dc <> '1' "
        If sChart <> "" Then sSql = sSql & String.Format(" AND prog_chart = '{0}' ", MySqlHelper.EscapeString(sChart))

        If Trim(sByDongs) <> "" Then
            ' The filter is on the BscodeJinchal alias, which MySQL allows in HAVING without GROUP
            ' BY but not in WHERE. It keeps rows whose first three BscodeJinchal characters are in
            ' the station list.
            sSql &= IIf(EnsureRow, " AND ", " HAVING") & " LEFT(BscodeJinchal, 3) IN ( " & sByDongs & " ) "
        End If

        ' If no sort button is checked, the query has no ORDER BY. The de-duplication in the loop
        ' compares each row only with the previous one, so its effect depends on this order.
        If rb_sort1.Checked = True Then
            sSql &= "ORDER BY LEFT(BscodeJinchal, 9), prog_ymd "
        ElseIf rb_sort2.Checked = True Then
            sSql &= "ORDER BY prog_chart, prog_ymd "
        ElseIf rb_sort3.Checked = True Then
            sSql &= "ORDER BY wj_suname, prog_ymd "
        End If

        dt = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim bef As Integer = -1
            Dim Max As Integer = dt.Rows.Count

            ' Turns an HHmm string into HH:mm, e.g. "0930" becomes "09:30"; shorter strings give
            ' partial output.
            Dim fnShortTime As Func(Of String, String) = Function(tTimeStr As String) As String
                                                             Return Microsoft.VisualBasic.Left(tTimeStr, 2) + ":" + Microsoft.VisualBasic.Mid(tTimeStr, 3, 2)
                                                         End Function

            sv.FpSpread.SuspendLayout()

            With sv
                ' Rows are pre-sized to the result count, and bef walks them from 0.
                .RowCount = Max

                ' r holds the previous row's chart, date and room, so repeated values can be left
                ' blank.
                Dim r As New DataRecord
                For Each row As DataRow In dt.Rows
                    Dim WJBscodeJinchal As String = row("BscodeJinchal") & ""
                    Dim r2 As New DataRecord
                    r2.bsCode = Trim(Microsoft.VisualBasic.Left(WJBscodeJinchal, 9))
                    ' Splits BscodeJinchal: the first 9 characters, trimmed, are the bscode, and
                    ' characters 10–11 are the jinchal. A null subquery result becomes "", and
                    ' both parts come out empty.
                    r2.Jinchal = Mid(WJBscodeJinchal, 10, 2)

                    r2.Ymd = Trim(row("prog_ymd") & "")
                    r2.Chart = Trim(row("prog_chart") & "")
                    r2.Suname = Trim(row("wj_suname") & "")
                    r2.Sex = Trim(row("wj_sex") & "")
                    r2.birthDay = Trim(row("wj_birthday") & "")
                    ' Age is measured against SearchDateInput, not sDt, and is taken from the
                    ' first three characters of AgeCalculate's result.
                    r2.Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), r2.birthDay), 1, 3))
                    r2.Time = Trim(row("prog_time") & "")

                    If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
                        ' With keywords, the note text is passed through GetRTF_FromText with the
                        ' keyword array, so the cell gets generated RTF rather than prog_rtf.
                        r2.Myung = clsSelectionTextColor.GetRTF_FromText(RTrim(row("prog_progress") & ""), ListKeyWord.ToArray, Nothing)
                    Else
                        r2.Myung = Trim(row("prog_progress") & "")
                    End If
                    r2.User = Trim(row("prog_username") & "")

                    Dim trtf As String = Trim(row("prog_rtf") & "")

                    bef += 1

                    ' Characters 4–7 of the bscode are the room shown in the 병실 column; e.g.
                    ' 3011205 gives 1205, and the cell reads "1205 호".
                    Dim cByds As String = Mid(r2.bsCode, 4, 4)
                    ' A new chart draws a border under the previous row, when there is one, and
                    ' resets r, so date and room print again for the new patient.
                    If OverlapRows OrElse r.Chart <> r2.Chart Then     '중복된 것을 한번만 표현

                        If r.Chart <> r2.Chart Then
                            If bef > 0 Then
                                BorderSet(sv, bef - 1, 0, bef - 1, .ColumnCount - 1, Nothing, False, False, False, True)
                            End If
                            r = New DataRecord
                        End If

                        .Cells(bef, .Columns("차트번호").Index).Value = r2.Chart
                        .Cells(bef, .Columns("수진자명").Index).Value = r2.Suname
                        .Cells(bef, .Columns("성/나이").Index).Value = r2.Sex & "/" & r2.Age

                    End If
                    If OverlapRows OrElse r.Ymd <> r2.Ymd Then
                        ' Val drops any non-digits, and the mask puts dashes after the fourth and
                        ' sixth digits of the yyyyMMdd value.
                        .Cells(bef, .Columns("일자").Index).Value = Format(Val(r2.Ymd), "0000-00-00")
                    End If
                    If OverlapRows OrElse r.bsCode <> cByds Then
                        .Cells(bef, .Columns("병실").Index).Value = If(r2.bsCode <> "", cByds & " 호", "")
                    End If

                    r.Ymd = r2.Ymd
                    r.Chart = r2.Chart
                    ' r.bsCode stores only the room part, matching what the comparison above
                    ' checks.
                    r.bsCode = cByds

                    .Cells(bef, .Columns("시간").Index).Value = fnShortTime(r2.Time)

                    ' Keyword mode always shows the generated RTF. Otherwise stored RTF is
                    ' preferred, and plain text is used when prog_rtf is empty or assigning it
                    ' throws.
                    If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
                        .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                    Else
                        If trtf <> "" Then
                            Try
                                .Cells(bef, .Columns("명칭").Index).Value = trtf
                            Catch ex As Exception
                                .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                            End Try
                        Else
                            .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                        End If
                    End If
                    .Cells(bef, .Columns("작성자").Index).Value = r2.User

                    ' Sizes each row to 105% of the preferred height for its content.
                    .Rows(bef).Height = .Rows(bef).GetPreferredHeight() * 1.05

                    '진행상태 표시..
                    Bar.Value = Int((bef + 1) / Max * 100)
                    ' The bar value set just before is the percentage of rows written; e.g. the
                    ' first of 4 rows gives Int(1 / 4 * 100) = 25.
                    Bar.Text = Bar.Value & " %"
                Next

            End With

            ' Layout resumes only after every row is written, so the sheet redraws once.
            sv.FpSpread.ResumeLayout()
        End If

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Runs the same query and fill as progressNoteReadA, except that the loop stops as soon as
    ''' _isSearching turns False. Rows already sized but not reached stay blank.
    ''' </summary>
    Public Sub progressNoteReadB(ByVal sv As FarPoint.Win.Spread.SheetView, ByVal Gubun As String, Optional ByVal sDt As Date = #12:00:00 AM#, Optional ByVal eDt As Date = #12:00:00 AM#, Optional ListKeyWord As List(Of String) = Nothing)
        Dim OverlapRows As Boolean
        OverlapRows = chkOverlap.Checked

        Dim dt As DataTable
        Dim sSql As String
        Dim sByDongs As String = ""

        If Val(com_bydong.SelectedValue) > 0 Then
            sByDongs = stationSeek(com_bydong.SelectedValue)
        End If

        Dim sSDate As String = Format(If(sDt = Nothing, SearchDateInput.Value, sDt), "yyyyMMdd")
        Dim sEDate As String = Format(If(eDt = Nothing, dt_Eymd.Value, eDt), "yyyyMMdd")
        Dim sJinChal As String = com_jinchal.SelectedValue

        If Val(sJinChal) <= 0 Then sJinChal = ""

        Dim EnsureRow As Boolean = False '앞에서 이미 읽었는지 확인

        Dim sWhereKeywordIn As Func(Of String, String) = WhereKeywordIn(ListKeyWord)

        sv.RowCount = 0

        sSql = " SELECT prog_ymd, prog_chart, prog_time, prog_progress, prog_rtf, prog_username, wj_suname, wj_sex ,wj_birthday "
        sSql &= ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = prog_chart AND bsh_ymd <= prog_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        sSql &= " FROM progressnote"
        sSql &= " INNER JOIN wj "
        sSql &= " ON prog_chart = wj_chart "

        sSql &= " WHERE prog_gubun = '" & MySqlHelper.EscapeString(Gubun & "") & "'"
        sSql &= "   AND prog_saup = '" & MySqlHelper.EscapeString(Saup & "") & "'"

        sSql &= "   AND prog_weibgu = '1' "
        sSql &= "   AND prog_ymd >= '" & sSDate & "'"
        sSql &= "   AND prog_ymd <= '" & sEDate & "'"

        If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
            sSql &= String.Format(" AND {0} ", sWhereKeywordIn("prog_progress"))
        End If

        If sJinChal <> "" Then
            sSql &= "   AND prog_jinchal = '" & MySqlHelper.EscapeString(sJinChal) & "'"
        End If

        sSql &= "   AND prog_dc <> '1' "
        If sChart <> "" Then sSql = sSql & String.Format(" AND prog_chart = '{0}' ", MySqlHelper.EscapeString(sChart))

        If Trim(sByDongs) <> "" Then
            sSql &= IIf(EnsureRow, " AND ", " HAVING") & " LEFT(BscodeJinchal, 3) IN ( " & sByDongs & " ) "
        End If

        If rb_sort1.Checked = True Then
            sSql &= "ORDER BY LEFT(BscodeJinchal, 9), prog_ymd "
        ElseIf rb_sort2.Checked = True Then
            sSql &= "ORDER BY prog_chart, prog_ymd "
        ElseIf rb_sort3.Checked = True Then
            sSql &= "ORDER BY wj_suname, prog_ymd "
        End If

        dt = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim bef As Integer = -1
            Dim Max As Integer = dt.Rows.Count

            Dim fnShortTime As Func(Of String, String) = Function(tTimeStr As String) As String
                                                             Return Microsoft.VisualBasic.Left(tTimeStr, 2) + ":" + Microsoft.VisualBasic.Mid(tTimeStr, 3, 2)
                                                         End Function

            sv.FpSpread.SuspendLayout()

            With sv
                .RowCount = Max

                Dim r As New DataRecord
                For Each row As DataRow In dt.Rows

                    ' Checked before each row, so clearing _isSearching elsewhere ends the fill
                    ' early; if it is False on entry, no cells are filled.
                    If _isSearching = False Then Exit For

                    Dim WJBscodeJinchal As String = row("BscodeJinchal") & ""
                    Dim r2 As New DataRecord
                    r2.bsCode = Trim(Microsoft.VisualBasic.Left(WJBscodeJinchal, 9))
                    r2.Jinchal = Mid(WJBscodeJinchal, 10, 2)

                    r2.Ymd = Trim(row("prog_ymd") & "")
                    r2.Chart = Trim(row("prog_chart") & "")
                    r2.Suname = Trim(row("wj_suname") & "")
                    r2.Sex = Trim(row("wj_sex") & "")
                    r2.birthDay = Trim(row("wj_birthday") & "")
                    r2.Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), r2.birthDay), 1, 3))
                    r2.Time = Trim(row("prog_time") & "")

                    If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
                        r2.Myung = clsSelectionTextColor.GetRTF_FromText(RTrim(row("prog_progress") & ""), ListKeyWord.ToArray, Nothing)
                    Else
                        r2.Myung = Trim(row("prog_progress") & "")
                    End If
                    r2.User = Trim(row("prog_username") & "")

                    Dim trtf As String = Trim(row("prog_rtf") & "")

                    bef += 1

                    Dim cByds As String = Mid(r2.bsCode, 4, 4)
                    If OverlapRows OrElse r.Chart <> r2.Chart Then     '중복된 것을 한번만 표현

                        If r.Chart <> r2.Chart Then
                            If bef > 0 Then
                                BorderSet(sv, bef - 1, 0, bef - 1, .ColumnCount - 1, Nothing, False, False, False, True)
                            End If
                            r = New DataRecord
                        End If

                        .Cells(bef, .Columns("차트번호").Index).Value = r2.Chart
                        .Cells(bef, .Columns("수진자명").Index).Value = r2.Suname
                        .Cells(bef, .Columns("성/나이").Index).Value = r2.Sex & "/" & r2.Age

                    End If
                    If OverlapRows OrElse r.Ymd <> r2.Ymd Then
                        .Cells(bef, .Columns("일자").Index).Value = Format(Val(r2.Ymd), "0000-00-00")
                    End If
                    If OverlapRows OrElse r.bsCode <> cByds Then
                        .Cells(bef, .Columns("병실").Index).Value = If(r2.bsCode <> "", cByds & " 호", "")
                    End If

                    r.Ymd = r2.Ymd
                    r.Chart = r2.Chart
                    r.bsCode = cByds

                    .Cells(bef, .Columns("시간").Index).Value = fnShortTime(r2.Time)

                    If ListKeyWord IsNot Nothing AndAlso ListKeyWord.Count > 0 Then
                        .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                    Else
                        If trtf <> "" Then
                            Try
                                .Cells(bef, .Columns("명칭").Index).Value = trtf
                            Catch ex As Exception
                                .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                            End Try
                        Else
                            .Cells(bef, .Columns("명칭").Index).Value = r2.Myung
                        End If
                    End If
                    .Cells(bef, .Columns("작성자").Index).Value = r2.User

                    .Rows(bef).Height = .Rows(bef).GetPreferredHeight() * 1.05

                    '진행상태 표시..
                    Bar.Value = Int((bef + 1) / Max * 100)
                    Bar.Text = Bar.Value & " %"
                Next

            End With

            sv.FpSpread.ResumeLayout()
        End If

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Refuses to start while _isSearching is set. Otherwise it disables the form buttons around an
    ''' nsRead call with the chosen range and keywords.
    ''' </summary>
    Private Sub keyWordRead(sDt As Date, eDt As Date, ListKeyword As List(Of String))
        If _isSearching Then
            Msg("이미 조회 중 입니다.", MessageBoxButtons.OK, 1, "")
            Return
        End If

        buttonEnabled(False)

        nsRead(sDt, eDt, ListKeyword)

        ' Buttons are re-enabled only after nsRead returns.
        buttonEnabled(True)
    End Sub

    ''' <summary>
    ''' Delegate target for the progress-note grid; it always reads category "A" into the first
    ''' sheet of spr_pgNoteReadA.
    ''' </summary>
    Private Sub keyWordReadProgressNote(sDt As Date, eDt As Date, ListKeyword As List(Of String))
        progressNoteReadA(spr_pgNoteReadA.Sheets(0), "A", sDt, eDt, ListKeyword)
    End Sub

#End Region

#Region "Event"
    Private Sub spr_nsRead_KeyDown(sender As Object, e As KeyEventArgs) Handles spr_nsRead.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            ' keyWordRead matches keyWordDelegate's date-range and keyword-list parameters, so the
            ' search popup can hand its choices back to it.
            Dim aaKeyWord = New keyWordDelegate(AddressOf keyWordRead)
            ' clsKeyword is created by reflection and Search is called late-bound, which Option
            ' Strict Off allows; today's date is passed as yyyyMMdd.
            Dim oKeyword As Object = DllReflection("ComPublic.dll", "clsKeyword")
            oKeyword.Search(Ymd:=Format(Date.Now, "yyyyMMdd"), popUpCtrl:=spr_nsRead, myDelegate:=aaKeyWord)
        End If

    End Sub

    ''' <summary>
    ''' Works like the spr_nsRead handler, but routes the chosen dates and keywords to the
    ''' progress-note reader.
    ''' </summary>
    Private Sub spr_pgNoteReadA_KeyDown(sender As Object, e As KeyEventArgs) Handles spr_pgNoteReadA.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F Then
            Dim aaKeyWord = New keyWordDelegate(AddressOf keyWordReadProgressNote)
            Dim oKeyword As Object = DllReflection("ComPublic.dll", "clsKeyword")
            oKeyword.Search(Ymd:=Format(Date.Now, "yyyyMMdd"), popUpCtrl:=spr_pgNoteReadA, myDelegate:=aaKeyWord)
        End If
    End Sub

    Private Sub spr_nsRead_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_nsRead.CellClick
        ' Header clicks are ignored.
        If e.ColumnHeader Then Exit Sub

        If e.Button = MouseButtons.Right Then
            ' Moves the active cell to the clicked one before the selection is inspected.
            SetActiveCell_RClick(sender, e)

            Dim listAuto As New List(Of Double)

            With spr_nsRead.ActiveSheet
                If .RowCount = 0 Then Exit Sub

                ' With a block selection, each row selected in the clicked column contributes the
                ' Auto of the DataRecord tagged on its column 0; a row without a tag is read from
                ' a new DataRecord.
                If IsBlockedSpread(spr_nsRead, spr_nsRead.ActiveSheetIndex) Then
                    For i As Integer = 0 To .RowCount - 1
                        If .IsSelected(i, e.Column) = False Then Continue For

                        Dim CellTag As DataRecord = If(.Cells(i, 0).Tag, New DataRecord)
                        Dim nAuto = CDbl(CellTag.Auto)

                        If nAuto > 0 Then listAuto.Add(nAuto)
                    Next
                Else
                    Dim CellTag As DataRecord = If(.Cells(.ActiveRowIndex, 0).Tag, New DataRecord)

                    ' Without a block, only the active row counts; Auto is read as an Integer here
                    ' but as a Double in the block branch.
                    Dim intAuto As Integer = CellTag.Auto
                    If intAuto > 0 Then listAuto.Add(intAuto)
                End If

                ' The menu appears only if at least one positive Auto was found. It shows 중요간호기록취소
                ' and hides 열위치변경, and ctms.Tag carries the list for the menu to read.
                If listAuto.Count > 0 Then
                    중요간호기록취소.Visible = True
                    열위치변경.Visible = False

                    ctms.Tag = listAuto
                    ctms.Show(MousePosition)
                End If
            End With
        End If
    End Sub

#End Region
End Class
