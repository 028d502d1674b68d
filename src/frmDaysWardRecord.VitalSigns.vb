' Loads vital-sign records for the chosen date range into the spr_vsRead grid and colours each
' measurement by whether it falls outside a configured normal range. vsRead builds one query that
' joins patient data and, for each record, the latest bsh row on or before that record's date. It
' then fills the grid row by row, updating the progress bar as it goes. GetVSSRanges reads the
' min/max limits from baselist once per read, VSSValue classifies each value against them as "0",
' "1" or "2", and GetVSSResultColor turns that code into the cell's text colour.
Imports System.Runtime.CompilerServices
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports pelnodexModels.Cs2002

Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Row cells for date, patient and room are written only when they differ from the previous
    ''' row, unless overlap is allowed. A double border marks each change of chart plus room code.
    ''' </summary>
    Public Sub vsRead()

        ' When checked, every row shows its date, patient and room again, instead of leaving them
        ' blank under a matching earlier row.
        Dim bOverlap As Boolean = chkOverlap.Checked '중복허용 체크
        Dim Record As DataTable
        Dim sQuery As String
        Dim sBuseo As String = ""
        Dim StartYmd As String
        Dim EndYmd As String
        Dim sJinchal As String
        Dim bstOnly As Boolean
        Dim bFirstOption As Boolean = False

        ' The ward filter applies only when the selected value is numeric and above zero. The
        ' stationSeek result is inserted as is into an IN (...) list further down.
        If Val(com_bydong.SelectedValue) > 0 Then sBuseo = stationSeek(com_bydong.SelectedValue)

        ' Both dates are turned into yyyyMMdd text so that the string comparisons on vs_ymd sort
        ' correctly. Both ends of the range are included.
        StartYmd = Format(SearchDateInput.Value, "yyyyMMdd")
        EndYmd = Format(dt_Eymd.Value, "yyyyMMdd")

        sJinchal = com_jinchal.SelectedValue

        ' A zero or non-numeric selection means no jinchal filter.
        If Val(sJinchal) <= 0 Then sJinchal = ""

        bstOnly = chkBST.Checked

        ' The grid is cleared before querying, so an empty result leaves it blank.
        spr_vsRead.Sheets(0).RowCount = 0

        sQuery = " SELECT vs_chart, vs_ymd, vs_time, vs_nurse, vs_username, vs_nurse, vs_hulap2, vs_hulap1, vs_maekbak, vs_hohup, vs_cheon, vs_weight, vs_height, vs_glucose, vs_intake, vs_urine, vs_stools, "
        sQuery += " vs_fluids, vs_blood, vs_aspiration, vs_drainage, vs_vomitus, wj_suname, wj_sex ,wj_birthday "
        ' The subquery takes the newest bsh row dated on or before the vital-sign date. Padding
        ' bsh_bscode to 9 characters fixes the jinchal at position 10: "ABC1234" with "05" becomes
        ' "ABC1234  05".
        sQuery += ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = vs_chart AND bsh_ymd <= vs_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        sQuery += " FROM vs"
        sQuery += " INNER JOIN wj "
        sQuery += " ON vs_chart = wj_chart "
        sQuery += " WHERE vs_chart <> ''"
        sQuery += " AND vs_ymd >= '" & StartYmd & "'"
        sQuery += " AND vs_ymd <= '" & EndYmd & "'"
        ' Rows whose vs_dc is '1' are left out.
        sQuery += " AND vs_dc <> '1' "

        ' This is the form-level sChart, not the local of the same name declared inside the With
        ' block below.
        If sChart <> "" Then
            sQuery += String.Format(" AND vs_chart = '{0}' ", MySqlHelper.EscapeString(sChart))
        End If

        ' With the BST option checked, only records that have a glucose value are returned.
        If bstOnly = True Then
            sQuery += " AND vs_glucose <> '' "
        End If

        ' HAVING is used because BscodeJinchal is a select-list alias, which WHERE cannot
        ' reference. bFirstOption records that HAVING has already been written.
        If sJinchal <> "" Then
            bFirstOption = True
            sQuery += " HAVING SUBSTRING(BscodeJinchal, 10, 2) = '" & MySqlHelper.EscapeString(sJinchal) & "' "
        End If

        If Trim(sBuseo) <> "" Then
            ' The second HAVING condition is joined with AND if the jinchal condition came first.
            ' The first 3 characters of the padded bed code are matched against the station list.
            sQuery += IIf(bFirstOption, " AND ", " HAVING") & " LEFT(BscodeJinchal, 3) IN ( " & sBuseo & " ) "
        End If

        ' If no sort option is checked, no ORDER BY is added and the database decides the row
        ' order.
        If rb_sort1.Checked = True Then
            ' Sorting on the padded bed code keeps each room's rows together, so the group borders
            ' below fall between rooms.
            sQuery += "ORDER BY LEFT(BscodeJinchal, 9), vs_ymd "
        ElseIf rb_sort2.Checked = True Then
            sQuery += "ORDER BY vs_chart asc, vs_ymd "
        ElseIf rb_sort3.Checked = True Then
            sQuery += "ORDER BY wj_suname asc, vs_ymd "
        End If

        Record = My_SELECT(myCon, sQuery, WSREC.DBDir)

        ' An empty result still goes through Exit_Sub so that the table is disposed.
        If Record.Rows.Count < 1 Then GoTo Exit_Sub

        With spr_vsRead.Sheets(0)
            Dim iRecordCount As Integer = Record.Rows.Count '레코드 Count
            Dim DataRecord As DataRecord
            Dim ChartBsCode As String = ""
            Dim sChart As String = ""
            Dim sYmd As String = ""
            Dim sBsCode As String = ""
            ' Starting at -1 makes the first increment point at grid row 0.
            Dim pValue As Integer = -1
            Dim sTotalValue As String
            ' The ranges are loaded once here and reused for every cell in the loop.
            Dim vssRangeValues As Dictionary(Of String, Tuple(Of Double, Double)) = GetVSSRanges()

            ' All rows are allocated up front. If the search is stopped early, the rows not yet
            ' reached stay empty.
            .RowCount = iRecordCount

            For Each Row As DataRow In Record.Rows
                ' Clearing _isSearching ends the fill at the next record.
                If _isSearching = False Then GoTo Exit_Sub
                sTotalValue = Row("BscodeJinchal") & ""
                DataRecord = New DataRecord
                ' The first 9 characters are the padded bed code and characters 10-11 are the
                ' jinchal, as laid out by the query.
                DataRecord.bsCode = Trim(Strings.Left(sTotalValue, 9))
                DataRecord.Jinchal = Mid(sTotalValue, 10, 2)
                DataRecord.Ymd = Trim(Row("vs_ymd") & "")
                DataRecord.Chart = Trim(Row("vs_chart") & "")
                DataRecord.Suname = Trim(Row("wj_suname") & "")
                DataRecord.Sex = Trim(Row("wj_sex") & "")
                DataRecord.birthDay = Trim(Row("wj_birthday") & "")
                ' Age is computed against the search start date, not the record's own date. Val
                ' keeps only the leading number from the first 3 characters.
                DataRecord.Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), DataRecord.birthDay), 1, 3))
                DataRecord.Time = Trim(Row("vs_time") & "")
                DataRecord.User = Trim(Row("vs_username") & "")

                pValue = pValue + 1
                ' When the chart-plus-bed key differs from the previous row's key, a double line
                ' goes under the previous row. pValue > 0 skips this for the very first row.
                If ChartBsCode <> DataRecord.Chart & DataRecord.bsCode Then
                    If pValue > 0 Then
                        BorderSet(spr_vsRead.Sheets(0), pValue - 1, 0, pValue - 1, .ColumnCount - 1, New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.DeepSkyBlue), False, False, False, True)
                    End If
                End If

                ' The checks cascade. A new date clears the chart and bed trackers, so the patient
                ' and room are shown again. A new chart clears the bed tracker. For example, the
                ' same patient on two dates shows name and room on both rows.
                If bOverlap = True Or sYmd <> DataRecord.Ymd Then
                    .Cells(pValue, .Columns("일자").Index).Value = Format(Val(DataRecord.Ymd), "0000-00-00")
                    sChart = ""
                    sBsCode = ""
                End If

                If bOverlap = True Or sChart <> DataRecord.Chart Then
                    .Cells(pValue, .Columns("차트번호").Index).Value = DataRecord.Chart
                    .Cells(pValue, .Columns("수진자명").Index).Value = DataRecord.Suname
                    .Cells(pValue, .Columns("성/나이").Index).Value = DataRecord.Sex & "/" & DataRecord.Age
                    sBsCode = ""
                End If

                If bOverlap = True Or sBsCode <> DataRecord.bsCode Then
                    Dim iCurISelectedDept = ""
                    ' The room label takes characters 4-7 of the bed code, so "ABC1234" gives
                    ' "1234호". An empty bed code gives an empty cell.
                    iCurISelectedDept = IIf(DataRecord.bsCode <> "", Mid(DataRecord.bsCode, 4, 4) & "호", "")
                    .Cells(pValue, .Columns("병실").Index).Value = iCurISelectedDept
                End If

                ' The trackers are updated only after all the comparisons, so each row is compared
                ' with the one before it.
                ChartBsCode = DataRecord.Chart & DataRecord.bsCode
                sYmd = DataRecord.Ymd
                sChart = DataRecord.Chart
                sBsCode = DataRecord.bsCode

                ' The measurement cells are always filled, whatever the blanking above decided.
                .Cells(pValue, .Columns("시간").Index).Value = Ttrim(DataRecord.Time)
                .Cells(pValue, .Columns("간호사").Index).Value = Trim(Row("vs_nurse") & "")
                .Cells(pValue, .Columns("혈압고").Index).Value = Trim(Row("vs_hulap2") & "")
                .Cells(pValue, .Columns("혈압저").Index).Value = Trim(Row("vs_hulap1") & "")
                .Cells(pValue, .Columns("맥박").Index).Value = Trim(Row("vs_maekbak") & "")
                .Cells(pValue, .Columns("호흡").Index).Value = Trim(Row("vs_hohup") & "")
                .Cells(pValue, .Columns("체온").Index).Value = Trim(Row("vs_cheon") & "")
                .Cells(pValue, .Columns("체중").Index).Value = Trim(Row("vs_weight") & "")
                .Cells(pValue, .Columns("신장").Index).Value = Trim(Row("vs_height") & "")
                .Cells(pValue, .Columns("BST").Index).Value = Trim(Row("vs_glucose") & "")
                .Cells(pValue, .Columns("InTake").Index).Value = Trim(Row("vs_intake") & "")
                .Cells(pValue, .Columns("Urine").Index).Value = Trim(Row("vs_urine") & "")
                .Cells(pValue, .Columns("Stools").Index).Value = Trim(Row("vs_stools") & "")
                .Cells(pValue, .Columns("Total Fluid").Index).Value = Trim(Row("vs_fluids") & "")
                .Cells(pValue, .Columns("Blood").Index).Value = Trim(Row("vs_blood") & "")
                .Cells(pValue, .Columns("Aspiration").Index).Value = Trim(Row("vs_aspiration") & "")
                .Cells(pValue, .Columns("Drainage").Index).Value = Trim(Row("vs_drainage") & "")
                .Cells(pValue, .Columns("Vomitus").Index).Value = Trim(Row("vs_vomitus") & "")
                .Cells(pValue, .Columns("Username").Index).Value = DataRecord.User

                '혈압고 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "혈압고").ForeColor = GetVSSResultColor(VSSValue("BloodPressureHigh", Trim(Row("vs_hulap2") & ""), vssRangeValues))

                '혈압저 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "혈압저").ForeColor = GetVSSResultColor(VSSValue("BloodPressureLow", Trim(Row("vs_hulap1") & ""), vssRangeValues))

                '맥박 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "맥박").ForeColor = GetVSSResultColor(VSSValue("Pulse", Trim(Row("vs_maekbak") & ""), vssRangeValues))

                '호흡 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "호흡").ForeColor = GetVSSResultColor(VSSValue("Respiration", Trim(Row("vs_hohup") & ""), vssRangeValues))

                '체온 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "체온").ForeColor = GetVSSResultColor(VSSValue("BodyTemp", Trim(Row("vs_cheon") & ""), vssRangeValues))

                '체중 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "체중").ForeColor = GetVSSResultColor(VSSValue("Weight", Trim(Row("vs_weight") & ""), vssRangeValues))

                '신장 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "신장").ForeColor = GetVSSResultColor(VSSValue("Height", Trim(Row("vs_height") & ""), vssRangeValues))

                'BST 색깔 지정
                CellX(spr_vsRead.Sheets(0), pValue, "BST").ForeColor = GetVSSResultColor(VSSValue("BST", Trim(Row("vs_glucose") & ""), vssRangeValues))

                'BreakFast - InTake
                CellX(spr_vsRead.Sheets(0), pValue, "InTake").ForeColor = GetVSSResultColor(VSSValue("InTake", Trim(Row("vs_intake") & ""), vssRangeValues))

                'Lunch - Urine
                CellX(spr_vsRead.Sheets(0), pValue, "Urine").ForeColor = GetVSSResultColor(VSSValue("Urine", Trim(Row("vs_urine") & ""), vssRangeValues))

                'Dinner - Stools
                CellX(spr_vsRead.Sheets(0), pValue, "Stools").ForeColor = GetVSSResultColor(VSSValue("Stools", Trim(Row("vs_stools") & ""), vssRangeValues))

                'Total Fluid
                CellX(spr_vsRead.Sheets(0), pValue, "Total Fluid").ForeColor = GetVSSResultColor(VSSValue("TotalFluids", Trim(Row("vs_fluids") & ""), vssRangeValues))

                'Blood
                CellX(spr_vsRead.Sheets(0), pValue, "Blood").ForeColor = GetVSSResultColor(VSSValue("Blood", Trim(Row("vs_blood") & ""), vssRangeValues))

                'Aspiration
                CellX(spr_vsRead.Sheets(0), pValue, "Aspiration").ForeColor = GetVSSResultColor(VSSValue("Aspiration", Trim(Row("vs_aspiration") & ""), vssRangeValues))

                'Drainage
                CellX(spr_vsRead.Sheets(0), pValue, "Drainage").ForeColor = GetVSSResultColor(VSSValue("Drainage", Trim(Row("vs_drainage") & ""), vssRangeValues))

                'Vomitus
                CellX(spr_vsRead.Sheets(0), pValue, "Vomitus").ForeColor = GetVSSResultColor(VSSValue("Vomitus", Trim(Row("vs_vomitus") & ""), vssRangeValues))

                ' The bar shows the share of rows done, e.g. row index 49 of 200 gives Int(50 /
                ' 200 * 100) = 25.
                Bar.Value = Int((pValue + 1) / iRecordCount * 100)
                Bar.Text = Bar.Value & " %"
            Next
        End With
