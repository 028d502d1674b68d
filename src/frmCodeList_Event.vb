' Event handlers and checks for a spread-based order list: each row carries a code, user, date,
' department, 항/목 values and a record auto number, and the handlers decide which rows may be
' selected, re-timed or given a new usage. Clicks on the list go through sprList_CellClick, which
' sends the 체크 column to oneChecking, the usage column to getBrGubun and the 용법 lookups, and the
' T1–T6 columns to T_Chk. oneChecking and JojeChk_Selected query the database through myCon with
' WSREC.DBDir and read _calcRecord for the chart and business unit. Saving runs jyUpdateInsert
' inside one transaction and then closes the form, which disposes itself on close.
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModComSpread.modComSpread
Imports pelnodexCalculateStructure.clsCalculateStructure

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports MySql.Data.MySqlClient


Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    '20131005 한방 처방전 사용 유무 => 테이블 수정

    Private Function chEndCheck(ByVal gdAuto As Double, ByVal Ymd As String, ByVal Gubun As String, ByVal chTbl As String) As String

        ' The table name comes in as chTbl and is concatenated as-is; only Gubun and Ymd go
        ' through EscapeString. Rows with ch_mcodegubun 'M' and rows with ch_dc '1' are left out
        ' of both queries.
        Dim strSQL As String = " SELECT ch_chk FROM " & chTbl & " "
        strSQL += " WHERE ch_gdauto = " & gdAuto & " "
        strSQL += " AND ch_gubun = '" & MySqlHelper.EscapeString(Gubun & "") & "' "
        strSQL += " AND ch_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        strSQL += " AND ch_chk <> '1' "
        strSQL += " AND ch_mcodegubun <> 'M' "
        strSQL += " AND ch_dc <> '1' "

        ' Returns "2" when no unchecked row remains, which includes the case of no matching rows
        ' at all. Otherwise it returns "0" when none is checked yet and "1" when checked and
        ' unchecked rows are mixed.
        If My_SELECT(myCon, strSQL, WSREC.DBDir).Rows.Count = 0 Then
            chEndCheck = "2"
        Else
            strSQL = " SELECT ch_chk FROM " & chTbl & " "
            strSQL += " WHERE ch_gdauto = " & gdAuto & " "
            strSQL += " AND ch_gubun = '" & MySqlHelper.EscapeString(Gubun & "") & "' "
            strSQL += " AND ch_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
            strSQL += " AND ch_chk = '1' "
            strSQL += " AND ch_mcodegubun <> 'M' "
            strSQL += " AND ch_dc <> '1' "
            If My_SELECT(myCon, strSQL, WSREC.DBDir).Rows.Count = 0 Then
                chEndCheck = "0"
            Else
                chEndCheck = "1"
            End If
        End If

    End Function
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ListLoad()
    End Sub
    Private Sub btnChange_Click(sender As Object, e As EventArgs) Handles btnChange.Click
        ' CanSave_ByJoje can veto the save before anything is written. jyUpdateInsert then runs
        ' inside Transaction on myCon, and the form closes only after that call returns.
        If Not CanSave_ByJoje() Then Return
        Transaction(myCon, New Action(AddressOf jyUpdateInsert))

        Close()
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub
    Private Sub frmCodeList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form as soon as it closes, so no instance can be reopened after Close.
        Dispose()
    End Sub

    ''' <summary>
    ''' Clearing the check is always allowed and is written at once. Setting it runs a chain of
    ''' guards, each of which shows a message and returns False. With ValueChange False the guards
    ''' run but the cell is not written, for callers where the click itself toggles the check.
    ''' </summary>
    Private Function oneChecking(Row As Integer, inChecked As Boolean, Optional ValueChange As Boolean = True) As Boolean
        Dim sw As FarPoint.Win.Spread.SheetView = sprList.Sheets(0)

        If inChecked = False Then
            sw.Cells(Row, sw.Columns("C").Index).Value = inChecked
            Return True
        End If

        '----- 필수 체크
        Dim GG, gd, Yoil, jyHang, jyMok, jyGwa As String
        GG = Trim(sw.Cells(Row, sw.Columns("코드").Index).Value)
        gd = Trim(sw.Cells(Row, sw.Columns("사용자").Index).Value)
        Dim jyAuto As Double = CDbl(NumericV(sw.Cells(Row, sw.Columns("Auto").Index), 0))
        Yoil = Trim(sw.Cells(Row, sw.Columns("일자").Index).Value)
        jyHang = Trim(sw.Cells(Row, sw.Columns("항").Index).Value)
        jyMok = Trim(sw.Cells(Row, sw.Columns("목").Index).Value)
        jyGwa = Trim(sw.Cells(Row, sw.Columns("부서").Index).Value)

        '20181023 추가 - 마약류통합관리 보고 체크
        Dim jyMywh As String = Trim(sw.Cells(Row, sw.Columns("마약류통합관리").Index).Value)

        ' Rows with an empty 코드 skip every guard and can always be checked.
        If Trim(GG) <> "" Then
            If jyMywh = "1" Then
                Msg("마약류통합관리시스템에 보고가 완료된 데이터 입니다. 변경하시려면 보고를 취소후 변경하십시오.", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            ' Acting_Locked is called for its Boolean result here; a row with acting already done
            ' cannot be selected until the acting is cancelled.
            If Acting_Locked(Row) = True Then
                Msg("액팅처리된 데이터 입니다." & vbNewLine & "취소하시려면 액팅 취소후 선택하세요.", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            ' Applies only when Setup94 is "Y". Dates compare as yyyymmdd strings, so "20041201" >
            ' "20041130" is True. Users whose Part is "9" bypass this ownership rule, as does the
            ' owner, compared case-insensitively.
            If UCase(WSREC.Setup94) = "Y" AndAlso Trim(GG) <> "" And Trim(gd) <> "" And _
               UCase(CurrentUser.ID) <> UCase(gd) And Trim(Yoil) > "20041130" And Trim(CurrentUser.Part) <> "9" Then
                ' Row is zero-based, so Row + 1 gives the line number the user sees.
                Msg(Row + 1 & "줄은 다른 사용자가 등록한 코드입니다. 삭제할수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            Dim JiwonStr As String = ""
            ' Department codes compare as strings, so "01" to "05" and "09" pass and "06" does
            ' not. JiwonExist fills JiwonStr with the name of the place that already processed the
            ' order, for use in the message.
            If Strings.Left(WSREC.Setup22, 1) = "Y" And (WSREC.YakukYn Or WSREC.JusasilYn Or WSREC.IhakYn Or WSREC.GumsasilYn Or WSREC.XrayYn Or WSREC.PandokYn) And _
                (Trim(jyGwa) < "06" Or Trim(jyGwa) = "09") And jyAuto > 0 Then

                If JiwonExist(_calcRecord, Yoil, GG, jyAuto, jyGwa, JiwonStr, Hanbang) = True Then
                    Msg(Row + 1 & "줄 코드 " & GG & " 는  " & JiwonStr & " 에서 이미 처리된 데이타입니다. " & vbNewLine & JiwonStr & "에 문의하세요....", MessageBoxButtons.OK, 1, "")
                    Return False
                End If
            End If

            '식사이후 비급여제(09 관) 제외 하고 식사후 체크 불가 => 20101213
            If Trim(jyHang) = "02" And Strings.Left(jyMok, 1) = "9" Then
                ' Only for 항 "02" with a 목 starting with "9". Once the kitchen has flagged the
                ' item served, the row cannot be selected.
                If FdCheck(Yoil, GG, jyAuto) = True Then
                    Msg("코드 " & GG & " 는  배식이 완료된 데이터입니다.!!" & vbNewLine & "식당에 문의하세요....", MessageBoxButtons.OK, 1, "")
                    Return False
                End If
            End If
        End If

        If ValueChange = True Then
            sw.Cells(Row, sw.Columns("C").Index).Value = inChecked
        End If

        Return True
    End Function
    ''' <summary>
    ''' True when any fd row for this business unit, chart, date, code and auto number has at least
    ''' one of the three serving flags set to '1'.
    ''' </summary>
    Private Function FdCheck(ByVal Ymd As String, ByVal ysCode As String, ByVal jyAuto As Double) As Boolean

        Dim strSQL As String = " SELECT fd_chart FROM fd "
        strSQL += " WHERE fd_saup = '" & MySqlHelper.EscapeString(_calcRecord.Saup & "") & "' "
        strSQL += " AND fd_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        strSQL += " AND fd_chart = '" & MySqlHelper.EscapeString(_calcRecord.Chart & "") & "' "
        strSQL += " AND fd_yscode = '" & MySqlHelper.EscapeString(ysCode & "") & "' "
        strSQL += " AND fd_jyauto = " & jyAuto & " "
        strSQL += " AND ( fd_bchk = '1' OR fd_lchk = '1' or fd_dchk = '1' )"

        If My_SELECT(myCon, strSQL, WSREC.DBDir).Rows.Count = 0 Then
            FdCheck = False
        Else
            FdCheck = True
        End If

    End Function
    Private Sub 선택_Click(sender As Object, e As EventArgs) Handles 선택.Click
        ' ContextMenu.Tag holds the row number that the right-click handler stored just before
        ' showing the menu.
        Call oneChecking(Val(ContextMenu.Tag), True)
    End Sub
    Private Sub 취소_Click(sender As Object, e As EventArgs) Handles 취소.Click
        Call oneChecking(Val(ContextMenu.Tag), False)
    End Sub
    ''' <summary>
    ''' With no block selection, only myRow is checked, falling back to the active row; with no
    ''' active row (-1) the result is False. With a block selection, every row selected in the
    ''' active column is checked and the first processed row returns True.
    ''' </summary>
    Private Function JojeChk_Selected(Optional myRow As Integer = -1, Optional YongbupCheck As Boolean = False) As Boolean
        With sprList.Sheets(0)
            '조제여부 검사 
            Dim JojeChk = Function(innerRow As Integer) As Boolean
                              ' Empty or non-numeric Auto values become 0, and JojeWhere_Gu treats
                              ' 0 as never processed.
                              If JojeWhere_Gu(.Cells(innerRow, .Columns("부서").Index).Value, .Cells(innerRow, .Columns("사용자").Index).Value, CDbl(NumericV(.Cells(innerRow, .Columns("Auto").Index), 0)), _
                              .Cells(innerRow, .Columns("일자").Index).Value, YongbupCheck) Then Return True

                              Return False
                          End Function

            If Not IsBlockedSpread(sprList, sprList.ActiveSheetIndex) Then
                If myRow < 0 Then myRow = .ActiveRowIndex

                If myRow > -1 Then
                    Return JojeChk(myRow)
                End If
            Else
                For i As Integer = 0 To .RowCount - 1
                    If .IsSelected(i, .ActiveColumnIndex) Then
                        If JojeChk(i) Then Return True
                    End If
                Next
            End If
        End With
        Return False
    End Function
    ''' <summary>
    ''' True when the order has already been processed where it goes: its department Gwa (부서) has
    ''' dispensed it. For a usage change (YongbupCheck) an acted order counts as processed too, since
    ''' the usage sets its acting times.
    ''' </summary>
    Private Function JojeWhere_Gu(Gwa As Object, User As Object, jyAuto As Double, Ymd As Object, Optional YongbupCheck As Boolean = False) As Boolean
        ' Rows without an auto number have no saved record yet, so nothing can have been
        ' processed.
        If jyAuto <= 0 Then Return False
        Dim jy As jyRecord = GetPrevJyRecord(Trim(Ymd & ""), "", CLng(jyAuto))
        ' An Auto of 0 in the returned record means no saved order matched the date and auto
        ' number.
        If jy.Auto = 0 Then Return False
        If pelnodexModCommon.clsJiwon.YakGuk.JojeChk(jy.ysCode, jy.jrAuto, jy.Auto, _calcRecord.Chart, jy.Ymd, True, Trim(Gwa & "")) Then Return True
        ' An order whose Bilto is 1 only counts as processed when the usage is being changed.
        Return YongbupCheck AndAlso jy.Bilto = 1
    End Function
    '용법 조건에 따라 세팅 => 20101025
    Private Function getBrGubun(ByVal Gu As String, ByVal weCode As String, ByVal bCode As String, ByRef hCode As String) As String
        Dim Brgu As String = ""

        If UCase(Trim(Gu)) = "M" Then
            ' In Hanbang mode only bCode "01" maps to a code. Every other value clears hCode,
            ' which then yields group "04".
            If Hanbang = True Then
                Select Case bCode
                    Case "01" : hCode = "03"
                    Case Else : hCode = ""
                End Select
            Else
                Select Case bCode
                    Case "01" : hCode = "03"
                    Case "02" : hCode = "04"
                    Case "03" : hCode = "09"
                    Case "04" : hCode = "06"
                    Case "05" : hCode = "10"
                    Case Else : hCode = ""
                End Select
            End If
        End If

        ' An empty hCode, including one just cleared above, falls back to group "04".
        If Trim(hCode) = "" Then Brgu = "04"

        If Trim(hCode) = "03" Then
            ' For 03 and 04, an empty weCode keeps group "04"; otherwise the group becomes "13" or
            ' "14".
            If Trim(weCode) = "" Then
                Brgu = "04"
            Else
                Brgu = "13"
            End If

        ElseIf Trim(hCode) = "04" Then
            If Trim(weCode) = "" Then
                Brgu = "04"
            Else
                Brgu = "14"
            End If

        ElseIf Trim(hCode) = "06" Or Trim(hCode) = "08" Or Trim(hCode) = "09" Or Trim(hCode) = "10" Or Trim(hCode) = "11" Or Trim(hCode) = "12" Then
            ' Builds "1" plus the second digit, for example "06" to "16". The two-digit values
            ' 10–12 are then replaced by "1A", "1B" and "1C", since the second digit alone would
            ' collide with 00–02.
            Brgu = "1" & Mid(hCode, 2, 1)

            If Trim(hCode) = "10" Then
                Brgu = "1A"
            ElseIf Trim(hCode) = "11" Then
                Brgu = "1B"
            ElseIf Trim(hCode) = "12" Then
                Brgu = "1C"
            End If

        ElseIf Trim(hCode) = "01" Then
            Brgu = "11"

        ElseIf Trim(hCode) = "02" Then
            Brgu = "12"
        End If

        Return Brgu
    End Function

    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        With sprList.Sheets(0)
            ' An empty list ignores every click, so the row and column lookups below always have
            ' rows to read.
            If .RowCount = 0 Then Exit Sub

            If e.Button = Windows.Forms.MouseButtons.Right Then
                If e.ColumnHeader = True Then
                    Select Case e.Column
                        ' Right-clicking one of these headers shows txtSpread as a search box for
                        ' that column, tagged with the column's own Tag. SprHeader_Ctrl is given
                        ' the spread, the column and the text box.
                        Case .Columns("명칭").Index, .Columns("일투").Index, .Columns("D").Index
                            txtSpread.Text = ""
                            txtSpread.Visible = True

                            txtSpread.Tag = .Columns(e.Column).Tag
                            txtSpread.Focus()

                            SprHeader_Ctrl(sprList, e.Column, txtSpread, 0, -1)
                    End Select
                Else
                    ' Moves the active cell to the clicked one first, so JojeChk_Selected checks
                    ' the clicked row or block.
                    SetActiveCell_RClick(sprList, e)

                    If e.Column = .Columns("용법").Index Then
                        If JojeChk_Selected(YongbupCheck:=True) Then
                            Msg("처리완료된 약품이 존재합니다. 용법을 변경할 수 없습니다.", MessageBoxButtons.OK, 1, "")
                            Exit Sub
                        End If

                        Dim GG, ChartGu, Yoil, Yongbup, Etc, buser, Jiwon, Hang, Mok, Gu As String
                        Dim dose As Integer
                        ' ChartGu and GG are both read from column "G".
                        ChartGu = Trim(.Cells(e.Row, .Columns("G").Index).Value) '입원,외래,약국,기타구분
                        GG = Trim(.Cells(e.Row, .Columns("G").Index).Value)

                        Yoil = Trim(.Cells(e.Row, .Columns("예").Index).Value)
                        dose = CInt(Val(.Cells(e.Row, .Columns("D").Index).Value))
                        Yongbup = Trim(.Cells(e.Row, .Columns("용법").Index).Value)
                        Etc = Trim(.Cells(e.Row, .Columns("참고사항").Index).Value)
                        buser = Trim(.Cells(e.Row, .Columns("부서").Index).Value)
                        Jiwon = Trim(.Cells(e.Row, .Columns("지원").Index).Value)
                        Hang = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                        Mok = Trim(.Cells(e.Row, .Columns("목").Index).Value)

                        ' Hang is passed ByRef, so for rows whose "G" is "M" it is replaced here
                        ' by the code mapped from the department. The condition below then tests
                        ' that mapped value.
                        Gu = getBrGubun(GG, Yoil, buser, Hang)

                        If (Trim(Yoil) <> "" And (Trim(Hang) = "04" Or Trim(Hang) = "03")) Or Trim(Hang) = "02" _
                            Or ((Trim(buser) = "03" Or Trim(buser) = "04" Or Trim(buser) = "05") And UCase(ChartGu) = "M") Then
                            ' These rows get their usage through FluidCheck, which can cancel the
                            ' whole action. The usage is re-read afterwards because FluidCheck may
                            ' have changed the cell.
                            If Not FluidCheck(ysCode, ysMyung, e.Row, Gu, Mok, Yongbup, Etc, dose) Then Exit Sub

                            Yongbup = Trim(.Cells(e.Row, .Columns("용법").Index).Value)
                        ElseIf Trim(Gu) <> "" Then
                            Dim TempCls As Object, ReturnStr As String = "", strBrchk() As String
                            ' The lookup lives in pelnodexSeek.dll, loaded by reflection. It is
                            ' given "H" or "Y" by Hanbang mode and the usage group, and returns a
                            ' comma-separated string.
                            TempCls = DllReflection("pelnodexSeek.dll", "clsSeek")
                            TempCls.BrSearch(WSREC, myCon, IIf(Hanbang = True, "H", "Y"), ReturnStr, Gu)
                            strBrchk = Split(ReturnStr, ",")

                            ' An empty first field ends the handler without changing anything.
                            ' When a second field exists, it is written into the 용법 cell.
                            If Trim(strBrchk(0)) = "" Then Exit Sub

                            If strBrchk.Length > 1 Then
                                .Cells(e.Row, .Columns("용법").Index).Value = strBrchk(1)
                            End If
                        End If

                        Yongbup = Trim(.Cells(e.Row, .Columns("용법").Index).Value)
                        ' The final usage is handed to MultiYongbupAdd along with the 코드 and 용법
                        ' column indexes of the active sheet.
                        MultiYongbupAdd(sprList.ActiveSheet, .Columns("코드").Index, Yongbup, .Columns("용법").Index, False)
                    Else
                        ' Any other column opens the 선택/취소 menu, with the row stored in Tag for
                        ' those handlers to read.
                        ContextMenu.Tag = e.Row
                        ContextMenu.Show(Cursor.Position)
                    End If
                End If
            Else
                If e.ColumnHeader = True Then
                    Select Case e.Column
                        Case .Columns("C").Index
                            ' The header Tag holds the current all-selected state as "1" or "". It
                            ' is flipped here, and the matching 전체선택 or 전체취소 menu item is clicked
                            ' to do the work.
                            Dim mBool As String = Trim(.ColumnHeader.Cells(0, e.Column).Tag)
                            mBool = IIf(mBool = "1", "", "1")

                            .ColumnHeader.Cells(0, e.Column).Tag = mBool

                            If mBool = "1" Then
                                전체선택.PerformClick()
                            Else
                                전체취소.PerformClick()
                            End If
                        Case .Columns("가루x").Index, .Columns("따로포장").Index, .Columns("타상병진료").Index
                            CheckAll_SpreadHeader(sender, e)
                        Case .Columns("T1").Index, .Columns("T2").Index, .Columns("T3").Index, .Columns("T4").Index, .Columns("T5").Index, .Columns("T6").Index
                            If Not JrActCheck Then
                                ' mBool keeps the old header state: when the old state was "1" the
                                ' rows are set to False, otherwise to True, while the Tag flips.
                                Dim mBool As String = Trim(.ColumnHeader.Cells(0, e.Column).Tag)
                                .ColumnHeader.Cells(0, e.Column).Tag = IIf(mBool = "1", "", "1")

                                For FRow As Integer = 0 To .RowCount - 1
                                    '약품이 비어 있을수도 있으므로 이후에 체크 해줌 => 20160525
                                    If Trim(.Cells(FRow, e.Column + 1).Value) <> "" Then
                                        ' The column right after each T column must hold a drug,
                                        ' or the row is skipped. Rows locked by Yakguk_Locked,
                                        ' Acting_Locked or a locked cell keep their value, and
                                        ' T_Chk runs for each row that changed.
                                        If Not Yakguk_Locked(FRow) And Not Acting_Locked(FRow) AndAlso Not .Cells(FRow, e.Column).Locked Then
                                            .Cells(FRow, e.Column).Value = IIf(mBool = "1", False, True)
                                            T_Chk(FRow)
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                Else
                    If e.Column = .Columns("C").Index Then
                        ' Only validates, without writing, because the click itself toggles the
                        ' check. On failure the cell is locked so this click cannot tick it.
                        If oneChecking(e.Row, True, False) = False Then
                            .Cells(e.Row, e.Column).Locked = True
                            Exit Sub
                        End If
                    End If

                    ' Both are called before the column-specific handling below, and their Boolean
                    ' results are discarded here.
                    Yakguk_Locked(e.Row)
                    Acting_Locked(e.Row)

                    Select Case e.Column
                        Case .Columns("용법").Index
                            Dim cellbr As New GcComboBoxCellType
                            cellbr.ListColumns.Add("코드")
                            cellbr.ListColumns.Add("명칭")

                            cellbr.ListColumns(0).Width = 60
                            cellbr.ListColumns(1).Width = 200

                            cellbr.DropDownMaxHeight = 600
                            cellbr.DropDown.Width = 260
                            cellbr.TextSubItemIndex = 0

                            Dim ChartGu, Yoil, Gu, buser, Hang As String
                            ChartGu = Trim(.Cells(e.Row, .Columns("G").Index).Value) '입원,외래,약국,기타구분
                            Yoil = Trim(.Cells(e.Row, .Columns("예").Index).Value)
                            buser = Trim(.Cells(e.Row, .Columns("부서").Index).Value)
                            Hang = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                            ' Hang is ByRef here as well, so it may be overwritten with the mapped
                            ' code before the value is used again.
                            Gu = getBrGubun(ChartGu, Yoil, buser, Hang)

                            ' The daily dose from column D, which defaults to 1 when the cell is
                            ' empty or not numeric.
                            Dim Nums As Integer = Convert.ToInt32(NumericV(.Cells(e.Row, .Columns("D").Index), 1))

                            ' Lists the _branchTable entries whose br_code starts with the group
                            ' prefix. The code shown is br_code from its third character on.
                            For Each drr As DataRow In _branchTable.Select(String.Format("SUBSTRING(br_code, 1, 2) = '{0}'", Gu))
                                Dim strToyak As String = Trim(drr("br_toyak") & ""), toyakCnt As Integer = 0

                                ' toyakCnt counts the '1' characters in br_toyak. For example,
                                ' "10101" gives 3.
                                For Each ch As Char In strToyak
                                    If ch = "1" Then toyakCnt += 1
                                Next

                                Dim strCode As String = Mid(Trim(drr("br_code")), 3)
                                Dim strMyung As String = Trim(drr("br_myung") & "")

                                ' In group "13", an entry is offered only when its count equals
                                ' the daily dose, so "10101" appears only when D is 3. In every
                                ' other group, all entries are offered.
                                If Nums = toyakCnt OrElse Gu <> "13" Then
                                    cellbr.Items.Add(New ListItemInfo(New Object() {strCode, strMyung}))
                                End If
                            Next

                            If cellbr.Items.Count > 0 Then
                                .Cells(e.Row, .Columns("용법").Index).CellType = cellbr
                                ' Sends Alt+Down to open the new drop-down at once. When no entry
                                ' matches, the cell reverts to a plain text cell.
                                SendKeys.Send("%{Down}")
                            Else
                                .Cells(e.Row, .Columns("용법").Index).CellType = New TextCellType
                            End If
                        Case .Columns("T1").Index, .Columns("T2").Index, .Columns("T3").Index, .Columns("T4").Index, .Columns("T5").Index, .Columns("T6").Index
                            If Not JrActCheck Then
                                ' When JrActCheck is False, a locked time cell means the acting is
                                ' already done, and the user is told to cancel the acting before a
                                ' DC.
                                If .Cells(e.Row, e.Column).Locked Then
                                    Msg("액팅된 항목은 액팅 취소 후 DC 처리를 해주세요.", MessageBoxButtons.OK, 1, "")
                                    Exit Sub
                                End If
                            End If
                    End Select
                End If
            End If
        End With
    End Sub
End Class
