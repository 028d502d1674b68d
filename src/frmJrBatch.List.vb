' Loads dispensing records for the chosen site, date range and filters into the spreadsheet sheet
' whose name equals the current Gubun, and lets the user set one flag per record and write it
' back. Get_DataTable unions the monthly jrYYYYMM tables. ListLoad turns each row into a jrRecord,
' keeps it in the row's first-cell Tag and fills the visible columns. btnSave_Click reads those
' Tags back and issues one UPDATE per row, keyed on jr_auto. Gubun chooses the sheet, the extra
' SQL filter, the column shown and the field saved, so all of these methods must agree on its
' values.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.CsGaFunctionV1
Imports pelnodexModCommon.CsText
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.modDirWork
Imports pelnodexModComSpread
Imports pelnodexRefInterface.IFMain
Imports MySql.Data.MySqlClient
Imports System.Text

Partial Public Class frmJrBatch
    Inherits DevComponents.DotNetBar.OfficeForm

    ' 환자 조제 정보 리스트로드 --------------------------------------------------------------------
    Private Sub ListLoad()

        Dim dt As DataTable

        ' An empty value means Get_DataTable adds no jr_jinchal filter.
        Dim Jinchal As String = CsCombo.SelectedValue(cmbJinchal, 0)

        Select Case Gubun
            ' Only these categories load. Any other Gubun value leaves the current sheet
            ' untouched, not even cleared. 위탁진료관리 fills only the common columns, because the inner
            ' Select has no case for it.
            Case "의뢰기관", "조제료미산정", "가루약처방", "급여제한", "진료구분", "감염X", "위탁진료관리"

                dt = Get_DataTable(Gubun, Jinchal)

                ' The sheet is cleared before the result is checked. So when no monthly table
                ' exists (Nothing) or no rows match, the sheet ends up empty instead of keeping
                ' the previous load.
                spr.Sheets(Gubun).RowCount = 0

                If dt IsNot Nothing Then
                    If dt.Rows.Count > 0 Then
                        With spr.Sheets(Gubun)
                            ' Starts at -1 and is incremented before use, so records land in rows
                            ' 0 to Count-1, matching the RowCount set just below.
                            Dim KeyRow As Integer = -1

                            .RowCount = dt.Rows.Count
                            For Each dr As DataRow In dt.Rows
                                ' The record kept in the row Tag is what btnSave_Click later reads
                                ' for the site, date and jr_auto, so those fields must be filled
                                ' here.
                                Dim sv As New jrRecord
                                sv.Auto = CDbl(dr("jr_auto"))
                                sv.Saup = Trim(dr("jr_saup") & "")
                                sv.Ymd = Trim(dr("jr_ymd") & "")
                                sv.Chart = Trim(dr("jr_chart") & "")
                                sv.Suname = Trim(dr("jr_suname") & "")
                                sv.Yuhyung = Trim(dr("jr_yuhyung") & "")
                                sv.Sex = Trim(dr("jr_sex") & "")
                                sv.birthDay = Trim(dr("jr_birthday") & "")
                                ' Val reads only the leading digits of the first three characters
                                ' of AgeCalculate's text, and gives 0 if there are none.
                                sv.Age = Val(Strings.Left(AgeCalculate(sv.Ymd, sv.birthDay), 3))
                                sv.Jinchal = Trim(dr("jr_jinchal") & "")
                                sv.Etc1 = Trim(dr("jr_etc1") & "")          '진료구분
                                sv.Etc13 = Trim(dr("jr_etc13") & "")       '급여제한
                                sv.Etc15 = Trim(dr("jr_etc15") & "")
                                sv.Pulv = Trim(dr("jr_pulv") & "")
                                ' The checkbox follows jr_etc24, while the rows for this category
                                ' were selected by the foodstaff lookup in Get_DataTable.
                                sv.jojeNotCalculate = Trim(dr("jr_etc24") & "")   '조제료미산정
                                sv.notInfectSupervision = Trim(dr("jr_etc25") & "")   '감염X

                                KeyRow += 1
                                .Cells(KeyRow, 0).Tag = sv
                                ' jr_ymd holds eight digits, so for example 12345678 is shown as
                                ' 1234-56-78.
                                .Cells(KeyRow, .Columns("진료일자").Index).Value = Format(Val(sv.Ymd), "0000-00-00")       '진료일자
                                .Cells(KeyRow, .Columns("차트").Index).Value = sv.Chart                                               '차트번호
                                .Cells(KeyRow, .Columns("수진자").Index).Value = sv.Suname                                            '수진자
                                .Cells(KeyRow, .Columns("유형").Index).Value = sv.Yuhyung                                             '유형
                                .Cells(KeyRow, .Columns("성").Index).Value = sv.Sex                                                   '성
                                .Cells(KeyRow, .Columns("나이").Index).Value = sv.Age                                                 '나이
                                .Cells(KeyRow, .Columns("진찰").Index).Value = sv.Jinchal                                             '진찰구분

                                Select Case Gubun
                                    Case "의뢰기관"
                                        ' jr_etc15 holds a one-character status followed by the
                                        ' institution code, the same layout btnSave_Click writes
                                        ' ('1' plus the code). Only status "1" shows the code with
                                        ' its dp name.
                                        Dim sts As String = Mid(sv.Etc15, 1, 1)
                                        Dim dpcode As String = Mid(sv.Etc15, 2)
                                        If sts = "1" Then
                                            .Cells(KeyRow, .Columns("위탁기관").Index).Value = dpcode & " " & dpMyungSeek("04", dpcode)     '위탁기관
                                        End If
                                    Case "조제료미산정"                   '조제료 미산정 - 
                                        If sv.jojeNotCalculate = "1" Then                         '조제료 미산정 사용
                                            .Cells(KeyRow, .Columns("C").Index).Value = True
                                        End If
                                    Case "가루약처방"                       '가루약처방 - 
                                        .Cells(KeyRow, .Columns("C").Index).Value = sv.Pulv = "1"
                                    Case "급여제한"                       '급여제한 - 
                                        .Cells(KeyRow, .Columns("C").Index).Value = sv.Etc13 = "1"
                                    Case "진료구분"                       '진료구분
                                        ' This is a string comparison: empty values and "0" are
                                        ' skipped, matching the jr_etc1 > '0' filter in the query.
                                        If sv.Etc1 > "0" Then
                                            .Cells(KeyRow, .Columns("종류").Index).Value = sv.Etc1 & " " & GetJinryoGubun(optIb.Checked, sv.Etc1)   '진료구분
                                        End If
                                    Case "감염X"                         '감염환자 감독관리 - 
                                        .Cells(KeyRow, .Columns("C").Index).Value = sv.notInfectSupervision = "1"
                                End Select
                            Next
                        End With
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Looks up the dp_myung name for a code within a dp group. It returns Nothing when no row
    ''' matches, so the caller then shows the code followed by a space.
    ''' </summary>
    Private Function dpMyungSeek(dpGubun As String, dpCode As String) As String
        Dim Result As String = Nothing

        Dim SQL As String

        SQL = " SELECT dp_myung FROM dp "
        SQL &= " WHERE dp_gubun = '" & dpGubun & "' "
        SQL &= " AND dp_code = '" & MySqlHelper.EscapeString(dpCode & "") & "' "

        With WSREC
            Dim dt As DataTable = My_SELECT(myCon, SQL, .DBDir)

            If dt.Rows.Count > 0 Then
                Result = dt.Rows(0).Item("dp_myung") & ""
            End If

            dt.Dispose()
            dt = Nothing
        End With

        Return Result
    End Function


    ' 조제 정보 DT 클릭 ----------------------------------------------------------------------------
    Private Function Get_DataTable(Gubun As String, Jinchal As String) As DataTable
        Dim Result As DataTable

        Dim Saup As String = CsCombo.SelectedValue(cmbSaup, 0)

        Dim DirAct As String = ""

        With WSREC
            ' The monthly tables are reached through a per-site DirAct: Hanbang picks MisDir over
            ' JinryoDir, and the site code is appended.
            DirAct = If(Hanbang, .MisDir, .JinryoDir) & Saup
        End With

        Dim Symd, EYmd, TmpYmd As Date

        Symd = dtiSymd.Value
        EYmd = dtiEymd.Value

        TmpYmd = Symd

        Dim SQL As New StringBuilder
        Dim Chart As String = TxtChartH1.GetChart

        ' A checked optIb selects weibgu "1"; otherwise "2".
        Dim weibgu As String = If(optIb.Checked = True, "1", "2")
        Dim Gugbun As String = CsCombo.SelectedValue(cmbSub, 0)

        ' Walks month by month from the start date; a range from mid-November to early the
        ' following January visits three monthly tables. Months whose table is missing are
        ' skipped. The loop always runs at least once, for the start month.
        While True
            Dim JrTableName As String = "jr" & Format(TmpYmd, "yyyyMM")
            If TableExists(DirAct, JrTableName) = True Then
                ' UNION ALL goes only between selects, so the first existing table opens the query
                ' without it.
                If SQL.ToString <> "" Then
                    SQL.AppendLine("UNION ALL")
                End If
                SQL.AppendLine("SELECT jr_auto, jr_saup, jr_ymd, jr_chart, jr_suname, 
                                       jr_yuhyung, jr_sex, jr_age, jr_birthday, jr_jinchal, jr_pulv,
                                       jr_etc1, jr_etc13, jr_etc15, jr_etc24, jr_etc25 ")
                If Gubun = "조제료미산정" Then
                    ' Adds, per record, the fs_yes of the latest foodstaff row with gubun 'K' for
                    ' the same site dated on or before the record. It is qualified with
                    ' WSREC.DBDir, while the monthly tables go through DirAct, the value given to
                    ' TableExists and My_SELECT.
                    SQL.AppendLine($",(SELECT fs_yes FROM {WSREC.DBDir}.foodstaff
                                       WHERE fs_saup = jr_saup 
                                       AND fs_ymd <= jr_ymd
                                       AND fs_gubun = 'K'
                                       ORDER BY fs_ymd DESC
                                       LIMIT 1  
                                     ) jojenotcalculate ")
                End If

                ' The date bounds compare yyyyMMdd strings, so the first and last months are
                ' trimmed to the exact days.
                SQL.AppendLine($"FROM {JrTableName}
                                WHERE jr_dc <> '1'
                                AND jr_saup = '{MySqlHelper.EscapeString(Saup & "")}'
                                AND jr_ymd >= '{Format(Symd, "yyyyMMdd")}'
                                AND jr_ymd <= '{Format(EYmd, "yyyyMMdd")}'
                                AND jr_weibgu = '{weibgu}'")
                If Chart <> "" Then
                    SQL.AppendLine(" AND jr_chart = '" & MySqlHelper.EscapeString(Chart) & "' ")
                End If
                If Jinchal <> "" Then
                    SQL.AppendLine(" AND jr_jinchal = '" & MySqlHelper.EscapeString(Jinchal) & "' ")
                End If

                ' These clauses come last because the HAVING for 조제료미산정 must follow every WHERE
                ' condition of its select.
                Select Case Gubun
                    Case "진료구분"                       '진료구분
                        ' 전체 keeps every record that has a 진료구분 code set; any other value matches
                        ' that code exactly.
                        If Gugbun = "전체" Then
                            SQL.AppendLine("AND jr_etc1 > '0'")
                        Else
                            SQL.AppendLine($"AND jr_etc1 = '{MySqlHelper.EscapeString(Gugbun & "")}'")
                        End If

                    Case "조제료미산정"
                        ' HAVING is used because the alias jojenotcalculate is not available in
                        ' WHERE. Only records whose latest foodstaff setting is '1' remain.
                        SQL.AppendLine("HAVING jojenotcalculate = '1' ")

                    Case "위탁진료관리"
                        SQL.AppendLine("AND jr_etc23 = '1'")

                End Select

            End If

            TmpYmd = TmpYmd.AddMonths(1)

            If Format(TmpYmd, "yyyyMM") > Format(EYmd, "yyyyMM") Then Exit While
        End While

        ' Nothing when no monthly table in the range exists; ListLoad then leaves the sheet empty.
        If SQL.ToString = "" Then
            Result = Nothing
        Else
            Dim mySql As String = ""
            ' The union is wrapped in a derived table so one ORDER BY sorts the combined rows of
            ' all months, by chart and then by date.
            mySql = " SELECT * FROM (" & SQL.ToString & ") tbl "
            mySql &= " ORDER BY jr_chart, jr_ymd "

            Result = My_SELECT(myCon, mySql, DirAct)
        End If

        Return Result
    End Function

    Private Sub spr_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr.CellClick
        ' Right-clicking a header opens the column search, labelled with the header text.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If e.ColumnHeader = True Then
                SprSearchShow(spr, spr.ActiveSheetIndex, e.Column, spr.Sheets(spr.ActiveSheetIndex).ColumnHeader.Cells(0, e.Column).Text)
            End If
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If e.ColumnHeader = True Then
                With spr.ActiveSheet
                    ' Only the checkbox column "C" whose Tag is also "C" toggles every row's check
                    ' at once.
                    If e.Column = .Columns("C").Index AndAlso .Columns("C").Tag = "C" Then          '체크박스
                        CheckAll_SpreadHeader(spr, e)
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' These two categories only display data; no flag is saved for them.
        If Gubun = "진료구분" OrElse Gubun = "위탁진료관리" Then Msg($"`{Gubun}`항목은 저장할 수 없습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub

        Dim DpCode As String = CsCombo.SelectedValue(cmbDpCode, 0)
        With spr.ActiveSheet
            For ix As Integer = 0 To .RowCount - 1
                Dim Sv As jrRecord = .Cells(ix, 0).Tag
                Dim DirAct As String
                With WSREC
                    DirAct = If(Hanbang, .MisDir, .JinryoDir) & Sv.Saup
                End With
                ' The table comes from the record's own yyyyMM, so rows from different months
                ' update their own monthly table.
                Dim JrTableName As String = "jr" & Strings.Left(Sv.Ymd, 6)
                ' Runs one SET clause against this row's record. Every category below writes
                ' through it.
                Dim DB = Sub(setQuery As String)
                             Dim SQL As String = $"
                                   UPDATE {JrTableName} SET 
                                   {setQuery}
                                   WHERE jr_auto = {Sv.Auto}"
                             My_EXECUTE(myCon, SQL, DirAct)
                         End Sub
                ' An unchecked or empty cell becomes "", so clearing a checkbox clears the stored
                ' flag.
                Dim c As String = If(CBool(.Cells(ix, .Columns("C").Index).Value), "1", "")
                Select Case Gubun
                    Case "의뢰기관"
                        ' Only ticked rows are written. They get '1' followed by the chosen code,
                        ' or an empty value when no code is chosen. Unticked rows keep their
                        ' stored value.
                        If c = "1" Then '0-사용, 1-
                            DB(If(DpCode = "", " jr_etc15 = '' ", $" jr_etc15 = '1{MySqlHelper.EscapeString(DpCode)}' "))
                        End If

                    Case "조제료미산정"
                        DB($"jr_etc24 = '{c}'")

                    Case "가루약처방"
                        DB($"jr_pulv = '{c}'")

                    Case "급여제한"
                        DB($"jr_etc13 = '{c}'")

                    Case "감염X"
                        DB($"jr_etc25 = '{c}'")

                End Select

            Next
        End With

        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")

        ' Reloads so the sheet shows the stored values, with the 조제료미산정 list filtered again by the
        ' foodstaff setting.
        ListLoad()
    End Sub

    Private Sub cmbGubun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGubun.SelectedIndexChanged
        pnlDp.Visible = Gubun = "의뢰기관"
        ' 조제료미산정 hides optIb and forces optWe, so its query always uses weibgu "2".
        optIb.Visible = Gubun <> "조제료미산정"
        cmbSub.Visible = Gubun = "진료구분"

        Select Case Gubun
            Case "조제료미산정" '조제료 미산정
                optWe.Checked = True

            Case "진료구분"
                ComboSet_SubItems()
        End Select

        ' Switches to the category's sheet and empties it, so btnSave_Click cannot write rows that
        ' were loaded under another category.
        spr.ActiveSheet = spr.Sheets(Gubun)
        spr.Sheets(Gubun).RowCount = 0
    End Sub

    Private Sub opt_CheckedChanged(sender As Object, e As EventArgs) Handles optWe.CheckedChanged, optIb.CheckedChanged
        ' A change raises this event on both options, one unchecking and one checking. Acting only
        ' on the checked one refills the sub-items once; they depend on optIb, which ListLoad also
        ' passes to GetJinryoGubun.
        If Not sender.Checked Then Exit Sub

        Select Case Gubun
            Case "진료구분"
                ComboSet_SubItems()
        End Select
    End Sub

    Private Sub txtDpCodeSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDpCodeSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim SearchText As String = txtDpCodeSearch.Text
            Dim Selected As String = cmbDpCode.Text
            ' Reloads cmbDpCode with the search text, then restores the previous selection by its
            ' exact text. FindStringExact gives -1 when that text is gone.
            ComboSet_DpCode(SearchText)
            cmbDpCode.SelectedIndex = cmbDpCode.FindStringExact(Selected)
            ' Enter works as find-next. With a later item selected, the search continues after it;
            ' with nothing or the first item selected, it starts from the top. When no later item
            ' matches, the restored selection stays and the search does not wrap around.
            If cmbDpCode.SelectedIndex > 0 Then

                For Ix As Integer = cmbDpCode.SelectedIndex + 1 To cmbDpCode.Items.Count - 1
                    If cmbDpCode.Items(Ix).ToString.Contains(SearchText) Then
                        cmbDpCode.SelectedItem = cmbDpCode.Items(Ix)
                        Exit Sub
                    End If
                Next
            Else
                For Ix As Integer = 0 To cmbDpCode.Items.Count - 1
                    If cmbDpCode.Items(Ix).ToString.Contains(SearchText) Then
                        cmbDpCode.SelectedItem = cmbDpCode.Items(Ix)
                        Exit Sub
                    End If
                Next
            End If
        End If
    End Sub


End Class
