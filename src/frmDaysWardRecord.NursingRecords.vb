' Reads rows of table ns joined with wj day by day over a date range, filters and sorts them in
' memory, and fills the first sheet of spr_nsRead, writing date, chart and room cells only when
' they change unless chkOverlap is checked. nsRead runs one query per day and checks _isSearching
' between days and rows, so clearing that flag stops a search partway. It then applies the jinchal
' and station filters and one of three sort orders before writing cells, and SetNsHeights resizes
' every row. The cancel handler resets ns_etc4 for the ids in ctms.Tag and reloads through nsRead.
Imports ComPublic.Define
Imports ComPublic.RefCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModels.Cs2002
Imports pelnodexModCommon
Imports pelnodexModels
Imports pelnodexModComSpread
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread

Partial Public Class frmDaysWardRecord
    Inherits OfficeForm

    Private Sub 중요간호기록취소_Click(sender As Object, e As EventArgs) Handles 중요간호기록취소.Click

        ' Answering No leaves the database unchanged.
        If Msg("중요간호기록을 취소하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return

        ' ctms.Tag is cast to a List(Of Double) of ns_auto values, so {12, 15} produces "WHERE
        ' ns_auto IN (12,15)".
        Dim selectUpdateId As List(Of Double) = ctms.Tag
        Dim updateQuery As String = "UPDATE ns SET ns_etc4 = '0'
                WHERE ns_auto IN ({0})"

        Dim myupdateQuery As String = String.Format(updateQuery, Join(selectUpdateId.ConvertAll(Of String)(Function(x) Convert.ToString(x)).ToArray, ","))

        My_EXECUTE(myCon, myupdateQuery, WSREC.DBDir)

        Msg("취소되었습니다.", MessageBoxButtons.OK, 1, "")

        ' nsRead with no arguments falls back to SearchDateInput and dt_Eymd and applies no
        ' keyword filter, so the grid no longer marks the cleared rows.
        buttonEnabled(False)
        nsRead()
        buttonEnabled(True)

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside a quoted SQL literal, e.g.
    ''' O'Neil becomes O''Neil, and Nothing becomes an empty string.
    ''' </summary>
    Private Function EscapeSqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Function MakeNsKeywordQuery(fieldName As String, keywordList As List(Of String)) As String
        ' Each keyword becomes its own LIKE term joined by OR, so {"a","b"} on ns_neyong1 gives
        ' (ns_neyong1 LIKE '%a%' OR ns_neyong1 LIKE '%b%').
        Return "(" & fieldName & " LIKE '%" & Join(keywordList.ConvertAll(Of String)(Function(k) EscapeSqlText(k)).ToArray, "%' OR " & fieldName & " LIKE '%") & "%') "
    End Function

    Private Function GetNsKeywordQuery(keywordList As List(Of String)) As String

        ' Nothing or an empty list adds no condition. Otherwise a row matches when any keyword
        ' appears in either ns_neyong1 or ns_neyong2.
        If keywordList Is Nothing Then Return ""
        If keywordList.Count <= 0 Then Return ""
        Return vbNewLine & String.Format(" AND ({0} OR {1}) ", MakeNsKeywordQuery("ns_neyong1", keywordList), MakeNsKeywordQuery("ns_neyong2", keywordList))
    End Function

    Private Function GetNShfit() As String
        ' The check ignores case, but the character is returned in its original case. Any other
        ' first character, including that of empty text, yields "", which nsRead treats as no
        ' shift filter.
        Dim wS_ As String = Strings.Left(cmbShift.Text, 1)

        Select Case UCase(wS_)
            Case "M", "D", "E", "N"
            Case Else
                wS_ = ""
        End Select

        Return wS_
    End Function

    ''' <summary>
    ''' Dates left as Nothing fall back to the form's date inputs. keywordList both narrows the SQL
    ''' and switches the text columns to highlighted RTF.
    ''' </summary>
    Public Sub nsRead(Optional sDt As Date = Nothing, Optional eDt As Date = Nothing, Optional keywordList As List(Of String) = Nothing)
        Dim jinchal As String

        Dim bChk As Boolean = chkOverlap.Checked
        Dim wardList = BsBaseData.GetWardsByStation(com_bydong.SelectedValue)
        ' The station filter applies only when the selected value parses to a number above zero.
        Dim IsStationSelected As Boolean = Val(com_bydong.SelectedValue) > 0

        Dim sYmd As String = Format(If(sDt = Nothing, SearchDateInput.Value, sDt), "yyyyMMdd")
        Dim eYmd As String = Format(If(eDt = Nothing, dt_Eymd.Value, eDt), "yyyyMMdd")

        jinchal = com_jinchal.SelectedValue

        ' A zero or non-numeric jinchal selection means no jinchal filter.
        If Val(jinchal) <= 0 Then
            jinchal = ""
        End If

        Dim wS_nShift As String = GetNShfit()

        DapperMapper.SetTypeMap({GetType(NsReadModel)})

        '간호일지 내용있는 경우만 날짜 폼 shift정렬
        spr_nsRead.Sheets(0).RowCount = 0

        Dim dates = DateUtils.LoopDayRange(getDate(sYmd, Nothing), getDate(eYmd, Nothing))

        Dim listNsReadModel As New List(Of NsReadModel)

        Dim index As Integer = 0
        Dim count As Integer = dates.Count

        '날짜별 순환
        Dim barController As New CsBarController(Bar)

        For Each dateItem In dates
            index += 1
            barController.Progress(index, count, $"{dateItem:yyyy-MM-dd} 데이터 수집 중..")

            Application.DoEvents()

            ' The check follows DoEvents, so a stop requested while the UI was pumped aborts
            ' before the next query, and the grid stays at zero rows.
            If Not _isSearching Then Exit Sub

            Dim wSql As String
            ' usf_bsh_latestdata is stored once in @bshdata and reused by both usf_bsh_conv calls
            ' to produce the Jinchal and BsCode columns.
            wSql = $" 
SELECT 
  ns_auto, ns_chart, ns_ymd, ns_time, ns_neyong1, ns_neyong2, ns_nurse, ns_username, ns_etc4,
  wj_suname, wj_sex ,wj_birthday,  
  @bshdata := usf_bsh_latestdata(ns_chart, ns_ymd, null),
  usf_bsh_conv('jinchal', @bshdata) Jinchal,
  usf_bsh_conv('bscode', @bshdata) BsCode
FROM ns 
INNER JOIN wj 
ON ns_chart = wj_chart 
WHERE ns_chart <> ''
AND ns_ymd = '{dateItem:yyyyMMdd}'
AND ns_dc <> '1' {GetNsKeywordQuery(keywordList)}"

            'myJobView 에서는 jinchal select시 간호일지 저장시점으로 하여야 함
            If chk_NsImportant.Checked Then
                ' Keeps only rows flagged with ns_etc4 = '1', the flag the cancel handler resets
                ' to '0'.
                wSql &= " AND ns_etc4 = '1' "
            End If

            If sChart <> "" Then
                wSql &= $" AND ns_chart = '{EscapeSqlText(sChart)}' "
            End If
            If Trim(wS_nShift) <> "" Then
                wSql &= $" AND ns_shift = '{wS_nShift}' "
            End If

            ' "wj_suname, Jinchal" are the split columns that mark where the Wj and SubQueryData
            ' parts of each row begin.
            listNsReadModel.AddRange(DpQuery(Of Ns, Wj, NsReadModel.SubQueryData, NsReadModel)(myCon, wSql, Function(nsData, wjData, subData) New NsReadModel() With {.Ns = nsData, .Wj = wjData, .SubData = subData}, Nothing, "cs2002", "wj_suname, Jinchal"))

        Next

        ' The query is lazy, so the filters and sorts added below run each time Any, Count or For
        ' Each enumerates it.
        Dim nii = From nReadModel In listNsReadModel

        If jinchal <> "" Then
            nii = nii.Where(Function(m) m.IsChoiceJinChal(jinchal))
        End If

        If IsStationSelected Then
            nii = nii.Where(Function(m) m.FilterStation(wardList))
        End If

        ' With no sort option checked, rows keep day order and each day's query order.
        If rb_sort1.Checked Then
            nii = nii.OrderBy(Function(m) m.SubData.BsCode).ThenBy(Function(m) m.Ns.Chart).ThenBy(Function(m) m.Ns.Ymd).ThenBy(Function(m) m.Ns.Time)
        ElseIf rb_sort2.Checked Then
            nii = nii.OrderBy(Function(m) m.Ns.Chart).ThenBy(Function(m) m.Ns.Ymd)
        ElseIf rb_sort3.Checked Then
            nii = nii.OrderBy(Function(m) m.Wj.Suname).ThenBy(Function(m) m.Ns.Ymd)
        End If


        If nii.Any Then
            Dim i As Integer = -1
            Dim oldChart As String = ""
            Dim sp = spr_nsRead.Sheets(0)

            Dim readCount As Integer = nii.Count
            Dim bascode_OK As String = ""
            Dim nsDay As String = ""
            Dim s_chart As String = ""
            Dim bedhosu_old As String = "" '이전 병상 저장

            sp.RowCount = readCount

            For Each nsItem In nii

                DoEvents(50)

                If Not _isSearching Then Exit Sub

                Dim dRecord As New DataRecord
                With dRecord
                    .Auto = nsItem.Ns.Auto
                    .bsCode = nsItem.SubData.BsCode
                    .Jinchal = nsItem.SubData.Jinchal
                    .Ymd = nsItem.Ns.Ymd
                    .Chart = nsItem.Ns.Chart
                    .Suname = nsItem.Wj.Suname
                    .Sex = nsItem.Wj.Sex
                    .birthDay = nsItem.Wj.Birthday
                    ' Age is measured against SearchDateInput rather than the record's own date,
                    ' using the first three characters of AgeCalculate's result.
                    .Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), .birthDay), 1, 3))
                    .Time = nsItem.Ns.Time
                    .User = nsItem.Ns.Username
                End With

                i += 1

                'box border
                Dim bascodeChartKey As String = dRecord.Chart & dRecord.bsCode
                ' When the chart plus bsCode key differs from the previous row, a double
                ' DeepSkyBlue border is drawn on the previous row, closing each patient and bed
                ' group.
                If bascode_OK <> bascodeChartKey _
                    AndAlso i > 0 Then
                    BorderSet(spr_nsRead.Sheets(0), i - 1, 0, i - 1, sp.ColumnCount - 1,
                        New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, Color.DeepSkyBlue),
                        False, False, False, True)
                End If

                ' A new date clears the chart and bed trackers, so the first row of each day
                ' repeats the chart and room cells.
                If bChk OrElse nsDay <> dRecord.Ymd Then
                    CellX(sp, i, "일자").Value = Format(Val(dRecord.Ymd), "0000-00-00")
                    s_chart = ""
                    bedhosu_old = ""
                End If

                If bChk OrElse s_chart <> dRecord.Chart Then
                    CellX(sp, i, "차트번호").Value = dRecord.Chart
                    CellX(sp, i, "수진자명").Value = dRecord.Suname

                    CellX(sp, i, "성/나이").Value = dRecord.Sex & "/" & dRecord.Age

                    bedhosu_old = ""
                End If

                If bChk OrElse bedhosu_old <> dRecord.bsCode Then
                    ' The room text is characters 4 to 7 of bsCode plus "호", e.g. "0010305" gives
                    ' "0305호". An empty bsCode leaves the cell blank.
                    Dim wardName As String = IIf(dRecord.bsCode <> "", Mid(dRecord.bsCode, 4, 4) + "호", "")
                    CellX(sp, i, "병실").Value = wardName

                End If


                ' The trackers are updated only after all three comparisons, so each comparison
                ' sees the previous row's values.
                bascode_OK = bascodeChartKey
                nsDay = dRecord.Ymd
                s_chart = dRecord.Chart
                bedhosu_old = dRecord.bsCode

                ' The DataRecord in column 0's Tag keeps the row's key fields with the cell.
                CellX(sp, i, 0).Tag = dRecord
                CellX(sp, i, "시간").Value = Format(Val(dRecord.Time), "00:00")

                ' Only this branch trims trailing spaces, before highlighting the keywords as RTF.
                If keywordList IsNot Nothing AndAlso keywordList.Count > 0 Then

                    CellX(sp, i, "간호문제").Value = clsSelectionTextColor.GetRTF_FromText(RTrim(nsItem.Ns.Neyong1), keywordList.ToArray(), Nothing)
                    CellX(sp, i, "간호활동").Value = clsSelectionTextColor.GetRTF_FromText(RTrim(nsItem.Ns.Neyong2), keywordList.ToArray(), Nothing)
                Else
                    CellX(sp, i, "간호문제").Value = nsItem.Ns.Neyong1
                    CellX(sp, i, "간호활동").Value = nsItem.Ns.Neyong2
                End If
                CellX(sp, i, "담당").Value = nsItem.Ns.Nurse
                CellX(sp, i, "사용자").Value = dRecord.User
                If nsItem.Ns.Etc4 = "1" Then sp.Cells(i, sp.Columns("시간").Index).BackColor = ColorTranslator.FromOle(8421631)

                ' e.g. i = 49 with 200 rows gives Int(50 / 200 * 100) = 25 %.
                Bar.Value = Int((i + 1) / readCount * 100)
                Bar.Text = Bar.Value & " %"
            Next

            sp.FpSpread.Refresh()
            SetNsHeights(barController)

        End If

    End Sub

    Private Sub SetNsHeights(barController As CsBarController)
        Try

            Dim sp = spr_nsRead.Sheets(0)
            'increasing efficiency
            Dim count As Integer = sp.RowCount
            ' Each row takes its preferred height. A cleared _isSearching stops the loop, and the
            ' empty Catch swallows any exception, leaving the remaining rows at their earlier
            ' heights.
            For i10 As Integer = 0 To sp.RowCount - 1
                If Not _isSearching Then Exit Sub

                sp.Rows(i10).Height = sp.GetPreferredRowHeight(i10, True, True)
                DoEvents(100)
                barController.Progress(i10 + 1, count, $"행 높이 조정 중.. {i10 + 1} / {count}")
            Next
        Catch

        End Try

    End Sub

End Class
