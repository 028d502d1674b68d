' Lists, for one business unit, each patient's orders for a chosen month and the month after, as a
' grid of day columns, and prints the grid or saves it to Excel. mSearch finds the patients that
' match the filters, and MakeDays rebuilds the day columns first. mSearch then calls jyRead once
' per patient. jyRead unions that patient's jy tables for both months and writes one row per code
' and name, with an "ilto/haesu" entry in each day cell. jyRead sets NextMontExists, which mPrint
' uses for the header and page width. SearchCancel is set by the cancel button or by closing the
' form, and the loops check it after each step.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports DevExpressLib.ComboBoxEditL.Extensions

Public Class frmOrderMonthList
    ''' <summary>
    ''' User record: Environment_Setting reads its Bu and Jinchal fields to preselect the ward or
    ''' doctor combo and lock it.
    ''' </summary>
    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord
    Public PJINCHAL As String = ""
    ''' <summary>
    ''' Set by the cancel button and by closing the form, and reset at the start of mSearch. The
    ''' loops can see it change only because jyRead calls Application.DoEvents.
    ''' </summary>
    Private SearchCancel As Boolean = False
    ''' <summary>
    ''' Filled by mSearch and printed by mPrint, so the printed header shows the doctor of the last
    ''' search, not the current combo text.
    ''' </summary>
    Private SelectedJinchalName As String

    ' 다음달 데이터가 존재하는지 여부(페이지 설정에 필요)
    Private NextMontExists As Boolean = False

    ''' <summary>
    ''' Column 0 of the selected cmbSaup row. It filters both queries, names the per-unit jy
    ''' database and appears in the print header.
    ''' </summary>
    Private ReadOnly Property Saup As String
        Get
            Return csCombo.SelectedValue(cmbSaup, 0)
        End Get
    End Property
    ''' <summary>
    ''' Column 1 of the selected cmbSaup row, used as a Boolean. It switches the ch_kwamok range,
    ''' the jy database, the ys/hys table, the check-box layout and the lookup type "H"/"Y".
    ''' </summary>
    Private ReadOnly Property hanbang As Boolean
        Get
            Return csCombo.SelectedValue(cmbSaup, 1)
        End Get
    End Property

    ''' <summary>
    ''' Each item value is an SQL fragment that jyRead puts verbatim inside ys_yakgu IN (...). The
    ''' empty value means no code-type filter; for example, the last item gives IN ('7', '8').
    ''' </summary>
    Private Sub AddCodeGubunComboItems()
        cmbCodeGubun.AddItem(String.Empty, "전체")
        cmbCodeGubun.AddItem("'1'", "수가")
        cmbCodeGubun.AddItem("'3'", "약가")
        cmbCodeGubun.AddItem("'7', '8'", "재료대")
        cmbCodeGubun.SetValue(String.Empty)
    End Sub

    Public Sub New(saup As String)
        Me.InitializeComponent()
        AddCodeGubunComboItems()

        ' The combo is loaded for today's date before the passed saup is selected, because the
        ' selection needs the items to be present.
        ComboSet_Saup(cmbSaup, Format(Date.Now, "yyyyMMdd"), False, True, False)
        csCombo.SelectedValue(cmbSaup, 0) = saup
        ' 기본적인 스프레드 환경설정
        SpreadSetCursor(Me)
        txtChartEvent_Setting(txtChart)
        spr_list.Sheets(0).RowCount = 0
        ' 유형
        cmbYuhyung.Items.Clear()
        cmbYuhyung.Items.Add("▒ 전체 ▒")
        ' Format(i, "00") gives "04" to "09". mSearch reads these two characters back with
        ' Left(..., 2), and the non-numeric first item yields no yuhyung filter.
        For i As Integer = 4 To 9
            Dim tmpStr As String = Format(i, "00")
            cmbYuhyung.Items.Add(tmpStr & " " & CodeMyungSeek("유형", tmpStr, False, "", False))
        Next
        cmbYuhyung.SelectedIndex = 0
    End Sub

    Private Sub frmOrderMonthList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops a search that is still running through DoEvents at its next SearchCancel check.
        SearchCancel = True
    End Sub

    Private Sub frmOrderMonthList_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Disables the buttons, rebuilds the day columns, queries the patients active in the month,
    ''' fills rows through jyRead, trims the grid, colours changed cells and re-enables the buttons.
    ''' </summary>
    Public Sub mSearch()
        ButtonEnabled(False)
        ' Cleared here so only this search's jyRead calls can set it when a row falls in the next
        ' month.
        NextMontExists = False

        SearchCancel = False
        ' Must run before jyRead, which looks up the day columns created here. It also drops the
        ' day columns of the previous search.
        MakeDays()

        Dim myDs As DataTable = Nothing
        Dim mySql As String

        Dim sDt = dt_sYmd.Value
        Dim Chart As String = CStr(txtChart.Tag)
        Dim fromDate As String = Format(sDt, "yyyyMM01")
        ' Last day of the month, built from DaysInMonth: for a 30-day month toDate is yyyyMM30,
        ' and fromDate is always yyyyMM01.
        Dim toDate As String = Format(sDt, "yyyyMM") & CStr(Date.DaysInMonth(sDt.Year, sDt.Month))
        Dim tysCode As String = Trim(txtYsCode.Text)
        Dim AdmBsCode As String = ""

        Dim JinChal As String
        JinChal = Trim(com_jinchal.SelectedValue)
        ' Val treats a blank, "0" or non-numeric value as 0, so each of these means all doctors.
        If Val(JinChal) <= 0 Then JinChal = ""
        ' 2019-1-2 추가 =============================================
        SelectedJinchalName = Mid(com_jinchal.Text, 3)
        If JinChal = "" Then SelectedJinchalName = "전체"

        Dim Yuhyung As String = Strings.Left(cmbYuhyung.Text, 2)
        If Not IsNumeric(Yuhyung) Then Yuhyung = ""
        ' ==========================================================

        spr_list.Sheets(0).RowCount = 0
        ' The stationSeek result is placed inside HAVING ... IN ( ), so it has to be an SQL value
        ' list.
        If Val(com_bydong.SelectedValue) > 0 Then AdmBsCode = stationSeek(com_bydong.SelectedValue)

        '  ▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨

        ' ■ 설정된 조건에 따른 환자 조회
        '   - 사업/한방/양방/파트/코드/명칭

        Dim hCode As String = ""

        ' Only when chk_Type0 is unchecked: box i adds the code i + 2, zero-padded. For example,
        ' boxes 1 and 3 give "'03', '05'". If hCode stays empty, jyRead adds no jy_hcode filter.
        If chk_Type0.Checked = False Then
            For i As Integer = 1 To 10
                ' Each of chk_Type1 to chk_Type10 must exist on the form as a CheckBoxX, or the
                ' CType cast fails.
                If CType(FindControlByName("chk_Type" & CStr(i), Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True Then
                    Select Case i
                        Case 1
                            hCode = "'03'"
                        Case 2
                            If Trim(hCode) = "" Then
                                hCode = "'04'"
                            Else
                                hCode &= ", " & "'04'"
                            End If
                        Case 3
                            If Trim(hCode) = "" Then
                                hCode = "'05'"
                            Else
                                hCode &= ", " & "'05'"
                            End If
                        Case 4
                            If Trim(hCode) = "" Then
                                hCode = "'06'"
                            Else
                                hCode &= ", " & "'06'"
                            End If
                        Case 5
                            If Trim(hCode) = "" Then
                                hCode = "'07'"
                            Else
                                hCode &= ", " & "'07'"
                            End If
                        Case 6
                            If Trim(hCode) = "" Then
                                hCode = "'08'"
                            Else
                                hCode &= ", " & "'08'"
                            End If
                        Case 7
                            If Trim(hCode) = "" Then
                                hCode = "'09'"
                            Else
                                hCode &= ", " & "'09'"
                            End If
                        Case 8
                            If Trim(hCode) = "" Then
                                hCode = "'10'"
                            Else
                                hCode &= ", " & "'10'"
                            End If
                        Case 9
                            If Trim(hCode) = "" Then
                                hCode = "'11'"
                            Else
                                hCode &= ", " & "'11'"
                            End If
                        Case 10
                            If Trim(hCode) = "" Then
                                hCode = "'12'"
                            Else
                                hCode &= ", " & "'12'"
                            End If
                    End Select
                End If
            Next
        End If

        '  수진자 문법 수정 2017-05-10
        '  ▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨

        Dim kStr As String
        mySql = " "
        mySql = mySql & vbLf & "SELECT it_chart, it_suname, it_sex, it_birthday, ch_yuhyung "
        ' Derived ward code: the newest bsh row for the chart dated up to today, not up to the
        ' searched month.
        mySql = mySql & ",(SELECT bsh_bscode FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd <= '" & Format(Date.Now, "yyyyMMdd") & "' AND bsh_ymd <= '" & Format(Date.Now, "yyyyMMdd") & "' ORDER BY bsh_ymd DESC LIMIT 1) bscode "
        mySql = mySql & vbLf & " FROM it, ich"
        mySql = mySql & vbLf & " WHERE it_chart = ch_chart "
        mySql = mySql & vbLf & "  AND it_ibymd = ch_ibymd "
        mySql = mySql & vbLf & "  AND ch_saup = '" & Saup & "' "
        ' Keeps stays that overlap the month: started by its last day, and either with no end date
        ' or ended on or after its first day.
        mySql = mySql & vbLf & "  AND it_ibymd <= '" & toDate & "' "
        mySql = mySql & vbLf & "  AND ch_startymd <= '" & toDate & "' "
        mySql = mySql & vbLf & "  AND (ch_endymd = '' OR ch_endymd >= '" & fromDate & "')"
        ' 2021-2-25 퇴원환자 제외
        mySql = mySql & vbLf & "  AND it_dc <> '1' "
        ' 양파한 구분조건
        '  2018-7-18 환자정보 구분
        kStr = If(hanbang, " >= '80' ", " < '80' ")
        ' Compares ch_kwamok as a string against '80', choosing codes from '80' up or below '80'
        ' by hanbang.
        mySql &= vbLf & "  AND ch_kwamok " & kStr
        '  2017-03-31 수정
        '  - 해당월 기준 환자
        If Chart <> "" Then mySql = mySql & vbLf & " AND it_chart = '" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Chart) & "' "
        If Yuhyung <> "" Then mySql = mySql & vbLf & " AND ch_yuhyung = '" & Yuhyung & "' "
        ' One result row per chart and yuhyung, so a patient with two yuhyung values passes
        ' through jyRead twice and gets two row blocks.
        mySql = mySql & vbLf & " GROUP BY it_chart, ch_yuhyung "
        ' 병동 조건
        '    병동은 해당월 조건 기준
        If Trim(AdmBsCode) <> "" Then
            ' Filters in HAVING because bscode is a select alias. Only its first three characters
            ' are matched against the ward list.
            mySql = mySql & vbLf & "  HAVING LEFT(bscode, 3) IN ( " & AdmBsCode & " ) "
        End If

        ' Added in V0.7.10.1 Changed in V0.7.10.1
        '  2018-07-18 수진자명 정렬 추가
        If rb_sort1.Checked = True Then
            ' If no sort button is checked, no ORDER BY is added and the order is left to the
            ' database.
            mySql = mySql & vbLf & "ORDER BY bscode, it_chart "
        ElseIf rb_sort2.Checked = True Then
            mySql = mySql & vbLf & "ORDER BY it_chart, it_chart "
        ElseIf rb_sort3.Checked = True Then
            mySql = mySql & vbLf & "ORDER BY it_suname, bscode, it_chart "
        End If

        ' Patients come from WSREC.DBDir, while jyRead reads orders from the per-unit database.
        myDs = My_SELECT(myCon, mySql, WSREC.DBDir)

        If myDs.Rows.Count > 0 Then
            Dim mySheet As SheetView = spr_list.Sheets(0)
            ' Merging of the first three columns is off while rows are written and set back to
            ' Always afterwards.
            mySheet.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.None)
            mySheet.SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.None)
            mySheet.SetColumnMerge(2, FarPoint.Win.Spread.Model.MergePolicy.None)

            Bar.Visible = True
            Bar.Value = 0

            Dim barCount As Integer = 0
            Dim totalBarCount As Integer = myDs.Rows.Count
            ' Passed ByRef to jyRead, which leaves it one past the last row it wrote, so each
            ' patient's block follows the previous one.
            Dim rowsCount As Integer = 0
            For Each kr As DataRow In myDs.Rows

                Dim Chart1 As String = Trim(kr!it_chart & "")
                Dim BsCode As String = Trim(kr!bscode & "")
                Dim Suname As String = Trim(kr!it_suname & "")
                Dim Sex As String = Trim(kr!it_sex & "")
                Dim Birthday As String = Trim(kr!it_birthday & "")
                ' Age as of today: the first three characters of the AgeCalculate result, turned
                ' into a number by Val.
                Dim Age As String = Val(Strings.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), Birthday), 3))

                jyRead(rowsCount, sDt, Chart1, Trim(kr!ch_yuhyung & ""), JinChal, hCode, BsCode, Suname, Sex, Age, tysCode)
                ' 2017-04-10
                '   - 검색취소 추가
                If SearchCancel Then Exit For
                barCount += 1
                ' Percent of patients done, truncated: 3 of 8 gives Int(37.5) = 37.
                Bar.Value = CInt(Int(barCount / totalBarCount * 100))
            Next

            ' jyRead grows the sheet 100 rows at a time, so the unused tail is cut back to the
            ' last row with data.
            mySheet.RowCount = mySheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            mySheet.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
            mySheet.SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
            mySheet.SetColumnMerge(2, FarPoint.Win.Spread.Model.MergePolicy.Always)
            Bar.Visible = False
            mySheet = Nothing
            myDs.Dispose()
        End If
        ' Runs even when no patient matched.
        SetNextDayDifferentDataColor()
        ButtonEnabled(True)
    End Sub
    ''' <summary>
    ''' 모든 날짜 셀에서 연속으로 값이 같으면(색상변경 안되게)
    ''' 다른 날짜의 문자열의 경우 다른 색상으로 변경되게
    ''' </summary>
    Private Sub SetNextDayDifferentDataColor()
        ' Compares each day cell with the cell one column to the right in the same row. When the
        ' left cell has text and the right value differs, the right cell becomes bold magenta. So
        ' "1/2" then "1/3" marks the second cell, and a run of equal values stays plain. The first
        ' cell of a run after an empty day is not marked, and the comparison also crosses from the
        ' last day of one month to the first day of the next.
        Dim mySheet As SheetView = spr_list.Sheets(0)

        Dim startCol As Integer = mySheet.Columns("명칭").Index + 1
        ' One bold font serves every marked cell; the cells keep it, so it is not disposed here.
        Dim boldFont As New Font(spr_list.Font, FontStyle.Bold)
        ' Stops at ColumnCount - 2 so that c + 1 stays inside the sheet.
        For c As Integer = startCol To mySheet.ColumnCount - 2
            For r As Integer = 0 To mySheet.RowCount - 1
                Dim cell As Cell = mySheet.Cells(r, c)
                Dim nextDayCell As Cell = mySheet.Cells(r, c + 1)
                If Not String.IsNullOrWhiteSpace(cell.Value) Then
                    If cell.Value <> nextDayCell.Value Then
                        nextDayCell.Font = boldFont
                        nextDayCell.ForeColor = Color.Magenta
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Unions the patient's jy tables for sDt's month and the next month, then writes one row per
    ''' code-and-name pair. Row works as follows: on entry it is the first free row, it is
    ''' decremented, and it is incremented on each new pair. For example, entering with 5 and
    ''' finding two pairs writes rows 5 and 6 and returns 7. Returns True only when rows were read
    ''' and the loop was not cancelled.
    ''' </summary>
    Private Function jyRead(ByRef Row As Integer, sDt As Date, Chart As String, Yuhyung As String, Jinchal As String,
                            hStr As String, BsCode As String, Suname As String, Sex As String, Age As String, tysCode As String) As Boolean
        Dim mySql As String = ""

        ' Database name made of the chosen base directory name followed by the saup code.
        Dim DBDir As String = If(hanbang, WSREC.MisDir, WSREC.JinryoDir) & Saup
        ' yyyyMM of the following month, later compared with each row's date prefix to detect
        ' next-month data.
        Dim nextTableName As String = Format$(sDt.AddMonths(1), "yyyyMM")
        Dim myDs As DataTable

        ' Pass 0 uses sDt's month, and pass 1 moves the local sDt one month on. The caller's Date
        ' is not affected.
        For i As Integer = 0 To 1
            If i = 1 Then
                sDt = sDt.AddMonths(1)
            End If
            Dim JyTable As String = "jy" & Format$(sDt, "yyyyMM")

            ' Only tables that exist join the UNION ALL. If neither exists, mySql stays empty and
            ' the function returns False.
            If TableExist(myCon, "", DBDir, JyTable, False) = True Then
                If mySql <> "" Then mySql = mySql & vbLf & " UNION ALL " & vbLf
                mySql = mySql & " SELECT jy_yscode, jy_myung, jy_ymd, jy_ilto, jy_haesu, jy_dup, jy_gu FROM " & JyTable & " "
                mySql = mySql & " WHERE jy_saup = '" & Saup & "' "
                mySql = mySql & " AND jy_weibgu = '1' "
                mySql = mySql & " AND jy_chart = '" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Chart) & "' "
                mySql = mySql & " AND jy_yuhyung = '" & Yuhyung & "' "
                If Val(Jinchal) <> 0 Then mySql = mySql & " AND jy_jinchal = '" & Jinchal & "' "
                ' 2018-7-19
                '  간호처치 항목은 제외
                mySql = mySql & " AND jy_gu <> 'M' "
                mySql = mySql & " AND jy_yscode <> '' "
                '  2019-11-12 수가코드 지정(진료일지에서 수가코드 검색하여 나타나게 지정)
                If tysCode <> "" Then
                    mySql = mySql & " AND jy_yscode = '" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(tysCode) & "' "
                End If
                ' hStr is the jy_hcode list built by mSearch from the type check boxes.
                If hStr <> "" Then mySql = mySql & " AND jy_hcode IN ( " & hStr & " ) " ' 한방/양방
                ' 2021-2-25 퇴원환자 제외
                mySql = mySql & " AND jy_dc <> '1' "
                Dim ysGubun = cmbCodeGubun.GetValue()
                If Not String.IsNullOrWhiteSpace(ysGubun) Then
                    Dim tableName = If(hanbang, "hys", "ys")
                    ' Keeps only codes whose ys_yakgu is in the chosen list, looked up in ys or
                    ' hys in the WSREC.DBDir database.
                    mySql &= String.Format(" AND EXISTS(SELECT 1 FROM {0}.{1} WHERE ys_code = jy_yscode AND ys_yakgu IN ({2})) ", WSREC.DBDir, tableName, ysGubun)
                End If
            End If
        Next

        If mySql = "" Then
            jyRead = False
            Exit Function
        End If
        ' Wrapping the union lets both months be sorted together. Sorting by code and name first
        ' keeps each pair's records next to each other, and the row grouping below depends on
        ' that.
        mySql = " SELECT * FROM (" & mySql & ") tbl "
        mySql = mySql & " ORDER BY jy_yscode, jy_myung, jy_ymd, jy_dup "

        myDs = My_SELECT(myCon, mySql, DBDir)
        If myDs.Rows.Count > 0 Then
            Dim mySheet1 As SheetView = spr_list.Sheets(0)
            Dim mySheet As SheetView = spr_list.Sheets(0)

            ' Stepped back so the first new pair increments Row back to its entry value.
            Row -= 1

            Dim pSyCode As String = ""
            For Each kr As DataRow In myDs.Rows
                Dim JySycode As String = Trim(kr!jy_yscode & "")
                Dim JyGu As String = Trim(kr!jy_gu & "")
                Dim JyMyung As String = Trim(kr!jy_myung & "")
                ' Key for a grid row: the same code with a different name gets its own row.
                Dim JySycode2 As String = JySycode & JyMyung
                Dim JyYmd As String = Trim(kr!jy_ymd & "")
                Dim JyIlto As Double = kr!jy_ilto
                Dim Jyhaesu As Integer = kr!jy_haesu

                Dim Col As Column = mySheet.Columns(JyYmd)
                ' Records dated on a day that has no column are skipped.
                If Col Is Nothing Then Continue For

                ' Tells mPrint to print both months and to use two pages in width.
                If Strings.Left(JyYmd, 6) = nextTableName Then
                    Me.NextMontExists = True
                End If

                If pSyCode <> JySycode2 Then
                    Row += 1
                    ' Grows the sheet 100 rows at a time, and mSearch trims it afterwards.
                    If Row >= mySheet.RowCount Then
                        mySheet.RowCount += 100
                    End If

                    ' pSyCode is empty only before the first record, so the patient details are
                    ' written only on the patient's first row.
                    If pSyCode = "" Then
                        If BsCode <> "" Then
                            ' Splits the ward code into characters 1–3, 4–7 and 8–9: "ABCDEFGHI"
                            ' becomes "ABC/DEFG/HI".
                            mySheet.Cells(Row, mySheet.Columns("병실").Index).Value = Strings.Left(BsCode, 3) & "/" & Mid(BsCode, 4, 4) & "/" & Mid(BsCode, 8, 2)
                        End If
                        CellX(mySheet, Row, "차트번호").Value = Chart
                        mySheet.Cells(Row, mySheet.Columns("수진자명").Index).Value = Suname
                        mySheet.Cells(Row, mySheet.Columns("성/나이").Index).Value = Sex & "/" & Age
                    End If
                End If

                pSyCode = JySycode2
                Dim tmpStr As String = Trim(mySheet.Cells(Row, Col.Index).Value)
                Dim tmpArr As String() = Split(tmpStr, vbLf)

                ' 2012.3.16
                '   - 수정
                If tmpArr(0) <> "" Then mySheet.Rows(Row).Height = 18 * (tmpArr.Length + 1)

                ' Entry text is "ilto/haesu", for example 1.5 and 3 give "1.5/3". It is joined by
                ' CRLF, whose LF is what the Split above counts.
                Dim addStr As String = If(tmpStr = "", "", vbCrLf) & JyIlto & "/" & Jyhaesu

                mySheet.Cells(Row, mySheet.Columns("코드").Index).Value = JySycode
                mySheet.Cells(Row, mySheet.Columns("명칭").Index).Value = JyMyung
                mySheet.Cells(Row, Col.Index).Value &= addStr
                If JyGu = "8" Then
                    ' Cells of records with jy_gu "8" get a red border side of width 2 through
                    ' BorderSet.
                    BorderSet(mySheet1, Row, Col.Index, Row, Col.Index, New FarPoint.Win.ComplexBorderSide(Color.Red, 2), False, False, False, True)
                End If
                ' Lets pending clicks such as cancel run during the load; this is how SearchCancel
                ' can change inside the loop.
                Application.DoEvents()
                ' 2017-04-10
                '   - 검색취소 추가
                If SearchCancel Then
                    myDs.Dispose()
                    myDs = Nothing
                    jyRead = False
                    Exit Function
                End If
            Next
            ' Leaves Row one past the last row written, for the next patient.
            Row += 1
            mySheet = Nothing
            myDs.Dispose()
            myDs = Nothing
            jyRead = True
        Else
            myDs = Nothing
            jyRead = False
        End If
    End Function

    Public Sub mPrint()
        Dim myInfo As New PrintInfo
        Dim myMargin As New PrintMargin

        ' Spread header codes: /fn, /fz and /fb set font name, size and bold, /l, /c and /r align,
        ' /p and /pc give page number and count, and /n breaks the line.
        Dim topLeft As String = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        Dim bottomLeft As String = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"

        Dim pDate As String = Format(Date.Now, "yyyy-MM-dd")

        ' 출력일자 및 출력근거 data setting
        Dim pHaeDang As String = Format(dt_sYmd.Value, "yyyy년 MM월") &
            If(NextMontExists, "~" & Format(dt_sYmd.Value.AddMonths(1), "yyyy년 MM월"), "")

        Dim pTitle As String = "월별 환자 처방리스트"

        Dim pBeodong As String = com_bydong.Text

        ' An empty ward text prints as "전체".
        If Trim(pBeodong) = "" Then
            pBeodong = "전체"
        Else
            pBeodong = com_bydong.Text
        End If

        Dim headerTitle As String = topLeft & "/c" & topLeft & pTitle & "/n /n"
        Dim headerInfo As String = bottomLeft & _
                String.Format("/l{0}출력일자 : {1}/c{2}해당월 : {3}    사업자 : {4}    병동 : {5}    진료실 : {6}/r{7}Page: /p///pc/n",
                              bottomLeft, pDate, bottomLeft, pHaeDang, Saup, pBeodong, SelectedJinchalName, bottomLeft)

        ' Added in V0.7.4.1
        Dim smartPrintRules As New FarPoint.Win.Spread.SmartPrintRulesCollection From {
            New ScaleRule(ResetOption.All, 1, 0.3F, 0.01F)
        }
        ' The scale rule starts at 1 and shrinks in steps of 0.01 down to 0.3 to fit the allowed
        ' pages.
        myInfo.SmartPrintRules = smartPrintRules
        myInfo.SmartPrintPagesTall = 1000
        ' Two pages wide when next-month data exists. MakeDays puts a column page break where the
        ' second month starts.
        myInfo.SmartPrintPagesWide = If(NextMontExists, 2, 1)
        myInfo.UseSmartPrint = True
        ' ==============================

        myInfo.PrintType = PrintType.All
        myInfo.Orientation = PrintOrientation.Landscape
        myInfo.ShowRowHeader = PrintHeader.Show
        myInfo.ShowGrid = True
        myInfo.ShowShadows = False

        myInfo.Header = headerTitle & headerInfo
        myInfo.Centering = Centering.Horizontal

        myInfo.Margin = myMargin
        myMargin.Left = 10
        myMargin.Right = 10
        myMargin.Top = 50
        myMargin.Bottom = 10

        spr_list.Sheets(0).PrintInfo = myInfo
        spr_list.PrintSheet(0)

    End Sub
    ''' <summary>
    ''' Loads the ward and doctor combos before selecting from them. Bu "11" preselects the ward and
    ''' Bu "06" the doctor from mUsrR.Jinchal, locking the combo when that value is nonzero;
    ''' otherwise the first ("전체") item is selected.
    ''' </summary>
    Public Sub Environment_Setting()
        dt_sYmd.Text = Date.Now

        MCombox_Bsbase(com_bydong)
        MCombox_Doctor(com_jinchal, Format(Date.Now, "yyyyMMdd"), False, False, True)
        If Trim(mUsrR.Bu) = "11" Then
            com_bydong.SelectedValue = mUsrR.Jinchal
            If Val(com_bydong.SelectedValue) <> 0 Then
                com_bydong.Enabled = False
            End If
        ElseIf com_bydong.Items.Count > 0 Then
            com_bydong.SelectedIndex = 0 ' 전체
        End If

        If Trim(mUsrR.Bu) = "06" Then
            com_jinchal.SelectedValue = mUsrR.Jinchal
            If Val(com_jinchal.SelectedValue) <> 0 Then
                com_jinchal.Enabled = False
            End If
        Else
            If com_jinchal.Items.Count > 0 Then
                com_jinchal.SelectedIndex = 0 ' 전체
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables boxes 1–10 when chk_Type0 is checked and disables them when it is unchecked. mSearch
    ''' reads their Checked state only when chk_Type0 is unchecked.
    ''' </summary>
    Private Sub chk_Type0_Click(sender As Object, e As EventArgs) Handles chk_Type0.Click
        ' 2012-5-20
        '   - choice 구조로 변경
        If chk_Type0.Checked = True Then
            For i As Integer = 1 To 10
                CType(FindControlByName("chk_Type" & CStr(i), Me), DevComponents.DotNetBar.Controls.CheckBoxX).Enabled = True
            Next
        Else
            For i As Integer = 1 To 10
                CType(FindControlByName("chk_Type" & CStr(i), Me), DevComponents.DotNetBar.Controls.CheckBoxX).Enabled = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Keeps the six fixed columns and appends one column per day for the selected month and the
    ''' next. For example, a 30-day month followed by a 31-day month gives 6 + 30 + 31 = 67 columns,
    ''' with the second month starting at column 36.
    ''' </summary>
    Private Sub MakeDays()
        ' 년/월 Setting
        Dim fDt As Date = dt_sYmd.Value
        Dim fDt1 As Date = fDt.AddMonths(1)
        Dim fDay As Integer = System.DateTime.DaysInMonth(fDt.Year, fDt.Month)
        Dim fDay1 As Integer = System.DateTime.DaysInMonth(fDt1.Year, fDt1.Month)
        Dim sheet As SheetView = spr_list.Sheets(0)

        sheet.ColumnCount = 6
        sheet.FrozenColumnCount = 6

        For j As Integer = 0 To 1
            ' Index of the last existing column, so day i lands at colCnt + i.
            Dim colCnt As Integer = sheet.ColumnCount - 1
            Dim monthStartCol As Integer = 0
            Dim fdt2 As Date
            Dim fDay2 As Integer
            Select Case j
                Case 0
                    fdt2 = fDt
                    fDay2 = fDay
                Case 1
                    monthStartCol = sheet.ColumnCount
                    fdt2 = fDt1
                    fDay2 = fDay1
            End Select

            sheet.ColumnCount += fDay2

            ' Starts the second month on a new printed page.
            If j = 1 Then sheet.SetColumnPageBreak(monthStartCol, True)

            sheet.ColumnHeader.Cells(0, colCnt + 1).Value = Space(5) & Format(fdt2, "yyyy년 MM월")
            ' Header row 0 spans the month label across all its days, and row 1 holds the day
            ' numbers.
            sheet.AddColumnHeaderSpanCell(0, colCnt + 1, 1, fDay2)

            For i As Integer = 1 To fDay2
                Dim myDate As String = Format(fdt2, "yyyy-MM-") & Format(i, "00")

                '  ▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨
                '  해당 월의 요일을 구함(일요일 휴일만 해당)
                '  ▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨▨
                Select Case Weekday(CDate(myDate))
                    ' Weekday returns 1 for Sunday and 7 for Saturday, which get different
                    ' background colours.
                    Case 1
                        sheet.Columns(colCnt + i).BackColor = Color.FromArgb(254, 231, 228)
                    Case 7
                        sheet.Columns(colCnt + i).BackColor = Color.FromArgb(227, 239, 255)
                End Select

                sheet.ColumnHeader.Cells(1, colCnt + i).Value = CStr(i) & "일"
                sheet.Columns(colCnt + i).Width = 40

                sheet.Columns(colCnt + i).HorizontalAlignment = CellHorizontalAlignment.Center
                sheet.Columns(colCnt + i).VerticalAlignment = CellVerticalAlignment.Center

                ' Tag holds the day as yyyyMMdd.
                sheet.Columns(colCnt + i).Tag = Format(fdt2, "yyyyMM") & Format(i, "00")
            Next

            ' 다중셀(처방구분,약품명,횟수 / 약품수 이 한줄에 표시됨)이므로 셀타입을 지정한다
            Dim txtType As New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType() With {
                .Multiline = True
            }
            ' Day cells can hold several lines, so every column gets a multiline text cell type.
            sheet.Columns(0, sheet.ColumnCount - 1).CellType = txtType

        Next
        sheet = Nothing
    End Sub

    Private Sub btn_mSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        mSearch()
    End Sub

    ''' <summary>
    ''' Stops a running search and replaces the grid with 50 blank rows.
    ''' </summary>
    Private Sub btn_mCancel_Click_1(sender As Object, e As EventArgs) Handles btnCancel.Click
        SearchCancel = True
        spr_list.Sheets(0).RowCount = 0
        spr_list.Sheets(0).RowCount = 50
    End Sub

    Private Sub btn_mPrint_Click_1(sender As Object, e As EventArgs) Handles btnPrint.Click
        mPrint()
    End Sub

    Private Sub btn_mExit_Click_1(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        SaveExcel("월별 환자 처방리스트(" & Format(dt_sYmd.Value, "yyyy년 MM월)"), spr_list, True)
    End Sub

    Private Sub txtYsCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtYsCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, replaces the code text with its NumFormat form.
            Dim ysCode As String = NumFormat(txtYsCode.Text)
            txtYsCode.Text = ysCode
        End If
    End Sub

    Private Sub txtYsCode_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtYsCode.ButtonCustom2Click
        '수가코드 찾기
        Dim ysCode As String = NumFormat(txtYsCode.Text)
        ' Late-bound lookup object. The text changes only when SeekCode comes back non-empty.
        Dim Seek As Object = DllReflection("pelnodexSeek.dll", "clsSeek")
        Dim SeekCode As String = ""
        Seek.YsSearch(Nothing, Nothing, "코드", ysCode, SeekCode, IIf(hanbang, "H", "Y"))
        If SeekCode <> "" Then txtYsCode.Text = SeekCode
    End Sub

    Private Sub txtYsCode_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtYsCode.ButtonCustomClick
        txtYsCode.Text = Nothing
    End Sub

    ''' <summary>
    ''' Search, print and Excel are disabled while mSearch runs, so a search cannot be restarted
    ''' mid-load; cancel and exit stay available.
    ''' </summary>
    Private Sub ButtonEnabled(bool As Boolean)
        btnSearch.Enabled = bool
        btnPrint.Enabled = bool
        btnExcel.Enabled = bool
    End Sub

    Private Sub cmbSaup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedIndexChanged
        ' In the hanbang layout, boxes 3–10 are hidden and unchecked, so mSearch cannot add their
        ' codes to hCode.
        chk_Type2.Text = If(hanbang, "시술", "주사")
        chk_Type3.Visible = Not hanbang
        chk_Type4.Visible = Not hanbang
        chk_Type5.Visible = Not hanbang
        chk_Type6.Visible = Not hanbang
        chk_Type7.Visible = Not hanbang
        chk_Type8.Visible = Not hanbang
        chk_Type9.Visible = Not hanbang
        chk_Type10.Visible = Not hanbang
        If hanbang Then
            For i As Integer = 3 To 10
                CType(FindControlByName("chk_Type" & CStr(i), Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
            Next
        End If
    End Sub
End Class
