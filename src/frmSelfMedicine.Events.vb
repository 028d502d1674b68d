' Handles the form's user events for building a list of code entries in the sprSelf grid and
' saving it. Entries come from four places: typed or combo-picked codes in sprSelf itself,
' double-clicks on the sprCode code list, and double-clicks on sprHistory rows. All of these
' funnel into YsCodeInsert or CodeInsert, which are defined elsewhere in the class. Side lookups
' query the ys, yj, yakga and dp tables through modCommon with the shared myCon connection. Grid
' columns are found by header name (for example "코드", "약수가명칭", "총투"), so renaming a column header
' breaks the matching lookups here.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Color
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Enter in either search box searches sprCode. The code box unhides every row, sorts ascending
    ''' on column 0, then seeks the NumFormat-ed code. The name box instead hides each row whose
    ''' "약수가명칭" does not contain the text, compared after UCase. An empty name box matches every
    ''' row, because Contains("") is True, so it works as a reset.
    ''' </summary>
    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodeName.KeyDown, txtCode.KeyDown
        Dim Fstr As String = ""
        Dim ColNo As Integer = 0
        Select Case e.KeyCode
            Case Keys.Enter
                With sprCode.ActiveSheet
                    Select Case sender.Name
                        Case txtCode.Name
                            ColNo = 0
                            Fstr = modCommon.NumFormat(txtCode.Text)
                            .Rows(0, .RowCount - 1).Visible = True
                            .SortRows(ColNo, True, False)
                            modComSpread.SpreadSeek(sprCode, ColNo, Fstr, True, False)
                        Case txtCodeName.Name
                            ColNo = 1
                            Fstr = Trim(txtCodeName.Text)
                            For i As Integer = 0 To .RowCount - 1
                                Dim spstr = Trim(.Cells(i, .Columns("약수가명칭").Index).Value)

                                If UCase(spstr).Contains(UCase(Fstr)) Then
                                    .Rows(i).Visible = True
                                Else
                                    .Rows(i).Visible = False

                                End If
                            Next
                    End Select
                End With

        End Select
    End Sub

    ''' <summary>
    ''' Only the text is cleared on focus loss. Rows hidden by a name search stay hidden until
    ''' another search is run.
    ''' </summary>
    Private Sub txt_Code_LostFocus(sender As Object, e As EventArgs) Handles txtCode.LostFocus
        txtCode.Text = ""
    End Sub
    Private Sub txtCodeName_LostFocus(sender As Object, e As EventArgs) Handles txtCodeName.LostFocus
        txtCodeName.Text = ""
    End Sub

    ''' <summary>
    ''' The form closes only when selfSave reports success, so a failed save keeps the user's
    ''' entries on screen.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If selfSave() = True Then Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel resets the inputs through ClearAll but leaves the form open.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ClearAll()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in this header overlay applies one "총투" value to the sheet. The text box is cleared
    ''' before validation, so a rejected value is not left behind. Val turns non-numeric text into
    ''' 0, which exits silently. Values over 180 are refused with a message. For example, "30"
    ''' writes 30 into "총투" on each row up to the last data row that has a "코드" or a "약수가명칭".
    ''' </summary>
    Private Sub txtChongto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChongto.KeyDown
        Dim ysCode As String = ""
        Dim cnt As Integer
        Select Case e.KeyCode
            Case (Keys.Enter)
                cnt = Val(txtChongto.Text)
                txtChongto.Text = ""
                If cnt = 0 Then Exit Sub
                If cnt > 180 Then
                    modCommon.Msg("180일 이상은 입력 할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
                With sprSelf.Sheets(0)
                    ' An empty sheet returns -1 here, so there is nothing to fill.
                    If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 0 Then Exit Sub
                    For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                        Dim STR_Code = Trim(.Cells(i, .Columns("코드").Index).Value)
                        ysCode = Trim(.Cells(i, .Columns("약수가명칭").Index).Value)
                        If Trim(STR_Code) <> "" Or Trim(ysCode) <> "" Then
                            .Cells(i, .Columns("총투").Index).Value = cnt
                        End If
                    Next
                End With
        End Select
    End Sub

    ''' <summary>
    ''' The overlay is shown only while it has focus. sprSelf_CellClick makes it visible again on
    ''' the next header right-click.
    ''' </summary>
    Private Sub txtChongto_LostFocus(sender As Object, e As EventArgs) Handles txtChongto.LostFocus
        txtChongto.Visible = False

    End Sub

    ''' <summary>
    ''' The handler ignores the new check state, so the code list reloads with "04" both when the
    ''' option is set and when it is cleared.
    ''' </summary>
    Private Sub opt_Jusa_CheckValueChanged(sender As Object, e As EventArgs) Handles optJusa.CheckValueChanged
        codeListLoad("04", "", "")

    End Sub
    ''' <summary>
    ''' Header double-clicks are ignored. A data row with a non-blank "코드" is passed to YsCodeInsert
    ''' with row -1.
    ''' </summary>
    Private Sub sprCode_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellDoubleClick
        Dim Code As String = ""

        If e.ColumnHeader = True Then Exit Sub
        With sprCode.Sheets(0)
            Code = Trim(.Cells(e.Row, .Columns("코드").Index).Value)
            If Trim(Code) <> "" Then
                YsCodeInsert(Code, -1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' A row whose "일자" trims to "1" is treated as the start of a group, and the whole group is
    ''' copied. Any other row is copied alone.
    ''' </summary>
    Private Sub sprHistory_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprHistory.CellDoubleClick
        Dim Code As String
        If e.ColumnHeader = True Then Exit Sub
        With sprHistory.Sheets(0)
            Code = Trim(.Cells(e.Row, .Columns("일자").Index).Value)
        End With

        Select Case Trim(Code)
            Case "1"
                dateHistoryInsert(e.Row)
            Case Else
                oneHistoryInsert(e.Row)
        End Select

    End Sub
    ''' <summary>
    ''' Copies the hospital name, its 요양기호번호 and the 비고 text from a history row into the header
    ''' controls. VB treats Nothing as equal to "", so an empty cell yields "" in each If.
    ''' </summary>
    Private Sub SelfMdicineHisoryInsert(Row As Integer)
        Dim sheet As SheetView = sprHistory.Sheets(0)
        Dim HospitalNm As String = modComSpread.CellX(sheet, Row, "병원명").Value
        cmbHospital.Text = If(HospitalNm <> "", HospitalNm, "")

        Dim HospitalCode As String = modComSpread.CellX(sheet, Row, "요양기호번호").Value
        txtHpCode.Text = If(HospitalCode <> "", HospitalCode, "")

        Dim BigoText As String = modComSpread.CellX(sheet, Row, "비고").Value
        txtBigo.Text = If(BigoText <> "", BigoText, "")
    End Sub

    ''' <summary>
    ''' Copies the rows after sRow, up to but not including the next row whose "일자" is "1", or up to
    ''' the last data row. For example, if sRow is 3 and row 6 is the next "1" row, rows 4 and 5 are
    ''' copied.
    ''' </summary>
    Private Sub dateHistoryInsert(sRow As Integer)
        With sprHistory.Sheets(0)
            For i As Long = sRow + 1 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Select Case Trim(Trim(.Cells(i, .Columns("일자").Index).Value))
                    Case "1"
                        Exit For
                    Case Else
                        oneHistoryInsert(i)
                End Select
            Next
        End With
    End Sub
    ''' <summary>
    ''' Reads one history row and appends it after the last data row of sprSelf. Non-numeric "일투",
    ''' "D" or "총투" cells become 0 rather than failing the conversion.
    ''' </summary>
    Private Sub oneHistoryInsert(Row As Integer)
        Dim Code, CodeMyung As String
        Dim il_tu As Double
        Dim ND, chongtu As Integer
        Dim yongbup, mujung, hCode, mCode As String
        With sprHistory.Sheets(0)
            Code = Trim(.Cells(Row, .Columns("코드").Index).Value)
            CodeMyung = Trim(.Cells(Row, .Columns("약수가명칭").Index).Value)
            il_tu = 0
            If IsNumeric(.Cells(Row, .Columns("일투").Index).Value) = True Then
                il_tu = CDec(.Cells(Row, .Columns("일투").Index).Value)
            End If
            ND = 0
            If IsNumeric(.Cells(Row, .Columns("D").Index).Value) = True Then
                ND = .Cells(Row, .Columns("D").Index).Value
            End If
            chongtu = 0
            If IsNumeric(.Cells(Row, .Columns("총투").Index).Value) = True Then
                chongtu = .Cells(Row, .Columns("총투").Index).Value
            End If
            yongbup = Trim(.Cells(Row, .Columns("용법").Index).Value)
            mujung = Trim(.Cells(Row, .Columns("참고사항").Index).Value)
            hCode = Trim(.Cells(Row, .Columns("항").Index).Value)
            mCode = Trim(.Cells(Row, .Columns("목").Index).Value)
            ' When either "항" or "목" is blank, both are reloaded from the ys table. This replaces
            ' a value that was present as well.
            If hCode = "" Or mCode = "" Then
                Get_hmCode(Code, hCode, mCode)
            End If
        End With
        ' Rows without a code are dropped here, after the lookup above has already run.
        If Trim(Code) = "" Then Exit Sub
        Dim Row2 As Integer = sprSelf.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        CodeInsert(Row2, Code, CodeMyung, il_tu, ND, chongtu, yongbup, mujung, hCode, mCode)
    End Sub
    ''' <summary>
    ''' Splits ys_hmcode into its first two characters (hCode) and characters three and four
    ''' (mCode). For example, "ABCD" gives "AB" and "CD". Both outputs are reset to "" first, so an
    ''' unknown code returns blanks rather than the caller's old values.
    ''' </summary>
    Private Sub Get_hmCode(ysCode As String, ByRef hCode As String, ByRef mCode As String)
        hCode = ""
        mCode = ""

        Dim strSQL As String = " SELECT ys_hmcode FROM ys "
        ' The code is escaped with MySqlHelper.EscapeString before it is placed inside the quoted
        ' literal.
        strSQL &= " WHERE ys_code = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(ysCode) & "' "
        Dim dt As DataTable = modCommon.My_SELECT(myCon, strSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim str As String = Trim(dt.Rows(0).Item("ys_hmcode") & "")
            hCode = Strings.Left(str, 2)
            mCode = Mid(str, 3, 2)
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Scrolling until the last loaded row is in view triggers historyLoad with that row's "일자",
    ''' with dashes removed, and True. A blank date stops further loading.
    ''' </summary>
    Private Sub sprHistory_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprHistory.TopChange
        Dim bottomRow As Integer = sprHistory.GetViewportBottomRow(0)
        With sprHistory.Sheets(0)
            If .RowCount = bottomRow + 1 Then
                Dim beforeDate As String = Replace(.Cells(bottomRow, .Columns("일자").Index).Value, "-", "")
                If Trim(beforeDate) <> "" Then
                    historyLoad(beforeDate, True)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Clicks are dispatched by button and area. A right-click on header column 4 places txtChongto
    ''' over that header for bulk "총투" entry. A non-right click on data column 0 installs the code
    ''' combo. A right-click on data column 5 picks a 용법. A right-click anywhere else opens the row
    ''' context menu. Other header clicks do nothing.
    ''' </summary>
    Private Sub sprSelf_CellClick(sender As Object, e As CellClickEventArgs) Handles sprSelf.CellClick
        Dim hCode As String = ""
        Dim brCode As String = ""
        With sprSelf.Sheets(0)
            If e.ColumnHeader = True Then
                If e.Button = MouseButtons.Right Then
                    Select Case e.Column
                        Case 4
                            modComSpread.SprHeader_Ctrl(sprSelf, 4, txtChongto, 0, -1)
                            txtChongto.Visible = True
                            txtChongto.Focus()
                    End Select
                End If
                Exit Sub
            End If
            If e.Button <> MouseButtons.Right Then
                Select Case e.Column
                    Case 0
                        selfComboAdd(e.Row, e.Column)
                End Select
                Exit Sub
            End If
            Select Case e.Column
                Case 5
                    If Trim(Trim(.Cells(e.Row, .Columns("코드").Index).Value)) = "" Then Exit Sub
                    Dim hyang As String = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                    Dim mok As String = Trim(.Cells(e.Row, .Columns("목").Index).Value)
                    ' The row's "항" selects the lookup group for yongbupSeek: "04" maps to "14",
                    ' and "03" or anything else maps to "13".
                    Select Case Trim(hyang)
                        Case "03"
                            hCode = "13"
                        Case "04"
                            hCode = "14"
                        Case Else
                            hCode = "13"
                    End Select

                    brCode = yongbupSeek(hCode)
                    ' An empty result from yongbupSeek leaves the cell unchanged.
                    If Trim(brCode) = "" Then
                        Exit Sub
                    End If
                    ' With a block selected, the chosen 용법 goes to every selected row in column 5
                    ' rather than only the clicked row.
                    If .IsBlockSelected = True Then
                        blockYongbupAdd(brCode)
                    Else
                        .Cells(e.Row, .Columns("용법").Index).Value = brCode
                    End If
                Case Else
                    modComSpread.SetActiveCell_RClick(sender, e)
                    RowContextMenu.Show(Cursor.Position)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Checks selection on column 5 only, which is the column the right-click handler reacts to.
    ''' Rows past the last data row are not touched.
    ''' </summary>
    Private Sub blockYongbupAdd(brCode As String)
        With sprSelf.Sheets(0)
            For i As Long = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .IsSelected(i, 5) = True Then
                    .Cells(i, .Columns("용법").Index).Value = brCode
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' When the combo in column 0 closes, the chosen code is formatted and inserted into the same
    ''' row, then modCommon.HanOn is called on the grid.
    ''' </summary>
    Private Sub sprSelf_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSelf.ComboCloseUp
        Dim STR_Code As String
        With sprSelf.Sheets(0)
            Select Case e.Column
                Case 0 ''2021-12-24
                    STR_Code = modCommon.NumFormat(.Cells(e.Row, .Columns("코드").Index).Text)
                    If Trim(STR_Code) = "" Then Exit Sub
                    YsCodeInsert(STR_Code, e.Row)
                    modCommon.HanOn(sprSelf)

            End Select

        End With
    End Sub

    ''' <summary>
    ''' Builds a new two-column combo on each click of a column-0 cell. Both the shown text and the
    ''' value come from subitem 0, the code. Items are yj rows in the 항/목 pairs listed in the query
    ''' whose ys_jungji is empty or later than JinryoRecord.Ymd. A blank first item lets the user
    ''' clear the cell.
    ''' </summary>
    Public Sub selfComboAdd(Row As Integer, Col As Integer) ''2021-12-23
        Dim myComboBox As New GcComboBoxCellType
        With myComboBox
            .ListColumns.Add("코드")
            .ListColumns.Add("명칭")
            .ListColumns(0).Width = 70
            .ListColumns(1).Width = 200
            .DropDown.Width = 267
            .DropDownMaxHeight = 600
            .TextSubItemIndex = 0
            .ValueSubItemIndex = 0
        End With
        sprSelf.Sheets(0).Cells(Row, Col).CellType = myComboBox

        '' Combobox 내용
        Dim STR_DATA As String = $"
SELECT ys_code, jk_kormyung FROM yj 
WHERE ((ys_hcode = '03' AND ys_mcode = '90') OR (ys_hcode = '04' AND ys_mcode IN ('90', '91')))
AND (ys_jungji = '' OR ys_jungji > '{JinryoRecord.Ymd}')
ORDER BY jk_kormyung, ys_mcode, ys_code  "
        Dim dt As DataTable = modCommon.My_SELECT(myCon, STR_DATA, WSREC.DBDir)

        ' The cell type is already assigned at this point, so when the query returns nothing the
        ' cell keeps an empty combo.
        If dt.Rows.Count < 1 Then
            dt = Nothing
            Exit Sub
        End If
        Dim kCode, kName As String

        With myComboBox
            .Items.Add(New ListItemInfo("", ""))
            .Items(.Items.Count - 1).ForeColor = Color.Black
            For Each data As DataRow In dt.Rows
                kCode = Trim(data.Item("ys_code") & "")
                kName = Trim(data.Item("jk_kormyung") & "")
                .Items.Add(New ListItemInfo(kCode, kName))
                .Items(.Items.Count - 1).ForeColor = Color.Black
            Next
        End With
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Insert adds a row above the active row, and Delete removes it. Enter follows the same path
    ''' as sprSelf_KeyDown.
    ''' </summary>
    Private Sub sprSelf_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprSelf.DialogKey
        Dim nRow As Integer = sprSelf.Sheets(0).ActiveRowIndex
        Select Case e.KeyCode
            Case Keys.Enter
                SpreadKeyEnter()
            Case Keys.Insert
                sprSelf.Sheets(0).AddRows(nRow, 1)
            Case Keys.Delete
                sprSelf.Sheets(0).RemoveRows(nRow, 1)
                sprSelf.Sheets(0).RowCount = 100 '급여재료 행 두개 지우면 맨 위 행 글씨 색 바뀌는 것 방지용
        End Select
    End Sub

    Private Sub sprSelf_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSelf.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                SpreadKeyEnter()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves right through columns 1 to 5 and wraps to column 0 of the next row from column
    ''' 6. In column 0, a row that already has a "약수가명칭" just jumps to column 2. Otherwise the typed
    ''' code is resolved and inserted through YsCodeInsert.
    ''' </summary>
    Private Sub SpreadKeyEnter()
        With sprSelf.Sheets(0)
            Dim nRow As Integer = .ActiveRowIndex
            Dim nCol As Integer = .ActiveColumnIndex

            Select Case nCol
                Case 0
                    Dim fstr As String = modCommon.NumFormat(.Cells(nRow, .Columns("코드").Index).Value)
                    Dim CodeMyung As String = .Cells(nRow, .Columns("약수가명칭").Index).Value
                    If Trim(Trim(CodeMyung)) <> "" Then
                        .SetActiveCell(nRow, 2)
                        Exit Sub
                    End If

                    YsCodeInsert(fstr, nRow)
                Case 1
                    .SetActiveCell(nRow, 2)
                Case 2
                    .SetActiveCell(nRow, 3)
                Case 3
                    .SetActiveCell(nRow, 4)
                Case 4
                    .SetActiveCell(nRow, 5)
                Case 5
                    .SetActiveCell(nRow, 6)
                Case 6
                    .SetActiveCell(nRow + 1, 0)
            End Select



        End With

    End Sub

    ''' <summary>
    ''' The target column decides the call: HanOn for columns 1 and 6, HanOff for the rest.
    ''' </summary>
    Private Sub sprSelf_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprSelf.LeaveCell
        Select Case e.NewColumn
            Case 1, 6
                modCommon.HanOn(sprSelf)
            Case Else
                modCommon.HanOff(sprSelf)
        End Select
    End Sub

    ''' <summary>
    ''' Fills sprYakga with one row per ya_code. The derived table S finds each code's latest
    ''' ya_ymd, and the join keeps only that row. The grid is emptied first, so an empty result
    ''' leaves it blank.
    ''' </summary>
    Private Sub ListLoad_Yakga()
        Dim STR_Code As String = Trim(txtSearch_Yakga.Text)
        Dim STR_Select As String = cmbSearch_Yakga.Text
        Dim Row As Integer
        Dim strSQL As String
        Dim dt As DataTable
        sprYakga.Sheets(0).RowCount = 0  ''2021-12-29
        strSQL = " SELECT A.ya_code, A.ya_toyeo, A.ya_myung, A.ya_site, A.ya_bigub, A.ya_danga, A.ya_tejang, A.ya_yewe1, A.ya_ymd FROM yakga A "
        strSQL &= " , (SELECT ya_code, MAX(ya_ymd) ya_maxymd FROM yakga GROUP BY ya_code) S "
        strSQL &= " WHERE A.ya_code = S.ya_code AND A.ya_ymd = S.ya_maxymd "
        ' The combo choice picks the column that the escaped text is matched against with LIKE,
        ' and the sort order. With an empty search box no filter and no ORDER BY are added.
        If STR_Code <> "" Then
            Dim safeCode As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(STR_Code)
            Select Case STR_Select

                Case "코드"
                    strSQL = strSQL & " AND A.ya_code LIKE '%" & safeCode & "%' "
                    strSQL = strSQL & " ORDER BY A.ya_code"
                Case "명칭"
                    strSQL = strSQL & " AND A.ya_myung LIKE '%" & safeCode & "%' "
                    strSQL = strSQL & " ORDER BY A.ya_myung"
                Case "제약회사"
                    strSQL = strSQL & " AND A.ya_site LIKE '%" & safeCode & "%' "
                    strSQL = strSQL & " ORDER BY A.ya_site"
                Case Else
                    strSQL = strSQL & " ORDER BY A.ya_code"
            End Select
        End If
        dt = modCommon.My_SELECT(myCon, strSQL, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then
            dt = Nothing
            Exit Sub
        End If

        With sprYakga.Sheets(0)
            .RowCount = dt.Rows.Count
            Row = -1
            For Each rows As DataRow In dt.Rows
                Row = Row + 1
                If Row >= .RowCount Then
                    .RowCount += 100
                End If
                .Cells(Row, .Columns("코드").Index).Value = Trim(rows("ya_code") & "")
                .Cells(Row, .Columns("명칭").Index).Value = Trim(rows("ya_myung") & "")
                .Cells(Row, .Columns("명칭").Index).Tag = Trim(rows("ya_toyeo") & "")
                .Cells(Row, .Columns("제약회사").Index).Value = Trim(rows("ya_site") & "")
                .Cells(Row, .Columns("급여구분").Index).Value = Trim(rows("ya_bigub") & "")
                ' Val followed by "#,##0" shows the price with thousands separators: 12345 becomes
                ' "12,345", and a blank price becomes "0".
                .Cells(Row, .Columns("단가").Index).Value = Format(Val(rows("ya_danga") & ""), "#,##0")
                .Cells(Row, .Columns("퇴장").Index).Value = Trim(rows("ya_tejang") & "")
                .Cells(Row, .Columns("예").Index).Value = Trim(rows("ya_yewe1") & "")
                .Cells(Row, .Columns("적용일").Index).Value = Trim(rows("ya_ymd") & "")
                ''2023-04-28
            Next
            ' Trims the row count back to the last row that holds data.
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Tab changes are ignored until FormLoadChk is set. Only the "심평원약가" tab reloads its list.
    ''' </summary>
    Private Sub tab_Main_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tab_Main.SelectedTabChanged
        ''탭 변환
        If FormLoadChk = False Then Exit Sub

        Select Case Me.tab_Main.SelectedTab.Text
            Case "과거력"
            Case "조회"
            Case "심평원약가"
                ListLoad_Yakga()
        End Select
    End Sub

    Private Sub Comboset_YakgaSearch()
        Me.cmbSearch_Yakga.Items.Clear()
        Me.cmbSearch_Yakga.Items.Add("코드")
        Me.cmbSearch_Yakga.Items.Add("명칭")
        Me.cmbSearch_Yakga.Items.Add("제약회사")
        ' Index 1 makes "명칭" the default search field.
        Me.cmbSearch_Yakga.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Loads dp rows with dp_gubun '04', excluding code '00' and ordered numerically by CAST. Each
    ''' item carries the name and its 요양기호번호 in Tag. If no rows are found, the existing items are
    ''' left in place.
    ''' </summary>
    Private Sub Comboset_Hospital()
        Dim sql As String = " SELECT dp_yoyangkiho, dp_myung FROM dp WHERE dp_gubun = '04' AND dp_code <> '00' 
             ORDER BY CAST(dp_code AS UNSIGNED) "

        Dim mCon = modCommon.DpQuery(Of pelnodexModels.Cs2002.Dp)(myCon, sql, Nothing, "cs2002")

        If mCon.Count() = 0 Then Return
        Dim Items As DevExpress.XtraEditors.Controls.ComboBoxItemCollection = Me.cmbHospital.Properties.Items
        Items.Clear()

        For Each rec In mCon
            Call Items.Add(New HopitalComboBoxItem(rec.Myung, rec.Yoyangkiho))
        Next
        AddHandler cmbHospital.SelectedIndexChanged, AddressOf cmbHospital_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Selecting a hospital item writes its stored 요양기호번호 into txtHpCode. Any other selected object
    ''' clears the box.
    ''' </summary>
    Private Sub cmbHospital_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHospital.SelectedIndexChanged
        Dim sObj As Object = Me.cmbHospital.SelectedItem
        If TypeOf sObj Is HopitalComboBoxItem Then
            Dim obj As HopitalComboBoxItem = DirectCast(sObj, HopitalComboBoxItem)
            Me.txtHpCode.Text = obj.Tag.ToString()
        Else
            Me.txtHpCode.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box re-runs the price query with the current search field.
    ''' </summary>
    Private Sub txtSearch_Yakga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch_Yakga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ListLoad_Yakga()
        End If
    End Sub

End Class
