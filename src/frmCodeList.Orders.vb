' Loads treatment order rows for a date range from the repository into the first sheet of the
' sprList grid and prepares them for review and editing. codeList is the entry point: it stores
' the jrRecord in _calcRecord, sets the search dates, builds _jyRepository and then calls
' ListLoad. jyInserting and GetPrevJyRecord both read _jyRepository and _calcRecord, so they only
' work after codeList has run. jyInserting appends the rows and marks the last row of each
' treatment date. It also colours holiday dates and restricted orders, and when acting checks are
' on it fills up to six time slots per row. NumericV and GetPrevJyRecord are small helpers for
' reading cell numbers and fetching one earlier order.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.clsPA
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Queries jyTbl between Fymd and Lymd for the current ysCode/ysMyung filter and appends every
    ''' result to the grid. Returns False and leaves the grid untouched when the query yields no
    ''' rows, otherwise True.
    ''' </summary>
    Private Function jyInserting(jyTbl As String, Fymd As String, Lymd As String) As Boolean
        Dim TempYmd As String = ""
        Dim jyRows = _jyRepository.GetAllCodeList(jyTbl, _calcRecord, Fymd, Lymd, ysCode, ysMyung, 0)
        If jyRows.Count = 0 Then
            Return False
        Else
            With sprList.Sheets(0)
                Dim LockTxt As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
                ' New rows go after whatever the sheet already holds, so curRow starts at the old
                ' count and the sheet is grown once for the whole batch before filling.
                Dim curRow As Integer = .RowCount
                .RowCount += jyRows.Count
                ' Sorting by date and then Dup keeps each treatment date contiguous, which the
                ' date-group marking below relies on.
                For Each jyRow In jyRows.OrderBy(Function(s) s.Ymd).ThenBy(Function(s) s.Dup)
                    ' A row without a code is labelled as a symptom entry in the 구분 column.
                    If jyRow.ysCode = "" Then jyRow.Jy1 = "증상"
                    jyRow.ActingTime = jyRow.Etc24
                    Dim TempGHCheck As String = GonghyuCheck(jyRow.Ymd)
                    ' Comparison is left to right, so this is (Trim(TempGHCheck) = "N") = True: a
                    ' non-holiday date is retested, and a Saturday is recoded "S".
                    If Trim(TempGHCheck) = "N" = True Then
                        ' Weekday counts Sunday as 1 by default, so FirstDayOfWeek.Saturday (7)
                        ' matches Saturday.
                        If Weekday(CDate(Format(Val(jyRow.Ymd), "0000-00-00"))) = FirstDayOfWeek.Saturday Then
                            TempGHCheck = "S"
                        End If
                    End If
                    ' When the date changes, the previous row closes its group. It gets "1" in the
                    ' blank-named column and a blue border. The first row has nothing before it,
                    ' so TempYmd is still empty and it only records its date.
                    If Trim(TempYmd) <> Trim(jyRow.Ymd) Then
                        If Trim(TempYmd) <> "" Then
                            .Cells(curRow - 1, .Columns(" ").Index).Value = "1"
                            BorderSet(sprList.Sheets(0), curRow - 1, 0, curRow - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.Blue), False, False, False, True)
                        End If
                        TempYmd = jyRow.Ymd
                    End If
                    ' Column 0's Tag keeps the whole jyRecord so later code can get back the
                    ' source row from the grid.
                    .Cells(curRow, 0).Tag = jyRow
                    ' The yyyyMMdd digits are shown with dashes; for example Val gives 12345678,
                    ' which formats as 1234-56-78.
                    .Cells(curRow, .Columns("진료일자").Index).Value = Format(Val(jyRow.Ymd), "0000-00-00")
                    .Cells(curRow, .Columns("진료실").Index).Value = Trim(jyRow.Jinchal)
                    .Cells(curRow, .Columns("코드").Index).Value = Trim(jyRow.ysCode)
                    .Cells(curRow, .Columns("명칭").Index).Value = Trim(jyRow.Myung)
                    .Cells(curRow, .Columns("명칭").Index).Tag = Trim(jyRow.Myung)
                    .Cells(curRow, .Columns("G").Index).Value = Trim(jyRow.Gu)
                    .Cells(curRow, .Columns("예").Index).Value = Trim(jyRow.Wecode)
                    .Cells(curRow, .Columns("일투").Index).Value = jyRow.Ilto
                    .Cells(curRow, .Columns("D").Index).Value = jyRow.Haesu
                    .Cells(curRow, .Columns("총").Index).Value = jyRow.Chongto
                    .Cells(curRow, .Columns("용법").Index).Value = Trim(jyRow.Yongbup)
                    ' Checkbox columns hold a Boolean in Value and the raw "1"/other flag string
                    ' in Tag.
                    .Cells(curRow, .Columns("가루x").Index).Value = jyRow.NotPulv = "1"
                    .Cells(curRow, .Columns("가루x").Index).Tag = jyRow.NotPulv
                    .Cells(curRow, .Columns("참고사항").Index).Value = Trim(jyRow.Chamgo)
                    .Cells(curRow, .Columns("사용자").Index).Value = Trim(jyRow.Username)
                    .Cells(curRow, .Columns("구분").Index).Value = Trim(jyRow.Jy1)
                    .Cells(curRow, .Columns("Auto").Index).Value = jyRow.Auto
                    .Cells(curRow, .Columns("Dup").Index).Value = jyRow.Dup
                    .Cells(curRow, .Columns("일자").Index).Value = jyRow.Ymd
                    .Cells(curRow, .Columns("항").Index).Value = Trim(jyRow.hCode)
                    .Cells(curRow, .Columns("목").Index).Value = Trim(jyRow.mCode)
                    .Cells(curRow, .Columns("부서").Index).Value = Trim(jyRow.bCode)
                    .Cells(curRow, .Columns("지원").Index).Value = Trim(jyRow.jCode)
                    .Cells(curRow, .Columns("jrAuto").Index).Value = jyRow.jrAuto
                    .Cells(curRow, .Columns(" ").Index).Value = "0"
                    ' The dot-suffixed columns get a second copy of the same values as they were
                    ' loaded.
                    .Cells(curRow, .Columns("G.").Index).Value = Trim(jyRow.Gu)
                    .Cells(curRow, .Columns("예.").Index).Value = Trim(jyRow.Wecode)
                    .Cells(curRow, .Columns("일투.").Index).Value = jyRow.Ilto
                    .Cells(curRow, .Columns("D.").Index).Value = jyRow.Haesu
                    .Cells(curRow, .Columns("총.").Index).Value = jyRow.Chongto
                    .Cells(curRow, .Columns("용법.").Index).Value = Trim(jyRow.Yongbup)
                    .Cells(curRow, .Columns("참고사항.").Index).Value = Trim(jyRow.Chamgo)
                    .Cells(curRow, .Columns("일회투약량").Index).Value = jyRow.Htoyak
                    .Cells(curRow, .Columns("마약류통합관리").Index).Value = jyRow.Etc18
                    .Cells(curRow, .Columns("따로포장").Index).Value = jyRow.Etc26 = "1"
                    .Cells(curRow, .Columns("따로포장").Index).Tag = jyRow.Etc26
                    CellX(sprList.Sheets(0), curRow, "타상병진료").Value = jyRow.Giwang = "1"
                    CellX(sprList.Sheets(0), curRow, "타상병진료").Tag = jyRow.Giwang

                    '마약류통합관리 처방은 수정불가
                    If jyRow.Etc18 = "1" Then
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).Locked = True
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).ForeColor = Color.Olive
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).BackColor = Color.White
                    End If

                    ' This test runs after the Etc18 one. When both hold, the lock state (from
                    ' WSREC.UnLock_ActingData) and the RoyalBlue colour set here are what the row
                    ' keeps.
                    If _calcRecord.Weibgu = "1" AndAlso jyRow.bIlto = 1 Then
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).Locked = Not WSREC.UnLock_ActingData
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).ForeColor = Color.RoyalBlue
                        sprList.Sheets(0).Cells(curRow, 0, curRow, sprList.Sheets(0).ColumnCount - 1).BackColor = Color.White
                    End If

                    ' Only the date cell in column 0 is coloured: red for a holiday ("Y"), blue
                    ' for a Saturday ("S").
                    Select Case UCase(TempGHCheck)
                        Case "Y"
                            sprList.Sheets(0).Cells(curRow, 0).ForeColor = Color.Red
                        Case "S"
                            sprList.Sheets(0).Cells(curRow, 0).ForeColor = Color.Blue
                    End Select

                    ' ActCheck and JrActCheck fill the same six time slots. They differ only in
                    ' that ActCheck leaves unconfirmed slots editable.
                    If ActCheck = True Then
                        ' The array has indexes 0 to 6, and the loops below read only 1 to 6.
                        Dim TimeStamp(6) As TimeStampRecord
                        Dim pSEQ As Integer = 0
                        Dim wjSa As String = ""
                        Dim wjHaesu As Integer = 0
                        Dim wjYb As Integer = 0
                        Dim wjMm As String = ""
                        Dim wjBoogi As Boolean = False
                        ' clsPA.TimeStamp fills the slots first, and MdRead then receives that
                        ' array along with the output variables declared above.
                        clsPA.TimeStamp(TimeStamp, jyRow.hCode, jyRow.Haesu, jyRow.Yongbup, Hanbang, jyRow.ActingTime, jyRow.ysCode, Nothing, Nothing, Nothing)
                        clsPA.MdRead(jyRow.Auto, _calcRecord.Saup, jyRow.Haesu, jyRow.Yongbup, TimeStamp, _calcRecord.Chart, jyRow.Ymd, pSEQ, wjSa, wjHaesu, wjYb, wjMm, wjBoogi, Hanbang)
                        For inTime = 1 To 6
                            If IsDate(Trim(TimeStamp(inTime).tTime)) Then
                                ' A T/Time column pair is only ever shown here, never hidden. It
                                ' becomes visible as soon as any row has a valid time in that
                                ' slot.
                                If .Columns("T" & inTime).Visible = False Then
                                    .Columns("T" & inTime).Visible = True
                                End If
                                If .Columns("Time" & inTime).Visible = False Then
                                    .Columns("Time" & inTime).Visible = True
                                End If
                                .Cells(curRow, .Columns("Time" & inTime).Index).Value = Format(CDate(Trim(TimeStamp(inTime).tTime)), "HH:mm")
                            Else
                                ' A slot without a parseable time becomes a locked plain text cell
                                ' with an empty time, and the colouring below is skipped.
                                .Cells(curRow, .Columns("T" & inTime).Index).CellType = LockTxt
                                .Cells(curRow, .Columns("T" & inTime).Index).Locked = True
                                .Cells(curRow, .Columns("Time" & inTime).Index).Value = Nothing
                                Continue For
                            End If
                            ' Chk "1" or "2" locks the slot and tints it and the next column
                            ' green. Any other Chk resets T to 0 and tints both pink.
                            Select Case Trim(TimeStamp(inTime).Chk)
                                Case "1", "2"
                                    .Cells(curRow, .Columns("T" & inTime).Index).Locked = True
                                    .Cells(curRow, .Columns("T" & inTime).Index, curRow, .Columns("T" & inTime).Index + 1).BackColor = Color.FromArgb(222, 245, 222)
                                Case Else
                                    .Cells(curRow, .Columns("T" & inTime).Index).Value = 0
                                    .Cells(curRow, .Columns("T" & inTime).Index).Locked = False
                                    .Cells(curRow, .Columns("T" & inTime).Index, curRow, .Columns("T" & inTime).Index + 1).BackColor = Color.FromArgb(255, 200, 200)
                            End Select
                        Next
                    ElseIf JrActCheck Then
                        ' Same slot logic as the ActCheck branch, except that unconfirmed slots
                        ' stay locked.
                        Dim TimeStamp(6) As TimeStampRecord
                        Dim tSEQ As Integer = 0
                        Dim jrSa As String = ""
                        Dim jrHaesu As Integer = 0
                        Dim jrYb As Integer = 0
                        Dim jrMm As String = ""
                        Dim jrBoogi As Boolean = False
                        clsPA.TimeStamp(TimeStamp, jyRow.hCode, jyRow.Haesu, jyRow.Yongbup, Hanbang, jyRow.ActingTime, jyRow.ysCode, Nothing, Nothing, Nothing)
                        clsPA.MdRead(jyRow.Auto, _calcRecord.Saup, jyRow.Haesu, jyRow.Yongbup, TimeStamp, _calcRecord.Chart, jyRow.Ymd, tSEQ, jrSa, jrHaesu, jrYb, jrMm, jrBoogi, Hanbang)
                        For inTime = 1 To 6
                            If IsDate(Trim(TimeStamp(inTime).tTime)) Then
                                If .Columns("T" & inTime).Visible = False Then
                                    .Columns("T" & inTime).Visible = True
                                End If
                                If .Columns("Time" & inTime).Visible = False Then
                                    .Columns("Time" & inTime).Visible = True
                                End If
                                .Cells(curRow, .Columns("Time" & inTime).Index).Value = Format(CDate(Trim(TimeStamp(inTime).tTime)), "HH:mm")
                            Else
                                .Cells(curRow, .Columns("T" & inTime).Index).CellType = LockTxt
                                .Cells(curRow, .Columns("T" & inTime).Index).Locked = True
                                .Cells(curRow, .Columns("Time" & inTime).Index).Value = Nothing
                                Continue For
                            End If
                            Select Case Trim(TimeStamp(inTime).Chk)
                                Case "1", "2"
                                    .Cells(curRow, .Columns("T" & inTime).Index).Locked = True
                                    .Cells(curRow, .Columns("T" & inTime).Index, curRow, .Columns("T" & inTime).Index + 1).BackColor = Color.FromArgb(222, 245, 222)
                                Case Else
                                    .Cells(curRow, .Columns("T" & inTime).Index).Value = 0
                                    .Cells(curRow, .Columns("T" & inTime).Index).Locked = True
                                    .Cells(curRow, .Columns("T" & inTime).Index, curRow, .Columns("T" & inTime).Index + 1).BackColor = Color.FromArgb(255, 200, 200)
                            End Select
                        Next
                    End If

                    curRow += 1
                Next
                ' The final row has no following date change, so its group is closed here. This
                ' runs only when rows were added, so curRow - 1 is always a valid row.
                .Cells(curRow - 1, .Columns(" ").Index).Value = "1"
            End With
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sets the end-date picker to Ymd plus a day count taken from WSREC.Setup103.
    ''' </summary>
    Private Sub lastDateSeek(Ymd As String)
        Dim iEndsetup As Integer
        If IsNumeric(WSREC.Setup103) Then
            iEndsetup = WSREC.Setup103
            ' A numeric setting is capped at 31 days; for example "40" gives 31. A non-numeric
            ' setting falls back to 7 days.
            If iEndsetup > 31 Then iEndsetup = 31
        Else
            iEndsetup = 7
        End If
        ' Ymd is dashed so DateAdd can read it as a date, then turned back into yyyyMMdd and
        ' dashed again for the picker.
        Dim EndDay As String = Format(DateAdd("d", iEndsetup, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")
        dtiEymd.Value = Format(Val(EndDay), "0000-00-00")
    End Sub
    ''' <summary>
    ''' Sets up the form for wjR and loads the list. Returns ListLoad's result.
    ''' </summary>
    Friend Function codeList(wjR As jrRecord) As Boolean
        _calcRecord = wjR
        txtCode.Text = ysCode
        txtMyung.Text = ysMyung
        dtiSymd.Value = Format(Val(_calcRecord.Ymd), "0000-00-00")
        lastDateSeek(_calcRecord.Ymd)
        With sprList.Sheets(0)
            ' For Hanbang the powder and separate-packaging columns are hidden.
            .Columns("가루x").Visible = Not Hanbang
            .Columns("따로포장").Visible = Not Hanbang
        End With
        ' The repository is built before ListLoad runs. jyInserting and GetPrevJyRecord read it,
        ' so calling them before codeList fails on an unset _jyRepository.
        _jyRepository = New JyRepository(JinDB)

        Dim listBln As Boolean = ListLoad()

        Return listBln
    End Function


    ''' <summary>
    ''' Returns the cell's value converted to Decimal when it is numeric. An empty or text cell
    ''' yields NotValue instead.
    ''' </summary>
    Private Function NumericV(myCell As FarPoint.Win.Spread.Cell, NotValue As Decimal) As Decimal
        If IsNumeric(myCell.Value) Then
            Return myCell.Value
        Else
            Return NotValue
        End If
    End Function

    ''' <summary>
    ''' Fetches the first order for one day and code, or Nothing when there is none. jyAuto defaults
    ''' to 0, the same value jyInserting passes.
    ''' </summary>
    Private Function GetPrevJyRecord(ymd As String, ysCode As String, Optional jyAuto As Long = 0) As jyRecord
        ' The table name is JyIndex followed by the first six characters of ymd. For a yyyyMMdd
        ' value such as 12345678 that appends 123456.
        Dim jyTbl As String = String.Format("{0}{1}",
                                           JyIndex,
                                           Microsoft.VisualBasic.Left(ymd, 6))
        ' Both ends of the range are ymd, and an empty name argument is passed so only the code
        ' narrows the search.
        Return (_jyRepository.GetAllCodeList(jyTbl, _calcRecord, ymd, ymd, ysCode, "", jyAuto).FirstOrDefault)
    End Function

End Class
