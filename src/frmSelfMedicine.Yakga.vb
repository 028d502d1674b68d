' Handlers for a form that keeps a list of drugs a patient brings in, plus two helper classes.
' Right-clicking a row in sprHistory, sprCode or sprYakga resolves a drug price code and stores it
' in ctmsMedi.Tag, and stores the clicked grid in 약수가코드추가.Tag, before the menu opens; the menu
' handlers read those tags, so that right-click must come first. Double-clicking sprYakga or
' choosing 약수가코드추가 finds the yj codes linked to a price code through SelfData, creates one with
' clsDaysOrder.MakeCode_SelfMed where needed, and hands the result to YsCodeInsert. Other handlers
' set repeat schedules and hospital history on sprSelf rows, print, export and manage the saved
' layout. The file also defines a combo-tree editor filled from yj and a text/tag pair for combo
' items.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread
Imports pelnodexModComSpread.modComSpread
Imports pelnodexRefInterface

Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' One handler serves all three grids, telling them apart by the sender's Name.
    ''' </summary>
    Private Sub sprHistory_CellClick(sender As Object, e As CellClickEventArgs) _
        Handles sprHistory.CellClick, sprCode.CellClick, sprYakga.CellClick

        Dim sp As FarPoint.Win.Spread.FpSpread
        sp = DirectCast(sender, FarPoint.Win.Spread.FpSpread)
        Dim vsYsCode As String = ""

        ' Only a right-click on a data cell acts; the active cell is moved first so that
        ' ActiveRowIndex below points at the clicked row.
        If Not e.ColumnHeader And e.Button = MouseButtons.Right Then
            With sp.Sheets(0)
                .SetActiveCell(e.Row, e.Column)
                '약수가 코드 표시을 위한 
                Select Case sp.Name
                    Case sprHistory.Name, sprCode.Name
                        ' History and code grids hold a yj code, so it is mapped to its price code
                        ' as of the visit date; if no mapping exists, the menu is not shown.
                        vsYsCode = yCodeSeek(Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value), JinryoRecord.Ymd)
                        If vsYsCode = "" Then Exit Sub
                    Case sprYakga.Name
                        vsYsCode = Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value)
                        If vsYsCode = "" Then Exit Sub
                End Select
                ' Both tags are read later by the menu item handlers, so they must be set before
                ' the menu opens.
                ctmsMedi.Tag = vsYsCode
                약수가코드추가.Tag = sp
                If vsYsCode <> "" Then
                    ctmsMedi.Show(Cursor.Position)
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, e.g.
    ''' O'Ki becomes O''Ki and a\b becomes a\\b; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the jk_ycode of the jk row with the newest jk_ymd not after Ymd, defaulting Ymd to
    ''' today. With rows dated 20230101 and 20240101 and Ymd 20230615, the 20230101 row wins,
    ''' because yyyyMMdd strings sort in date order. Returns "" when no row qualifies.
    ''' </summary>
    Friend Function yCodeSeek(YsCode As String, Optional Ymd As String = "") As String
        If Ymd = "" Then Ymd = Format(Date.Now, "yyyyMMdd")
        Dim strSQL As String
        Dim dt As DataTable
        Dim tmpYakjaecode = ""

        strSQL = " SELECT jk_ycode FROM jk "
        strSQL += " WHERE jk_code = '" & SqlText(YsCode) & "' "
        strSQL += " AND jk_ymd <= '" & SqlText(Ymd) & "' "
        strSQL += " ORDER BY jk_ymd DESC "


        dt = My_SELECT(myCon, strSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            tmpYakjaecode = Trim(dt.Rows(0)(0) & "")
        Else
            tmpYakjaecode = ""
        End If
        dt = Nothing
        Return tmpYakjaecode

    End Function

    ''' <summary>
    ''' Fills the three ByRef values from the active sprYakga row; the dosage form comes from the
    ''' Tag of the 명칭 cell, not its value. Returns False only for an empty sheet, so blank cells
    ''' still give True with empty strings.
    ''' </summary>
    Private Function GetYakgaInfo(ByRef yCode As String, ByRef myung As String, ByRef toyeo As String) As Boolean
        Dim sp = sprYakga.Sheets(0)
        If sp.RowCount = 0 Then
            Return False
        End If

        yCode = Trim(sp.Cells(sp.ActiveRowIndex, sp.Columns("코드").Index).Value)
        myung = Trim(sp.Cells(sp.ActiveRowIndex, sp.Columns("명칭").Index).Value)
        toyeo = Trim(sp.Cells(sp.ActiveRowIndex, sp.Columns("명칭").Index).Tag)
        Return True
    End Function
    Private Sub sprYakga_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprYakga.CellDoubleClick
        Dim sp = sprYakga.Sheets(0)
        Dim sYCode As String = ""
        Dim PrepareYakka As String = ""
        Dim myung As String = ""
        Dim toyeo As String = ""

        ' The price code goes into PrepareYakka, and sYCode is left for the yj code finally
        ' chosen.
        If Not GetYakgaInfo(PrepareYakka, myung, toyeo) Then Exit Sub

        Dim dt = SelfData.Get_Yj_DataTable(PrepareYakka, JinryoRecord.Ymd)
        Dim rowCount = dt.Rows.Count

        ' With no linked code a new one is created, with exactly one it is reused, and with
        ' several the user picks one.
        If rowCount = 0 Then
            Dim jdr As New clsDaysOrder
            sYCode = jdr.MakeCode_SelfMed(CurrentUser, PrepareYakka, myung, JinryoRecord.Ymd, toyeo)
        ElseIf rowCount = 1 Then
            sYCode = Trim(dt.Rows(0).Item("ys_code") & "")
        ElseIf rowCount > 1 Then
            '처방DB에 이행 동일한 약수가가 입력된 경우
            Dim nams As New Dictionary(Of String, String)
            For Each dr As DataRow In dt.Rows
                Dim ysCode2 As String = Trim(dr("ys_code") & "")
                Dim kor2 As String = Trim(dr("jk_kormyung") & "")

                ' Dictionary.Add throws on a repeated key; the query groups by ys_code, which
                ' keeps the keys distinct.
                nams.Add(ysCode2, ysCode2 + Space(2) + kor2)
            Next
            sYCode = myDialog.ShowList(nams, "입력할 약수가 코드를 선택하세요.")
        End If

        dt.Dispose()

        '약수가코드추가 입력
        YsCodeInsert(sYCode, -1)

    End Sub

    ''' <summary>
    ''' Unlike the double-click, this always creates a new yj code once a price code is known, after
    ''' a confirmation when codes already exist.
    ''' </summary>
    Private Sub 약수가코드추가_Click(sender As Object, e As EventArgs) Handles 약수가코드추가.Click
        Dim PrepareYakka As String = ""
        Dim myung As String = ""
        Dim toyeo As String = ""
        Dim yCode As String

        ' The grid was stored here by the right-click handler.
        Dim sp = DirectCast(약수가코드추가.Tag, FarPoint.Win.Spread.FpSpread)

        Select Case sp.Name
            Case sprHistory.Name, sprCode.Name
                Dim t = sp.Sheets(0)
                Dim yCodeTarget = t.Cells(t.ActiveRowIndex, t.Columns("코드").Index).Value
                ' For these grids the dosage form is not read, so toyeo stays "".
                myung = t.Cells(t.ActiveRowIndex, t.Columns("약수가명칭").Index).Value

                PrepareYakka = yCodeSeek(yCodeTarget, JinryoRecord.Ymd)
                '이력과 처방은 약가마스터에 없는 약제 코드이기때문에 마스터 데이터를 입력
            Case sprYakga.Name
                If Not GetYakgaInfo(PrepareYakka, myung, toyeo) Then Exit Sub
                '사이사이에 DB에 연동 비교
                Dim dt = SelfData.Get_Yj_DataTable(PrepareYakka, JinryoRecord.Ymd)
                If dt.Rows.Count > 0 Then
                    ' Answering No stops before any code is created.
                    If Msg("이미 등록된 약수가 코드가 존재합니다. 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                        Exit Sub
                    End If
                End If
                dt.Dispose()
        End Select

        ' An empty price code, e.g. when yCodeSeek found no jk row, inserts nothing.
        If PrepareYakka <> "" Then
            Dim jdr As New clsDaysOrder
            yCode = jdr.MakeCode_SelfMed(CurrentUser, PrepareYakka, myung, JinryoRecord.Ymd, toyeo)
            YsCodeInsert(yCode, -1)
        End If

    End Sub


    ''' <summary>
    ''' Shows what the program holds on the drug whose price code the menu carries (ctmsMedi.Tag): its newest
    ''' yakga row and the codes linked to it that are in use on the visit date.
    ''' </summary>
    Private Sub 의약품정보조회_Click(sender As Object, e As EventArgs) Handles 의약품정보조회.Click
        ' The tag holds a price code: read directly from sprYakga, or mapped through yCodeSeek for
        ' the other grids.
        Dim yCode As String = Trim(ctmsMedi.Tag & "")
        If yCode = "" Then Exit Sub

        Dim info As String = "약가코드: " & yCode
        ' Only the newest yakga row by ya_ymd is shown; if there is none, only the code line and
        ' any linked codes appear.
        Dim dt = My_SELECT(myCon, "SELECT * FROM yakga WHERE ya_code = @Code ORDER BY ya_ymd DESC LIMIT 1", WSREC.DBDir, New With {.Code = yCode})
        If dt.Rows.Count > 0 Then
            Dim r = dt.Rows(0)
            info &= $"{vbCrLf}명칭: {r("ya_myung")} ({r("ya_toyeo")}){vbCrLf}제약회사: {r("ya_site")}{vbCrLf}급여구분: {r("ya_bigub")}" &
                    $"{vbCrLf}단가: {Format(Val(r("ya_danga") & ""), "#,##0")}{vbCrLf}퇴장: {r("ya_tejang")}  예: {r("ya_yewe1")}{vbCrLf}적용일: {r("ya_ymd")}"
        End If
        ' Lists every yj code for this price code that has not stopped by the visit date.
        For Each code As DataRow In SelfData.Get_Yj_DataTable(yCode, JinryoRecord.Ymd).Rows
            info &= vbCrLf & "약수가코드: " & Trim(code("ys_code") & "") & "  " & Trim(code("jk_kormyung") & "")
        Next
        Msg(info, MessageBoxButtons.OK, 1, 의약품정보조회.Text)
    End Sub

    ''' <summary>
    ''' Sets how the selected rows (or the active row) repeat: 반복 marks the row, 반복방법 names the method and 반복일자
    ''' holds one flag a day from the visit date, tab-separated, "1" on the days the save orders the drug (DayCheck).
    ''' 매일 clears the three, so that the row is ordered every day again.
    ''' </summary>
    Private Sub 처방반복방법선택_Click(sender As Object, e As EventArgs) Handles 처방반복방법선택.Click
        ' Key: the days from one dose to the next.
        Dim methods As New Dictionary(Of String, String) From {{"1", "매일"}, {"2", "격일"}, {"3", "3일마다"}, {"7", "주1회"}}
        ' gap is the chosen key, or "" when nothing was chosen.
        Dim gap As String = myDialog.ShowList(methods, 처방반복방법선택.Text)
        If gap = "" Then Exit Sub
        ' Builds 365 tab-separated flags, day d being "1" when d is a multiple of gap; for gap 3
        ' the flags run 1,0,0,1,0,0 and so on.
        Dim days As String = String.Join(vbTab, Enumerable.Range(0, 365).Select(Function(d) If(d Mod CInt(gap) = 0, "1", "0")))

        Dim sp = sprSelf.Sheets(0)
        Dim isBlock As Boolean = IsBlockedSpread(sprSelf, 0)
        For r = 0 To sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' Rows without a code are skipped; with a block selection every row selected in the
            ' active column is changed, otherwise only the active row.
            If Trim(CellX(sp, r, "코드").Value) = "" OrElse Not If(isBlock, sp.IsSelected(r, sp.ActiveColumnIndex), r = sp.ActiveRowIndex) Then Continue For
            ' Choosing 매일 (gap "1") blanks all three cells instead of storing a daily pattern.
            CellX(sp, r, "반복").Value = If(gap = "1", "", "Y")
            CellX(sp, r, "반복방법").Value = If(gap = "1", "", methods(gap))
            CellX(sp, r, "반복일자").Value = If(gap = "1", "", days)
        Next
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        SaveExcel("지참약리스트", sprSelf, True)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim barTitleFont As String
        Dim barHeaderFont As String

        Dim strTitle As String
        Dim strHeader As String

        barTitleFont = clsSpreadPrint.TitleFont
        barHeaderFont = clsSpreadPrint.HeaderFont

        ' The /c, /l, /r, /n and /p markers are Spread print-header codes for alignment, line
        ' break and the page number.
        strTitle = "/c" & barTitleFont & "지참약 리스트/n /n "
        strHeader = "/l" & barHeaderFont &
        "수진자명: " & txtSuname.Text & "(" & txtChart.Text & ")" & Space(10) &
        "입원일자: " & txtIbymd.Text & Space(10) &
        "진료일자: " & dtiYmd.Value.ToString("yyyy-MM-dd") & "/r#Page : /p "

        clsSpreadPrint.SpreadPrint(sprSelf, 0, strTitle, strHeader, False, CType(1, FarPoint.Win.Spread.PrintHeader), CType(1, FarPoint.Win.Spread.PrintHeader))
    End Sub

    Private Sub btn화면저장_Click(sender As Object, e As EventArgs) Handles btn화면저장.Click
        ' Both layout buttons use the same LAYOUT_KEY, so clearing removes what saving stored.
        SaveLayout(Me, LAYOUT_KEY)
    End Sub
    Private Sub btn화면초기화_Click(sender As Object, e As EventArgs) Handles btn화면초기화.Click
        ClearLayout(Me, LAYOUT_KEY)
    End Sub


    Private Sub lblHospital_MouseClick(sender As Object, e As MouseEventArgs) Handles lblHospital.MouseClick

        ' The call is followed by taking the last open form, hiding it and showing it again
        ' modally, so Comboset_Hospital reloads the list only after that form closes.
        Ref.PelnodexKicho.Dp(CurrentUser, "04", "", "")

        Dim frm As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault()
        If frm IsNot Nothing Then
            frm.Hide()
            frm.ShowDialog()

            frm.Dispose()
            frm = Nothing
        End If

        Comboset_Hospital()

    End Sub

    Private Sub lblHospital_MouseEnter(sender As Object, e As EventArgs) Handles lblHospital.MouseEnter
        ' The colour is darker while the pointer is over the label and is reset on leave.
        sender.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 192, 192)) ' Background color
    End Sub

    Private Sub lblHospital_MouseLeave(sender As Object, e As EventArgs) Handles lblHospital.MouseLeave
        sender.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 225, 225)) ' Background color
    End Sub

    Private Sub 지참약이력추가ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 지참약이력추가ToolStripMenuItem.Click
        ' A block selection sends all selected rows to the history dialog; otherwise only the
        ' active row is sent.
        If modComSpread.IsBlockedSpread(sprSelf, 0) Then
            SelfMedicineHistoryInsert(True)
        Else
            SelfMedicineHistoryInsert(False)
        End If
        ' 지참약이력이 추가 되면 입력한 값을 초기화 시킨다.
        cmbHospital.Text = ""
        txtHpCode.Text = ""
        txtBigo.Text = ""
    End Sub

    Private Sub SelfMedicineHistoryInsert(IsBlock As Boolean)

        Dim ListRow As New List(Of Integer)
        Dim sp = sprSelf.Sheets(0)


        If IsBlock Then
            ' Only rows up to the last one holding data are checked, and selection is tested in
            ' the active column only.
            Dim lastRowIndex = sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            For r = 0 To lastRowIndex
                If sp.IsSelected(r, sp.ActiveColumnIndex) Then
                    ListRow.Add(r)
                End If
            Next
        Else
            ListRow.Add(sp.ActiveRowIndex)
        End If
        Dim fma As New frmSelfMedicineHistoryAdd With {.ListRow = ListRow, .Public_Main = Me}
        fma.ShowDialog()
        ' The dialog's values are read before Dispose, then written to each listed row.
        Dim hpCode = fma.hpCode
        Dim hpName = fma.hpName
        Dim Bigo = fma.Bigo
        fma.Dispose()

        For n = 0 To ListRow.Count - 1
            CellX(sp, ListRow(n), "병원명").Value = hpName
            CellX(sp, ListRow(n), "요양기호번호").Value = hpCode
            CellX(sp, ListRow(n), "비고").Value = Bigo
            ' The grey background marks rows that have history attached.
            sp.Rows(ListRow(n)).BackColor = System.Drawing.Color.FromArgb(236, 236, 236)
        Next
        sp = Nothing

    End Sub
    ''' <summary>
    ''' Query helper shared by the double-click, menu and information handlers.
    ''' </summary>
    Private Class SelfData

        Public Shared Function Get_Yj_DataTable(ByVal yCode As String, ByVal ymd As String) As DataTable
            ' Keeps codes whose ys_jungji is blank or later than ymd, i.e. not stopped by that
            ' date, and groups by ys_code so each code appears once.
            Dim strsql = String.Format(
"
                SELECT ys_code, jk_kormyung FROM yj 
                WHERE jk_ycode = '{0}' 
                AND (ys_jungji = '' OR ys_jungji > '{1}')
                GROUP BY ys_code ", SqlText(yCode), SqlText(ymd))

            Return My_SELECT(myCon, strsql, WSREC.DBDir)
        End Function

    End Class
    Private Structure SelfMedicineHistoryRecord
        Public OrderNumber As String
        Public Ymd As String
        Public EndYmd As String
        Public Chart As String
        Public HpName As String
        Public HpCode As String
        Public Bigo As String
        Public ID As String
    End Structure

End Class


''' <summary>
''' 약수가 콤보박스 바인딩
''' </summary>
Friend Class MyComboTreeEditControl
    Inherits DevComponents.DotNetBar.SuperGrid.GridComboTreeEditControl

    Private _Code As String()
    Private _Description As String()

    ''' <summary>
    ''' Loads the yj codes with ys_hcode '03' and ys_mcode '90', ordered by name then code, into two
    ''' parallel arrays; an empty result leaves one blank entry so the list is never empty.
    ''' </summary>
    Public Sub New()
        Dim dt As New DataTable
        Dim strSql$
        strSql = ""
        strSql += vbLf & "SELECT ys_code, jk_kormyung"
        strSql += vbLf & "FROM yj "
        strSql += vbLf & "WHERE ys_hcode = '03' "
        strSql += vbLf & "  AND ys_mcode = '90' "
        strSql += vbLf & "ORDER BY jk_kormyung ASC, ys_code ASC "

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)


        If dt.Rows.Count > 0 Then
            ReDim _Code(dt.Rows.Count - 1)
            ReDim _Description(dt.Rows.Count - 1)

            For i As Integer = 0 To dt.Rows.Count - 1
                _Code(i) = dt.Rows(i)("ys_code")
                _Description(i) = dt.Rows(i)("jk_kormyung")
            Next
        Else
            ReDim _Code(0)
            ReDim _Description(0)
            _Code(0) = ""
            _Description(0) = ""
        End If

        ' Binding the code array creates the tree nodes, and the loop then adds each description
        ' to the node at the same index, which relies on nodes following array order.
        DataSource = _Code
        Dim SuperTree = AdvTree
        For iCount As Integer = 0 To _Code.Length - 1
            SuperTree.Nodes(iCount).Cells.Add(New DevComponents.AdvTree.Cell(_Description(iCount)))
        Next
        '택스트 값 오토 사이즈

        Me.ColumnsVisible = False
        For Each ch As DevComponents.AdvTree.ColumnHeader In Me.AdvTree.Columns
            ch.Width.AutoSize = True
        Next

        Me.DropDownWidth = 100
        dt = Nothing
    End Sub

    ''' <summary>콤보박스 선택시 첫번째 텍스트 값만 셀에 입력 됨</summary>
    Public Overrides ReadOnly Property EditorFormattedValue As String
        Get
            ' Keeps the text before the first comma, so a choice shown as "A123, Name" puts only
            ' A123 in the cell.
            Return MyBase.EditorFormattedValue.Split(",")(0)
        End Get
    End Property
    ''' <summary>텍스트 설정</summary>
    Public Function GetTreeItemText(n As Integer) As String
        ' Produces the "code, description" form that EditorFormattedValue splits on.
        Return _Code(n) + ", " + _Description(n)
    End Function
End Class

'콤보박스 셋팅 클레스
Public Class HopitalComboBoxItem
    ''' <summary>
    ''' Pairs the text a combo box shows with an arbitrary tag object.
    ''' </summary>
    Private _DisplayText As String
    Private _Tag As Object

    Public Property DisplayText As String
        Get
            Return _DisplayText
        End Get
        Set(value As String)
            _DisplayText = value
        End Set
    End Property

    Public Property Tag As Object
        Get
            Return _Tag
        End Get
        Set(value As Object)
            _Tag = value
        End Set
    End Property

    Public Sub New(displayText As String, tag As Object)
        Me.DisplayText = displayText
        Me.Tag = tag
    End Sub

    ' Optional: ToString method to provide custom display text
    Public Overrides Function ToString() As String
        ' Combo boxes with no DisplayMember show ToString, so this makes them show DisplayText.
        Return DisplayText
    End Function
End Class
