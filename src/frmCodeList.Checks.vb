' Validates and bulk-edits the rows of the sprList grid, where each saved row carries a jyRecord
' in the Tag of column 0. Values typed into the floating txtSpread box reach the grid through
' txtSpread_KeyDown, which calls either ChangeAll_Myung or ilto_Divide_Input. Single-cell edits
' are checked in sprList_EditModeOff. Before saving, CanSave_ByJoje compares every row against its
' previous record. Yakguk_Locked, Acting_Locked and IsNimsReportCompleted both answer whether a
' row is frozen and lock that row's cells as a side effect, so the bulk routines call them per row
' and skip frozen rows.
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModels
Imports pelnodexModels.Views
Imports ComPublic
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.modCalculate
Imports pelnodexModCommon.modJYSubs
Imports pelnodexModCommon.JyRepository
Imports pelnodexModCommon.clsJiwon
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    '심사/약국청구 조회에서 호출했는지 구분
    '진료내역 DB

    Function FluidCheck(ysCode As String, Myung As String, Row As Integer, Optional brGubun As String = "", Optional mCode As String = "", Optional Yongbup As String = "", Optional Extend As String = "", Optional Haesu As Integer = 0) As Boolean
        Dim frmList As New ComPublic.frmYongbupChamgo
        Dim Yongbup1 As String = ""
        Dim Yongbup2 As String = ""

        ' The Hanbang flag is passed through to the reference dialog alongside the row's details.
        frmList.YongbupChamgoShow(ysCode, Myung, Row, brGubun, mCode, Yongbup, Extend, Yongbup1, Yongbup2, Hanbang, Haesu)
        ' If both usage strings are still empty after the dialog, the function returns False and
        ' leaves the row untouched; otherwise they go into the 용법 and 참고사항 cells of Row.
        If Yongbup1 = "" And Yongbup2 = "" Then Return False
        With sprList.ActiveSheet
            .Cells(Row, .Columns("용법").Index).Value = Yongbup1
            .Cells(Row, .Columns("참고사항").Index).Value = Yongbup2
        End With
        Return True
    End Function

    ''' <summary>
    ''' Writes Yongbup into column Col of every selected row whose sCol cell is non-blank, scanning
    ''' only up to the last row holding data. With YeweAdd, cells that already hold text are kept
    ''' and only empty ones are filled.
    ''' </summary>
    Private Sub MultiYongbupAdd(sv As SheetView, sCol As Integer, Yongbup As String, Col As Integer, Optional YeweAdd As Boolean = False)
        With sv
            For r = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .IsSelected(r, Col) Then
                    If Trim(.Cells(r, sCol).Value) <> "" Then
                        If YeweAdd Then
                            If Trim(.Cells(r, Col).Value) = "" Then .Cells(r, Col).Value = Trim(Yongbup)
                        Else
                            .Cells(r, Col).Value = Trim(Yongbup)
                        End If
                    End If
                End If
            Next
            ' Clearing the selection stops a later call from reapplying the value to the same
            ' cells.
            .ClearSelection()
        End With
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and the sender's name decides between checking and
    ''' unchecking. Because the lock tests are joined with Or rather than OrElse, both of them run
    ''' for every row, and each one can lock that row's cells.
    ''' </summary>
    Private Sub 전체선택_Click(sender As Object, e As EventArgs) Handles 전체선택.Click, 전체취소.Click
        Dim Check As Boolean
        Check = IIf(sender.Name = 전체선택.Name, True, False)
        For r As Integer = 0 To sprList.Sheets(0).RowCount - 1
            If Yakguk_Locked(r) Or Acting_Locked(r) Then Continue For
            Call oneChecking(r, Check, True)
        Next
    End Sub

    ''' <summary>
    ''' Sets column ColTag on many rows at once. In Blocked mode it only proceeds when the active
    ''' column is SelCol and row SelRow has 항 "03" with 목 "10" or "90", and then it prompts for the
    ''' value. Otherwise the value comes from txtSpread.
    ''' </summary>
    Private Sub ilto_Divide_Input(ColTag As String, Optional Blocked As Boolean = False, Optional SelRow As Integer = 0, Optional SelCol As Integer = 0)
        With sprList.ActiveSheet
            Dim Tot As Decimal
            Dim s As String
            Dim Item As New TagConverter(Of String, Integer)(Function(colName) .Columns(colName).Index)
            Dim jr As String
            Dim myong As String
            Dim biyong As String
            If Blocked Then
                If .ActiveColumnIndex <> SelCol Then Exit Sub
                jr = Trim(.Cells(SelRow, Item("항")).Value)
                myong = Trim(.Cells(SelRow, Item("목")).Value)
                If jr = "03" And (myong = "10" Or myong = "90") Then
                    ' A blank entry, including the blank that InputBox returns on cancel, exits
                    ' without changing anything.
                    biyong = InputBox("`" + ColTag + "`의 값을 입력해주세요.", "일투 또는 횟수를 입력해주세요.")
                    If Trim(biyong) = "" Then Exit Sub
                    If Not IsNumeric(biyong) Then
                        Msg("숫자형식만 입력해주세요.", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                    Tot = biyong
                Else
                    Exit Sub
                End If
            Else
                s = Trim(txtSpread.Text)
                If Not IsNumeric(s) Then Exit Sub
                Tot = s
            End If
            Select Case ColTag
                Case "일투"
                    ' 일투 goes through CSng and is then rounded to 4 decimals, so 0.333333 becomes
                    ' 0.3333.
                    Tot = Round(CSng(Tot), 4)
                Case "D"
                    ' Math.Round on a Decimal rounds half to even, so a D value of 2.5 becomes 2
                    ' and 3.5 becomes 4.
                    Tot = Math.Round(Tot, 0)
            End Select
            For r As Integer = 0 To sprList.ActiveSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If Yakguk_Locked(r) Or Acting_Locked(r) Then
                    Continue For
                End If
                ' In Blocked mode, a block selection limits the change to selected cells in the
                ' active column; without one, only the active row is changed.
                If Blocked Then
                    If IsBlockedSpread(sprList, sprList.ActiveSheetIndex) Then
                        If .IsSelected(r, .ActiveColumnIndex) Then
                        Else
                            Continue For
                        End If
                    Else
                        If r <> .ActiveRowIndex Then Continue For
                    End If
                End If
                Dim jy As jyRecord = .Cells(r, 0).Tag
                ' Rows with no ysCode in their record are skipped, and so are rows flagged "1" in
                ' 마약류통합관리.
                If String.IsNullOrEmpty(jy.ysCode) Then Continue For
                If Trim(.Cells(r, Item("마약류통합관리")).Value) = "1" Then Continue For
                '조제완료된건 조제일투 입력불완전처리
                If YakGuk.JojeChk(jy.ysCode, jy.jrAuto, jy.Auto, _calcRecord.Chart, jy.Ymd, False, "01") Then
                    ' And binds tighter than Or here, so the test reads (일투 and Tot above the
                    ' previous Ilto) or (D and Tot above the previous Haesu). A rejected row only
                    ' shows a message, and the loop carries on with the remaining rows.
                    Dim prevJyRecord = GetPrevJyRecord(jy.Ymd, jy.ysCode)
                    If ColTag = "일투" And Tot > prevJyRecord.Ilto Or ColTag = "D" And Tot > prevJyRecord.Haesu Then
                        Call Msg(r + 1 & "줄은 이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!")
                    Else
                        .Cells(r, Item(ColTag)).Value = Tot
                    End If
                Else
                    .Cells(r, Item(ColTag)).Value = Tot
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Returns "향정" when ys_etc2 is "1", "마약" when it is "2", and "" for any other value, for an
    ''' unknown code, or whenever Hanbang is set.
    ''' </summary>
    Private Function HyangCheck(ysCode As String, Optional Hanbang As Boolean = False) As String
        If Hanbang Then Return ""
        Dim sql As String
        Dim Sdt As DataTable
        Dim rtnVal As String = ""
        sql = " SELECT ys_etc2 FROM ys "
        ' Appending "" turns a Nothing code into an empty string before it is escaped.
        sql = sql & " WHERE ys_code = '" & MySqlHelper.EscapeString(ysCode & "") & "' "
        Sdt = My_SELECT(myCon, sql, WSREC.DBDir)
        If Sdt.Rows.Count > 0 Then
            Select Case Trim(Sdt.Rows(0).Item("ys_etc2") & "")
                Case "1"
                    rtnVal = "향정"
                Case "2"
                    rtnVal = "마약"
            End Select
        End If
        Return rtnVal
    End Function

    Private Sub txtSpread_Leave(sender As Object, e As System.EventArgs) Handles txtSpread.Leave
        ' Clearing and hiding the box on leave means a value left in it is never applied later.
        txtSpread.Text = ""
        txtSpread.Visible = False
    End Sub

    Private Sub txtSpread_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSpread.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim myTag As String
            ' The box's Tag names the target: "명칭" renames every row, and any other tag is used as
            ' the column tag for ilto_Divide_Input in its non-blocked mode, which reads
            ' txtSpread.Text.
            myTag = Trim(txtSpread.Tag)
            If myTag = "명칭" Then
                ChangeAll_Myung(Trim(txtSpread.Text))
            Else
                ilto_Divide_Input(myTag)
            End If
            ' Moving focus back to the grid raises txtSpread.Leave, which empties and hides the
            ' box.
            sprList.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loops to RowCount rather than the last row with data, so every unlocked row gets the new
    ''' name, blank rows included.
    ''' </summary>
    Private Sub ChangeAll_Myung(myung As String)
        With sprList.ActiveSheet
            For r As Integer = 0 To .RowCount - 1
                If Yakguk_Locked(r) Or Acting_Locked(r) Then Continue For
                .Cells(r, .Columns("명칭").Index).Value = myung
            Next
        End With
    End Sub

    Private Sub sprList_EditModeOff(sender As Object, e As System.EventArgs) Handles sprList.EditModeOff
        With sprList.Sheets(0)
            ' Only rows carrying a jyRecord are validated; blank or unsaved rows exit straight
            ' away.
            If Not TypeOf .Cells(.ActiveRowIndex, 0).Tag Is jyRecord Then Exit Sub
            Dim r As Integer = .ActiveRowIndex
            Dim c As Integer = .ActiveColumnIndex
            Dim jy As jyRecord = .Cells(r, 0).Tag
            Select Case c
                Case .Columns("일투").Index                          '조제일투량 조절
                    ' Rows with no 코드, or with "M" in G, are not checked.
                    If Trim(.Cells(r, .Columns("코드").Index).Value) = "" Or Trim(.Cells(r, .Columns("G").Index).Value) = "M" Then
                        Exit Sub
                    End If
                    Dim Tot As Double = CDbl(NumericV(.Cells(r, .Columns("일투").Index), 0))
                    ' When YakGuk.JojeChk reports the row as dispensed, an increase above the
                    ' recorded Ilto is undone by writing jy.Ilto back; a decrease is allowed.
                    If YakGuk.JojeChk(jy.ysCode, jy.jrAuto, jy.Auto, _calcRecord.Chart, jy.Ymd, False, "01") Then
                        If Tot > jy.Ilto Then
                            Msg("이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!")
                            .Cells(r, .Columns("일투").Index).Value = jy.Ilto
                            Exit Sub
                        End If
                    End If
                    ' Zero or negative input only shows a message, and the typed value stays in
                    ' the cell.
                    If Tot <= 0 Then
                        Msg("일투여량 입력이 잘못되었습니다.!!!")
                        Exit Sub
                    End If
                    ' Dates are yyyyMMdd strings of fixed width, so string comparison against the
                    ' cutoff orders them correctly. From the cutoff onward, 4 decimals are kept;
                    ' before it, 2. A tiny value such as 0.00004 under the newer rule triggers a
                    ' warning, and the typed value is left unrounded.
                    If Round(Tot, 4) < 0.0001 And Trim(_calcRecord.Ymd) >= "20110901" Then
                        Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf & "일투여량은 소숫점다섯째자리에서 반올림합니다.!!")
                    Else
                        If Round(Tot, 2) < 0.01 And Trim(_calcRecord.Ymd) < "20110901" Then
                            Msg("일투여량 입력을 확인하세요.!!!" & vbCrLf & "일투여량은 소숫점셋째자리에서 반올림합니다.!!")
                            Exit Sub
                        End If
                        .Cells(r, .Columns("일투").Index).Value = IIf(Trim(_calcRecord.Ymd) < "20110901", Round(Tot, 2), Round(Tot, 4))
                    End If
                Case .Columns("D").Index
                    Dim Haesu As Double = CDbl(NumericV(.Cells(r, .Columns("D").Index), 0))
                    ' The same rule applies to D: an increase on a dispensed row is reverted to
                    ' jy.Haesu, and any other change is kept.
                    If YakGuk.JojeChk(jy.ysCode, jy.jrAuto, jy.Auto, _calcRecord.Chart, jy.Ymd, False, "01") Then
                        If Haesu > jy.Haesu Then
                            Msg("이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!")
                            .Cells(r, .Columns("D").Index).Value = jy.Haesu
                            Exit Sub
                        End If
                    End If
                Case .Columns("용법").Index
                    ' An unchanged 용법 needs no check. If JojeChk_Selected(-1, True) reports the
                    ' processed state, the original jy.Yongbup is restored.
                    If Trim(.Cells(r, .Columns("용법").Index).Value) = jy.Yongbup Then Exit Select
                    If JojeChk_Selected(-1, True) Then
                        Msg("이미 처리완료된 건입니다. 용법을 변경할 수 없습니다.")
                        .Cells(r, .Columns("용법").Index).Value = jy.Yongbup
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Stops at the first row that breaks a rule, shows the 1-based row number (index 2 is reported
    ''' as "3번째"), and returns False. It returns True only when every jyRecord row passes.
    ''' </summary>
    Private Function CanSave_ByJoje() As Boolean
        With sprList.Sheets(0)
            For r As Integer = 0 To .RowCount - 1
                If Not TypeOf .Cells(r, 0).Tag Is jyRecord Then Continue For
                Dim jy As jyRecord = .Cells(r, 0).Tag
                Dim Ilto As Double = CDbl(NumericV(.Cells(r, .Columns("일투").Index), 0))
                Dim Haesu As Double = CDbl(NumericV(.Cells(r, .Columns("D").Index), 0))
                Dim Yongbup As String = Trim(.Cells(r, .Columns("용법").Index).Value)
                ' Each row's current 일투, D and 용법 are compared with the record returned by
                ' GetPrevJyRecord for the same date, code and Auto.
                Dim prevJyRecord = GetPrevJyRecord(jy.Ymd, jy.ysCode, jy.Auto)
                If Ilto > prevJyRecord.Ilto Or Haesu > prevJyRecord.Haesu Then
                    If JojeChk_Selected(r, False) Then
                        Msg(r + 1 & "번째 줄은 이미 조제된 항목입니다. 증량 할 수 없습니다.")
                        Return False
                    End If
                End If
                If Yongbup <> prevJyRecord.Yongbup Then
                    If JojeChk_Selected(r, True) Then
                        Msg(r + 1 & "번째 줄은 이미 처리된 항목입니다. 용법을 변경할 수 없습니다.")
                        Return False
                    End If
                End If

                ' This rule applies to Hanbang only: a row with C set whose Chuna record has
                ' already been submitted cannot be saved.
                If CBool(CellX(sprList.Sheets(0), r, "C").Value) AndAlso Hanbang AndAlso IsChunaSubmit(r, jy) Then
                    Msg(r + 1 & "번째 줄은 추나요법 처리가 완료된 항목입니다. 삭제할 수 없습니다.")
                    Return False
                End If

                ' This rule applies to non-Hanbang only. AndAlso means the report lookup, which
                ' also colors and locks the row, runs only when 일투 or D changed or C is set.
                If (Ilto <> prevJyRecord.Ilto OrElse Haesu <> prevJyRecord.Haesu OrElse CBool(CellX(sprList.Sheets(0), r, "C").Value)) AndAlso
                    Not Hanbang AndAlso IsNimsReportCompleted(r) Then
                    Msg(r + 1 & "번째 줄은 마약류통합관리시스템에 보고된 항목입니다. 수정할 수 없습니다.")
                    Return False
                End If
            Next
        End With
        Return True
    End Function


    ''' <summary>
    ''' Looks the row up by 일자 and Auto for the current Saup. When the report is found, the whole
    ''' row is turned olive and locked before True is returned.
    ''' </summary>
    Private Function IsNimsReportCompleted(row As Integer) As Boolean
        With sprList.Sheets(0)
            Dim jyDate As String = Trim(.Cells(row, .Columns("일자").Index).Value)
            Dim jyAuto As Integer = CInt(NumericV(.Cells(row, .Columns("Auto").Index), 0))
            If JyRepository.IsNimsReportCompleted(_calcRecord.Saup, jyDate, jyAuto) Then
                .Cells(row, 0, row, .ColumnCount - 1).ForeColor = Color.Olive
                .Cells(row, 0, row, .ColumnCount - 1).Locked = True
                Return True
            End If
        End With
        Return False
    End Function

    Private Function IsChunaSubmit(row As Integer, jyR As jyRecord) As Boolean
        ' The lookup uses the record's jrAuto, Auto, Saup and Ymd.
        Return ChunalistRepository.IsSubmit(jyR.jrAuto, jyR.Auto, jyR.Saup, jyR.Ymd)
    End Function

    Private Function Yakguk_Locked(Row As Integer) As Boolean
        With sprList.Sheets(0)
            ' When DrugBogoGubun is "1", the lock test is the dispensing check. It applies only to
            ' non-Hanbang rows with a saved Auto, a 코드, and 부서 "01" or "02". Any other setting
            ' falls back to the report check.
            If WSREC.DrugBogoGubun = "1" Then
                Dim YG = Trim(.Cells(Row, .Columns("코드").Index).Value)
                Dim JR As String = Trim(.Cells(Row, .Columns("항").Index).Value)
                Dim Gwa As String = Trim(.Cells(Row, .Columns("부서").Index).Value)
                Dim jyAuto As Integer = CInt(NumericV(.Cells(Row, .Columns("Auto").Index), 0))
                Dim jrAuto As Integer = CInt(NumericV(.Cells(Row, .Columns("jrAuto").Index), 0))
                Dim jyDate As String = Trim(.Cells(Row, .Columns("일자").Index).Value)
                If Not Hanbang AndAlso jyAuto > 0 AndAlso YG <> "" AndAlso (Gwa = "01" Or Gwa = "02") AndAlso YakGuk.JojeChk(YG, jrAuto, jyAuto, _calcRecord.Chart, jyDate, True, Gwa) Then '조제완료
                    ' A False result never unlocks the row, so a row locked earlier stays locked.
                    .Cells(Row, 0, Row, .ColumnCount - 1).Locked = True
                    Return True
                Else
                    Return False
                End If
            Else
                Return IsNimsReportCompleted(Row)
            End If
        End With
    End Function

    Private Function Acting_Locked(Row As Integer) As Boolean
        ' Acting data only freezes rows when the unlock option is off and Weibgu is "1"; unsaved
        ' rows, where Auto is 0, are never frozen.
        If WSREC.UnLock_ActingData = True Then Return False
        If _calcRecord.Weibgu <> "1" Then Return False
        With sprList.Sheets(0)
            Dim jyAuto As Integer = CInt(NumericV(.Cells(Row, .Columns("Auto").Index), 0))
            If jyAuto = 0 Then Return False
            Dim jyDate As String = Trim(.Cells(Row, .Columns("일자").Index).Value)
            ' Rows are stored in one table per month, named "jy" plus the first six characters of
            ' 일자. If that table does not exist, the row is treated as unlocked.
            Dim TempTblName As String = "jy" & Strings.Left(jyDate, 6)
            If TableExists(JinDB, TempTblName) = False Then Return False
            Dim sql As String = "", Ilto As Double = 0
            sql = " SELECT IFNULL(jy_bilto, 0) jy_bilto FROM " & TempTblName
            sql = sql & " WHERE jy_auto = " & jyAuto
            ' Rows with jy_dc '1' are ignored. If no row matches, Ilto stays 0 and the row is not
            ' locked.
            sql = sql & " AND jy_dc <> '1' "
            Dim Jdt As DataTable = My_SELECT(myCon, sql, JinDB)
            If Jdt.Rows.Count > 0 Then
                Ilto = CDbl(Jdt.Rows(0).Item("jy_bilto"))
            End If
            Jdt.Dispose()
            Jdt = Nothing
            If Ilto = 1 Then
                .Cells(Row, 0, Row, .ColumnCount - 1).Locked = True
                Return True
            Else
                Return False
            End If
        End With
    End Function

    Private Sub ActingColumnSet()
        With sprList.Sheets(0)
            ' All six T/Time column pairs are hidden first; the branches below then show only the
            ' pairs that are needed.
            For i As Integer = 1 To 6
                .Columns("T" & i).Visible = False
                .Columns("Time" & i).Visible = False
            Next
            ' With ActCheck set, 일투 and D become read-only and lose their highlight color, since
            ' their values come from the acting columns.
            If ActCheck Then
                .Columns("일투").Locked = True
                .Columns("D").Locked = True
                .Columns("일투").BackColor = Nothing
                .Columns("D").BackColor = Nothing
                Dim rCount As Integer = 6
                ' Counts down from 6 until a Time column holding any value is found. For example,
                ' if Time3 has a value and Time4 to Time6 are empty, rCount drops 6, 5, 4, 3 and
                ' pairs 1 to 3 are shown. If none holds a value, rCount ends at 0 and nothing is
                ' shown.
                For i As Integer = 6 To 1 Step -1
                    Dim ExistActing As Boolean = False
                    For r As Integer = 0 To .RowCount - 1
                        If Trim(.Cells(r, .Columns("Time" & i).Index).Value) <> "" Then
                            ExistActing = True
                            Exit For
                        End If
                    Next

                    If ExistActing Then
                        Exit For
                    End If
                    rCount -= 1
                Next

                For i As Integer = 1 To rCount
                    .Columns("T" & i).Visible = True
                    .Columns("Time" & i).Visible = True
                Next
            Else
                ' Without ActCheck, 일투 and D stay editable and are given the light green
                ' background.
                .Columns("일투").Locked = False
                .Columns("D").Locked = False
                .Columns("일투").BackColor = Color.FromArgb(222, 255, 222)
                .Columns("D").BackColor = Color.FromArgb(222, 255, 222)
            End If
            ' JrActCheck repeats the visibility count on its own and does not change any locking,
            ' so either flag alone can reveal the T/Time pairs.
            If JrActCheck Then
                Dim rCount As Integer = 6
                For i As Integer = 6 To 1 Step -1
                    Dim ExistActing As Boolean = False
                    For r As Integer = 0 To .RowCount - 1
                        If Trim(.Cells(r, .Columns("Time" & i).Index).Value) <> "" Then
                            ExistActing = True
                            Exit For
                        End If
                    Next

                    If ExistActing Then
                        Exit For
                    End If
                    rCount -= 1
                Next
                For i As Integer = 1 To rCount
                    .Columns("T" & i).Visible = True
                    .Columns("Time" & i).Visible = True
                Next
            End If
        End With
    End Sub

    Private Sub sprList_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprList.ButtonClicked
        With sprList.Sheets(0)
            ' Only buttons in the columns tagged T1 to T6 are handled, and each click is passed on
            ' with the clicked row.
            Select Case Trim(.Columns(e.Column).Tag)
                Case "T1", "T2", "T3", "T4", "T5", "T6"
                    T_Chk(e.Row)
            End Select
        End With
    End Sub
End Class
