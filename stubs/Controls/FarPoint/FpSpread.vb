' Stand-in for the FarPoint Spread control: shows its active sheet in a virtual-mode DataGridView and raises its events from mouse and key actions.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As New DataGridView
        Private ReadOnly _tabs As New ToolStrip
        Private _activeSheetIndex As Integer
        Private _syncing As Boolean
        Private _hPolicy As ScrollBarPolicy
        Private _tabPolicy As TabStripPolicy
        Private _top As Integer
        Private _editing As Boolean

        ' Raised by a click (left or right) on a cell or header, and by a double click.
        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)
        ' Raised when the first row shown changes (scrolling).
        Public Event TopChange As EventHandler(Of TopChangeEventArgs)
        ' Raised for each key pressed in the grid, before the grid handles it.
        Public Event DialogKey As EventHandler(Of DialogKeyEventArgs)
        ' Raised when the active cell moves to another cell, before it moves.
        Public Event LeaveCell As EventHandler(Of LeaveCellEventArgs)
        ' Raised when the list of a combo cell closes (after a pick, or without one).
        Public Event ComboCloseUp As EventHandler(Of EditorNotifyEventArgs)
        ' Raised when editing of a cell ends; the typed value is already in the sheet.
        Public Event EditModeOff As EventHandler
        ' Raised when the user ticks or unticks a check box cell (the cell's button).
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            With _grid
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
            End With
            _tabs.Dock = DockStyle.Bottom
            _tabs.GripStyle = ToolStripGripStyle.Hidden
            _tabs.Visible = False
            Controls.Add(_grid)
            Controls.Add(_tabs)
            AddHandler _grid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler _grid.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler _grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler _grid.CellFormatting, AddressOf Grid_CellFormatting
            ' Mono's grid also raises CellEndEdit when its current cell moves without an edit; an edit that a change of the
            ' sheet by code (RefreshView) ends is dropped without the event.
            AddHandler _grid.CellEndEdit, Sub()
                                              Dim edited As Boolean = _editing AndAlso Not _syncing
                                              _editing = False
                                              If edited Then RaiseEvent EditModeOff(Me, EventArgs.Empty)
                                          End Sub
            AddHandler _grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler _grid.Scroll, Sub() CheckTop()
            AddHandler _grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler _grid.CellMouseDown, AddressOf Grid_CellMouseDown
            AddHandler _grid.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler _grid.MouseClick, AddressOf Grid_MouseClick
            AddHandler _grid.CellMouseDoubleClick, AddressOf Grid_CellMouseDoubleClick
            AddHandler _grid.ColumnHeaderMouseClick, AddressOf RaiseCellClick
            AddHandler _grid.RowHeaderMouseClick, AddressOf RaiseCellClick
            AddHandler _grid.ColumnHeaderMouseDoubleClick, AddressOf RaiseCellDoubleClick
            AddHandler _grid.RowHeaderMouseDoubleClick, AddressOf RaiseCellDoubleClick
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property NamedStyles As New NamedStyleCollection
        Public ReadOnly Property HorizontalScrollBar As New FpScrollBar
        Public ReadOnly Property VerticalScrollBar As New FpScrollBar
        Public Property Skin As DefaultSpreadSkins
        Public Property FocusRenderer As Object
        Public Property TabStripRatio As Double
        Public Property RetainSelectionBlock As Boolean = True

        ' When True, typing into a cell replaces its text (the grid's way of editing).
        Public Property EditModeReplace As Boolean
        ' When the cell buttons are drawn (only held: the combo list opens on a click, Alt+Down or F4).
        Public Property ButtonDrawMode As ButtonDrawModes

        Public Property BorderStyle As BorderStyle
            Get
                Return _grid.BorderStyle
            End Get
            Set(value As BorderStyle)
                _grid.BorderStyle = value
            End Set
        End Property

        ' The mouse pointer over the cells (Normal) or over the column header.
        Public Sub SetCursor(type As CursorType, cursor As Cursor)
            If type = CursorType.Normal Then _grid.Cursor = cursor
        End Sub

        ' There is a single viewport, so the active one is always it.
        Public Sub SetActiveViewport(viewport As Integer, rowViewport As Integer, columnViewport As Integer)
        End Sub

        ' Scrolls so the row is the first one shown.
        Public Sub SetViewportTopRow(columnViewport As Integer, row As Integer)
            If row >= 0 AndAlso row < _grid.RowCount AndAlso _grid.Rows(row).Visible Then _grid.FirstDisplayedScrollingRowIndex = row
            CheckTop()
        End Sub

        ' Scrolls so the column is the first scrolling column shown.
        Public Sub SetViewportLeftColumn(rowViewport As Integer, columnViewport As Integer, column As Integer)
            If column >= 0 AndAlso column < _grid.ColumnCount AndAlso _grid.Columns(column).Visible AndAlso Not _grid.Columns(column).Frozen AndAlso _grid.RowCount > 0 Then
                _grid.FirstDisplayedScrollingColumnIndex = column
            End If
        End Sub

        ' The first row shown, from how far the rows are scrolled: Mono's grid gives back as FirstDisplayedScrollingRowIndex
        ' only what code last set, not where the user scrolled to.
        Private Function TopRow() As Integer
            Dim offset As Integer = _grid.VerticalScrollingOffset
            For r As Integer = 0 To _grid.RowCount - 1
                If Not _grid.Rows(r).Visible Then Continue For
                offset -= _grid.Rows(r).Height
                If offset < 0 Then Return r
            Next
            Return Math.Max(0, _grid.RowCount - 1)
        End Function

        Private Sub CheckTop()
            Dim top As Integer = TopRow()
            If top = _top Then Return
            Dim old As Integer = _top
            _top = top
            RaiseEvent TopChange(Me, New TopChangeEventArgs(old, top))
        End Sub

        ' A printer is a device here: the sheet is written as text to a file, and the user is told where.
        Public Sub PrintSheet(sheet As Integer)
            Dim file As String = SheetPrinter.Write(Sheets(sheet), Name)
            MessageBox.Show("출력 내용을 파일로 저장했습니다." & vbCrLf & file, "출력")
        End Sub

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _hPolicy = value : RefreshView()
            End Set
        End Property

        ' Whether the sheet tabs are shown under the grid.
        Public Property TabStripPolicy As TabStripPolicy
            Get
                Return _tabPolicy
            End Get
            Set(value As TabStripPolicy)
                _tabPolicy = value : RefreshView()
            End Set
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeSheetIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Sheets.Count Then Throw New ArgumentOutOfRangeException("value", value, "Sheet index out of range.")
                _activeSheetIndex = value
                RefreshView()
                ShowActiveCell(ActiveSheet)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                If _activeSheetIndex < Sheets.Count Then Return Sheets(_activeSheetIndex)
                Return Nothing
            End Get
            Set(value As SheetView)
                ActiveSheetIndex = Sheets.IndexOf(value)
            End Set
        End Property

        ' Rebuilds the grid from the active sheet: columns, row count, headers and tabs.
        Friend Sub RefreshView()
            If _syncing Then Return
            _syncing = True
            Try
                Dim sh As SheetView = ActiveSheet
                Dim n As Integer = If(sh Is Nothing, 0, sh.ColumnCount)
                Dim rebuild As Boolean = _grid.ColumnCount <> n
                For c As Integer = 0 To n - 1
                    If rebuild Then Exit For
                    rebuild = (TypeOf _grid.Columns(c) Is DataGridViewCheckBoxColumn) <> IsCheckColumn(sh, c)
                Next
                If rebuild Then
                    _grid.Rows.Clear()
                    _grid.Columns.Clear()
                    For c As Integer = 0 To n - 1
                        Dim col As DataGridViewColumn
                        If IsCheckColumn(sh, c) Then col = New DataGridViewCheckBoxColumn Else col = New DataGridViewTextBoxColumn
                        col.SortMode = DataGridViewColumnSortMode.NotSortable
                        _grid.Columns.Add(col)
                    Next
                End If
                If sh IsNot Nothing Then
                    For c As Integer = 0 To n - 1
                        Dim src As Column = sh.Columns(c)
                        With _grid.Columns(c)
                            .HeaderText = src.Label
                            .MinimumWidth = 2
                            .Width = Math.Max(2, CInt(src.Width))
                            .Visible = src.Visible
                            .Frozen = c < sh.FrozenColumnCount
                            ' Check boxes are toggled here (ToggleCheck), not by the grid.
                            .ReadOnly = TypeOf _grid.Columns(c) Is DataGridViewCheckBoxColumn OrElse (sh.Protect AndAlso If(src.LockedSet, sh.DefaultStyle.Locked))
                        End With
                    Next
                    _grid.RowHeadersVisible = sh.RowHeader.Visible AndAlso sh.RowHeader.ColumnCount > 0
                    _grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    _grid.ColumnHeadersHeight = Math.Max(4, CInt(Enumerable.Range(0, sh.ColumnHeader.RowCount).Sum(Function(i) sh.ColumnHeader.Rows(i).Height)))
                    _grid.SelectionMode = If(sh.OperationMode = OperationMode.RowMode, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                    _grid.MultiSelect = sh.OperationMode = OperationMode.Normal
                    _grid.ColumnHeadersVisible = sh.ColumnHeader.Visible
                    _grid.RowTemplate.Height = Math.Max(2, CInt(sh.Rows.Default.Height))
                    Dim rows As Integer = If(n = 0, 0, sh.RowCount)
                    If _grid.RowCount <> rows Then _grid.RowCount = rows
                    For Each r As Row In sh.Rows.Made
                        If r.Index < _grid.RowCount Then
                            _grid.Rows(r.Index).Visible = r.Visible
                            _grid.Rows(r.Index).Height = Math.Max(2, CInt(r.Height))
                        End If
                    Next
                End If
                _grid.ScrollBars = If(_hPolicy = ScrollBarPolicy.Never, ScrollBars.Vertical, ScrollBars.Both)
                RefreshTabs()
                _grid.Invalidate()
            Finally
                _syncing = False
            End Try
        End Sub

        Private Sub RefreshTabs()
            _tabs.Visible = _tabPolicy = TabStripPolicy.Always OrElse (_tabPolicy = TabStripPolicy.AsNeeded AndAlso Sheets.Count > 1)
            Dim names = Sheets.Select(Function(s) s.SheetName).ToList()
            If _tabs.Items.Count <> names.Count OrElse Enumerable.Range(0, names.Count).Any(Function(i) _tabs.Items(i).Text <> names(i)) Then
                _tabs.Items.Clear()
                For i As Integer = 0 To names.Count - 1
                    Dim index As Integer = i
                    Dim b As New ToolStripButton(names(i))
                    AddHandler b.Click, Sub() ActiveSheetIndex = index
                    _tabs.Items.Add(b)
                Next
            End If
            For i As Integer = 0 To _tabs.Items.Count - 1
                CType(_tabs.Items(i), ToolStripButton).Checked = i = _activeSheetIndex
            Next
        End Sub

        Private Shared Function IsCheckColumn(sh As SheetView, c As Integer) As Boolean
            Return TypeOf If(sh.Columns(c).CellType, sh.DefaultStyle.CellType) Is CheckBoxCellType
        End Function

        Friend Sub SheetChanged(sheet As SheetView)
            If sheet Is ActiveSheet Then RefreshView()
        End Sub

        Friend Sub SheetRepaint(sheet As SheetView)
            If sheet Is ActiveSheet Then _grid.Invalidate()
        End Sub

        ' Moves the grid's current cell to the sheet's active cell.
        Friend Sub ShowActiveCell(sheet As SheetView)
            If sheet Is Nothing OrElse sheet IsNot ActiveSheet OrElse _syncing Then Return
            Dim r As Integer = sheet.ActiveRowIndex, c As Integer = sheet.ActiveColumnIndex
            If r < 0 OrElse c < 0 OrElse r >= _grid.RowCount OrElse c >= _grid.ColumnCount Then Return
            If Not _grid.Columns(c).Visible OrElse Not _grid.Rows(r).Visible Then Return
            _syncing = True
            Try
                _grid.CurrentCell = _grid(c, r)
            Finally
                _syncing = False
            End Try
        End Sub

        ' True when the user has the cell selected in the grid (its cell or its whole row).
        Friend Function IsSelected(sheet As SheetView, r As Integer, c As Integer) As Boolean
            If sheet IsNot ActiveSheet OrElse r < 0 OrElse c < 0 OrElse r >= _grid.RowCount OrElse c >= _grid.ColumnCount Then Return False
            Return _grid.Rows(r).Selected OrElse _grid(c, r).Selected
        End Function

        Friend Function SelectedCellCount(sheet As SheetView) As Integer
            If sheet IsNot ActiveSheet Then Return 0
            Return _grid.SelectedCells.Count
        End Function
        Friend Sub ClearSelection(sheet As SheetView)
            If sheet Is ActiveSheet Then _grid.ClearSelection()
        End Sub

        Private Function InSheet(r As Integer, c As Integer) As Boolean
            Dim sh As SheetView = ActiveSheet
            Return sh IsNot Nothing AndAlso r >= 0 AndAlso c >= 0 AndAlso r < sh.RowCount AndAlso c < sh.ColumnCount
        End Function

        Private Sub Grid_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If Not InSheet(e.RowIndex, e.ColumnIndex) Then Return
            Dim cell As Cell = ActiveSheet.Cells.Find(e.RowIndex, e.ColumnIndex)
            If TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.Value = cell IsNot Nothing AndAlso IsTrue(cell.Value)
            Else
                e.Value = If(cell Is Nothing, "", cell.Text)
                ' A merged column shows a run of equal values once.
                If e.RowIndex > 0 AndAlso ActiveSheet.GetColumnMerge(e.ColumnIndex) <> Model.MergePolicy.None AndAlso CStr(e.Value) <> "" AndAlso
                    ActiveSheet.Cells.TextAt(e.RowIndex - 1, e.ColumnIndex) = CStr(e.Value) Then e.Value = ""
            End If
        End Sub

        Private Shared Function IsTrue(v As Object) As Boolean
            Try
                Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
            Catch ex As InvalidCastException
                Return False
            End Try
        End Function

        ' A value the user typed goes into the sheet's cell.
        Private Sub Grid_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            If Not InSheet(e.RowIndex, e.ColumnIndex) Then Return
            Dim cell As Cell = ActiveSheet.Cells(e.RowIndex, e.ColumnIndex)
            Dim typed As String = If(e.Value Is Nothing, "", CStr(e.Value))
            Dim ct As BaseCellType = ActiveSheet.CellTypeAt(e.RowIndex, e.ColumnIndex)
            If TypeOf ct Is TextCellType AndAlso CType(ct, TextCellType).CharacterSet = CharacterSet.Numeric Then
                typed = New String(typed.Where(Function(ch) Char.IsDigit(ch)).ToArray())
            End If
            If TypeOf ct Is TextCellType AndAlso CType(ct, TextCellType).MaxLength > 0 AndAlso typed.Length > CType(ct, TextCellType).MaxLength Then
                typed = typed.Substring(0, CType(ct, TextCellType).MaxLength)
            End If
            If typed = "" Then
                cell.Value = Nothing
            ElseIf TypeOf ct Is NumberCellType Then
                Dim n As NumberCellType = CType(ct, NumberCellType)
                Dim d As Double
                If Double.TryParse(typed, d) Then cell.Value = Math.Round(Math.Min(n.MaximumValue, Math.Max(n.MinimumValue, d)), n.DecimalPlaces)
            Else
                cell.Value = typed
            End If
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            ' A check box cell is ticked by ToggleCheck, never edited as text.
            e.Cancel = Not InSheet(e.RowIndex, e.ColumnIndex) OrElse ActiveSheet.IsLocked(e.RowIndex, e.ColumnIndex) OrElse
                TypeOf ActiveSheet.CellTypeAt(e.RowIndex, e.ColumnIndex) Is CheckBoxCellType
            _editing = Not e.Cancel
        End Sub

        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If Not InSheet(e.RowIndex, e.ColumnIndex) Then Return
            Dim sh As SheetView = ActiveSheet
            Dim styles As New List(Of StyleBase) From {sh.Cells.Find(e.RowIndex, e.ColumnIndex), sh.Rows.Find(e.RowIndex), sh.Columns(e.ColumnIndex)}
            For Each s As StyleBase In styles.Where(Function(x) x IsNot Nothing)
                If Not s.BackColor.IsEmpty Then e.CellStyle.BackColor = s.BackColor : Exit For
            Next
            For Each s As StyleBase In styles.Where(Function(x) x IsNot Nothing)
                If Not s.ForeColor.IsEmpty Then e.CellStyle.ForeColor = s.ForeColor : Exit For
            Next
        End Sub

        ' A left click or the space bar ticks or unticks an unlocked check box cell (of a check box column, row or cell type).
        Private Sub ToggleCheck(r As Integer, c As Integer)
            If Not InSheet(r, c) OrElse Not TypeOf ActiveSheet.CellTypeAt(r, c) Is CheckBoxCellType OrElse ActiveSheet.IsLocked(r, c) Then Return
            Dim cell As Cell = ActiveSheet.Cells(r, c)
            cell.Value = Not IsTrue(cell.Value)
            RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(ActiveSheet, Nothing, r, c))
        End Sub

        ' Keys pressed in the grid come out as the spread's DialogKey and KeyDown events.
        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs)
            Dim args As New DialogKeyEventArgs(e.KeyData)
            If (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) AndAlso _grid.CurrentCell IsNot Nothing Then
                ShowComboList(_grid.CurrentCell.RowIndex, _grid.CurrentCell.ColumnIndex)
            End If
            RaiseEvent DialogKey(Me, args)
            OnKeyDown(e)
            If args.Handled OrElse e.Handled Then Return
            If e.KeyCode = Keys.Space AndAlso _grid.CurrentCell IsNot Nothing Then ToggleCheck(_grid.CurrentCell.RowIndex, _grid.CurrentCell.ColumnIndex)
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs)
            If _syncing OrElse _grid.CurrentCell Is Nothing Then Return
            SetActive(_grid.CurrentCell.RowIndex, _grid.CurrentCell.ColumnIndex)
        End Sub

        Private Sub Grid_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
            If InSheet(e.RowIndex, e.ColumnIndex) Then SetActive(e.RowIndex, e.ColumnIndex)
        End Sub

        Private Sub SetActive(r As Integer, c As Integer)
            Dim sh As SheetView = ActiveSheet
            If sh.ActiveRowIndex <> r OrElse sh.ActiveColumnIndex <> c Then
                Dim args As New LeaveCellEventArgs(sh.ActiveRowIndex, sh.ActiveColumnIndex, r, c)
                RaiseEvent LeaveCell(Me, args)
            End If
            _syncing = True
            Try
                ActiveSheet.ActiveRowIndex = r
                ActiveSheet.ActiveColumnIndex = c
            Finally
                _syncing = False
            End Try
        End Sub

        ' Data cells come through the cell events; headers through the header events (Mono raises only those for headers).
        Private Sub Grid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            RaiseCellClick(sender, e)
            If e.Button = MouseButtons.Left Then ToggleCheck(e.RowIndex, e.ColumnIndex)
            If e.Button = MouseButtons.Left Then ShowComboList(e.RowIndex, e.ColumnIndex)
        End Sub

        ' The sheet's corner (top-left header) raises no cell or header event under Mono, only the grid's mouse click.
        Private Sub Grid_MouseClick(sender As Object, e As MouseEventArgs)
            If _grid.HitTest(e.X, e.Y).Type = DataGridViewHitTestType.TopLeftHeader Then RaiseCellClick(sender, New DataGridViewCellMouseEventArgs(-1, -1, e.X, e.Y, e))
        End Sub

        ' The list of a combo cell (a click on it, or Alt+Down / F4): a pick puts the item's value into the cell.
        Private Sub ShowComboList(r As Integer, c As Integer)
            If Not InSheet(r, c) OrElse ActiveSheet.IsLocked(r, c) Then Return
            Dim combo = TryCast(ActiveSheet.CellTypeAt(r, c), GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType)
            If combo Is Nothing OrElse combo.Items.Count = 0 Then Return
            Dim sh As SheetView = ActiveSheet
            Dim list As New ListView With {.View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False,
                                           .HeaderStyle = ColumnHeaderStyle.Nonclickable}
            For Each lc In combo.ListColumns
                list.Columns.Add(lc.Header, lc.Width)
            Next
            If list.Columns.Count = 0 Then list.Columns.Add("", Math.Max(60, CInt(sh.Columns(c).Width)))
            For Each it In combo.Items
                Dim lvi As New ListViewItem(If(it.SubItems.Count > 0, it.SubItems(0), "")) With {.ForeColor = If(it.ForeColor.IsEmpty, list.ForeColor, it.ForeColor)}
                For i As Integer = 1 To it.SubItems.Count - 1
                    lvi.SubItems.Add(it.SubItems(i))
                Next
                list.Items.Add(lvi)
            Next
            Dim w As Integer = If(combo.DropDown.Width > 0, combo.DropDown.Width, list.Columns.Cast(Of ColumnHeader)().Sum(Function(ch) ch.Width) + 24)
            Dim h As Integer = Math.Min(If(combo.DropDownMaxHeight > 0, combo.DropDownMaxHeight, 300), 24 + combo.Items.Count * 18)
            list.Size = New Size(w, h)
            Dim host As New ToolStripControlHost(list) With {.AutoSize = False, .Size = list.Size, .Margin = Padding.Empty, .Padding = Padding.Empty}
            Dim drop As New ToolStripDropDown With {.Padding = Padding.Empty}
            drop.Items.Add(host)
            Dim pick = Sub()
                           If list.SelectedIndices.Count = 0 Then Return
                           Dim item = combo.Items(list.SelectedIndices(0))
                           Dim vi As Integer = Math.Max(0, combo.ValueSubItemIndex)
                           sh.Cells(r, c).Value = If(vi < item.SubItems.Count, item.SubItems(vi), Nothing)
                           drop.Close()
                       End Sub
            AddHandler list.MouseClick, Sub() pick()
            AddHandler list.KeyDown, Sub(s, k)
                                         If k.KeyCode = Keys.Enter Then pick()
                                     End Sub
            AddHandler drop.Closed, Sub()
                                        _grid.Invalidate()
                                        RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs(sh, list, r, c))
                                        drop.Dispose()
                                    End Sub
            Dim rect As Rectangle = _grid.GetCellDisplayRectangle(c, r, False)
            drop.Show(_grid, New Point(rect.Left, rect.Bottom))
            list.Focus()
        End Sub

        ' Where a cell is shown, in the spread's coordinates; row -1 is the column header of the column.
        Public Function GetCellRectangle(rowViewport As Integer, columnViewport As Integer, row As Integer, column As Integer) As Rectangle
            Dim r As Rectangle = _grid.GetCellDisplayRectangle(column, row, False)
            Return New Rectangle(_grid.Left + r.Left, _grid.Top + r.Top, r.Width, r.Height)
        End Function

        ' Index of the last row shown (wholly or partly) in the grid; the last row at most, though the grid counts the
        ' rows that would fit below it.
        Public Function GetViewportBottomRow(rowViewport As Integer) As Integer
            Dim top As Integer = TopRow()
            Return Math.Max(top, Math.Min(_grid.RowCount, top + _grid.DisplayedRowCount(True)) - 1)
        End Function

        Private Sub Grid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then RaiseCellDoubleClick(sender, e)
        End Sub

        Private Sub RaiseCellClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim args As CellClickEventArgs = ClickArgs(e)
            If args IsNot Nothing Then RaiseEvent CellClick(Me, args)
        End Sub

        Private Sub RaiseCellDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim args As CellClickEventArgs = ClickArgs(e)
            If args IsNot Nothing Then RaiseEvent CellDoubleClick(Me, args)
        End Sub

        ' Grid coordinates to sheet coordinates: -1 in the grid means a header (row 0 / column 0 of that header); the corner is row and column -1 of both.
        Private Function ClickArgs(e As DataGridViewCellMouseEventArgs) As CellClickEventArgs
            If ActiveSheet Is Nothing Then Return Nothing
            Dim colHeader As Boolean = e.RowIndex < 0, rowHeader As Boolean = e.ColumnIndex < 0
            If colHeader AndAlso rowHeader Then Return New CellClickEventArgs(-1, -1, e.Button, True, True)
            Return New CellClickEventArgs(If(colHeader, 0, e.RowIndex), If(rowHeader, 0, e.ColumnIndex), e.Button, colHeader, rowHeader)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshView()
        End Sub
    End Class

    ' The sheets of a spread, by index or by sheet name.
    Public Class SheetViewCollection
        Inherits ObjectModel.Collection(Of SheetView)

        Private ReadOnly _owner As FpSpread

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As SheetView
            Get
                Return Me.FirstOrDefault(Function(s) s.SheetName = name)
            End Get
        End Property

        Public Sub AddRange(sheets As SheetView())
            For Each s As SheetView In sheets
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.RefreshView()
        End Sub
    End Class

    ' Settings of a scroll bar; they only change its look.
    Public Class FpScrollBar
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As Object
        Public Property TabIndex As Integer
    End Class

    Public Class TopChangeEventArgs
        Inherits EventArgs

        Public Sub New(oldTop As Integer, newTop As Integer)
            Me.OldTop = oldTop
            Me.NewTop = newTop
        End Sub

        Public ReadOnly Property OldTop As Integer
        Public ReadOnly Property NewTop As Integer
    End Class

    ' The key pressed (KeyCode, Control, Shift, ...).
    Public Class DialogKeyEventArgs
        Inherits KeyEventArgs

        Public Sub New(keyData As Keys)
            MyBase.New(keyData)
        End Sub
    End Class

    ' The buttons of a scroll bar, named in a comma-separated list.
    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
            Names = buttons.Split(","c)
        End Sub

        Public ReadOnly Property Names As String()
    End Class

    ' The cell being left and the one becoming active.
    Public Class LeaveCellEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            Me.Row = row
            Me.Column = column
            Me.NewRow = newRow
            Me.NewColumn = newColumn
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer
        Public Property Cancel As Boolean
    End Class

    ' The cell whose editor raised the event.
    Public Class EditorNotifyEventArgs
        Inherits EventArgs

        Public Sub New(view As SheetView, editingControl As Control, row As Integer, column As Integer)
            Me.View = view
            Me.EditingControl = editingControl
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property View As SheetView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.Button = button
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
    End Class
End Namespace
