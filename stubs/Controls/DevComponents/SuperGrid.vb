' Stand-in for the DevComponents DotNetBar SuperGrid (SuperGridControl, GridPanel, GridColumn, GridRow, GridCell): the PrimaryGrid model shown through a virtual-mode DataGridView.
Imports System.Collections.ObjectModel
Imports DevComponents.DotNetBar.SuperGrid.Style

Namespace DevComponents.DotNetBar.SuperGrid.Style

    Public Enum Alignment
        NotSet
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    ''' <summary>Colours of a cell's four border lines; Color.Empty draws no line.</summary>
    Public Class BorderColor
        Friend Owner As CellVisualStyle
        ''' <summary>
        ''' Only the top line is kept here, and OnCellPainting draws only that line, unlike
        ''' SuperGrid, whose BorderColor also sets the left, bottom and right lines.
        ''' </summary>
        Private _top As Color = Color.Empty

        Public Property Top As Color
            Get
                Return _top
            End Get
            Set(value As Color)
                _top = value
                Owner?.Changed()
            End Set
        End Property
    End Class

    ''' <summary>Text colour, alignment and borders of a cell or column.</summary>
    Public Class CellVisualStyle
        Friend OnChanged As Action
        Private _textColor As Color = Color.Empty
        Private _alignment As Alignment = Alignment.NotSet

        Public ReadOnly Property BorderColor As New BorderColor With {.Owner = Me}

        Public Property TextColor As Color
            Get
                Return _textColor
            End Get
            Set(value As Color)
                _textColor = value
                Changed()
            End Set
        End Property

        Public Property Alignment As Alignment
            Get
                Return _alignment
            End Get
            Set(value As Alignment)
                _alignment = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            OnChanged?.Invoke()
        End Sub
    End Class

    Public Class CellVisualStyles
        Public ReadOnly Property [Default] As New CellVisualStyle
    End Class

End Namespace