' Normal completion, an empty result and a stopped search all reach this point.
Exit_Sub:
        Record.Dispose()
        Record = Nothing

    End Sub

    ''' <summary>
    ''' Maps VSSValue's codes to colours: "0" is normal and black, "1" is above the maximum and red,
    ''' "2" is below the minimum and blue.
    ''' </summary>
    Public Function GetVSSResultColor(ByVal oSign As String) As Color
        Select Case oSign
            Case "0"
                Return Color.Black

            Case "1"
                Return Color.Red

            Case "2"
                Return Color.Blue

        End Select
    End Function

    ''' <summary>
    ''' Returns a map from measurement name to its (min, max) pair, taken from baselist rows whose
    ''' bl_gubun is 'VSS'.
    ''' </summary>
    Private Function GetVSSRanges() As Dictionary(Of String, Tuple(Of Double, Double))
        Dim sql As String = "SELECT bl_code, bl_myung FROM baselist WHERE bl_gubun = 'VSS'"
        Dim Items As IEnumerable(Of Baselist) = DpQuery(Of Baselist)(myCon, sql, Nothing, "cs2002")
        Dim Result As New Dictionary(Of String, Tuple(Of Double, Double))
        Dim Bases As New Dictionary(Of String, Double)
        ' Each measurement name is paired with the two baselist codes that hold its lower and
        ' upper limits.
        Dim Codes As Dictionary(Of String, Tuple(Of String, String)) =
            New Dictionary(Of String, Tuple(Of String, String)) From {
                {"BloodPressureHigh", Tuple.Create("BloodPressureHighMin", "BloodPressureHighMax")},
                {"BloodPressureLow", Tuple.Create("BloodPressureLowMin", "BloodPressureLowMax")},
                {"Pulse", Tuple.Create("PulseMin", "PulseMax")},
                {"Respiration", Tuple.Create("RespirationMin", "RespirationMax")},
                {"Weight", Tuple.Create("WeightMin", "WeightMax")},
                {"Height", Tuple.Create("HeightMin", "HeightMax")},
                {"BodyTemp", Tuple.Create("BodyTempMin", "BodyTempMax")},
                {"BMI", Tuple.Create("BMIMin", "BMIMax")},
                {"BST", Tuple.Create("BSTMin", "BSTMax")},
                {"SPO2", Tuple.Create("SPO2Min", "SPO2Max")},
                {"InTake", Tuple.Create("InTakeMin", "InTakeMax")},
                {"Urine", Tuple.Create("UrineMin", "UrineMax")},
                {"Stools", Tuple.Create("StoolsMin", "StoolsMax")},
                {"TotalFluids", Tuple.Create("TotalFluidsMin", "TotalFluidsMax")},
                {"Blood", Tuple.Create("BloodMin", "BloodMax")},
                {"Aspiration", Tuple.Create("AspirationMin", "AspirationMax")},
                {"Drainage", Tuple.Create("DrainageMin", "DrainageMax")},
                {"Vomitus", Tuple.Create("VomitusMin", "VomitusMax")}
            }

        '// Bases Dictionary 채우기
        For Each item As Baselist In Items
            ' bl_myung is read with Val, so non-numeric text becomes 0. A repeated code keeps its
            ' last value.
            Bases(item.Code) = Val(item.Myung)
        Next

        ' A measurement is added to the result only when both its min and max codes exist.
        For Each kvp As KeyValuePair(Of String, Tuple(Of String, String)) In Codes
            Dim MinKey = kvp.Value.Item1
            Dim MaxKey = kvp.Value.Item2

            '// Bases 딕셔너리에서 해당 값 찾아서 Result에 추가
            If Bases.ContainsKey(MinKey) AndAlso Bases.ContainsKey(MaxKey) Then
                ' A measurement missing either limit gets no entry, and VSSValue then reports it
                ' as normal.
                Result(kvp.Key) = Tuple.Create(Bases(MinKey), Bases(MaxKey))
            End If
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Classifies one value against its range. With min 60 and max 100, 110 gives "1", 50 gives
    ''' "2", and 60 or 100 give "0".
    ''' </summary>
    Private Function VSSValue(Code As String, Value As String, vssRanges As Dictionary(Of String, Tuple(Of Double, Double))) As String
        ' A measurement with no configured range is treated as normal.
        If Not vssRanges.ContainsKey(Code) Then Return "0"

        ' Val reads only the leading number, so "120/80" is compared as 120.
        Dim currentValue As Double = Val(Value)
        Dim minValue As Double = vssRanges(Code).Item1
        Dim maxValue As Double = vssRanges(Code).Item2

        ' A range whose limits are both 0 counts as not set, so the value stays black.
        If minValue = 0 AndAlso maxValue = 0 Then Return "0"
        If currentValue > maxValue Then Return "1" '상위값 넘으면 적색
        If currentValue < minValue Then Return "2" '하위값 넘으면 파랑
        Return "0"
    End Function

End Class
