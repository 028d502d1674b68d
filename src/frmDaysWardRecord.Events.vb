' Event handlers and helpers for a daily ward record form, with search filters, grid loading,
' printing and Excel export. ptProgressRead and HistoryLoad_Keyword each build a MySQL query from
' the same on-screen filters: date range, ward, doctor, chart and sort option. Each query joins a
' patient's latest bed/doctor assignment on or before each row's date. Results go into spread
' sheets, where ptProgressRead blanks repeated date, patient and room cells unless the overlap box
' is checked. Most handlers do nothing until FormLoadChk is set, so setup methods such as
' Environment_Setting, dpSetting and hCodeSetting can fill controls without their change events
' running the filter logic.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports pelnodexCalculateStructure.CalculateStructure
Imports DevComponents.DotNetBar
Imports pelnodexModels.sinQueries
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports ComPublic
Imports pelnodexControls

Partial Public Class frmDaysWardRecord

    Inherits DevComponents.DotNetBar.OfficeForm
    ''' <summary>
    ''' Loads patient progress rows for the selected period into spr_ptProgressRead, grouping
    ''' visually by date, patient and room, and updating the Bar progress control per row.
    ''' </summary>
    Sub ptProgressRead()
        Dim overlap As Boolean = chkOverlap.Checked

        '환자진행 Read
        Dim dt As DataTable
        Dim Sql As String
        Dim StationCodes As String = ""

        ' A ward value of zero or a non-numeric value means no ward filter, so StationCodes stays
        ' empty and the station condition is skipped.
        If Val(com_bydong.SelectedValue) > 0 Then
            '[ 진료과 선택 ]
            StationCodes = stationSeek(CType(com_bydong.SelectedValue, String))
        End If

        Dim sYmd As String = Format(SearchDateInput.Value, "yyyyMMdd")
        Dim eYmd As String = Format(dt_Eymd.Value, "yyyyMMdd")
        Dim JinchalId As String = CType(com_jinchal.SelectedValue, String)
        ' A doctor value that is zero or not numeric is treated as "all doctors" by blanking the
        ' id.
        If Val(JinchalId) <= 0 Then
            JinchalId = ""
        End If

        Dim isBscodeVisited As Boolean = False
        ' Clearing the rows first means a search that returns nothing leaves an empty grid rather
        ' than the previous results.
        spr_ptProgressRead.Sheets(0).RowCount = 0

        Sql = " SELECT pp_chart, pp_ymd, pp_progress, pp_inuser, pp_opername, pp_yscode, pp_ysmyung, wj_suname, wj_sex ,wj_birthday "
        ' The subquery takes the most recent bsh row dated on or before the progress date. It pads
        ' the bed code to 9 characters so the doctor code always starts at character 10: bed
        ' "0010305" becomes "0010305  " and doctor "12" follows it, giving 11 characters.
        Sql = Sql + ",(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = pp_chart AND bsh_ymd <= pp_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        Sql = Sql + " FROM ptprogress "
        Sql = Sql + " INNER JOIN wj "
        Sql = Sql + " ON pp_chart = wj_chart "
        Sql = Sql + " WHERE pp_chart <> ''"
        Sql = Sql + " AND pp_weibgu = '1'"
        Sql = Sql + " AND pp_ymd >= '" & sYmd & "'"
        Sql = Sql + " AND pp_ymd <= '" & eYmd & "'"
        Sql = Sql + " AND pp_dc <> '1' "
        If sChart <> "" Then
            Sql = Sql + String.Format(" AND pp_chart = '{0}' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(sChart))
        End If

        ' The filter goes in HAVING because BscodeJinchal is a select alias. The isBscodeVisited
        ' flag records that HAVING has already been written, so the ward condition that follows
        ' joins with AND.
        If JinchalId <> "" Then
            isBscodeVisited = True
            Sql = Sql + " HAVING SUBSTRING(BscodeJinchal, 10, 2) = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(JinchalId) & "' "
        End If

        If Trim(StationCodes) <> "" Then
            ' The first 3 characters of the padded bed code are compared to the ward's station
            ' list; StationCodes is inserted as-is inside IN ( ).
            Sql = Sql & (IIf(isBscodeVisited, " AND ", " HAVING") & " LEFT(BscodeJinchal, 3) IN ( " & StationCodes & " ) ")
        End If

        ' When no sort button is checked, no ORDER BY is added and the database's row order is
        ' used.
        If rb_sort1.Checked = True Then
            Sql = Sql + "ORDER BY LEFT(BscodeJinchal, 9), pp_ymd "
        ElseIf rb_sort2.Checked = True Then
            Sql = Sql + "ORDER BY pp_chart, pp_ymd "
        ElseIf rb_sort3.Checked = True Then
            Sql = Sql + "ORDER BY wj_suname, pp_ymd "
        End If

        dt = My_SELECT(myCon, Sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            With spr_ptProgressRead.Sheets(0)
                Dim drewCount As Integer = dt.Rows.Count
                Dim retBscode As String = ""
                Dim retyname As String = ""
                Dim smYmd As String = ""
                Dim retJinchal As String = ""
                Dim n As Integer = -1

                ' The sheet is sized to every returned row up front, so if the loop stops early
                ' the remaining rows stay blank.
                .RowCount = drewCount
                For Each dtr As DataRow In dt.Rows
                    ' DoEvents keeps the form responsive during long loads and lets _isSearching
                    ' change while the loop is running.
                    Application.DoEvents()

                    If Not _isSearching Then
                        Exit For
                    End If

                    ' Appending "" turns a DBNull column into an empty string before it is sliced.
                    Dim bsCode As String = dtr("BscodeJinchal") & ""
                    Dim rec As New DataRecord With {
                        .bsCode = Trim(Microsoft.VisualBasic.Left(bsCode, 9)),
                        .Jinchal = Mid(bsCode, 10, 2),
                        .Ymd = Trim(dtr("pp_ymd") & ""),
                        .Chart = Trim(dtr("pp_chart") & ""),
                        .Suname = Trim(dtr("wj_suname") & ""),
                        .Sex = Trim(dtr("wj_sex") & ""),
                        .birthDay = Trim(dtr("wj_birthday") & ""),
                        .Age = Val(Mid(AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), .birthDay), 1, 3)),
                        .ysCode = Trim(dtr("pp_yscode") & ""),
                        .Myung = Trim(dtr("pp_ysmyung") & ""),
                        .User = Trim(dtr("pp_inuser") & "")}

                    n += 1

                    ' Rows are grouped by chart plus bed code. When this key differs from the
                    ' previous row, a dotted bottom border is drawn under the previous row; n > 0
                    ' skips the first row, which has nothing above it.
                    Dim cmpB As String = rec.Chart & rec.bsCode
                    If retBscode <> cmpB AndAlso n > 0 Then
                        Call BorderSet(spr_ptProgressRead.Sheets(0), n - 1, 0, n - 1, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.DeepSkyBlue),
                        False, False, False, True)
                    End If
                    retBscode = cmpB

                    ' Unless overlap is on, the date is written only when it changes. Resetting
                    ' retyname and retJinchal here forces the patient and room cells to reappear
                    ' on the first row of each new date.
                    If overlap OrElse smYmd <> Trim(rec.Ymd) Then
                        .Cells(n, .Columns("일자").Index).Value = Format(Val(rec.Ymd), "0000-00-00")
                        retyname = ""
                        retJinchal = ""
                        smYmd = rec.Ymd
                    End If

                    ' A new chart number shows the patient columns again and resets retJinchal, so
                    ' the room is also shown for the new patient. A second consecutive row for the
                    ' same patient, date and room shows only the treatment columns.
                    If overlap OrElse retyname <> Trim(rec.Chart) Then
                        .Cells(n, .Columns("차트번호").Index).Value = rec.Chart
                        .Cells(n, .Columns("수진자명").Index).Value = rec.Suname
                        .Cells(n, .Columns("성/나이").Index).Value = rec.Sex & "/" & rec.Age
                        retJinchal = ""
                        retyname = rec.Chart
                    End If

                    If overlap OrElse retJinchal <> rec.bsCode Then
                        ' The room label is characters 4 to 7 of the bed code plus "호": bed
                        ' "0010305" gives "0305호". A patient with no bed history gets an empty
                        ' room cell.
                        Dim BscodeValue As String = CType(IIf(rec.bsCode <> "", Mid(rec.bsCode, 4, 4) & "호", ""), String)
                        .Cells(n, .Columns("병실").Index).Value = BscodeValue
                        retJinchal = rec.bsCode
                    End If

                    .Cells(n, .Columns("치료코드").Index).Value = rec.ysCode
                    .Cells(n, .Columns("치료명칭").Index).Value = rec.Myung
                    .Cells(n, .Columns("치료내용").Index).Value = Trim(dtr("pp_progress") & "")
                    .Cells(n, .Columns("담당").Index).Value = Trim(dtr("pp_opername") & "")
                    .Cells(n, .Columns("사용자").Index).Value = rec.User

                    ' Each row is resized to its content because progress text can wrap over
                    ' several lines.
                    .Rows(n).Height = .Rows(n).GetPreferredHeight()

                    ' The percentage is based on rows processed: at n = 49 of 200 rows, (50 / 200)
                    ' * 100 gives 25.
                    Bar.Value = CInt(Int(((n + 1) / drewCount) * 100))
                    Bar.Text = Bar.Value & " %"
                Next
            End With
        End If
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Builds a two-part page header (title, then print date, period, business and ward with page
    ''' numbers) and prints the first sheet of Spread with smart-print rules applied.
    ''' </summary>
    Sub mPrint()
        '출력 미리보기
        Dim PI As New PrintInfo
        Dim PM As New PrintMargin
        Dim STR_TITLE As String
        Dim STR_SUB As String
        Dim strYmd As String
        Dim strSaup As String
        Dim strBydong As String
        Dim strDate As String '출력일자
        Dim FontTitle As String
        Dim FontSub As String

        strBydong = CType(com_bydong.Text, String) '병동
        strDate = Format(Date.Now, "yyyy-MM-dd") '프린트출력 날짜
        strYmd = Format(SearchDateInput.Value, "yyyy년 MM월 dd일") '기간
        strSaup = CType(com_saup.Text, String) '사업자

        ' These strings use Spread print-header codes for font name, size and style. In the header
        ' strings, /l, /c and /r set alignment, /n breaks the line, and /p and /pc insert the page
        ' number and page count.
        FontTitle = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        FontSub = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"

        STR_TITLE = String.Format("{0}/c/f1{1}/n /n ", FontTitle, Me.PrintTitle)
        STR_SUB = String.Format("{0}/l/f2출력일자 : {1}{2}/c기간 : {3}    사업자 : {4}    병동 : {5}{6}/rPage: /p///pc/n", FontSub, strDate, FontTitle, strYmd, strSaup, strBydong, FontTitle)

        PI.PrintType = PrintType.All
        PI.ShowRowHeader = PrintHeader.Custom
        PI.UseSmartPrint = True
        PI.ShowGrid = True
        PI.ShowShadows = False
        PI.Header = STR_TITLE & STR_SUB
        PI.Margin = PM

        PM.Left = 30
        PM.Right = 10
        PM.Top = 70
        PM.Bottom = 10

        clsSpread.SetSmartPrintRule(PI)

        ' Only the tab at index 6 is printed at a fixed 100% zoom; other tabs keep whatever zoom
        ' the smart-print rule sets.
        If Tab_DaysWard.SelectedTabIndex = 6 Then
            PI.ZoomFactor = 1.0F
        End If

        Me.Spread.Sheets(0).PrintInfo = PI
        Me.Spread.PrintSheet(0)
    End Sub

    ''' <summary>
    ''' Sets default search values: today's date for both ends of the range, the doctor and ward
    ''' combos, and the fixed nursing shift list.
    ''' </summary>
    Sub Environment_Setting()
        SearchDateInput.Value = CDate(Format(Date.Now, "yyyy-MM-dd"))
        dt_Eymd.Value = SearchDateInput.Value

        '-- 담당의 selection
        Call MCombox_Doctor(com_jinchal, Format(Date.Now, "yyyyMMdd"), False, HANBANG, True)

        '[ 부서 선택 ]
        MCombox_Bsbase(com_bydong)

        ' For users whose Bu is "11", the ward is preset from their own Jinchal. The combo is
        ' locked only when that preset produced a non-zero value, so an unmatched value leaves the
        ' user free to choose.
        If Trim(mUsrR.Bu) = "11" Then
            com_bydong.SelectedValue = mUsrR.Jinchal
            If Val(com_bydong.SelectedValue) <> 0 Then
                com_bydong.Enabled = False
            End If
        Else
            If com_bydong.Items.Count > 0 Then com_bydong.SelectedIndex = 0
        End If

        ' Each shift entry starts with a one-letter code followed by its name; the first entry
        ' starts with blanks for "not applicable".
        With Me.cmbShift
            .Items.Clear()
            .Items.Add("  해당없음")
            .Items.Add("M MidNight")
            .Items.Add("D Day")
            .Items.Add("E Evening")
            .Items.Add("N Night")
        End With
    End Sub

    ''' <summary>
    ''' Hides every tab-specific filter, then shows only those for the current tab. Tabs are matched
    ''' by caption text, so a tab whose caption is not listed shows no extra filters.
    ''' </summary>
    Private Sub Controls_VisibleSetting()
        chk_DC.Visible = False
        chk_NsImportant.Visible = False
        lblShift.Visible = False
        cmbShift.Visible = False
        lblDp.Visible = False
        drtxtDp.Visible = False
        lblHCode.Visible = False
        drtxthCode.Visible = False
        chkSelf.Visible = False
        chkNotJisi.Visible = False
        chkPulv.Visible = False
        chkBST.Visible = False
        chkUsePrn.Visible = False
        chkEndOrder.Visible = False

        Select Case Me.Tab_DaysWard.SelectedTab.Text
            Case "처방내역"
                chk_DC.Visible = True

                lblDp.Visible = True
                drtxtDp.Visible = True

                lblHCode.Visible = True
                drtxthCode.Visible = True

                chkSelf.Visible = True
                chkNotJisi.Visible = True
                chkPulv.Visible = True

                chkEndOrder.Visible = True

            Case "간호기록"
                chk_NsImportant.Visible = True
                lblShift.Visible = True
                cmbShift.Visible = True
            Case "Vital Sign"
                chkBST.Visible = True
            Case "PRN"
                chkUsePrn.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Fills the department checklist with a "전체" string entry followed by one dpRecord per
    ''' department of gubun '04', excluding blank and '00' codes.
    ''' </summary>
    Private Sub dpSetting()
        chklistDp.Items.Clear()
        chklistDp.Items.Add("전체")

        Dim strSql As String = " SELECT dp_code, dp_yoyangkiho, dp_myung FROM dp "
        strSql += " WHERE dp_gubun = '04' "
        strSql += " AND dp_code NOT IN ('', '00') "
        strSql += " ORDER BY dp_code "

        Dim dt As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dtr As DataRow In dt.Rows
                Dim rec As New dpRecord With {
                    .Code = Trim(dtr("dp_code") & ""),
                    .Myung = Trim(dtr("dp_myung") & ""),
                    .Yoyangkiho = Trim(dtr("dp_yoyangkiho") & "")}
                chklistDp.Items.Add(rec)
            Next
        End If

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Checking or unchecking "전체" copies its state to every item. The checked dpRecord codes are
    ''' then joined into drtxtDp, for example "01,03". The "전체" entry is skipped by the TypeOf test
    ''' because it is a plain string.
    ''' </summary>
    Private Sub chklistDp_SelectedValueChanged(sender As Object, e As EventArgs) Handles chklistDp.SelectedValueChanged
        If FormLoadChk Then
            Dim allItems As List(Of String) = New List(Of String)
            If chklistDp.SelectedItem.ToString = "전체" Then
                Dim bool As Boolean = chklistDp.GetItemChecked(chklistDp.SelectedIndex)
                Call chklist_AllChecked(chklistDp, bool)
            End If

            For i As Integer = 0 To chklistDp.Items.Count - 1
                If chklistDp.GetItemChecked(i) AndAlso TypeOf chklistDp.Items(i) Is dpRecord Then
                    Dim item As dpRecord = CType(chklistDp.Items(i), dpRecord)
                    allItems.Add(item.Code)
                End If
            Next
            drtxtDp.Text = Join(allItems.ToArray, ",")
        End If
    End Sub

    ''' <summary>
    ''' Sets the checked state of every item in the given checklist, including any "전체" entry.
    ''' </summary>
    Private Sub chklist_AllChecked(chklist As CheckedListBox, bool As Boolean)
        For i As Integer = 0 To chklist.Items.Count - 1
            chklist.SetItemChecked(i, bool)
        Next
    End Sub

    ''' <summary>
    ''' The clear button unchecks all departments and empties the joined code text.
    ''' </summary>
    Private Sub drtxtDp_ButtonCustomClick(sender As Object, e As EventArgs) Handles drtxtDp.ButtonCustomClick
        Call chklist_AllChecked(chklistDp, False)
        drtxtDp.Text = Nothing
    End Sub

    ''' <summary>
    ''' Lists treatment categories from hkt or kt depending on HANBANG, keeping only codes from 0300
    ''' to 1500 whose 3rd and 4th characters are "00". Each item is shown as its first two digits
    ''' plus the name, so "0500" appears as "05 " followed by the name.
    ''' </summary>
    Private Sub hCodeSetting()
        chklistHCode.Items.Clear()

        Dim strSql As String = " SELECT kt_code, kt_myung FROM " & If(HANBANG, "hkt", "kt")
        strSql += " WHERE kt_code >= '0300' "
        strSql += " AND kt_code <= '1500' "
        strSql += " AND MID(kt_code, 3, 2) = '00' "
        strSql += " ORDER BY kt_code "

        Dim dt As DataTable = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dtr As DataRow In dt.Rows
                Dim kt_code As String = Microsoft.VisualBasic.Left(Trim(dtr("kt_code") & ""), 2)
                Dim kt_myung As String = Trim(dtr("kt_myung") & "")
                chklistHCode.Items.Add(kt_code & " " & kt_myung)
            Next
        End If

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds drtxthCode from the two-digit prefix of every checked category, matching the way
    ''' hCodeSetting formats the items.
    ''' </summary>
    Private Sub chklistHCode_SelectedValueChanged(sender As Object, e As EventArgs) Handles chklistHCode.SelectedValueChanged
        If FormLoadChk Then
            Dim allItems As New List(Of String)
            For i As Integer = 0 To chklistHCode.Items.Count - 1
                If chklistHCode.GetItemChecked(i) Then
                    Dim itemName As String = Microsoft.VisualBasic.Left(chklistHCode.Items(i).ToString, 2)
                    allItems.Add(itemName)
                End If
            Next
            drtxthCode.Text = Join(allItems.ToArray, ",")
        End If
    End Sub

    Private Sub drtxthCode_ButtonCustomClick(sender As Object, e As EventArgs) Handles drtxthCode.ButtonCustomClick
        Call chklist_AllChecked(chklistHCode, False)
        drtxthCode.Text = Nothing
    End Sub

    ''' <summary>
    ''' With BST checked, the columns from 혈압고 to Vomitus are hidden and BST is then forced visible,
    ''' since it may fall inside that range. The vital-sign grid is reloaded with the buttons
    ''' disabled during the read.
    ''' </summary>
    Private Sub chkBST_CheckedChanged(sender As Object, e As EventArgs) Handles chkBST.CheckedChanged
        If FormLoadChk Then
            With spr_vsRead.Sheets(0)
                Dim startCol As Integer = .Columns("혈압고").Index
                Dim endCol As Integer = .Columns("Vomitus").Index
                .Columns(startCol, endCol).Visible = Not chkBST.Checked

                If chkBST.Checked Then .Columns("BST").Visible = True
                buttonEnabled(False)
                Call vsRead()
                buttonEnabled(True)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Async so the form stays responsive while mSearch runs.
    ''' </summary>
    Private Async Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Await mSearch()
    End Sub

    Private Sub Tab_DaysWard_SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs) Handles Tab_DaysWard.SelectedTabChanged
        If FormLoadChk Then
            Call Controls_VisibleSetting()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        mNew()
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Call modComSpread.SaveExcel(PrintTitle, Spread, True)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Call mPrint()
    End Sub

    Private Sub dteEndOrder_Properties_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles dteEndOrder.ButtonClick
        If e.Button.Caption = "Clear" Then
            dteEndOrder.EditValue = Nothing
        End If
    End Sub

    ''' <summary>
    ''' When SearchEndOrderYmd is true, both date inputs are locked and set to the end-order date,
    ''' so the search covers that single day.
    ''' </summary>
    Private Sub EnableSearchDates()
        SearchDateInput.Enabled = Not SearchEndOrderYmd
        dt_Eymd.Enabled = Not SearchEndOrderYmd
        If SearchEndOrderYmd Then
            SearchDateInput.Value = dteEndOrder.DateTime
            dt_Eymd.Value = dteEndOrder.DateTime
        End If
    End Sub

    ''' <summary>
    ''' Changing the end-order date reapplies the date lock and copies the new date.
    ''' </summary>
    Private Sub dteEndOrder_EditValueChanged(sender As Object, e As EventArgs) Handles dteEndOrder.EditValueChanged
        If FormLoadChk Then
            Call EnableSearchDates()
        End If
    End Sub

    ''' <summary>
    ''' Toggling the end-order check may switch the date inputs between locked and editable.
    ''' </summary>
    Private Sub chkEndOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkEndOrder.CheckedChanged
        If FormLoadChk Then
            Call EnableSearchDates()
        End If
    End Sub

    ''' <summary>
    ''' This also runs when the tab change in Controls_VisibleSetting shows or hides the check box.
    ''' </summary>
    Private Sub chkEndOrder_VisibleChanged(sender As Object, e As EventArgs) Handles chkEndOrder.VisibleChanged
        If FormLoadChk Then
            Call EnableSearchDates()
        End If
    End Sub

    ''' <summary>
    ''' Opens the column-order editor for the spread saved in ctms.Tag by the right-click handler.
    ''' Editing starts at the column after "간호사", and the saved layout is applied again afterward.
    ''' </summary>
    Private Sub 열위치변경_Click(sender As Object, e As EventArgs) Handles 열위치변경.Click
        Dim sprFp As FpSpread = CType(ctms.Tag, FpSpread)
        Dim sPos As Integer = sprFp.ActiveSheet.Columns("간호사").Index + 1
        Call cls스프레드칼럼수정.FormLoad(sprFp, PGNAME, sPos, 0)
        Call cls스프레드칼럼수정.SettingLoad(sprFp, PGNAME)
    End Sub

    Private Sub spr_vsRead_CellClick(sender As Object, e As CellClickEventArgs) Handles spr_vsRead.CellClick
        ' The menu opens only on a right-click where both header flags are set, which is the
        ' sheet's corner cell. Hiding the other menu item and tagging spr_vsRead tells 열위치변경_Click
        ' which grid to edit.
        If e.Button = System.Windows.Forms.MouseButtons.Right AndAlso e.ColumnHeader AndAlso e.RowHeader Then
            Me.중요간호기록취소.Visible = False
            Me.열위치변경.Visible = True
            Me.ctms.Tag = spr_vsRead
            Me.ctms.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+F opens a keyword search that defaults to the current end date and calls back into
    ''' HistoryLoad_Keyword.
    ''' </summary>
    Private Sub spr_pgNoteReadB_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles spr_pgNoteReadB.DialogKey
        Dim EndYmd As String = dt_Eymd.Value.ToString("yyyyMMdd")
        If e.Control AndAlso (e.KeyCode = Keys.F) Then
            clsKeyword.Search(EndYmd, Me.spr_pgNoteReadB, New docDelegate(AddressOf HistoryLoad_Keyword), Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Reloads spr_pgNoteReadB with saved progress notes of gubun 'B' for the current Saup, using
    ''' the same date, ward, chart and sort filters as the main search, plus an optional keyword
    ''' condition.
    ''' </summary>
    Private Sub HistoryLoad_Keyword(sDt As Date, eDt As Date, ListKeyword As List(Of String))
        spr_pgNoteReadB.Sheets(0).RowCount = 0
        HistoryKeywordSearched = True
        Dim StationCodes As String = ""
        If Val(com_bydong.SelectedValue) > 0 Then
            '[ 진료과 선택 ]
            StationCodes = stationSeek(CType(com_bydong.SelectedValue, String))
        End If

        ' A Date argument equal to Nothing (the default date) falls back to the form's date
        ' inputs, so the callback can leave either end unset.
        Dim sYmd As String = Format(If(sDt = Nothing, SearchDateInput.Value, sDt), "yyyyMMdd")
        Dim eYmd As String = Format(If(eDt = Nothing, dt_Eymd.Value, eDt), "yyyyMMdd")

        ' In this query the flag stays False, so the ward filter always opens the HAVING clause
        ' itself.
        Dim isBscodeVisited As Boolean = False
        Dim sql As String = String.Format(" SELECT prog_auto, prog_chart, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, 
prog_dup, prog_time, prog_progress, prog_rtf, prog_username, wj_suname, wj_sex ,wj_birthday 
,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh 
WHERE bsh_chart = prog_chart AND bsh_ymd <= prog_ymd ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal FROM progressnote
INNER JOIN wj 
ON prog_chart = wj_chart 
WHERE prog_gubun = 'B' 
AND prog_saup = '{0}'
AND prog_weibgu = '1' 
AND prog_ymd >= '{1}'
AND prog_ymd <= '{2}'", MySql.Data.MySqlClient.MySqlHelper.EscapeString(Saup & ""), sYmd, eYmd)
        ' The keyword condition on prog_progress is added only when at least one keyword was
        ' given; otherwise every note in range is returned.
        If ListKeyword IsNot Nothing AndAlso ListKeyword.Count > 0 Then
            sql += String.Format(" AND {0} ", clsKeyword.KeywordAnd("prog_progress"))
        End If

        sql += "   AND prog_dc <> '1' "
        If sChart <> "" Then
            sql += String.Format(" AND prog_chart = '{0}' ", MySql.Data.MySqlClient.MySqlHelper.EscapeString(sChart))
        End If

        If Trim(StationCodes) <> "" Then
            sql += (IIf(isBscodeVisited, " AND ", " HAVING") & " LEFT(BscodeJinchal, 3) IN ( " & StationCodes & " ) ")
        End If

        If rb_sort1.Checked = True Then
            sql += "ORDER BY LEFT(BscodeJinchal, 9), prog_ymd "
        ElseIf rb_sort2.Checked = True Then
            sql += "ORDER BY prog_chart, prog_ymd "
        ElseIf rb_sort3.Checked = True Then
            sql += "ORDER BY wj_suname, prog_ymd "
        End If

        ' Rows are streamed from a data reader and passed to SprDisplay_ProgressNote together with
        ' the keywords. The reader is closed afterward whether or not rows were found.
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = MyReader(myCon, sql, WSREC.DBDir)
        If dr.HasRows Then SprDisplay_ProgressNote(dr, ListKeyword)

        dr.Close()
        dr.Dispose()
    End Sub
End Class
