' Code-behind for a daily ward patient record form. It covers property helpers that pick the grid
' for the selected tab, the print title, the chart number and the business code, plus start-up of
' the form and loading of the prescription tab. prnRead builds one MySQL query over odr joined to
' wj and fills spr_prnRead one row at a time. The shared _isSearching flag controls that loop, so
' buttonEnabled(False) must set it True before the loop starts. Closing the form or calling
' buttonEnabled(True) clears it, and the fill stops at the next row.
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Maps the selected tab index to its grid. Tab 0 and any index outside 1–6 fall to spr_jyRead.
    ''' </summary>
    Private ReadOnly Property Spread As FarPoint.Win.Spread.FpSpread
        Get
            Dim sp As FarPoint.Win.Spread.FpSpread
            Select Case Tab_DaysWard.SelectedTabIndex
                Case 1
                    sp = spr_prnRead
                Case 2
                    sp = spr_pgNoteReadA
                Case 3
                    sp = spr_pgNoteReadB
                Case 4
                    sp = spr_nsRead
                Case 5
                    sp = spr_vsRead
                Case 6
                    sp = spr_ptProgressRead
                Case Else
                    sp = spr_jyRead
            End Select
            Return sp
        End Get
    End Property

    Private ReadOnly Property PrintTitle As String
        Get
            Return String.Format("일자별 환자기록 ( {0} )", Tab_DaysWard.SelectedTab.Text)
        End Get
    End Property

    Private ReadOnly Property sChart As String
        Get
            Return TxtChartH1.GetChart
        End Get
    End Property

    ''' <summary>
    ''' Val of a blank or non-numeric value is 0, so it is replaced as well. "07" becomes "01",
    ''' while "03" passes through unchanged.
    ''' </summary>
    Private ReadOnly Property Saup As String
        Get
            Dim saupCode As String = com_saup.SelectedValue
            If Val(saupCode) < 1 Or Val(saupCode) > 4 Then
                saupCode = "01"
            End If
            Return saupCode
        End Get
    End Property

    ''' <summary>
    ''' True only when the end-order checkbox is shown, ticked and the date editor holds a value.
    ''' </summary>
    Private ReadOnly Property SearchEndOrderYmd As Boolean
        Get
            Return chkEndOrder.Visible AndAlso chkEndOrder.Checked AndAlso dteEndOrder.EditValue IsNot Nothing
        End Get
    End Property

    Private Sub frmDaysWardRecord_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        _isSearching = False
    End Sub

    ''' <summary>
    ''' Keeps dteEndOrder enabled and visible in step with chkEndOrder. A second call would bind the
    ''' same properties twice, which WinForms rejects with an exception, so this runs once, from the
    ''' constructor.
    ''' </summary>
    Private Sub BindingToControls()
        dteEndOrder.DataBindings.Add("Enabled", chkEndOrder, "Checked")
        dteEndOrder.DataBindings.Add("Visible", chkEndOrder, "Visible")
    End Sub

    Private Sub VisibleSheetColumns()
        Dim sheet As FarPoint.Win.Spread.SheetView = spr_jyRead.Sheets(0)
        sheet.Columns("처방종료일").Visible = chkEndOrder.Checked
        ' The next-order-date column also needs a chosen date, so it can stay hidden while the
        ' end-date column is shown.
        sheet.Columns("다음처방일").Visible = SearchEndOrderYmd
    End Sub

    Public Sub New()
        start = False
        PJINCHAL = ""
        HANBANG = False
        _isSearching = False
        FormLoadChk = False
        PGNAME = "일자별환자기록"

        InitializeComponent()

        chklistDp.Width = drtxtDp.Width
        dpSetting()
        hCodeSetting()
        BindingToControls()
    End Sub

    ''' <summary>
    ''' start and FormLoadChk become True only after the defaults, combos and grid settings are in
    ''' place.
    ''' </summary>
    Private Sub frmDaysWardRecord_Load(sender As Object, e As EventArgs) Handles Me.Load
        SearchDateInput.Value = DateTime.Now
        MCombox_Saup(com_saup, lblSaup, HANBANG)
        Tab_DaysWard.SelectedTabIndex = 0
        Controls_VisibleSetting()
        SpreadSetCursor(Me)
        SettingLoad_SpreadColumnSetting(False)
        start = True
        FormLoadChk = True
    End Sub

    Private Sub SettingLoad_SpreadColumnSetting(Optional mustLoad As Boolean = False)
        ' A Static local in an instance method is kept per form instance, so spr_vsRead column
        ' settings load once unless mustLoad is True.
        Static isLoaded As Boolean = False
        If mustLoad OrElse Not isLoaded Then
            pelnodexControls.cls스프레드칼럼수정.SettingLoad(spr_vsRead, PGNAME)
            isLoaded = True
        End If
    End Sub

    Public Sub mNew()
        _isSearching = False
        SearchDateInput.Value = DateTime.Now
        dt_Eymd.Value = DateTime.Now
        rb_sort1.Checked = True
        chk_DC.Checked = False
        chk_NsImportant.Checked = False
    End Sub

    ''' <summary>
    ''' Passing False disables the buttons, resets and shows the progress bar, and sets _isSearching
    ''' True, which prnRead's loop needs in order to run. Passing True reverses all of this.
    ''' </summary>
    Private Sub buttonEnabled(nEnabled As Boolean)
        btnSearch.Enabled = nEnabled
        btnPrint.Enabled = nEnabled
        Bar.Value = 0
        Bar.Visible = Not nEnabled
        _isSearching = Not nEnabled
    End Sub

    ''' <summary>
    ''' An empty filter makes Select return every row, ordered by chart, patient name or bscode
    ''' depending on the radio button, with the same tie-breakers each time.
    ''' </summary>
    Private Function SortedDataRows(dT As DataTable) As DataRow()
        Dim sortText As String = Nothing
        Select Case True
            Case rb_sort2.Checked
                sortText &= "jy_chart  ASC, jy_chart ASC, jr_ymd, jy_yuhyung ASC, jy_jinchal ASC, jy_dup ASC"
            Case rb_sort3.Checked
                sortText &= "jr_suname ASC, jy_chart ASC, jr_ymd, jy_yuhyung ASC, jy_jinchal ASC, jy_dup ASC"
            Case Else
                sortText &= "bscode ASC, jy_chart ASC, jr_ymd, jy_yuhyung ASC, jy_jinchal ASC, jy_dup ASC "
        End Select
        Return dT.Select("", sortText)
    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string before escaping. Only the first matching row
    ''' is read; with no match, the ByRef arguments keep what the caller passed.
    ''' </summary>
    Private Sub dpDataRead(Gubun As String, Code As String, ByRef Yoyangkiho As String, ByRef Myung As String)
        Dim sSql As String = " SELECT dp_yoyangkiho, dp_myung FROM dp "
        sSql = sSql & " WHERE dp_gubun = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Gubun & "") & "' "
        sSql = sSql & " AND dp_code = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Code & "") & "' "

        Dim DT As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        If DT.Rows.Count > 0 Then
            Yoyangkiho = DT.Rows(0)("dp_yoyangkiho")
            Myung = DT.Rows(0)("dp_myung")
        End If
        DT.Dispose()
        DT = Nothing
    End Sub

#Region "탭 페이지 처방전 조회"
    Public Sub prnRead()
        Dim UseOverlap As Boolean = chkOverlap.Checked
        Dim DT As DataTable
        Dim sSql As String
        Dim StationRead As String = ""

        ' StationRead is placed verbatim inside IN ( ), so it must already be a valid SQL value
        ' list.
        If Val(com_bydong.SelectedValue) > 0 Then
            StationRead = stationSeek(com_bydong.SelectedValue)
        End If

        Dim tYmd As String = Format(SearchDateInput.Value, "yyyyMMdd")
        Dim tYmd2 As String = Format(dt_Eymd.Value, "yyyyMMdd")
        Dim tSelJinchal As String = com_jinchal.SelectedValue

        ' A blank or non-positive room selection means no room filter.
        If Val(tSelJinchal) <= 0 Then
            tSelJinchal = ""
        End If

        Dim isHaving As Boolean = False

        Dim isHanbang As Boolean = chkUsePrn.Checked

        With spr_prnRead.Sheets(0)
            .RowCount = 0
        End With

        ' The subquery takes the patient's latest bsh row on or before the order date. RPAD to 9
        ' places bscode in characters 1–9 and jinchal from character 10, so "A01" with "02" gives
        ' "A01      02". A patient with no such row gets NULL.
        sSql = " " & vbCrLf & "SELECT * " & vbCrLf &
               $",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) " & vbCrLf &
               $"  FROM bsh WHERE bsh_chart = or_chart AND bsh_ymd <= or_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal " & vbCrLf &
               "FROM odr " & vbCrLf &
               "INNER JOIN wj " & vbCrLf &
               "ON or_chart = wj_chart " & vbCrLf &
               "WHERE or_gubun IN ('C','D')" & vbCrLf &
               $"AND or_saup = '{Saup}' " & vbCrLf &
               "AND or_dc <> '1'"

        ' With chkUsePrn, any order whose span overlaps the search range is included, such as one
        ' started earlier and still running. Otherwise the start date must lie inside the range.
        If isHanbang Then
            sSql = sSql & " " & vbCrLf &
                   $"AND or_eymd >= '{tYmd}'" & vbCrLf &
                   $"AND or_ymd <= '{tYmd2}' "
        Else
            sSql = sSql & vbCrLf &
                   $"AND or_ymd >= '{tYmd}' " & vbCrLf &
                   $"And or_ymd <= '{tYmd2}' "
        End If

        If sChart <> "" Then
            sSql = sSql & " " & vbCrLf & $"AND or_chart = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(sChart)}' "
        End If

        ' BscodeJinchal is a select alias, which MySQL accepts in HAVING but not in WHERE.
        ' isHaving decides whether the station condition joins with AND or opens its own HAVING.
        If tSelJinchal <> "" Then
            isHaving = True
            sSql = sSql & vbCrLf & $"HAVING SUBSTRING(BscodeJinchal, 10, 2) = '{tSelJinchal}' "
        End If

        If Trim(StationRead) <> "" Then
            sSql = sSql & vbCrLf & $"{If(isHaving, " AND ", " HAVING")} LEFT(BscodeJinchal, 3) IN ( {StationRead} ) "
        End If

        ' LEFT(...,9) sorts by the padded bscode. If no radio button is checked, no ORDER BY is
        ' added.
        If rb_sort1.Checked = True Then
            sSql = sSql & vbCrLf & $"ORDER BY LEFT(BscodeJinchal, 9), or_ymd "
        ElseIf rb_sort2.Checked = True Then
            sSql = sSql & vbCrLf & $"ORDER BY or_chart, or_ymd "
        ElseIf rb_sort3.Checked = True Then
            sSql = sSql & vbCrLf & $"ORDER BY wj_suname, or_ymd "
        End If

        DT = My_SELECT(myCon, sSql, WSREC.DBDir)
        ' An empty result leaves the grid at the zero rows set above.
        If DT.Rows.Count < 1 Then
            DT = Nothing
            Exit Sub
        End If

        With spr_prnRead.Sheets(0)
            Dim Row As Integer
            Dim RowMax As Integer
            Dim tSaveChart As String
            Dim tSaveJinchal As String
            Dim tSaveBscode As String
            Dim tSaveYmd As String

            .RowCount = DT.Rows.Count
            Row = -1
            RowMax = .RowCount

            tSaveChart = ""
            tSaveJinchal = ""
            tSaveBscode = ""
            tSaveYmd = ""

            ' Doctor data is loaded once for the whole loop and disposed after it.
            Dim Doc As New DoctorData.Find
            Doc.SetData()

            For Each tRow As DataRow In DT.Rows
                Application.DoEvents()
                ' Clearing _isSearching (Cancel or closing the form) leaves the loop early. Rows
                ' filled so far stay in the grid.
                If _isSearching = False Then Exit For

                ' A NULL subquery result becomes "", so bsCode and Jinchal are both blank.
                Dim Bsj As String = tRow("BscodeJinchal") & ""
                Dim DR As New DataRecord
                DR.bsCode = Trim(Strings.Left(Bsj, 9))
                DR.Jinchal = Mid(Bsj, 10, 2)

                DR.Chart = Trim(tRow("or_chart") & "")
                DR.Suname = Trim(tRow("wj_suname") & "")
                DR.Sex = Trim(tRow("wj_sex") & "")
                DR.Ymd = Trim(tRow("or_ymd") & "")
                DR.birthDay = Trim(tRow("wj_birthday") & "")
                ' Age is measured at the search start date, not the order date, and only the first
                ' three characters of the result are parsed.
                DR.Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), DR.birthDay), 1, 3))        '나이 가산(~2016-03-24)
                DR.ysCode = Trim(tRow("or_code") & "")
                DR.Myung = Trim(tRow("or_myung") & "")
                ' CDbl and CInt throw on DBNull, so these three columns must be non-null for every
                ' row.
                DR.ilto = CDbl(tRow("or_ilto"))
                DR.Haesu = CInt(tRow("or_haesu"))
                DR.Chongto = CInt(tRow("or_chongto"))
                DR.Yongbup = Trim(tRow("or_yongbup") & "")
                DR.Chamgo = Trim(tRow("or_chamgo") & "")
                DR.Eymd = Trim(tRow("or_eymd") & "")
                DR.oneDose = Trim(tRow("or_onedose") & "")
                DR.Interval = Trim(tRow("or_interval") & "")
                DR.maxHaesu = Trim(tRow("or_maxhaesu") & "")

                Row += 1
                If Row >= .RowCount Then
                    .RowCount += 100
                End If

                ' When the chart changes, a double bottom border under the previous row separates
                ' patients.
                If tSaveChart <> DR.Chart AndAlso Row > 0 Then
                    BorderSet(spr_prnRead.Sheets(0), Row - 1, 0, Row - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, Color.DeepSkyBlue), False, False, False, True)
                End If

                ' Repeated values are blanked unless chkOverlap is ticked. A new chart writes the
                ' patient cells and clears the saved date, room and ward so they print again. A
                ' new date clears only the saved room. Two orders with the same chart, date, room
                ' and ward show only the order columns on the second row.
                If UseOverlap = True OrElse tSaveChart <> DR.Chart Then
                    .Cells(Row, .Columns("차트번호").Index).Value = DR.Chart
                    .Cells(Row, .Columns("수진자명").Index).Value = DR.Suname
                    .Cells(Row, .Columns("성/나이").Index).Value = DR.Sex & "/" & DR.Age

                    tSaveJinchal = ""
                    tSaveBscode = ""
                    tSaveYmd = ""
                End If

                If UseOverlap = True OrElse tSaveYmd <> DR.Ymd Then
                    .Cells(Row, .Columns("시작일자").Index).Value = Format(Val(DR.Ymd), "0000-00-00")
                    tSaveJinchal = ""
                End If

                If UseOverlap = True OrElse tSaveJinchal <> DR.Jinchal Then
                    ' The doctor name is looked up for the room as of the order date.
                    .Cells(Row, .Columns("진료실").Index).Value = $"{DR.Jinchal} {Doc.GetDoctorModel(DR.Jinchal, DR.Ymd).myung}"
                End If

                If UseOverlap = True OrElse tSaveBscode <> DR.bsCode Then
                    ' Characters 4–7 of bsCode become the room label, so "A0B1203" shows "1203호".
                    .Cells(Row, .Columns("병실").Index).Value =
                        IIf(DR.bsCode <> "", Mid(DR.bsCode, 4, 4) & "호", "")
                End If

                tSaveChart = DR.Chart
                tSaveJinchal = DR.Jinchal
                tSaveBscode = DR.bsCode
                tSaveYmd = DR.Ymd

                .Cells(Row, .Columns("코드").Index).Value = DR.ysCode
                .Cells(Row, .Columns("명칭").Index).Value = DR.Myung
                .Cells(Row, .Columns("일투").Index).Value = Format(DR.ilto, "#,##0.00##")
                .Cells(Row, .Columns("D").Index).Value = DR.Haesu
                .Cells(Row, .Columns("총투").Index).Value = DR.Chongto
                .Cells(Row, .Columns("용법").Index).Value = DR.Yongbup
                .Cells(Row, .Columns("1회용량").Index).Value = DR.oneDose
                .Cells(Row, .Columns("최소투여간격").Index).Value = DR.Interval
                .Cells(Row, .Columns("1일최대사용량").Index).Value = DR.maxHaesu
                .Cells(Row, .Columns("참고사항").Index).Value = DR.Chamgo

                If DR.Eymd <> "" Then
                    .Cells(Row, .Columns("종료일자").Index).Value = Format(Val(DR.Eymd), "0000-00-00")
                    ' Both sides are yyyyMMdd digit strings, so string comparison matches date
                    ' order. Orders ending on or before the search start date turn red.
                    If DR.Eymd <= Format(SearchDateInput.Value, "yyyyMMdd") Then
                        .Cells(Row, .Columns("종료일자").Index).ForeColor = Color.Red
                    End If
                End If

                ' Row is zero-based, so row index 49 of 200 rows shows 25 %.
                Bar.Value = Int(((Row + 1) / RowMax * 100))
                Bar.Text = Bar.Value & " %"
            Next

            ' Trims the rows that were never filled, whether the loop ended early or the +100
            ' growth overshot.
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            Doc.Dispose()
        End With

        DT.Dispose()
        DT = Nothing
    End Sub

#End Region

End Class
