' Lets the user keep named groups of codes in the usersetting table. Each group is a us_gubun 'A'
' row, and its member codes are 'B' rows whose us_value3 holds the group's us_auto. A code list,
' drawn from the ys/yj tables or their h-prefixed twins, is filtered by category combos, benefit
' type and search text, and is fetched 100 rows at a time as the user scrolls. Clicking a group
' shows its members, and double-clicking a list row appends that code to them. Edits stay in the
' sheets until saved, and FormloadChk stops combo rebinding from triggering list reloads.
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Public Class frmSpecificUsersetting
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Current user; its ID scopes every usersetting read and write, so it must be set before the
    ''' form loads.
    ''' </summary>
    Friend mUsrR As userRecord
    Private ChkingMrfCode As String
    ''' <summary>
    ''' Stays False until Form1_Load finishes, and is briefly cleared while the sub-category combo
    ''' is rebound, so SelectedIndexChanged handlers fired by binding do not reload the list.
    ''' </summary>
    Private FormloadChk As Boolean = False
    Public Sub New()

        ' InitializeComponent() 호출은 디자이너에 필요합니다.
        InitializeComponent()
        pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)
        '   Add any initialization after the InitializeComponent() call.
        sprList.Sheets(0).RowCount = 0
        sprSetting.Sheets(0).RowCount = 0
        sprSebu.Sheets(0).RowCount = 0


        cmbGasan.Items.Clear()
        Dim VDic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' The empty key means "no filter"; YsListLoad adds a condition only when the selected
        ' value is not blank.
        VDic.Add("", "전체")
        VDic.Add("1", "보험100%")
        VDic.Add("3", "비급여")
        VDic.Add("4", "100/100")
        VDic.Add("5", "삭제")
        VDic.Add("6", "공상제외")
        cmbGasan.DataSource = New BindingSource(VDic, Nothing)
        cmbGasan.DisplayMember = "Value"
        cmbGasan.ValueMember = "Key"

        cmbMCode.Items.Clear()
        VDic.Clear()
        VDic.Add("", "전체")
        cmbMCode.DataSource = New BindingSource(VDic, Nothing)
        cmbMCode.DisplayMember = "Value"
        cmbMCode.ValueMember = "Key"

        ' The order of these items matters: YsListLoad maps SelectedIndex 0, 1 and 2 to the
        ' ys_code, jk_ycode and jk_kormyung columns.
        cmbSearchGubun.Items.Add("코드")
        cmbSearchGubun.Items.Add("전산코드")
        cmbSearchGubun.Items.Add("명칭")
        cmbSearchGubun.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Holds one row of the ys/yj join while YsListLoad copies it into the list sheet; ysEtc4 is
    ''' not filled by that load.
    ''' </summary>
    Public Structure YsJkRecord
        Public ysCode As String                                         '//약수가코드
        Public hCode As String                                          '//항코드
        Public mCode As String                                          '//목코드
        Public ysYewe As String                                         '//예외코드
        Public ysJungji As String                                       '//중지일자
        Public ysJinchal As String                                      '//진찰료체크구분
        Public ysBunryu As String                                       '//분류구분
        Public ysYakgu As String                                        '//약구구분
        Public ysWeChk As String                                        '//원내식구분
        Public ysEtc1 As String                                         '//향코드
        Public ysEtc2 As String                                         '//7069추가(청구여부체크)
        Public ysEtc3 As String                                         '//7069추가(청구여부체크)

        Public ysEtc4 As String                                         '//7069추가(청구여부체크)

        Public yCode As String                                          '//약가코드
        Public jkYmd As String                                          '//적용일자
        Public jkKormyung As String                                     '//한글명칭
        Public jkBodanga As String                                      '//보건단가
        Public jkTejang As String                                       '//퇴장금액
        Public jkBogu As String                                         '//보험구분
        Public jkBogasan As String                                      '//보험가산율
    End Structure

    '   usbinder   usdaybinder  usdayset  usset 약국 처방 설정 참조.

    Public ReadOnly Property Hanbang As Boolean
        Get
            ' True whenever optY is not checked, which switches Tbl to the h-prefixed tables.
            Return IIf(optY.Checked, False, True)
        End Get
    End Property

    Default Public ReadOnly Property Tbl(tblName As String) As String
        Get
            ' Default property, so Tbl("kt") yields "kt" or "hkt" depending on the selected
            ' option.
            Return IIf(Hanbang, "h" & tblName, tblName)
        End Get
    End Property

    Private Function SqlText(ByVal Value As Object) As String
        ' Appending "" turns Nothing into an empty string before escaping, so values can be quoted
        ' directly into SQL.
        Return MySqlHelper.EscapeString(Value & "")
    End Function

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The category combo is bound before FormloadChk is set, so its binding events do not
        ' reload the list; the list is then loaded once explicitly.
        hmCodeComboSet(cmbHCode, 0)
        YsListLoad()

        Call UserListLoad()
        FormloadChk = True
    End Sub

    ''' <summary>
    ''' Index 0 loads top-level categories: kt rows whose first two characters lie between 01 and 15
    ''' and whose next two are 00, keyed by those first two. Any other index loads the
    ''' sub-categories of hCode, keyed by characters 3–4. For example, with hCode "03", row "0302"
    ''' becomes key "02". Dictionary.Add throws if two rows produce the same key.
    ''' </summary>
    Friend Sub hmCodeComboSet(Cmb As DevComponents.DotNetBar.Controls.ComboBoxEx, index As Integer, Optional hCode As String = "")
        Dim SQL As String
        Dim dt As DataTable
        Dim dic As New Dictionary(Of String, String)
        Cmb.DataSource = Nothing

        If index = 0 Then
            SQL = " SELECT LEFT(kt_code, 2) AS hmCode, kt_myung FROM " & Tbl("kt")
            SQL = SQL & " WHERE LEFT(kt_code, 2) >= '01' "
            SQL = SQL & " AND LEFT(kt_code, 2) <= '15' "
            SQL = SQL & " AND MID(kt_code, 3, 2) = '00' "
        Else
            ' No sub-categories are loaded without a parent, so the target combo is left unbound
            ' after its DataSource was cleared.
            If hCode = "" Then Exit Sub
            SQL = " SELECT MID(kt_code, 3, 2) AS hmCode, kt_myung FROM " & Tbl("kt")
            SQL = SQL & " WHERE LEFT(kt_code, 2) = '" & SqlText(hCode) & "' "
            SQL = SQL & " AND MID(kt_code, 3, 2) <> '00' "
        End If
        SQL = SQL & " ORDER BY hmCode ASC "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        dic.Add("", "전체")
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                dic.Add(Trim(dr("hmCode") & ""), Trim(dr("kt_myung") & ""))
            Next
        End If


        Cmb.ValueMember = "Key"
        Cmb.DisplayMember = "Value"
        Cmb.DataSource = New BindingSource(dic, Nothing)
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Rebinds cmbHCode with the same top-level categories as hmCodeComboSet index 0, ordered by
    ''' the full kt_code.
    ''' </summary>
    Friend Sub mCodeComboSet()
        Dim SQL As String
        Dim dt As DataTable
        Dim dic As New Dictionary(Of String, String)

        cmbMCode.DataSource = Nothing
        dic.Add("", "전체")
        SQL = " SELECT LEFT(kt_code, 2) AS hCode, kt_myung FROM " & Tbl("kt")
        SQL = SQL & " WHERE LEFT(kt_code, 2) >= '01' "
        SQL = SQL & " AND LEFT(kt_code, 2) <= '15' "
        SQL = SQL & " AND MID(kt_code, 3, 2) = '00' "
        SQL = SQL & " ORDER BY kt_code ASC "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                dic.Add(Trim(dr("hCode") & ""), Trim(dr("kt_myung") & ""))
            Next
        End If

        cmbHCode.ValueMember = "Key"
        cmbHCode.DisplayMember = "Value"
        cmbHCode.DataSource = New BindingSource(dic, Nothing)
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Fills the group sheet from the user's 'A' rows, ordered by their saved us_dup sequence.
    ''' us_value2 becomes the name and us_value3 the Western/Oriental label, and us_auto is kept in
    ''' a column to tie edits back to database rows.
    ''' </summary>
    Private Sub UserListLoad()
        '   usersetting 테이블  us_gubun = 'A' cmbMyung
        '   usersetting 테이블  us_gubun = 'B'  key 값 cmbMyung
        Dim SQL As String
        Dim dt As DataTable
        sprSetting.Sheets(0).RowCount = 0
        SQL = " SELECT us_auto, us_value1, us_value2, us_value3 FROM usersetting "
        SQL = SQL & " WHERE us_id = '" & SqlText(mUsrR.ID) & "' "
        SQL = SQL & " AND us_gubun = 'A' "
        SQL = SQL & " ORDER BY us_dup "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim i As Integer
            With sprSetting.Sheets(0)
                ' The row count is set up front, and rows are filled by a counter i that starts at
                ' 0.
                .RowCount = dt.Rows.Count
                For Each dr As DataRow In dt.Rows

                    Dim value1 As String = Trim(dr("us_value1") & "")
                    Dim value2 As String = Trim(dr("us_value2") & "")
                    Dim value3 As String = Trim(dr("us_value3") & "")
                    Dim usAuto As Integer = dr("us_auto")

                    .Cells(i, .Columns("명칭").Index).Value = value2
                    .Cells(i, .Columns("양한방").Index).Value = value3
                    .Cells(i, .Columns("usAuto").Index).Value = usAuto
                    i = i + 1
                Next
            End With
        End If

        dt = Nothing
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click, btnDown.Click
        ' One handler serves both buttons; the sender's name picks the direction.
        Dim Up As Boolean = IIf(sender.Name = btnUp.Name, True, False)

        sprUpDown(sprSetting.Sheets(0), Up)
    End Sub

    ''' <summary>
    ''' Moves the active row one step by swapping the values of every column with its neighbour, so
    ''' each hidden usAuto key moves with its row. The move stops at the first row, or at the last
    ''' row holding data when moving down. The active cell follows the moved row, so repeated clicks
    ''' keep moving the same entry.
    ''' </summary>
    Private Sub sprUpDown(ByVal Sv As SheetView, Up As Boolean)
        With Sv
            Dim BeforeRowidx As Integer = .ActiveRowIndex
            Dim LastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            If Up Then
                If BeforeRowidx <= 0 Then Exit Sub
            Else
                If BeforeRowidx >= LastRow Then Exit Sub
            End If

            Dim beforeStr As New List(Of String)
            Dim curStr As New List(Of String)
            ' Target row: for example, active row 3 swaps with row 2 when moving up and with row 4
            ' when moving down.
            Dim afterRowidx As Integer = IIf(Up, BeforeRowidx - 1, BeforeRowidx + 1)

            For i = 0 To .ColumnCount - 1
                beforeStr.Add(.Cells(afterRowidx, i).Value)
                curStr.Add(.Cells(BeforeRowidx, i).Value)
            Next

            For i = 0 To .ColumnCount - 1
                .Cells(afterRowidx, i).Value = curStr(i)
                .Cells(BeforeRowidx, i).Value = beforeStr(i)
            Next

            .SetActiveCell(afterRowidx, .ActiveColumnIndex)
        End With
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim SQL As String
        With sprSetting.Sheets(0)
            Dim usDup As Integer = 0
            Dim Lastidx As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' A hidden row means the user pressed Delete on a saved group; an unsaved deleted row
            ' has already been removed from the sheet.
            For i = 0 To Lastidx
                Dim usAuto As Integer = Val(.Cells(i, .Columns("usAuto").Index).Value)
                If .Rows(i).Visible = False Then
                    If usAuto > 0 Then
                        'delete process
                        SQL = " DELETE FROM usersetting "
                        SQL = SQL & " WHERE us_auto = " & usAuto
                        My_EXECUTE(myCon, SQL, WSREC.DBDir)

                        ' Removes the group's member rows, which point at it through us_value3, so
                        ' no detail rows are left without a parent.
                        SQL = " DELETE FROM usersetting "
                        SQL = SQL & " WHERE us_gubun = 'B' AND us_value3 = '" & usAuto & "' "
                        My_EXECUTE(myCon, SQL, WSREC.DBDir)
                    End If
                    Continue For
                End If
                Dim value1 As String = Trim(.Cells(i, .Columns("명칭").Index).Value)
                ' Rows with a blank name are skipped and do not use up an order number.
                If value1 = "" Then Continue For
                Dim value2 As String = Trim(.Cells(i, .Columns("양한방").Index).Value)
                ' us_dup numbers the saved rows 1, 2, 3… in on-screen order, which is how
                ' UserListLoad restores the order after moves.
                usDup = usDup + 1
                SQL = " REPLACE INTO usersetting("
                SQL = SQL & " us_auto, us_id, us_gubun, us_dup, us_value1, us_value2, us_value3 "
                SQL = SQL & " ) VALUES ( "
                ' New rows pass null for us_auto, while existing rows reuse their key so REPLACE
                ' overwrites them. The name goes to us_value2 and the label to us_value3;
                ' us_value1 is written empty.
                SQL = SQL & " " & IIf(usAuto <= 0, "null", usAuto) & ", '" & SqlText(mUsrR.ID) & "', 'A', '" & usDup & "', '', '" & SqlText(value1) & "', '" & SqlText(value2) & "' "
                SQL = SQL & " ) "
                My_EXECUTE(myCon, SQL, WSREC.DBDir)
            Next
        End With

        ' Reloading drops hidden rows and picks up the keys assigned to new rows, so a second save
        ' updates instead of inserting again.
        Call UserListLoad()
    End Sub

    ''' <summary>
    ''' Shared by the group and member sheets. A row never saved (usAuto 0) is removed at once. A
    ''' saved row is only hidden so the next save can delete it from the database.
    ''' </summary>
    Private Sub sprSetting_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSetting.KeyDown, sprSebu.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim ActiveSheet As SheetView = CType(sender, FarPoint.Win.Spread.FpSpread).Sheets(0)
            With ActiveSheet
                If .RowCount = 0 Or .ActiveRowIndex < 0 Then Exit Sub
                Dim usAuto As Double = Val(.Cells(.ActiveRowIndex, .Columns("usAuto").Index).Value)

                If usAuto <= 0 Then
                    .RemoveRows(.ActiveRowIndex, 1)
                Else
                    .Rows(.ActiveRowIndex).Visible = False
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Loads one page of 100 code records. LimitIndex 0 clears the sheet and starts over; a higher
    ''' index appends. For example, LimitIndex 2 sends LIMIT 200, 100 and writes rows from sheet row
    ''' 200 on.
    ''' </summary>
    Private Sub YsListLoad(Optional ByVal LimitIndex As Integer = 0)
        Dim Search As String = Trim(txtSearch.Text)
        Dim Today As String = Format(Date.Now, "yyyyMMdd")
        Dim SQL As String
        Dim dt As System.Data.DataTable

        If LimitIndex = 0 Then sprList.Sheets(0).RowCount = 0

        SQL = " SELECT j.ys_code, j.jk_ycode, j.jk_kormyung, j.ys_hcode, j.ys_mcode, j.jk_bodanga, j.jk_tejang, j.ys_yewe, j.jk_bogu, j.jk_bogasan, j.jk_ymd, "
        SQL = SQL & " j.ys_jungji, j.ys_bunryu, j.ys_yakgu, j.ys_wechk, j.ys_etc1, j.ys_etc2, j.ys_jinchal, j.ys_etc1, j.ys_etc2, j.ys_etc3 "
        SQL = SQL & " FROM " & Tbl("ys") & " y INNER JOIN " & Tbl("yj") & " j "
        SQL = SQL & " WHERE y.ys_code = j.ys_code "
        ' Keeps codes whose stop date is empty or later than today; yyyyMMdd strings compare
        ' correctly as text.
        SQL = SQL & " AND ( j.ys_jungji > '" & Today & "' OR j.ys_jungji = '' ) "
        SQL = SQL & " AND LEFT(j.ys_code, 3) <> 'ZZZ' "
        If Trim(cmbHCode.SelectedValue) <> "" Then SQL = SQL & " AND j.ys_hcode = '" & SqlText(cmbHCode.SelectedValue) & "' "
        If Trim(cmbMCode.SelectedValue) <> "" Then SQL = SQL & " AND j.ys_mcode = '" & SqlText(cmbMCode.SelectedValue) & "'"
        SQL = SQL & IIf(Trim(cmbGasan.SelectedValue) = "", "", " AND j.jk_bogu = '" & SqlText(cmbGasan.SelectedValue) & "' ")

        With cmbSearchGubun
            Select Case .SelectedIndex
                Case 0 : SQL = SQL & IIf(Trim(Search) = "", "", " AND j.ys_code LIKE '%" & SqlText(Search) & "%' ")
                Case 1 : SQL = SQL & IIf(Trim(Search) = "", "", " AND j.jk_ycode LIKE '%" & SqlText(Search) & "%' ")
                Case 2 : SQL = SQL & IIf(Trim(Search) = "", "", " AND j.jk_kormyung LIKE '%" & SqlText(Search) & "%' ")
            End Select
        End With

        ' With chkWe checked, codes in category 03 must have ys_wechk '1'; all other categories
        ' pass unchanged.
        If chkWe.Checked Then SQL = SQL & " AND (( LEFT(j.ys_hcode, 2) = '03' AND j.ys_wechk = '1' ) OR LEFT(j.ys_hcode, 2) <> '03' ) "

        SQL = SQL & " ORDER BY j.jk_bogasan ASC, j.ys_code ASC "
        SQL = SQL & " LIMIT " & (LimitIndex * 100) & ", 100 "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        ' When a page comes back empty, Tag is not advanced, so further scrolling asks for the
        ' same page again.
        If dt.Rows.Count = 0 Then Exit Sub
        With sprList.ActiveSheet
            ' Rows are placed after the pages already loaded, and RowCount grows by this page's
            ' size.
            Dim i As Integer = LimitIndex * 100
            .RowCount = i + dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                Dim YsJk As New YsJkRecord
                With YsJk

                    .ysCode = Trim(dr("ys_code") & "")
                    .hCode = Trim(dr("ys_hcode") & "")
                    .mCode = Trim(dr("ys_mcode") & "")
                    .ysYewe = Trim(dr("ys_yewe") & "")
                    .ysJungji = Trim(dr("ys_jungji") & "")
                    .ysJinchal = Trim(dr("ys_jinchal") & "")
                    .ysBunryu = Trim(dr("ys_bunryu") & "")
                    .ysYakgu = Trim(dr("ys_yakgu") & "")
                    .ysWeChk = Trim(dr("ys_wechk") & "")
                    .ysEtc1 = Trim(dr("ys_etc1") & "")
                    .ysEtc2 = Trim(dr("ys_etc2") & "")
                    .ysEtc3 = Trim(dr("ys_etc3") & "")

                    .jkYmd = Trim(dr("jk_ymd") & "")
                    .yCode = Trim(dr("jk_ycode") & "")
                    .jkKormyung = Trim(dr("jk_kormyung") & "")
                    .jkBodanga = Trim(dr("jk_bodanga") & "")
                    .jkTejang = Trim(dr("jk_tejang") & "")
                    .jkBogu = Trim(dr("jk_bogu") & "")
                    .jkBogasan = Trim(dr("jk_bogasan") & "")
                End With

                .Cells(i, .Columns("코드").Index).Value = YsJk.ysCode
                .Cells(i, .Columns("전산코드").Index).Value = YsJk.yCode
                .Cells(i, .Columns("명칭").Index).Value = YsJk.jkKormyung
                .Cells(i, .Columns("항").Index).Value = YsJk.hCode
                .Cells(i, .Columns("목").Index).Value = YsJk.mCode
                .Cells(i, .Columns("단가").Index).Value = YsJk.jkBodanga

                .Cells(i, .Columns("퇴장").Index).Value = YsJk.jkTejang
                .Cells(i, .Columns("예").Index).Value = YsJk.ysYewe
                .Cells(i, .Columns("급").Index).Value = YsJk.jkBogu
                .Cells(i, .Columns("가").Index).Value = YsJk.jkBogasan
                .Cells(i, .Columns("적용일자").Index).Value = YsJk.jkYmd
                .Cells(i, .Columns("중지일자").Index).Value = YsJk.ysJungji
                .Cells(i, .Columns("분류").Index).Value = YsJk.ysBunryu
                .Cells(i, .Columns("약구").Index).Value = YsJk.ysYakgu
                .Cells(i, .Columns("원내").Index).Value = YsJk.ysWeChk
                .Cells(i, .Columns("향").Index).Value = YsJk.ysEtc1
                .Cells(i, .Columns("진료실").Index).Value = YsJk.ysJinchal


                ' Category 03 codes flagged ys_wechk '1' are shown in blue.
                If YsJk.hCode = "03" And YsJk.ysWeChk = "1" Then .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Blue
                ' Category 03/04 codes with a positive jk_tejang and ys_yakgu '3' get a silver
                ' background.
                If (YsJk.hCode = "03" Or YsJk.hCode = "04") And Val(YsJk.jkTejang) > 0 And YsJk.ysYakgu = "3" Then .Cells(i, 0, i, .ColumnCount - 1).BackColor = Color.Silver

                i = i + 1
            Next
        End With

        dt = Nothing
        ' Stores the next page index for sprList_TopChange to request.
        sprList.Tag = LimitIndex + 1
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbSearchGubun.SelectedIndex = 0 Then    '//코드로 검색
                ' In code-search mode the typed text is first passed through NumFormat and written
                ' back before searching.
                Dim callView As String = NumFormat(txtSearch.Text)
                txtSearch.Text = callView
            End If
            YsListLoad()
        End If
    End Sub

    Private Sub cmbHCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHCode.SelectedIndexChanged
        If FormloadChk = False Then Exit Sub
        ' Clearing the flag while cmbMCode is rebound stops cmbMCode_SelectedIndexChanged from
        ' reloading; the list is then reloaded once with the new category.
        FormloadChk = False
        cmbMCode.DataSource = Nothing
        hmCodeComboSet(cmbMCode, 1, Trim(cmbHCode.SelectedValue))
        FormloadChk = True
        YsListLoad()
    End Sub

    Private Sub optY_CheckedChanged(sender As Object, e As EventArgs) Handles optY.CheckedChanged, optH.CheckedChanged
        ' Both radio buttons raise this event on a switch; only the one becoming checked reloads,
        ' so the list loads once against the newly selected tables.
        If FormloadChk = False Or sender.Checked = False Then Exit Sub
        YsListLoad()
    End Sub

    Private Sub cmbMCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMCode.SelectedIndexChanged
        If FormloadChk = False Then Exit Sub
        YsListLoad()
    End Sub

    Private Sub sprList_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprList.TopChange
        With sprList.ActiveSheet
            If (e.OldTop < e.NewTop) Then
                ' Loads the next page when scrolling down brings the top row within 50 rows of the
                ' end. For example, with 100 rows and NewTop 50, 99 − 50 = 49 and page 1 is
                ' requested.
                If ((.RowCount - 1) - e.NewTop) < 50 Then
                    YsListLoad(Val(sprList.Tag))
                End If
            End If
        End With
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        With sprSetting.Sheets(0)
            ' The new row has no usAuto, so Val gives 0 and btnSave inserts it. Its label follows
            ' the current Western/Oriental option.
            Dim Lastidx As Integer = .RowCount
            .RowCount = Lastidx + 1
            .Cells(Lastidx, .Columns("양한방").Index).Value = IIf(optY.Checked, "양방", "한방")
        End With

    End Sub

    '   usersetting 테이블  us_gubun = 'B'   us_value3 = "us_Auto" -> cmbMyung
    Private Sub btnUpSebu_Click(sender As Object, e As EventArgs) Handles btnUpSebu.Click, btnDownSebu.Click
        Dim Up As Boolean = IIf(sender.Name = btnUpSebu.Name, True, False)

        sprUpDown(sprSebu.Sheets(0), Up)
    End Sub

    Private Sub sprSetting_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSetting.CellClick
        If e.ColumnHeader = True Then Exit Sub
        If e.Row < 0 Then Exit Sub

        With sprSetting.Sheets(0)
            Dim usAuto As Integer = Val(.Cells(e.Row, .Columns("usAuto").Index).Value)
            Dim mycode As String = Trim(.Cells(e.Row, .Columns("명칭").Index).Value)

            ' An unsaved group shows no label. sprSebuDisplay then loads nothing useful for key 0
            ' and disables saving the members.
            lblSebu.Text = IIf(usAuto <= 0, "", mycode)
            sprSebuDisplay(usAuto)
        End With
    End Sub

    Private Sub sprSebuDisplay(ByVal usAuto As Integer)
        Dim SQL As String
        Dim dt As DataTable
        sprSebu.Sheets(0).RowCount = 0
        ' Tag records which group the member sheet belongs to; btnSaveSebu reads it as the parent
        ' key.
        sprSebu.Tag = usAuto
        btnSaveSebu.Enabled = IIf(usAuto <= 0, False, True)
        SQL = " SELECT us_auto, us_value1, us_value2, us_value3 FROM usersetting "
        SQL = SQL & " WHERE us_id = '" & SqlText(mUsrR.ID) & "' "
        SQL = SQL & " AND us_gubun = 'B' "
        ' Members are linked to their group by storing the group's us_auto as text in us_value3.
        SQL = SQL & " AND us_value3 = '" & usAuto & "' "
        SQL = SQL & " ORDER BY us_dup "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            With sprSebu.Sheets(0)
                .RowCount = dt.Rows.Count
                Dim i As Integer = 0
                For Each dr As DataRow In dt.Rows
                    .Cells(i, .Columns("코드").Index).Value = Trim(dr("us_value1") & "")
                    .Cells(i, .Columns("명칭").Index).Value = Trim(dr("us_value2") & "")
                    .Cells(i, .Columns("usAuto").Index).Value = Val(dr("us_auto") & "")
                    i = i + 1
                Next
            End With
        End If

        dt = Nothing
    End Sub

    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        With sprList.Sheets(0)
            ' Uses the active row; the double-click has already made the clicked cell active.
            Dim Code As String = Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value)
            Dim MyungKor As String = Trim(.Cells(.ActiveRowIndex, .Columns("명칭").Index).Value)
            LineAdd(Code, MyungKor)
        End With

    End Sub

    Private Sub LineAdd(ByVal Code As String, ByVal Myung As String)
        With sprSebu.Sheets(0)
            Dim Lastidx As Integer
            Dim Rowcnt As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            ' Rejects a code already in the member sheet, checking up to the last row that holds
            ' data.
            For Lastidx = 0 To Rowcnt
                If Trim(.Cells(Lastidx, .Columns("코드").Index).Value) = Code Then
                    Msg("해당 약수가 코드는 이미 등록되어 있습니다.", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
            Next

            Lastidx = .RowCount
            .RowCount = Lastidx + 1
            .Cells(Lastidx, .Columns("코드").Index).Value = Code
            .Cells(Lastidx, .Columns("명칭").Index).Value = Myung
            ' A usAuto of 0 marks the row as new, so btnSaveSebu inserts it and the Delete key
            ' removes it outright.
            .Cells(Lastidx, .Columns("usAuto").Index).Value = 0

        End With

    End Sub

    Private Sub btnSaveSebu_Click(sender As Object, e As EventArgs) Handles btnSaveSebu.Click
        Dim SQL As String
        Dim usAuto As Integer = Val(sprSebu.Tag)
        ' A Tag of 0 means no saved group has been selected, so there is no parent key to write.
        If usAuto = 0 Then
            Msg("목록을 먼저 선택해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprSebu.Sheets(0)
            Dim usDup As Integer = 0
            Dim Lastidx As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For i = 0 To Lastidx
                Dim usAuto_Sebu As Integer = Val(.Cells(i, .Columns("usAuto").Index).Value)
                If .Rows(i).Visible = False Then
                    If usAuto_Sebu > 0 Then
                        'delete process
                        SQL = " DELETE FROM usersetting "
                        SQL = SQL & " WHERE us_auto = " & usAuto_Sebu
                        My_EXECUTE(myCon, SQL, WSREC.DBDir)
                    End If
                    Continue For
                End If
                Dim value1 As String = Trim(.Cells(i, .Columns("코드").Index).Value)
                If value1 = "" Then Continue For
                Dim value2 As String = Trim(.Cells(i, .Columns("명칭").Index).Value)
                ' A member row needs both code and name; incomplete rows are skipped without an
                ' order number.
                If value2 = "" Then Continue For
                usDup = usDup + 1
                SQL = " REPLACE INTO usersetting("
                SQL = SQL & " us_auto, us_id, us_gubun, us_dup, us_value1, us_value2, us_value3 "
                SQL = SQL & " ) VALUES ( "
                ' Writes a 'B' row holding code, name and the parent group's us_auto, with us_dup
                ' giving its on-screen position.
                SQL = SQL & " " & IIf(usAuto_Sebu <= 0, "null", usAuto_Sebu) & ", '" & SqlText(mUsrR.ID) & "', 'B', '" & usDup & "', '" & SqlText(value1) & "', '" & SqlText(value2) & "', '" & usAuto & "' "
                SQL = SQL & " ) "
                My_EXECUTE(myCon, SQL, WSREC.DBDir)
            Next
        End With

        ' Reloading shows the stored order and the new keys, and drops hidden rows that were just
        ' deleted.
        Call sprSebuDisplay(usAuto)

    End Sub
End Class
