' Lists patients and shows the prescription codes each one received, grouped the way the logged-in
' user has set up. FirstSetting fills the ward, doctor and business combos and calls ListLoad.
' ListLoad then shows either inpatients active on one date (IbwonList) or outpatients with visits
' in a date range (WeList), gathered from monthly jr tables. Double-clicking a patient calls
' JinryoSetting. It rebuilds one small spread per code group through Get_usData and MakeSpread,
' then fills those spreads from the monthly jy tables. The selected patient is kept as an
' it_ichRecord in lblChartInfo.Tag so ReLoad can refresh after a filter change. FormloadChk keeps
' control events from reloading while setup is still changing controls.
Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports MySql.Data.MySqlClient

Public Class frmSpecificPrescription
    ''' <summary>
    ''' Holds one patient row's values. IbwonList stores a filled copy in column 0's cell Tag, and
    ''' lblChartInfoSet stores a partial copy (chart, name, admission date) in lblChartInfo.Tag for
    ''' ReLoad.
    ''' </summary>
    Friend Structure it_ichRecord
        Dim Auto As Integer
        Dim Saup As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim IbYmd As String
        Dim Teymd As String
        Dim Sex As String
        Dim Age As String
        Dim Birthday As String
        Dim Suname As String
        Dim BsCode As String
        Dim Gaewol As String
    End Structure
    ''' <summary>
    ''' Supplies the user ID, department code (Bu) and Jinchal read by the combo setup and
    ''' Get_usData, so it has to be assigned before FirstSetting runs.
    ''' </summary>
    Friend mUsrR As userRecord
    ''' <summary>
    ''' Gates the combo, date and option handlers so they only call ListLoad once the form is
    ''' loaded; Init clears it briefly while it resets controls.
    ''' </summary>
    Dim FormloadChk As Boolean = False
    ''' <summary>
    ''' Clears the chart label and the group-spread panel so no stale patient or code groups show
    ''' before the first load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SpreadSetCursor(Me)
        lblChartInfo.Text = ""
        flpnl.Controls.Clear()
    End Sub
    ''' <summary>
    ''' True when the selected business entry's WKSREC setting kSetup11 is "Y". It chooses the
    ''' database directory in JinDB and the us_value3 filter in Get_usData.
    ''' </summary>
    Private Property Hanbang As Boolean
        Get
            Dim bTemp As Boolean
            ' The business number is the two-digit prefix of the combo text, for example "02 사업자"
            ' gives 2, which indexes WKSREC.
            Dim ii As Integer = Val(Microsoft.VisualBasic.Left(cmbSaup.Text, 2))
            Try
                If WKSREC(ii).kSetup11 = "Y" Then bTemp = True Else bTemp = False
            Catch ex As Exception
                bTemp = False
            End Try
            Return bTemp
        End Get
        Set(value As Boolean)
            ' Walks the business items and selects the first one whose kSetup11 agrees with the
            ' requested value.
            For ii As Integer = 0 To cmbSaup.Items.Count - 1
                Dim jj As Integer = Val(Microsoft.VisualBasic.Left(cmbSaup.Items(ii).ToString, 2))
                Try
                    If value And WKSREC(jj).kSetup11 = "Y" Then cmbSaup.SelectedIndex = ii : Exit For
                    If Not value And WKSREC(jj).kSetup11 <> "Y" Then cmbSaup.SelectedIndex = ii : Exit For
                Catch
                End Try
                If cmbSaup.Items.Count > 0 Then cmbSaup.SelectedIndex = 0
            Next
        End Set
    End Property
    ''' <summary>
    ''' Builds the database name used for the monthly jr and jy tables: the chosen directory plus
    ''' the two-digit business number, so business 3 gives the directory followed by "03".
    ''' </summary>
    Private ReadOnly Property JinDB As String
        Get
            Dim SaupNum As Integer = Val(Microsoft.VisualBasic.Left(cmbSaup.Text, 2))
            ' With no numeric prefix, the combo is forced to business 01 so a database name can
            ' still be built.
            If SaupNum < 1 Then cmbSaup.Text = "01 사업자" : SaupNum = 1
            Return IIf(Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Format(SaupNum, "00")
        End Get
    End Property
    ''' <summary>
    ''' Clears the patient label, and with it the Tag ReLoad reads, and empties the group spreads.
    ''' FormloadChk is off during this so no handler reloads halfway.
    ''' </summary>
    Private Sub Init()
        FormloadChk = False
        lblChartInfoSet(True)
        flpnl.Controls.Clear()
        FormloadChk = True
    End Sub
    ''' <summary>
    ''' Entry point called by the opening code. A Ymd that does not format to a valid date falls
    ''' back to today. The outpatient range defaults to the month before the chosen date. Combos are
    ''' filled before ListLoad because the list queries read their prefixes.
    ''' </summary>
    Friend Sub FirstSetting(Ymd As String, tHanbang As Boolean)
        If IsDate(Format(Val(Ymd), "0000-00-00")) Then dtpYmd.Value = Format(Val(Ymd), "0000-00-00") Else dtpYmd.Value = Date.Now
        dtiSymd.Value = dtpYmd.Value.AddMonths(-1)
        dtiEymd.Value = dtpYmd.Value
        WardComboset(cmbWard)
        JinchalComboset()
        SaupComboSet(Me.cmbSaup, tHanbang)
        ListLoad()
        ' Show raises Load, which sets FormloadChk. So combo changes made above do not trigger
        ' extra list loads.
        Me.Show()
    End Sub
    Private Sub FrmYsList_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Places the search panels to match the mode before any handler is allowed to react.
        SearchControlsMove()
        FormloadChk = True
    End Sub
    ''' <summary>
    ''' Fills the business combo with one "NN 사업자" item per distinct doctor_saup. Other methods read
    ''' those items back through their two-character prefix.
    ''' </summary>
    Friend Sub SaupComboSet(Cmb As DevComponents.DotNetBar.Controls.ComboBoxEx, tHanbang As Boolean)
        Dim OldText As String = Cmb.Text
        Dim DtTemp As DataTable
        Dim SQL As String
        Cmb.Items.Clear()
        SQL = " SELECT DISTINCT doctor_saup FROM doctor "
        SQL = SQL & " ORDER BY doctor_saup ASC "
        DtTemp = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
        With DtTemp
            ' With no businesses, the combo is disabled and the method returns before the Hanbang
            ' selection runs.
            If .Rows.Count = 0 Then Cmb.Enabled = False : Exit Sub
            For Each dRow As DataRow In .Rows
                Cmb.Items.Add(dRow.Item("doctor_saup") & " 사업자")
            Next
        End With
        DtTemp = Nothing
        ' Uses the Hanbang setter to select the first business of the requested kind.
        Me.Hanbang = tHanbang
        ' A single business leaves nothing to choose, so the combo is locked.
        If Cmb.Items.Count = 1 Then Cmb.Enabled = False
        ' Restores the text shown before the refill, if there was any.
        If Trim(OldText) <> "" Then Cmb.Text = OldText
    End Sub
    ''' <summary>
    ''' Turns a 9-character room code into a 3/4/2 split, for example "101020301" gives
    ''' "101/0203/01". Any other length gives an empty string.
    ''' </summary>
    Friend Function BsCodeSeek(BsCode As String) As String
        Dim STR As String
        If Len(BsCode) = 9 Then
            STR = Microsoft.VisualBasic.Left(BsCode, 3) & "/" &
                Mid(BsCode, 4, 4) & "/" &
                Mid(BsCode, 8, 2)
        Else
            STR = ""
        End If
        Return STR
    End Function
    ''' <summary>
    ''' Passing False disables the search panels and shows the progress bar at 0; passing True
    ''' re-enables the panels and hides the bar. Both list loaders bracket their work with these two
    ''' calls.
    ''' </summary>
    Private Sub CtrlEnabled(bool As Boolean)
        Bar.Value = 0
        Bar.Text = ""
        Bar.Visible = IIf(bool, False, True)
        pnlTop.Enabled = bool
        pnlLeftTop.Enabled = bool
    End Sub
    ''' <summary>
    ''' The optIb radio picks the inpatient list (single date) or the outpatient list (date range).
    ''' </summary>
    Private Sub ListLoad()
        If optIb.Checked Then
            IbwonList()
        Else
            WeList()
        End If
    End Sub
    ''' <summary>
    ''' Builds the outpatient list for the chosen business and optional doctor over
    ''' dtiSymd..dtiEymd. Visit data lives in one jrYYYYMM table per month, so the query is a UNION
    ''' ALL of one SELECT per existing month table.
    ''' </summary>
    Private Sub WeList()
        Dim DtTemp As DataTable
        Dim SQL As String = ""

        sprList.Sheets(0).RowCount = 0
        Dim sDate As DateTime = CDate(dtiSymd.Value.ToShortDateString)
        Dim eDate As DateTime = CDate(dtiEymd.Value.ToShortDateString)
        ' An inverted range clears the list and loads nothing.
        If sDate > eDate Then Exit Sub

        Dim iDate As DateTime = sDate
        Dim First As Boolean = True
        Dim SQL_JR As String = ""
        Dim Saup As String = Microsoft.VisualBasic.Left(cmbSaup.Text, 2)
        Dim Jinchal As String = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)
        ' The "전체" (all) item has no numeric prefix, so it becomes an empty filter.
        If Not IsNumeric(Jinchal) Then Jinchal = ""

        CtrlEnabled(False)
        SQL = " SELECT * FROM ("
        Do
            Dim FromYmd As String
            ' Each month is clipped to the requested range. Take a start on the 15th of one month
            ' and an end on the 10th two months later: the first month runs from the 15th to its
            ' last day, the middle month is whole, and the last month runs from the 1st to the
            ' 10th.
            If Format(iDate, "yyyyMM") = Format(sDate, "yyyyMM") Then
                FromYmd = Format(sDate, "yyyyMMdd")
            Else
                FromYmd = Format(iDate, "yyyyMM") & "01"
            End If

            Dim ToYmd As String
            If Format(iDate, "yyyyMM") = Format(eDate, "yyyyMM") Then
                ToYmd = Format(eDate, "yyyyMMdd")
            Else
                ' The day count is appended to the format pattern as literal digits, so a 30-day
                ' month yields "yyyyMM30".
                ToYmd = Format(iDate, "yyyyMM" & DateTime.DaysInMonth(iDate.Year, iDate.Month))
            End If

            Dim TableName As String = "jr" & Format(iDate, "yyyyMM")
            ' Months with no table are skipped. Continue Do still evaluates the Loop Until test,
            ' so the loop ends even when trailing months are missing.
            If Not TableExist(myCon, "", JinDB, TableName, False) Then iDate = iDate.AddMonths(1) : Continue Do

            ' UNION ALL goes only between SELECTs that were actually added, which is why First
            ' tracks the first existing table rather than the first month.
            If Not First Then SQL_JR &= ControlChars.CrLf & " UNION ALL " & ControlChars.CrLf
            SQL_JR &= " SELECT jr_chart FROM jr" & Format(iDate, "yyyyMM")
            SQL_JR &= " WHERE jr_saup = '" & MySqlHelper.EscapeString(Saup) & "' "
            SQL_JR &= " AND jr_ymd >= '" & FromYmd & "' "
            SQL_JR &= " AND jr_ymd <= '" & ToYmd & "' "
            ' Only rows with jr_weibgu '2' and jr_dc other than '1' count as outpatient visits
            ' here.
            SQL_JR &= " AND jr_weibgu = '2' "
            If Jinchal <> "" Then SQL_JR &= " AND jr_jinchal = '" & Jinchal & "' "
            SQL_JR &= " AND jr_dc <> '1' "
            SQL_JR &= " GROUP BY jr_chart "
            iDate = iDate.AddMonths(1)
            First = False
        Loop Until Format(iDate, "yyyyMM") > Format(eDate, "yyyyMM")
        ' No table existed for any month in the range, so the list stays empty.
        If SQL_JR = "" Then CtrlEnabled(True) : Exit Sub

        SQL &= SQL_JR & ") Tbl "
        ' Grouping again on the outer query makes a chart seen in several months appear once.
        SQL &= " GROUP BY jr_chart "
        SQL &= " ORDER BY jr_chart "

        DtTemp = modCommon.My_SELECT(myCon, SQL, JinDB)
        With DtTemp
            If .Rows.Count = 0 Then CtrlEnabled(True) : Exit Sub

            With sprList.Sheets(0)
                Dim RowCount As Integer = 0
                Dim jj As Integer = DtTemp.Rows.Count
                ' The sheet is sized to every returned chart. Charts that WjDataRead cannot find
                ' leave their rows unfilled, and RowCount only advances on success, so filled rows
                ' stay packed at the top.
                .RowCount = jj
                Dim lJindan As Integer = 0
                For Each Row As DataRow In DtTemp.Rows
                    Dim Chart As String = Trim(Row.Item("jr_chart") & "")
                    Dim Suname As String = ""
                    Dim Sex As String = ""
                    Dim Nai As String = ""
                    Dim wjJinchal As String = ""
                    Dim Yuhyung As String = ""
                    If WjDataRead(Chart, Suname, wjJinchal, Sex, Nai, Yuhyung) Then
                        .Cells(RowCount, .Columns("차트번호").Index).Value = Trim(Row.Item("jr_chart") & "")
                        .Cells(RowCount, .Columns("수진자명").Index).Value = Suname
                        .Cells(RowCount, .Columns("성").Index).Value = Sex
                        .Cells(RowCount, .Columns("나이").Index).Value = Nai
                        .Cells(RowCount, .Columns("유형").Index).Value = Yuhyung
                        ' With a doctor filter the filter value is shown; otherwise the doctor
                        ' stored on the patient record is shown.
                        .Cells(RowCount, .Columns("진료실").Index).Value = IIf(Jinchal = "", wjJinchal, Jinchal)

                        RowCount += 1
                    End If
                    lJindan += 1
                    ' Progress counts every chart, including ones that were skipped. For example,
                    ' 3 of 8 gives Int(37.5) = 37.
                    Bar.Value = Int(lJindan / jj * 100)
                    Bar.Text = Bar.Value & "%"
                Next
                ' Trims the sheet to the last filled row, which drops the empty rows left by
                ' skipped charts.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End With
        CtrlEnabled(True)
    End Sub
    ''' <summary>
    ''' Looks up a chart's name, doctor, sex, birthday and type through wj joined to bh, returning
    ''' the values in the ByRef arguments. It returns False when the chart has no joined rows, and
    ''' WeList then skips that chart.
    ''' </summary>
    Private Function WjDataRead(Chart As String, ByRef Suname As String, ByRef Jinchal As String, ByRef Sex As String, ByRef Nai As String, ByRef Yuhyung As String) As Boolean
        Dim SQL As String
        Dim DtTemp As DataTable
        WjDataRead = False
        SQL = " SELECT wj_suname, wj_jinchal, wj_sex, wj_birthday, bh_yuhyung FROM wj "
        SQL &= " INNER JOIN bh "
        SQL &= " ON wj_auto = bh_wjauto "
        SQL &= " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        ' Newest bh_chymd first, so row 0 supplies the most recent bh_yuhyung.
        SQL &= " ORDER BY bh_chymd DESC "
        DtTemp = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
        With DtTemp
            If .Rows.Count > 0 Then
                WjDataRead = True
                Suname = Trim(.Rows(0).Item("wj_suname") & "")
                Jinchal = Trim(.Rows(0).Item("wj_jinchal") & "")
                Sex = Trim(.Rows(0).Item("wj_sex") & "")
                Dim Birthday As String = Trim(.Rows(0).Item("wj_birthday") & "")
                ' Age is the leading three characters of AgeCalculate's result read as a number,
                ' measured against today. IbwonList instead measures against the selected date.
                Nai = Trim(Val(Microsoft.VisualBasic.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), Birthday), 3)))
                Yuhyung = Trim(.Rows(0).Item("bh_yuhyung") & "")
            End If
        End With
        DtTemp = Nothing
    End Function
    ''' <summary>
    ''' Lists inpatients whose admission and ich period cover dtpYmd, for the chosen business, with
    ''' optional ward and doctor filters.
    ''' </summary>
    Private Sub IbwonList()
        Dim SQL As String
        Dim DtTemp As DataTable

        Dim PanSdate As String = Format(dtpYmd.Value, "yyyyMMdd")

        Dim Jinchal As String = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)
        If Not IsNumeric(Jinchal) Then Jinchal = ""

        Dim Saup As String = Microsoft.VisualBasic.Left(cmbSaup.Text, 2)
        sprList.Sheets(0).RowCount = 0
        CtrlEnabled(False)
        SQL = " SELECT it_auto, it_teymd, it_chart, it_sex, it_birthday, it_jinchal, it_ibymd, it_suname, it_bscode, ch_saup, ch_yuhyung FROM it, ich "
        SQL &= " WHERE it_auto = ch_itauto "
        SQL &= " AND it_ibymd <= '" & PanSdate & "' "
        SQL &= " AND ch_startymd <= '" & PanSdate & "' "
        ' An empty ch_endymd means the period is still open. Otherwise it must end on or after the
        ' selected date.
        SQL &= " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & PanSdate & "' )) "
        SQL &= " AND (ch_saup = '" & MySqlHelper.EscapeString(Saup) & "' AND ch_jabo < '1') "
        ' The "전체조회" row carries an empty station value, so choosing it adds no ward filter.
        If cmbWard.SelectedValue <> "" Then
            ' Matches patients by the first three characters of the room code against the wards
            ' listed in bsbase under the selected station.
            SQL &= " AND LEFT(it_bscode, 3) IN (SELECT bsb_ward FROM bsbase WHERE bsb_index = '2' AND bsb_station = '" & MySqlHelper.EscapeString(cmbWard.SelectedValue & "") & "') "
        End If
        If Jinchal <> "" Then SQL &= " AND it_jinchal = '" & Jinchal & "' "
        ' Grouping keeps one row per admission even when several ich periods match.
        SQL &= " GROUP BY it_auto, it_chart, it_ibymd "
        SQL &= " ORDER BY it_chart ASC, it_ibymd ASC, ch_startymd DESC "
        DtTemp = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
        With DtTemp
            If .Rows.Count > 0 Then
                With sprList.Sheets(0)
                    Dim jj As Integer = DtTemp.Rows.Count
                    .RowCount = jj
                    Dim lJindan As Integer = 0
                    For Each Row As DataRow In DtTemp.Rows
                        ' Lets the window repaint and the progress bar update during a long loop.
                        Application.DoEvents()
                        Dim ichR As New it_ichRecord
                        ichR.Auto = CInt(Row.Item("it_auto"))
                        ichR.Chart = Trim(Row.Item("it_chart") & "")
                        ichR.Teymd = Trim(Row.Item("it_teymd") & "")
                        ichR.Sex = Trim(Row.Item("it_sex") & "")
                        ichR.Birthday = Trim(Row.Item("it_birthday") & "")
                        ichR.Age = Val(Microsoft.VisualBasic.Left(AgeCalculate(PanSdate, ichR.Birthday), 3))
                        ichR.Jinchal = Trim(Row.Item("it_jinchal") & "")
                        ichR.IbYmd = Trim(Row.Item("it_ibymd") & "")
                        ichR.Suname = Trim(Row.Item("it_suname") & "")
                        ichR.BsCode = Trim(Row.Item("it_bscode") & "")
                        ichR.Saup = Trim(Row.Item("ch_saup") & "")
                        ichR.Yuhyung = Trim(Row.Item("ch_yuhyung") & "")
                        With .Cells(lJindan, 0)
                            ' Keeps the full record on the row for any code that needs more than
                            ' the visible columns.
                            .Tag = ichR
                        End With
                        .Cells(lJindan, .Columns("차트번호").Index).Value = ichR.Chart
                        .Cells(lJindan, .Columns("수진자명").Index).Value = ichR.Suname
                        .Cells(lJindan, .Columns("성").Index).Value = ichR.Sex
                        .Cells(lJindan, .Columns("나이").Index).Value = ichR.Age
                        .Cells(lJindan, .Columns("유형").Index).Value = ichR.Yuhyung
                        .Cells(lJindan, .Columns("진료실").Index).Value = ichR.Jinchal
                        .Cells(lJindan, .Columns("병실").Index).Value = BsCodeSeek(ichR.BsCode)
                        ' The stored yyyyMMdd admission date is shown as yyyy-MM-dd.
                        ' sprList_CellDoubleClick passes this formatted text to JinryoSetting.
                        .Cells(lJindan, .Columns("입원일자").Index).Value = Format(Val(ichR.IbYmd), "0000-00-00")
                        lJindan += 1
                        Bar.Value = Int(lJindan / jj * 100)
                        Bar.Text = Bar.Value & "%"
                    Next
                End With
            End If
        End With
        CtrlEnabled(True)
    End Sub
    ''' <summary>
    ''' Fills the doctor combo with "전체" followed by "code name" items for doctors active on the
    ''' selected date. A doctor counts as active when started on or before that date and either
    ''' never stopped or stopped on or after it.
    ''' </summary>
    Private Sub JinchalComboset()
        Dim SQL As String
        Dim DtTemp As DataTable
        Dim PanSdate As String = Format(dtpYmd.Value, "yyyyMMdd")
        cmbJinchal.Items.Clear()
        cmbJinchal.Items.Add("전체")
        SQL = " SELECT DISTINCT doctor_code, doctor_myung FROM doctor "
        SQL &= " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & PanSdate & "' ) "
        SQL &= " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & PanSdate & "' AND doctor_jungji >= '" & PanSdate & "' )) "
        SQL &= " ORDER BY doctor_code ASC, doctor_ymd DESC "
        DtTemp = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
        With DtTemp
            If .Rows.Count > 0 Then
                For Each dRow As DataRow In DtTemp.Rows
                    cmbJinchal.Items.Add(dRow.Item("doctor_code") & " " & dRow.Item("doctor_myung"))
                Next
            End If
        End With
        DtTemp = Nothing
        ' For department "06" the user's own doctor is preselected. If that text matches an item,
        ' the combo is locked to it; otherwise it falls back to "전체".
        If Trim(mUsrR.Bu) = "06" Then
            cmbJinchal.Text = mUsrR.Jinchal & " " & jinchalMyungSeek(mUsrR.Jinchal, PanSdate, "")
            If cmbJinchal.SelectedIndex > -1 Then
                cmbJinchal.Enabled = False
            Else
                cmbJinchal.SelectedIndex = 0
            End If
        Else
            cmbJinchal.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Binds the ward combo to a table whose first row is an empty station labelled "전체조회",
    ''' followed by every bsbase station with bsb_index '1'.
    ''' </summary>
    Friend Sub WardComboset(cmb As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim DtTemp As DataTable
        Dim SQL As String
        Dim rowTemp As DataRow
        Dim DtMake As DataTable = New DataTable
        Dim Station As String = ""

        DtMake.Columns.Add("station", GetType(System.String))
        DtMake.Columns.Add("stationname", GetType(System.String))
        rowTemp = DtMake.NewRow
        rowTemp("station") = ""
        rowTemp("stationname") = "전체조회"
        DtMake.Rows.InsertAt(rowTemp, 0)
        '-- DataTable
        SQL = " SELECT bsb_station, bsb_stationname FROM bsbase "
        SQL &= " WHERE bsb_index = '1' "
        If Station <> "" Then SQL &= " AND bsb_station = '" & Station & "' "
        SQL &= " ORDER BY bsb_station ASC "
        DtTemp = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
        If DtTemp.Rows.Count > 0 Then
            For Each rows As DataRow In DtTemp.Rows
                rowTemp = DtMake.NewRow
                rowTemp("station") = Trim(rows.Item("bsb_station") & "")
                rowTemp("stationname") = Trim(rows.Item("bsb_stationname") & "")
                DtMake.Rows.Add(rowTemp)
            Next
        End If
        cmb.DisplayMember = "stationname"
        cmb.ValueMember = "station"
        cmb.DataSource = New BindingSource(DtMake, Nothing)
        ' For department "11" the combo is set to the user's Jinchal value and locked.
        If Trim(mUsrR.Bu) = "11" Then ' 병동간호팀 일경우 진료실 입력 값으로 상태 변경
            cmb.SelectedValue = mUsrR.Jinchal
            cmb.Enabled = False
        Else
            If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Reads the user's code groups and rebuilds the group spreads. Each 'A' row in usersetting is
    ''' a group, taken for the current Hanbang mode and ordered by us_dup. Its 'B' rows, which point
    ''' back to it through us_value3 = us_auto, hold the codes in us_value1. The result maps us_auto
    ''' to that group's codes, and ListCodes receives every code from every group in one flat list.
    ''' </summary>
    Private Function Get_usData(ByRef ListCodes As List(Of String)) As Dictionary(Of Integer, List(Of String))
        Dim rtnVal As New Dictionary(Of Integer, List(Of String))
        Dim SQL As String = ""
        ListCodes = New List(Of String)

        ' The old spreads are removed first, so each call leaves only the current groups' spreads
        ' in the panel.
        flpnl.Controls.Clear()
        Me.SuspendLayout()
        flpnl.SuspendLayout()

        SQL = " SELECT us_auto, us_value1, us_value2 FROM usersetting "
        SQL &= " WHERE us_id = '" & MySqlHelper.EscapeString(mUsrR.ID & "") & "' "
        SQL &= " AND us_gubun = 'A' "
        SQL &= " AND us_value3 = '" & IIf(Me.Hanbang, "한방", "양방") & "' "
        SQL &= " ORDER BY us_dup "
        Dim DtTemp As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
        If DtTemp.Rows.Count > 0 Then
            For Each row As DataRow In DtTemp.Rows
                Dim usAuto As Integer = CInt(row("us_auto"))
                Dim usName As String = Trim(row("us_value2") & "")
                If usAuto > 0 Then
                    SQL = " SELECT us_value1, us_value2 FROM usersetting "
                    SQL &= " WHERE us_id = '" & MySqlHelper.EscapeString(mUsrR.ID & "") & "' "
                    SQL &= " AND us_gubun = 'B' "
                    SQL &= " AND us_value3 = '" & usAuto & "' "
                    SQL &= " ORDER BY us_dup "
                    Dim t2 As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
                    If t2.Rows.Count > 0 Then
                        Dim FindPsyComplexTherapy As Boolean = False
                        Dim ListYs As New List(Of String)
                        For Each dRow As DataRow In t2.Rows
                            Dim YsCode As String = Trim(dRow("us_value1") & "")
                            ListYs.Add(YsCode)
                            ListCodes.Add(YsCode)
                            Select Case UCase(YsCode)
                                ' Any of these codes gives the group's spread an extra psTimes
                                ' column, which GetTime_PsyTherapy fills.
                                Case "NN001", "NN002", "NN003", "NN004", "NN005", "NN021", "NN022", "NN023", "NN040" : FindPsyComplexTherapy = True
                            End Select
                        Next
                        If ListYs.Count > 0 Then rtnVal.Add(usAuto, ListYs)
                        ' A spread is created only for groups that have at least one 'B' row.
                        ' JinryoSetting skips dictionary keys whose spread it cannot find.
                        MakeSpread(usAuto, usName, FindPsyComplexTherapy)
                    End If
                    t2 = Nothing
                End If
            Next
        End If
        DtTemp = Nothing
        Me.ResumeLayout()
        flpnl.ResumeLayout()
        Return rtnVal
    End Function
    ''' <summary>
    ''' Shows a patient's prescriptions for the user's codes over the date range, one spread per
    ''' code group. Get_usData runs first, so the spreads are rebuilt before any check can return
    ''' early.
    ''' </summary>
    Friend Sub JinryoSetting(Chart As String, Optional Suname As String = "", Optional IbYmd As String = "", Optional TopView As Boolean = False)
        Dim DtTemp As DataTable

        Dim sDate As DateTime = CDate(dtiSymd.Value.ToShortDateString)
        Dim iDate As DateTime = sDate
        Dim eDate As DateTime = CDate(dtiEymd.Value.ToShortDateString)
        Dim YsCodes As List(Of String) = Nothing
        Dim usValue As Dictionary(Of Integer, List(Of String)) = Get_usData(YsCodes)
        If sDate > eDate Then Msg("진료 검색일자를 확인해주세요.", MessageBoxButtons.OK, 1, "") : Exit Sub

        Dim SQL_JY As String = ""
        Dim SQL_JY_Sub As String = ""
        Dim First As Boolean = True
        Dim jinchal As String = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)
        If Not IsNumeric(jinchal) Then jinchal = ""
        ' Inpatient mode reads jy_weibgu '1', outpatient mode '2'. The same value is passed on to
        ' the therapy time lookup.
        Dim jyWeibgu As String = IIf(optIb.Checked, "1", "2")
        Dim Saup As String = Microsoft.VisualBasic.Left(cmbSaup.Text, 2)
        lblChartInfo.Text = ""
        SQL_JY = " SELECT * FROM ("
        Do
            Dim FromYmd As String
            If Format(iDate, "yyyyMM") = Format(sDate, "yyyyMM") Then
                FromYmd = Format(sDate, "yyyyMMdd")
            Else
                FromYmd = Format(iDate, "yyyyMM") & "01"
            End If

            Dim ToYmd As String
            If Format(iDate, "yyyyMM") = Format(eDate, "yyyyMM") Then
                ToYmd = Format(eDate, "yyyyMMdd")
            Else
                ' Same month clipping and table skipping as in WeList, here over the jyYYYYMM
                ' tables.
                ToYmd = Format(iDate, "yyyyMM" & DateTime.DaysInMonth(iDate.Year, iDate.Month))
            End If

            Dim TableName As String = "jy" & Format(iDate, "yyyyMM")
            If Not TableExist(myCon, "", JinDB, TableName, False) Then iDate = iDate.AddMonths(1) : Continue Do

            If Not First Then SQL_JY_Sub &= ControlChars.CrLf & " UNION ALL " & ControlChars.CrLf
            SQL_JY_Sub &= " SELECT jy_ymd, jy_yscode, jy_ilto, jy_haesu FROM jy" & Format(iDate, "yyyyMM")
            SQL_JY_Sub &= " WHERE jy_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
            ' Every configured code, escaped and quoted, goes into one IN list. The rows are split
            ' back into groups after the query.
            SQL_JY_Sub &= " AND jy_yscode IN ('" & Join(YsCodes.ConvertAll(Function(c) MySqlHelper.EscapeString(c & "")).ToArray, "', '") & "') "
            SQL_JY_Sub &= " AND jy_ymd >= '" & FromYmd & "' "
            SQL_JY_Sub &= " AND jy_ymd <= '" & ToYmd & "' "
            SQL_JY_Sub &= " AND jy_weibgu = '" & jyWeibgu & "' "
            If jinchal <> "" Then SQL_JY_Sub &= " AND jy_jinchal = '" & jinchal & "' "
            SQL_JY_Sub &= " AND jy_dc <> '1' "
            iDate = iDate.AddMonths(1)
            First = False
        Loop Until Format(iDate, "yyyyMM") > Format(eDate, "yyyyMM")
        ' If no month table exists, nothing is queried and the patient label is left unchanged.
        If SQL_JY_Sub <> "" Then
            SQL_JY &= SQL_JY_Sub & ") Tbl "
            DtTemp = My_SELECT(myCon, SQL_JY, JinDB)
            If DtTemp.Rows.Count > 0 Then
                For Each usAuto As Integer In usValue.Keys
                    Dim YsCode As List(Of String) = usValue(usAuto)
                    Dim mySheet As FpSpread = CType(flpnl.Controls("sprYs" & usAuto), FpSpread)
                    If mySheet Is Nothing Then Continue For
                    ' Picks this group's rows from the combined result, newest date first.
                    Dim dRows As DataRow() = DtTemp.Select("jy_yscode IN ('" & Join(YsCode.ToArray, "','") & "') ", "jy_ymd DESC")
                    If dRows.Length < 1 Then Continue For
                    With mySheet.Sheets(0)
                        Dim RowCount As Integer = 0
                        Dim BeforeJyYmd As String = ""
                        .RowCount = dRows.Length
                        For Each ROW As DataRow In dRows
                            Dim JyYmd As String = Trim(ROW.Item("jy_ymd") & "")
                            ' The date is written only on the first row of each run of equal
                            ' dates, so a day with three codes shows its date once.
                            If BeforeJyYmd <> JyYmd Then
                                .Cells(RowCount, .Columns("일자").Index).Value = Format(Val(JyYmd), "0000-00-00")
                                BeforeJyYmd = JyYmd
                            End If
                            Dim Code As String = Trim(ROW.Item("jy_yscode") & "")
                            .Cells(RowCount, .Columns("코드").Index).Value = Trim(ROW.Item("jy_yscode") & "")
                            .Cells(RowCount, .Columns("Value").Index).Value = Trim(ROW.Item("jy_ilto") & "") & "/" & Trim(ROW.Item("jy_haesu") & "")
                            ' Returns nothing for codes outside the therapy lists. That compares
                            ' equal to "" here, so the cell is left blank.
                            Dim psTimes As String = GetTime_PsyTherapy(Code, Saup, jyWeibgu, Chart, JyYmd)
                            If psTimes <> "" Then .Cells(RowCount, .Columns("psTimes").Index).Value = psTimes
                            RowCount += 1
                        Next
                        ' The footer shows how many prescription rows the group has.
                        .ColumnFooter.Cells(0, .Columns("코드").Index).Value = dRows.Count()
                    End With
                Next
            End If
            If TopView Then
                ' Used by ReLoad after the list was rebuilt, to scroll back to the patient's row.
                SetSprList_ChartView(Chart)
            End If
            ' Records the patient in the label's Tag so ReLoad can repeat this call.
            lblChartInfoSet(False, Chart, Suname, IbYmd)
        End If
    End Sub
    ''' <summary>
    ''' Returns the time span of one therapy session on a given day for the patient. Single-therapy
    ''' codes read the earliest psysingletherapy row by start time. Group codes read the
    ''' psygrouptherapy session that the patient's single-therapy row links to through ps_pgauto.
    ''' Cancelled rows are excluded.
    ''' </summary>
    Private Function GetTime_PsyTherapy(Code As String, Saup As String, Weibgu As String, Chart As String, Ymd As String) As String
        Dim SQL As String
        Dim DtTemp As DataTable
        Dim stime As String = Nothing
        Dim etime As String = Nothing
        Select Case Code
            Case "NN001", "NN002", "NN003", "NN004", "NN005"
                SQL = " SELECT ps_stime, ps_etime FROM psysingletherapy "
                SQL &= " WHERE ps_gubun = '" & MySqlHelper.EscapeString(Code & "") & "' "
                SQL &= " AND ps_saup = '" & MySqlHelper.EscapeString(Saup & "") & "' "
                SQL &= " AND ps_weibgu = '" & MySqlHelper.EscapeString(Weibgu & "") & "' "
                SQL &= " AND ps_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
                SQL &= " AND ps_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
                SQL &= " AND ps_cancel <> '1' "
                SQL &= " ORDER BY ps_stime "
                DtTemp = My_SELECT(myCon, SQL, WSREC.DBDir)
                If DtTemp.Rows.Count > 0 Then
                    With DtTemp.Rows(0)
                        stime = Trim(.Item("ps_stime") & "")
                        etime = Trim(.Item("ps_etime") & "")
                    End With
                End If
                DtTemp.Dispose()
                DtTemp = Nothing
            Case "NN021", "NN022", "NN023", "NN040"
                SQL = " SELECT pg_stime, pg_etime FROM psygrouptherapy "
                SQL &= " INNER JOIN psysingletherapy "
                SQL &= " ON pg_auto = ps_pgauto "
                SQL &= " WHERE pg_gubun = '" & MySqlHelper.EscapeString(Code & "") & "' "
                SQL &= " AND pg_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
                SQL &= " AND pg_cancel <> '1' "
                SQL &= " AND ps_saup = '" & MySqlHelper.EscapeString(Saup & "") & "' "
                SQL &= " AND ps_weibgu = '" & MySqlHelper.EscapeString(Weibgu & "") & "' "
                SQL &= " AND ps_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
                SQL &= " AND ps_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
                SQL &= " GROUP BY pg_auto "
                SQL &= " ORDER BY ps_stime, ps_gubun "
                DtTemp = My_SELECT(myCon, SQL, WSREC.DBDir)
                If DtTemp.Rows.Count > 0 Then
                    With DtTemp.Rows(0)
                        stime = Trim(.Item("pg_stime") & "")
                        etime = Trim(.Item("pg_etime") & "")
                    End With
                End If
                DtTemp.Dispose()
                DtTemp = Nothing
            Case Else
                Return Nothing
        End Select

        ' A missing time stays visible as underscores rather than an empty cell.
        If stime = "" Then stime = "____"
        If etime = "" Then etime = "____"

        ' HHmm text becomes HH:mm, for example "0930" and an empty end give "09:30~__:__".
        stime = Microsoft.VisualBasic.Left(stime, 2) & ":" & Mid(stime, 3, 2)
        etime = Microsoft.VisualBasic.Left(etime, 2) & ":" & Mid(etime, 3, 2)
        Return stime & "~" & etime
    End Function
    ''' <summary>
    ''' Clear empties both Text and Tag, which makes ReLoad do nothing. Otherwise the label shows
    ''' the chart, the name and, for inpatients, the admission date.
    ''' </summary>
    Private Sub lblChartInfoSet(Clear As Boolean, Optional Chart As String = "", Optional Suname As String = "", Optional IbYmd As String = "")
        If Clear Then
            lblChartInfo.Text = Nothing
            lblChartInfo.Tag = Nothing
            Exit Sub
        End If

        Dim ichR As New it_ichRecord
        ichR.Chart = Chart
        ichR.Suname = Suname
        ichR.IbYmd = IbYmd

        lblChartInfo.Text = "차트번호: " & Chart & "     수진자명: " & Suname & IIf(IbYmd <> "", "     입원일자: " & IbYmd, "")
        lblChartInfo.Tag = ichR
    End Sub
    ''' <summary>
    ''' Scrolls the list so the first row with this chart is on top and makes it active. No match
    ''' leaves the view unchanged.
    ''' </summary>
    Private Sub SetSprList_ChartView(Chart As String)
        With sprList.Sheets(0)
            Dim Tchart As String
            For RowNo As Integer = 0 To .RowCount - 1
                Tchart = Trim(.Cells(RowNo, .Columns("차트번호").Index).Value)
                If Chart = Tchart Then
                    sprList.SetViewportTopRow(0, RowNo)
                    .SetActiveCell(RowNo, 0)
                    Exit For
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Creates one group's spread named "sprYs" plus the group key, which JinryoSetting uses to
    ''' find it in flpnl. Columns are tagged "일자", "코드", "Value" and, for therapy groups, "psTimes",
    ''' and the fill code looks them up by those tags.
    ''' </summary>
    Private Sub MakeSpread(usAuto As Integer, YsMyung As String, psyTherapy As Boolean)
        Dim mySheet As New FpSpread : Dim SheetName As String = "sprYs" & usAuto
        mySheet.Name = SheetName : mySheet.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        mySheet.HorizontalScrollBarPolicy = ScrollBarPolicy.Always
        mySheet.BorderStyle = BorderStyle.FixedSingle
        mySheet.RetainSelectionBlock = False
        mySheet.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)
        mySheet.SetCursor(FarPoint.Win.Spread.CursorType.ColumnHeader, Cursors.Arrow)

        Dim Sheet As New SheetView
        Sheet.Reset()
        Sheet.SheetName = "Sheet1"
        ' Therapy groups get a fourth column for session times.
        Sheet.ColumnCount = IIf(psyTherapy, 4, 3)  '(psyTherapy 판단)
        Sheet.RowCount = 0
        Sheet.RowHeader.ColumnCount = 0
        Sheet.ColumnHeader.Rows(0).Height = 30
        Sheet.ColumnHeader.Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Left
        Sheet.ColumnHeader.Cells(0, 0).VerticalAlignment = CellVerticalAlignment.Top
        Sheet.Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
        Sheet.Columns(0).VerticalAlignment = CellVerticalAlignment.Center
        Sheet.Columns(1).HorizontalAlignment = CellHorizontalAlignment.Left
        Sheet.Columns(1).VerticalAlignment = CellVerticalAlignment.Center
        Sheet.Columns(2).HorizontalAlignment = CellHorizontalAlignment.Center
        Sheet.Columns(2).VerticalAlignment = CellVerticalAlignment.Center
        Sheet.Columns(0, 2).Locked = True

        'Column
        Sheet.Columns(0).Tag = "일자"
        Sheet.Columns(1).Tag = "코드"
        Sheet.Columns(2).Tag = "Value"
        '(psyTherapy 판단)
        Sheet.Columns(0).Width = 70
        Sheet.Columns(1).Width = 68
        Sheet.Columns(2).Width = 35
        'Header
        Sheet.AddColumnHeaderSpanCell(0, 0, 1, 3) '(psyTherapy 판단)
        Sheet.ColumnHeader.Cells(0, 0).Value = YsMyung

        Sheet.ColumnFooter.Visible = True
        Sheet.ColumnFooter.RowCount = 1
        Sheet.ColumnFooter.DefaultStyle.ForeColor = Color.Purple
        Sheet.ColumnFooter.Cells(0, 0).Value = "합계"
        If psyTherapy Then
            Sheet.Columns(3).Locked = True
            Sheet.Columns(3).HorizontalAlignment = CellHorizontalAlignment.Center
            Sheet.Columns(3).VerticalAlignment = CellVerticalAlignment.Center
            Sheet.Columns(3).Tag = "psTimes"
            Sheet.Columns(3).Width = 80
            Sheet.AddColumnHeaderSpanCell(0, 0, 1, 4) '(psyTherapy 판단)
            ' The count cell spans the remaining footer columns after the "합계" label cell.
            Sheet.ColumnFooter.Cells(0, 1).ColumnSpan = 3
        Else
            Sheet.ColumnFooter.Cells(0, 1).ColumnSpan = 2
        End If
        Sheet.ColumnFooter.Cells(0, 0, 0, 2).BackColor = Color.FromArgb(255, 224, 224)
        mySheet.Sheets.Add(Sheet)
        With mySheet.Sheets(0)
            'Width 설정
            Dim Width As Integer = 20
            For ii As Integer = 0 To .ColumnCount - 1
                Width += .Columns(ii).Width
            Next
            mySheet.Size = New Size(Width, 192)
        End With

        flpnl.Controls.Add(mySheet)
    End Sub
    ''' <summary>
    ''' Loads the double-clicked patient's prescriptions. Outpatient rows have no admission date, so
    ''' IbYmd comes through empty and the label omits it.
    ''' </summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellDoubleClick
        With sprList.Sheets(0)
            If e.ColumnHeader Or .RowCount = 0 Or .ActiveRowIndex < 0 Then Exit Sub
            Dim Chart As String = Trim(.Cells(.ActiveRowIndex, .Columns("차트번호").Index).Value)
            If Chart = "" Then Exit Sub
            Dim Suname As String = Trim(.Cells(.ActiveRowIndex, .Columns("수진자명").Index).Value)
            Dim IbYmd As String = Trim(.Cells(.ActiveRowIndex, .Columns("입원일자").Index).Value)

            ' TopView is False because the row is already under the cursor.
            JinryoSetting(Chart, Suname, IbYmd, False)
        End With
    End Sub
    Private Sub btnYsCode_Click(sender As Object, e As EventArgs) Handles btnYsCode.Click
        ' Opens the group setup dialog in the current mode. The groups are only re-read the next
        ' time Get_usData runs.
        With New frmSpecificUsersetting : .mUsrR = mUsrR : .optH.Checked = IIf(Hanbang, True, False) : .ShowDialog() : End With
    End Sub
    Private Sub sprList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        ' A right click on a header sorts that column ascending and opens the column search. A
        ' left click goes to the shared SpreadSort.
        If e.ColumnHeader Then '소트
            If e.Button = MouseButtons.Right Then '우측마우스
                With sprList.Sheets(0)
                    If .RowCount = 0 Then Exit Sub
                    .SortRows(e.Column, True, False)
                    SprSearchShow(sprList, sprList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            Else
                SpreadSort(sprList, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by the business, doctor and ward combos. Any change reloads the list once setup has
    ''' finished.
    ''' </summary>
    Private Sub cmbSaup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedIndexChanged, cmbJinchal.SelectedIndexChanged, cmbWard.SelectedIndexChanged
        If FormloadChk Then ListLoad()
    End Sub
    ''' <summary>
    ''' A new reference date collapses the outpatient range to that single day, clears the current
    ''' patient and reloads the list.
    ''' </summary>
    Private Sub dtpYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpYmd.ValueChanged
        If FormloadChk Then
            dtiSymd.Value = dtpYmd.Value
            dtiEymd.Value = dtpYmd.Value
            Init()
            ListLoad()
        End If
    End Sub
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub frmSpecificPrescription_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Both radios raise this event. The one being unchecked exits early, so the reload runs once.
    ''' </summary>
    Private Sub optIb_CheckedChanged(sender As Object, e As EventArgs) Handles optIb.CheckedChanged, optWe.CheckedChanged
        If Not FormloadChk Then Exit Sub
        If sender.checked = False Then Exit Sub
        SearchControlsMove()
        ListLoad()
        ' Re-queries the shown patient under the new mode, if one is selected.
        ReLoad()
    End Sub
    ''' <summary>
    ''' Inpatient mode shows pnlIb and moves pnlWe to the right of pnlTop. Outpatient mode hides
    ''' pnlIb and moves pnlWe to fill pnlLeftTop.
    ''' </summary>
    Private Sub SearchControlsMove()
        If optIb.Checked Then
            pnlIb.Visible = True
            pnlTop.Controls.Add(pnlWe)
            pnlTop.Controls.Add(Panel2)
            pnlWe.Dock = DockStyle.Right
        Else
            pnlIb.Visible = False
            pnlLeftTop.Controls.Add(pnlWe)
            pnlWe.Dock = DockStyle.Fill
        End If
    End Sub
    Private Sub dtiSymd_ValueChanged(sender As Object, e As EventArgs) Handles dtiSymd.ValueChanged, dtiEymd.ValueChanged
        If Not FormloadChk Then Exit Sub
        ' The inpatient list depends only on dtpYmd, so range changes there reload nothing.
        If optIb.Checked Then Exit Sub
        ListLoad()
        ReLoad()
    End Sub
    ''' <summary>
    ''' Repeats JinryoSetting for the patient stored by lblChartInfoSet, scrolling the list back to
    ''' that patient. Nothing happens when the label was cleared.
    ''' </summary>
    Private Sub ReLoad()
        If TypeOf lblChartInfo.Tag Is it_ichRecord Then
            Dim ichR As it_ichRecord : ichR = lblChartInfo.Tag
            JinryoSetting(ichR.Chart, ichR.Suname, ichR.IbYmd, True)
        End If
    End Sub
End Class