Namespace DevComponents.DotNetBar.SuperGrid

    Public Enum SelectionGranularity
        Cell
        Row
        RowWithCellHighlight
    End Enum

    Public Enum MouseEditMode
        None
        SingleClick
        DoubleClick
    End Enum

    Public Enum ColumnAutoSizeMode
        NotSet
        None
        AllCells
        DisplayedCells
        ColumnHeader
        Fill
    End Enum

    ''' <summary>One cell: its Value and its style.</summary>
    Public Class GridCell
        Friend Row As GridRow
        Private _value As Object

        Public ReadOnly Property CellStyles As New CellVisualStyles

        Public Sub New()
            CellStyles.Default.OnChanged = Sub() Row?.Refresh()
        End Sub

        Public Sub New(value As Object)
            Me.New()
            _value = value
        End Sub

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                _value = v
                Row?.Refresh()
            End Set
        End Property
    End Class

    ''' <summary>The cells of a row, by position or by the Name of their column.</summary>
    Public Class GridCellCollection
        Inherits Collection(Of GridCell)
        Private ReadOnly _row As GridRow

        Friend Sub New(row As GridRow)
            _row = row
        End Sub

        Default Public Overloads ReadOnly Property Item(columnName As String) As GridCell
            Get
                Dim panel = _row.GridPanel
                If panel Is Nothing Then Throw New InvalidOperationException("The row is not in a grid.")
                For i = 0 To panel.Columns.Count - 1
                    If String.Equals(panel.Columns(i).Name, columnName) Then Return Me(i)
                Next
                Throw New ArgumentException("No column named " & columnName)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridCell)
            MyBase.InsertItem(index, item)
            item.Row = _row
            _row.Refresh()
        End Sub
    End Class

    ''' <summary>One row of cells; RowHeaderText is shown in its row header.</summary>
    Public Class GridRow
        Friend GridPanel As GridPanel
        Private _headerText As String = ""

        Public ReadOnly Property Cells As GridCellCollection

        Public Sub New()
            Cells = New GridCellCollection(Me)
        End Sub

        Public Property RowHeaderText As String
            Get
                Return _headerText
            End Get
            Set(value As String)
                _headerText = If(value, "")
                Refresh()
            End Set
        End Property

        Friend Sub Refresh()
            GridPanel?.Owner?.Invalidate()
        End Sub
    End Class

    ''' <summary>A column: Name (used to find cells), header text, width and cell style.</summary>
    Public Class GridColumn
        Friend GridPanel As GridPanel
        Private _name As String = ""
        Private _headerText As String
        Private _width As Integer = 100
        Private _autoSize As ColumnAutoSizeMode = ColumnAutoSizeMode.NotSet
        Private _readOnly As Boolean

        Public ReadOnly Property CellStyles As New CellVisualStyles
        ''' <summary>Data column the column would bind to; held only, as no grid here is data-bound.</summary>
        Public Property DataPropertyName As String = ""

        Public Sub New()
            CellStyles.Default.OnChanged = AddressOf Changed
        End Sub

        Public Sub New(name As String)
            Me.New()
            _name = name
        End Sub

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                Changed()
            End Set
        End Property

        ''' <summary>Header text; the Name when not set.</summary>
        Public Property HeaderText As String
            Get
                Return If(_headerText, _name)
            End Get
            Set(value As String)
                _headerText = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property AutoSizeMode As ColumnAutoSizeMode
            Get
                Return _autoSize
            End Get
            Set(value As ColumnAutoSizeMode)
                _autoSize = value
                Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                Changed()
            End Set
        End Property

        Private Sub Changed()
            If GridPanel?.Owner IsNot Nothing Then GridPanel.Owner.ApplyColumn(Me)
        End Sub
    End Class

    ''' <summary>A list that tells its grid when items come and go.</summary>
    Public Class GridItemCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly _changed As Action(Of T, Boolean)

        Friend Sub New(changed As Action(Of T, Boolean))
            _changed = changed
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, x As T)
            MyBase.InsertItem(index, x)
            _changed(x, True)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim x = Me(index)
            MyBase.RemoveItem(index)
            _changed(x, False)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old As New List(Of T)(Me)
            MyBase.ClearItems()
            For Each x In old
                _changed(x, False)
            Next
            If old.Count = 0 Then _changed(Nothing, False)
        End Sub
    End Class

    ''' <summary>Height of the column header row.</summary>
    Public Class GridColumnHeader
        Friend Panel As GridPanel
        Private _rowHeight As Integer = 20

        Public Property RowHeight As Integer
            Get
                Return _rowHeight
            End Get
            Set(value As Integer)
                _rowHeight = value
                Panel.Owner?.ApplyPanel()
            End Set
        End Property
    End Class

    ''' <summary>The grid's rows and columns and its layout and selection settings.</summary>
    Public Class GridPanel
        Friend Owner As SuperGridControl
        Private _rowHeaderWidth As Integer = 40
        Private _defaultRowHeight As Integer = 20
        Private _showRowGridIndex As Boolean
        Private _granularity As SelectionGranularity = SelectionGranularity.Cell
        Private _mouseEditMode As MouseEditMode = MouseEditMode.DoubleClick

        Public ReadOnly Property Columns As GridItemCollection(Of GridColumn)
        Public ReadOnly Property Rows As GridItemCollection(Of GridRow)
        Public ReadOnly Property ColumnHeader As New GridColumnHeader With {.Panel = Me}

        Public Sub New()
            Columns = New GridItemCollection(Of GridColumn)(
                Sub(c, added)
                    If c IsNot Nothing Then c.GridPanel = If(added, Me, Nothing)
                    Owner?.RebuildColumns()
                End Sub)
            Rows = New GridItemCollection(Of GridRow)(
                Sub(r, added)
                    If r IsNot Nothing Then r.GridPanel = If(added, Me, Nothing)
                    Owner?.SyncRowCount()
                End Sub)
        End Sub

        Public Property RowHeaderWidth As Integer
            Get
                Return _rowHeaderWidth
            End Get
            Set(value As Integer)
                _rowHeaderWidth = value
                Owner?.ApplyPanel()
            End Set
        End Property

        Public Property DefaultRowHeight As Integer
            Get
                Return _defaultRowHeight
            End Get
            Set(value As Integer)
                _defaultRowHeight = value
                Owner?.ApplyPanel()
            End Set
        End Property

        ''' <summary>When True, rows without RowHeaderText show their 1-based number in the header.</summary>
        Public Property ShowRowGridIndex As Boolean
            Get
                Return _showRowGridIndex
            End Get
            Set(value As Boolean)
                _showRowGridIndex = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property SelectionGranularity As SelectionGranularity
            Get
                Return _granularity
            End Get
            Set(value As SelectionGranularity)
                _granularity = value
                Owner?.ApplyPanel()
            End Set
        End Property

        ''' <summary>None: cells cannot be edited by the mouse.</summary>
        Public Property MouseEditMode As MouseEditMode
            Get
                Return _mouseEditMode
            End Get
            Set(value As MouseEditMode)
                _mouseEditMode = value
                Owner?.ApplyPanel()
            End Set
        End Property
    End Class

    ''' <summary>Colours of the filter expression editor (only held).</summary>
    Public Class FilterColorTable
        Public Property SysFunction As Color = Color.Empty
    End Class

    ''' <summary>Shows PrimaryGrid in a virtual-mode DataGridView.</summary>
    Public Class SuperGridControl
        Inherits DataGridView

        Public ReadOnly Property PrimaryGrid As New GridPanel
        Public ReadOnly Property FilterExprColors As New FilterColorTable
        Public Property LicenseKey As String = ""

        ''' <summary>
        ''' The control is a DataGridView here, so it also exposes DataGridView's own Columns, Rows,
        ''' properties and events, unlike SuperGrid, whose control draws its grid itself. Changes to
        ''' the model reach the view only through the GridPanel and its collections.
        ''' </summary>
        Public Sub New()
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            PrimaryGrid.Owner = Me
            ApplyPanel()
        End Sub

        Friend Sub ApplyPanel()
            Dim p = PrimaryGrid
            RowHeadersWidth = Math.Max(4, p.RowHeaderWidth)
            ' RowTemplate shapes only rows created after it is set, so a new DefaultRowHeight
            ' leaves rows already added by SyncRowCount at their old height, unlike SuperGrid,
            ' where the panel default applies to every row without its own height.
            RowTemplate.Height = p.DefaultRowHeight
            ColumnHeadersHeight = Math.Max(4, p.ColumnHeader.RowHeight)
            ' RowWithCellHighlight becomes plain full-row selection here, with no separate
            ' highlight on the current cell as SuperGrid gives it.
            SelectionMode = If(p.SelectionGranularity = SelectionGranularity.Cell, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            EditMode = If(p.MouseEditMode = MouseEditMode.None, DataGridViewEditMode.EditProgrammatically,
                          If(p.MouseEditMode = MouseEditMode.SingleClick, DataGridViewEditMode.EditOnEnter, DataGridViewEditMode.EditOnKeystrokeOrF2))
            Invalidate()
        End Sub

        Friend Sub RebuildColumns()
            MyBase.Columns.Clear()
            For Each c In PrimaryGrid.Columns
                MyBase.Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable})
                ApplyColumn(c)
            Next
            SyncRowCount()
        End Sub

        Friend Sub ApplyColumn(c As GridColumn)
            Dim i = PrimaryGrid.Columns.IndexOf(c)
            If i < 0 OrElse i >= MyBase.Columns.Count Then Return
            Dim dc = MyBase.Columns(i)
            dc.Name = c.Name
            dc.HeaderText = c.HeaderText
            dc.ReadOnly = c.ReadOnly
            If c.AutoSizeMode = ColumnAutoSizeMode.Fill Then
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                dc.Width = Math.Max(2, c.Width)
            End If
            ' Only the column style's Alignment reaches the view here; its TextColor and top
            ' border colour are held but never drawn, unlike SuperGrid, where a column's default
            ' cell style applies to each cell of that column.
            dc.DefaultCellStyle.Alignment = ToContentAlignment(c.CellStyles.Default.Alignment)
        End Sub

        Friend Sub SyncRowCount()
            If MyBase.Columns.Count = 0 Then Return
            RowCount = PrimaryGrid.Rows.Count
            Invalidate()
        End Sub

        Private Shared Function ToContentAlignment(a As Alignment) As DataGridViewContentAlignment
            Select Case a
                Case Alignment.TopLeft : Return DataGridViewContentAlignment.TopLeft
                Case Alignment.TopCenter : Return DataGridViewContentAlignment.TopCenter
                Case Alignment.TopRight : Return DataGridViewContentAlignment.TopRight
                Case Alignment.MiddleLeft : Return DataGridViewContentAlignment.MiddleLeft
                Case Alignment.MiddleCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case Alignment.MiddleRight : Return DataGridViewContentAlignment.MiddleRight
                Case Alignment.BottomLeft : Return DataGridViewContentAlignment.BottomLeft
                Case Alignment.BottomCenter : Return DataGridViewContentAlignment.BottomCenter
                Case Alignment.BottomRight : Return DataGridViewContentAlignment.BottomRight
                Case Else : Return DataGridViewContentAlignment.NotSet
            End Select
        End Function

        Private Function ModelCell(row As Integer, col As Integer) As GridCell
            If row < 0 OrElse row >= PrimaryGrid.Rows.Count OrElse col < 0 Then Return Nothing
            Dim cells = PrimaryGrid.Rows(row).Cells
            Return If(col < cells.Count, cells(col), Nothing)
        End Function

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim c = ModelCell(e.RowIndex, e.ColumnIndex)
            e.Value = c?.Value
            MyBase.OnCellValueNeeded(e)
        End Sub

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            Dim c = ModelCell(e.RowIndex, e.ColumnIndex)
            If c IsNot Nothing Then c.Value = e.Value
            MyBase.OnCellValuePushed(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim c = ModelCell(e.RowIndex, e.ColumnIndex)
            If c IsNot Nothing Then
                Dim st = c.CellStyles.Default
                If st.TextColor <> Color.Empty Then e.CellStyle.ForeColor = st.TextColor
                If st.Alignment <> Alignment.NotSet Then e.CellStyle.Alignment = ToContentAlignment(st.Alignment)
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            Dim c = ModelCell(e.RowIndex, e.ColumnIndex)
            If e.Handled OrElse c Is Nothing OrElse c.CellStyles.Default.BorderColor.Top = Color.Empty Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Using pen As New Pen(c.CellStyles.Default.BorderColor.Top)
                e.Graphics.DrawLine(pen, e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Top)
            End Using
            e.Handled = True
        End Sub

        Protected Overrides Sub OnRowPostPaint(e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If Not RowHeadersVisible OrElse e.RowIndex >= PrimaryGrid.Rows.Count Then Return
            Dim txt = PrimaryGrid.Rows(e.RowIndex).RowHeaderText
            If txt = "" AndAlso PrimaryGrid.ShowRowGridIndex Then txt = (e.RowIndex + 1).ToString()
            Dim r As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, txt, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>The drop-down tree editor of a SuperGrid cell, on a ComboBox: each item of DataSource becomes a node of AdvTree,
    ''' and the list shows each node with its further cells ("text, cell, ...").</summary>
    Public Class GridComboTreeEditControl
        Inherits ComboBox
        Private _source As Object

        Public ReadOnly Property AdvTree As New Global.DevComponents.AdvTree.AdvTree
        Public Property ColumnsVisible As Boolean = True

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            AddHandler DropDown, Sub() FillList()
        End Sub

        Public Shadows Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                AdvTree.Nodes.Clear()
                If TypeOf value Is IEnumerable Then
                    For Each item In CType(value, IEnumerable)
                        AdvTree.Nodes.Add(New Global.DevComponents.AdvTree.Node(If(item, "").ToString()))
                    Next
                End If
                FillList()
            End Set
        End Property

        Private Sub FillList()
            Dim keep = SelectedIndex
            Items.Clear()
            For Each n In AdvTree.Nodes
                Items.Add(String.Join(", ", {n.Text}.Concat(n.Cells.Skip(1).Select(Function(c) c.Text))))
            Next
            If keep < Items.Count Then SelectedIndex = keep
        End Sub

        ''' <summary>The text the cell receives for the chosen item.</summary>
        Public Overridable ReadOnly Property EditorFormattedValue As String
            Get
                Return If(SelectedItem, Text).ToString()
            End Get
        End Property
    End Class

End Namespace
