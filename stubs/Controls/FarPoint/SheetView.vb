' Stand-in for the FarPoint Spread sheet model: SheetView with its cells, rows, columns and headers.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class SheetView
        Implements ISupportInitialize

        Private _rowCount As Integer
        Private _protect As Boolean
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Private _frozenColumns As Integer
        Private _operationMode As OperationMode
        Private ReadOnly _merge As New Dictionary(Of Integer, Model.MergePolicy)
        Private ReadOnly _pageBreaks As New HashSet(Of Integer)
        Friend Owner As FpSpread

        Public Sub New()
            Reset()
        End Sub

        ' Back to an empty sheet with the default size and styles.
        Public Sub Reset()
            _rowCount = 500
            _protect = True
            Cells = New Cells(Me, Nothing)
            Rows = New Rows(Me, Nothing)
            Columns = New Columns(Me)
            ColumnHeader = New HeaderArea(Me, 1, True)
            ColumnFooter = New HeaderArea(Me, 1, True)
            ColumnFooter.Visible = False
            RowHeader = New HeaderArea(Me, 1, False)
            FilterBar = New HeaderArea(Me, 1, True)
            FilterBar.Visible = False
            PrintInfo = New PrintInfo
            _frozenColumns = 0
            _operationMode = OperationMode.Normal
            _merge.Clear()
            _pageBreaks.Clear()
            DefaultStyle = New NamedStyle
            ColumnFooterSheetCornerStyle = New NamedStyle
            FilterBarHeaderStyle = New NamedStyle
            SheetCornerStyle = New NamedStyle
            NamedStyles = New NamedStyleCollection
            Columns.Resize(26)
            Changed()
        End Sub

        Public Property SheetName As String = ""
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveSkin As DefaultSkins
        Public Property GrayAreaBackColor As Color
        Public Property LockFont As Font
        Public Property NullFont As Font
        Public Property SelectionFont As Font
        Public Property NamedStyles As NamedStyleCollection
        Public Property DefaultStyle As NamedStyle
        Public Property ColumnFooterSheetCornerStyle As NamedStyle
        Public Property FilterBarHeaderStyle As NamedStyle
        Public Property SheetCornerStyle As NamedStyle
        Public Property Cells As Cells
        Public Property Rows As Rows
        Public Property Columns As Columns
        Public Property ColumnHeader As HeaderArea
        Public Property ColumnFooter As HeaderArea
        Public Property RowHeader As HeaderArea
        Public Property FilterBar As HeaderArea
        Public Property PrintInfo As PrintInfo

        ' Columns left of this count stay in place when the grid scrolls sideways.
        Public Property FrozenColumnCount As Integer
            Get
                Return _frozenColumns
            End Get
            Set(value As Integer)
                _frozenColumns = value : Changed()
            End Set
        End Property

        ' RowMode selects whole rows; SingleSelect one cell or row at a time.
        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value : Changed()
            End Set
        End Property

        ' With Always (or Restricted), a cell showing the same text as the one above it is shown empty, so the run reads as one cell.
        Public Sub SetColumnMerge(column As Integer, policy As Model.MergePolicy)
            _merge(column) = policy
            Changed()
        End Sub

        Friend Function GetColumnMerge(column As Integer) As Model.MergePolicy
            Dim p As Model.MergePolicy = Model.MergePolicy.None
            _merge.TryGetValue(column, p)
            Return p
        End Function

        ' A printed page starts at this column.
        Public Sub SetColumnPageBreak(column As Integer, break As Boolean)
            If break Then _pageBreaks.Add(column) Else _pageBreaks.Remove(column)
        End Sub

        Friend Function HasColumnPageBreak(column As Integer) As Boolean
            Return _pageBreaks.Contains(column)
        End Function

        ' Joins rowCount x columnCount column header cells from (row, column) into one.
        Public Sub AddColumnHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Dim c As Cell = ColumnHeader.Cells(row, column)
            c.RowSpan = rowCount
            c.ColumnSpan = columnCount
        End Sub

        ' Empties the values of a block of cells; unless dataOnly, their cell types, tags and spans go too.
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r As Integer = row To Math.Min(row + rowCount, _rowCount) - 1
                For c As Integer = column To Math.Min(column + columnCount, ColumnCount) - 1
                    Dim cell As Cell = Cells.Find(r, c)
                    If cell Is Nothing Then Continue For
                    cell.Value = Nothing
                    If Not dataOnly Then
                        cell.Tag = Nothing
                        cell.CellType = Nothing
                        cell.RowSpan = 1
                        cell.ColumnSpan = 1
                    End If
                Next
            Next
        End Sub

        ' Sorts all rows by the value in the column; empty values go last. Cells, tags and row settings move with their row.
        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            Dim keys = Enumerable.Range(0, _rowCount).Select(Function(r) Cells.Find(r, column)).Select(Function(c) If(c Is Nothing OrElse Not c.HasData, Nothing, c.Value)).ToList()
            Dim filled = Enumerable.Range(0, _rowCount).Where(Function(r) keys(r) IsNot Nothing).ToList()
            Dim empty = Enumerable.Range(0, _rowCount).Where(Function(r) keys(r) Is Nothing)
            filled.Sort(Function(a, b)
                            Dim d As Integer = CompareValues(keys(a), keys(b))
                            If Not ascending Then d = -d
                            Return If(d <> 0, d, a.CompareTo(b))
                        End Function)
            Dim order = filled.Concat(empty).ToList()
            Dim map(_rowCount - 1) As Integer
            For i As Integer = 0 To order.Count - 1
                map(order(i)) = i
            Next
            Cells.MoveRows(Function(r) map(r))
            Rows.MoveRows(Function(r) map(r))
            Changed()
        End Sub

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim x As Double, y As Double
            If Double.TryParse(CStr(a), x) AndAlso Double.TryParse(CStr(b), y) Then Return x.CompareTo(y)
            Return String.CompareOrdinal(CStr(a), CStr(b))
        End Function

        ' Puts count empty rows in at row; the rows from row down move down.
        Public Sub AddRows(row As Integer, count As Integer)
            If row < 0 OrElse count <= 0 OrElse row > _rowCount Then Throw New ArgumentOutOfRangeException("row", row, "Row index out of range.")
            _rowCount += count
            Cells.MoveRows(Function(r) If(r < row, r, r + count))
            Rows.MoveRows(Function(r) If(r < row, r, r + count))
            Changed()
        End Sub

        ' Moves the column to toColumn, the columns between shifting over by one: its settings and cells go with it, and its header cells when moveHeaders.
        Public Sub MoveColumn(column As Integer, toColumn As Integer, moveHeaders As Boolean)
            Dim before = Enumerable.Range(0, ColumnCount).Select(Function(c) Columns(c)).ToList()
            Columns.Move(column, toColumn)
            ' A cell goes where its column went.
            Dim newColumn As Func(Of Integer, Integer) = Function(c) before(c).Index
            Cells.MoveColumns(newColumn)
            If moveHeaders Then ColumnHeader.Cells.MoveColumns(newColumn)
            Changed()
        End Sub

        ' Joins rowCount x columnCount cells from (row, column) into one; the first cell's text is shown across them.
        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Dim c As Cell = Cells(row, column)
            c.RowSpan = rowCount
            c.ColumnSpan = columnCount
        End Sub

        ' True when the user has selected more than one cell.
        Public ReadOnly Property IsBlockSelected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedCellCount(Me) > 1
            End Get
        End Property

        ' Takes count rows out at row; the rows below move up.
        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < 0 OrElse count <= 0 OrElse row + count > _rowCount Then Throw New ArgumentOutOfRangeException("row", row, "Row index out of range.")
            Cells.MoveRows(Function(r) If(r < row, r, If(r < row + count, -1, r - count)))
            Rows.MoveRows(Function(r) If(r < row, r, If(r < row + count, -1, r - count)))
            RowCount = _rowCount - count
        End Sub

        ' The height that shows the whole text of every cell in the row (wrapped to the column widths).
        Public Function GetPreferredRowHeight(row As Integer, Optional ignoreHidden As Boolean = False, Optional ignoreMerged As Boolean = False) As Single
            Dim h As Single = Rows.Default.Height
            For c As Integer = 0 To ColumnCount - 1
                If ignoreHidden AndAlso Not Columns(c).Visible Then Continue For
                Dim cell As Cell = Cells.Find(row, c)
                If cell Is Nothing OrElse Not cell.HasData Then Continue For
                Dim text As String = cell.Text
                Dim font As Font = If(cell.Font, If(Columns(c).Font, If(DefaultStyle.Font, Control.DefaultFont)))
                Dim wrap As Boolean = Wraps(CellTypeAt(row, c))
                Dim size As Size
                If wrap Then
                    size = TextRenderer.MeasureText(text, font, New Size(Math.Max(1, CInt(Columns(c).Width) - 4), 0), TextFormatFlags.WordBreak)
                Else
                    size = TextRenderer.MeasureText(text, font)
                End If
                h = Math.Max(h, size.Height + 4)
            Next
            Return h
        End Function

        Private Shared Function Wraps(t As BaseCellType) As Boolean
            If TypeOf t Is TextCellType Then Return CType(t, TextCellType).WordWrap OrElse CType(t, TextCellType).Multiline
            If TypeOf t Is RichTextCellType Then Return CType(t, RichTextCellType).WordWrap OrElse CType(t, RichTextCellType).Multiline
            Return TypeOf t Is GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType
        End Function

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                _rowCount = Math.Max(0, value)
                Cells.Trim(_rowCount, ColumnCount)
                Rows.Trim(_rowCount)
                Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Columns.Count
            End Get
            Set(value As Integer)
                Columns.Resize(Math.Max(0, value))
                Cells.Trim(_rowCount, Columns.Count)
                ColumnHeader.Cells.Trim(ColumnHeader.RowCount, Columns.Count)
                Changed()
            End Set
        End Property

        ' When True, locked cells cannot be edited.
        Public Property Protect As Boolean
            Get
                Return _protect
            End Get
            Set(value As Boolean)
                _protect = value : Changed()
            End Set
        End Property

        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                _activeRow = value
                If Owner IsNot Nothing Then Owner.ShowActiveCell(Me)
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(value As Integer)
                _activeColumn = value
                If Owner IsNot Nothing Then Owner.ShowActiveCell(Me)
            End Set
        End Property

        ' The spread showing this sheet.
        Public ReadOnly Property FpSpread As FpSpread
            Get
                Return Owner
            End Get
        End Property

        ' True when the cell is selected; without a spread only the active cell is.
        Public Function IsSelected(row As Integer, column As Integer) As Boolean
            If Owner Is Nothing Then Return row = _activeRow AndAlso column = _activeColumn
            Return Owner.IsSelected(Me, row, column)
        End Function

        ' Unselects every selected cell of the grid.
        Public Sub ClearSelection()
            If Owner IsNot Nothing Then Owner.ClearSelection(Me)
        End Sub

        ' Makes the cell the active one; the grid moves its current cell there.
        Public Sub SetActiveCell(row As Integer, column As Integer)
            _activeRow = row
            _activeColumn = column
            If Owner IsNot Nothing Then Owner.ShowActiveCell(Me)
        End Sub

        ' Index of the last row holding a value, -1 when every row is empty.
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            Return Cells.LastRowWithData()
        End Function

        ' The cell type in effect at a cell: the cell's own, else its row's, column's or the sheet default.
        Friend Function CellTypeAt(row As Integer, column As Integer) As BaseCellType
            Dim c As Cell = Cells.Find(row, column)
            If c IsNot Nothing AndAlso c.CellType IsNot Nothing Then Return c.CellType
            Dim r As Row = Rows.Find(row)
            If r IsNot Nothing AndAlso r.CellType IsNot Nothing Then Return r.CellType
            If column >= 0 AndAlso column < Columns.Count AndAlso Columns(column).CellType IsNot Nothing Then Return Columns(column).CellType
            Return DefaultStyle.CellType
        End Function

        ' True when the user may not edit the cell (protected sheet and a locked cell, row or column).
        Friend Function IsLocked(row As Integer, column As Integer) As Boolean
            If Not _protect Then Return False
            Dim c As Cell = Cells.Find(row, column)
            If c IsNot Nothing AndAlso c.LockedSet.HasValue Then Return c.LockedSet.Value
            Dim r As Row = Rows.Find(row)
            If r IsNot Nothing AndAlso r.LockedSet.HasValue Then Return r.LockedSet.Value
            If Columns(column).LockedSet.HasValue Then Return Columns(column).LockedSet.Value
            Return DefaultStyle.Locked
        End Function

        ' Layout changed (size, columns, rows, headers): the grid showing this sheet rebuilds.
        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.SheetChanged(Me)
        End Sub

        ' Only a cell's content or colour changed: the grid repaints.
        Friend Sub CellChanged()
            If Owner IsNot Nothing Then Owner.SheetRepaint(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub
    End Class

    ' A column header, row header, column footer or filter bar.
    Public Class HeaderArea
        Private _visible As Boolean = True
        Private _columnCount As Integer = 1
        Private ReadOnly _sheet As SheetView

        ' Column headers, footers and the filter bar share the sheet's columns; the row header has its own.
        Friend Sub New(sheet As SheetView, rowCount As Integer, sheetColumns As Boolean)
            _sheet = sheet
            Me.RowCount = rowCount
            Cells = New Cells(sheet, Me)
            Rows = New Rows(sheet, Me)
            Columns = New Columns(sheet, If(sheetColumns, sheet.Columns, Nothing))
        End Sub

        ' Columns of the row header; 0 hides it.
        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                _columnCount = Math.Max(0, value) : _sheet.Changed()
            End Set
        End Property

        ' Text of a header cell; the last column header row falls back to the column's label unless a title above spans it.
        Friend Function TextAt(row As Integer, column As Integer) As String
            Dim c As Cell = Cells.Find(row, column)
            If c IsNot Nothing AndAlso c.HasData Then Return c.Text
            If Me Is _sheet.ColumnHeader AndAlso row = RowCount - 1 AndAlso TitleRow(column) = row Then Return _sheet.Columns(column).Label
            Return ""
        End Function

        ' The header row that holds a column's title: the last row, or a row above whose cell spans down to it.
        Friend Function TitleRow(column As Integer) As Integer
            For r As Integer = RowCount - 1 To 0 Step -1
                Dim c As Cell = Cells.Find(r, column)
                If c IsNot Nothing AndAlso c.Value IsNot Nothing AndAlso r + c.RowSpan >= RowCount Then Return r
            Next
            Return RowCount - 1
        End Function

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public Property DefaultStyle As New NamedStyle
        Public Property RowCount As Integer

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : _sheet.Changed()
            End Set
        End Property
    End Class

    Public Class Cell
        Inherits StyleBase

        Private _value As Object
        Private _rowSpan As Integer = 1
        Private _columnSpan As Integer = 1
        Private ReadOnly _cells As Cells
        Private ReadOnly _lastRow As Integer = -1
        Private ReadOnly _lastColumn As Integer = -1

        Friend Sub New(cells As Cells, row As Integer, column As Integer)
            _cells = cells
            Me.Row = row
            Me.Column = column
        End Sub

        ' A block of cells: what is set on it is set on each cell of the block.
        Friend Sub New(cells As Cells, row As Integer, column As Integer, lastRow As Integer, lastColumn As Integer)
            Me.New(cells, row, column)
            _lastRow = lastRow
            _lastColumn = lastColumn
        End Sub

        Public Property Row As Integer
            Get
                Return RowValue
            End Get
            Private Set(value As Integer)
                RowValue = value
            End Set
        End Property

        Friend RowValue As Integer
        Public ReadOnly Property Column As Integer
        Public Property Tag As Object

        Friend Sub MoveToColumn(column As Integer)
            _Column = column
        End Sub

        ' How many rows and columns this cell covers.
        Public Property RowSpan As Integer
            Get
                Return _rowSpan
            End Get
            Set(value As Integer)
                _rowSpan = Math.Max(1, value) : Changed("Span")
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Return _columnSpan
            End Get
            Set(value As Integer)
                _columnSpan = Math.Max(1, value) : Changed("Span")
            End Set
        End Property

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value : Changed("Value")
            End Set
        End Property

        ' The value as shown; for a check box cell the value is a Boolean, for a rich text cell RTF shows as its plain text.
        Public Property Text As String
            Get
                If _value Is Nothing OrElse IsDBNull(_value) Then Return ""
                Dim s As String = CStr(_value)
                If s.StartsWith("{\rtf") AndAlso _cells.Header Is Nothing AndAlso TypeOf _cells.Sheet.CellTypeAt(Row, Column) Is RichTextCellType Then Return RtfText(s)
                Return s
            End Get
            Set(value As String)
                If IsCheckBox() Then
                    Dim b As Boolean
                    Me.Value = If(Boolean.TryParse(value, b), b, Val(value) <> 0)
                Else
                    Me.Value = value
                End If
            End Set
        End Property

        Friend Function IsCheckBox() As Boolean
            Return _cells.Header Is Nothing AndAlso TypeOf _cells.Sheet.CellTypeAt(Row, Column) Is CheckBoxCellType
        End Function

        Friend ReadOnly Property HasData As Boolean
            Get
                Return _value IsNot Nothing AndAlso Not IsDBNull(_value) AndAlso Not (TypeOf _value Is String AndAlso CStr(_value) = "")
            End Get
        End Property

        Private Shared Function RtfText(rtf As String) As String
            Try
                Using box As New RichTextBox
                    box.Rtf = rtf
                    Return box.Text
                End Using
            Catch ex As ArgumentException
                Return rtf
            End Try
        End Function

        Friend Overrides Sub CopyTo(target As StyleBase, name As String)
            If name = "Value" Then CType(target, Cell).Value = _value Else MyBase.CopyTo(target, name)
        End Sub

        Protected Overrides Sub Changed(name As String)
            If _lastRow >= 0 Then
                For r As Integer = Row To _lastRow
                    For c As Integer = Column To _lastColumn
                        CopyTo(_cells(r, c), name)
                    Next
                Next
            ElseIf _cells.Header Is Nothing AndAlso name <> "Span" Then
                _cells.Sheet.CellChanged()
            Else
                _cells.Sheet.Changed()
            End If
        End Sub
    End Class

    ' The cells of a sheet or of a header; a cell object is made when first asked for.
    Public Class Cells
        Private ReadOnly _items As New Dictionary(Of Long, Cell)
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly Header As HeaderArea

        Friend Sub New(sheet As SheetView, header As HeaderArea)
            Me.Sheet = sheet
            Me.Header = header
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        ' The block from (row, column) to (lastRow, lastColumn).
        Default Public ReadOnly Property Item(row As Integer, column As Integer, lastRow As Integer, lastColumn As Integer) As Cell
            Get
                [Get](row, column) : [Get](lastRow, lastColumn)
                Return New Cell(Me, row, column, lastRow, lastColumn)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim rows As Integer = If(Header Is Nothing, Sheet.RowCount, Header.RowCount)
            If row < 0 OrElse row >= rows Then Throw New ArgumentOutOfRangeException("row", row, "Row index out of range.")
            If column < 0 OrElse column >= Sheet.ColumnCount Then Throw New ArgumentOutOfRangeException("column", column, "Column index out of range.")
            Dim c As Cell = Find(row, column)
            If c Is Nothing Then
                c = New Cell(Me, row, column)
                _items(Key(row, column)) = c
            End If
            Return c
        End Function

        Friend Function Find(row As Integer, column As Integer) As Cell
            Dim c As Cell = Nothing
            _items.TryGetValue(Key(row, column), c)
            Return c
        End Function

        Friend Sub Trim(rowCount As Integer, columnCount As Integer)
            For Each k In _items.Where(Function(p) p.Value.Row >= rowCount OrElse p.Value.Column >= columnCount).Select(Function(p) p.Key).ToList()
                _items.Remove(k)
            Next
        End Sub

        Friend Function TextAt(row As Integer, column As Integer) As String
            Dim c As Cell = Find(row, column)
            Return If(c Is Nothing, "", c.Text)
        End Function

        ' Moves every cell to the row newRow gives for its row; -1 drops it.
        Friend Sub MoveRows(newRow As Func(Of Integer, Integer))
            Dim all = _items.Values.ToList()
            _items.Clear()
            For Each c In all
                Dim r As Integer = newRow(c.Row)
                If r < 0 Then Continue For
                c.RowValue = r
                _items(Key(r, c.Column)) = c
            Next
        End Sub

        ' Moves every cell to the column newColumn gives for its column.
        Friend Sub MoveColumns(newColumn As Func(Of Integer, Integer))
            Dim all = _items.Values.ToList()
            _items.Clear()
            For Each c In all
                c.MoveToColumn(newColumn(c.Column))
                _items(Key(c.Row, c.Column)) = c
            Next
        End Sub

        Friend Function LastRowWithData() As Integer
            Dim last As Integer = -1
            For Each c In _items.Values
                If c.HasData AndAlso c.Row > last Then last = c.Row
            Next
            Return last
        End Function

        Private Shared Function Key(row As Integer, column As Integer) As Long
            Return (CLng(row) << 20) Or column
        End Function
    End Class

    Public Class Row
        Inherits StyleBase

        Private _height As Single = 20
        Private _visible As Boolean = True
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _last As Integer = -1

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        ' A block of rows: what is set on it is set on each row of the block (none when last is before index).
        Friend Sub New(sheet As SheetView, index As Integer, last As Integer)
            Me.New(sheet, index)
            _last = last
        End Sub

        Public Property Index As Integer
            Get
                Return IndexValue
            End Get
            Private Set(value As Integer)
                IndexValue = value
            End Set
        End Property

        Friend IndexValue As Integer

        ' Any object the program keeps with the row.
        Public Property Tag As Object

        ' The height that shows the whole text of the row's cells.
        Public Function GetPreferredHeight() As Single
            Return _sheet.GetPreferredRowHeight(Index)
        End Function

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = value : Changed("Height")
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed("Visible")
            End Set
        End Property

        Friend Overrides Sub CopyTo(target As StyleBase, name As String)
            Select Case name
                Case "Height" : CType(target, Row).Height = _height
                Case "Visible" : CType(target, Row).Visible = _visible
                Case Else : MyBase.CopyTo(target, name)
            End Select
        End Sub

        Protected Overrides Sub Changed(name As String)
            If _last <> -1 Then
                For i As Integer = Index To _last
                    CopyTo(_sheet.Rows(i), name)
                Next
            Else
                _sheet.Changed()
            End If
        End Sub
    End Class

    Public Class Rows
        Private ReadOnly _items As New Dictionary(Of Integer, Row)
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _header As HeaderArea

        Friend Sub New(sheet As SheetView, header As HeaderArea)
            _sheet = sheet
            _header = header
            [Default] = New Row(sheet, -1)
        End Sub

        ' Settings for rows that have none of their own.
        Public ReadOnly Property [Default] As Row

        Public ReadOnly Property Count As Integer
            Get
                Return If(_header Is Nothing, _sheet.RowCount, _header.RowCount)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property

        ' The rows first to last as one block.
        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Row
            Get
                If last >= first Then [Get](first) : [Get](last)
                Return New Row(_sheet, first, last)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index", index, "Row index out of range.")
            Dim r As Row = Find(index)
            If r Is Nothing Then
                r = New Row(_sheet, index) With {.Height = [Default].Height}
                _items(index) = r
            End If
            Return r
        End Function

        Friend Function Find(index As Integer) As Row
            Dim r As Row = Nothing
            _items.TryGetValue(index, r)
            Return r
        End Function

        Friend ReadOnly Property Made As IEnumerable(Of Row)
            Get
                Return _items.Values
            End Get
        End Property

        ' Moves each row's settings to the row newRow gives; -1 drops them.
        Friend Sub MoveRows(newRow As Func(Of Integer, Integer))
            Dim all = _items.Values.ToList()
            _items.Clear()
            For Each r In all
                Dim i As Integer = newRow(r.Index)
                If i < 0 Then Continue For
                r.IndexValue = i
                _items(i) = r
            Next
        End Sub

        Friend Sub Trim(count As Integer)
            For Each k In _items.Keys.Where(Function(i) i >= count).ToList()
                _items.Remove(k)
            Next
        End Sub
    End Class

    Public Class Column
        Inherits StyleBase

        Private _width As Single = 60
        Private _visible As Boolean = True
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _inSheet As Boolean
        Private ReadOnly _last As Integer = -1

        Friend Sub New(sheet As SheetView, index As Integer, inSheet As Boolean)
            _sheet = sheet
            _inSheet = inSheet
            Me.Index = index
        End Sub

        ' A block of columns: what is set on it is set on each column of the block.
        Friend Sub New(sheet As SheetView, index As Integer, last As Integer)
            Me.New(sheet, index, False)
            _last = last
        End Sub

        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property Resizable As Boolean = True

        ' The text in the column header (its last header row, or a title above that spans down to it).
        Public Property Label As String
            Get
                If Not _inSheet Then Return ""
                Dim h As HeaderArea = _sheet.ColumnHeader
                Dim c As Cell = h.Cells.Find(h.TitleRow(Index), Index)
                If c IsNot Nothing AndAlso c.Value IsNot Nothing Then Return c.Text
                Return Columns.Letter(Index)
            End Get
            Set(value As String)
                If _inSheet Then _sheet.ColumnHeader.Cells(_sheet.ColumnHeader.RowCount - 1, Index).Value = value
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                _width = value : Changed("Width")
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed("Visible")
            End Set
        End Property

        Friend Sub MoveTo(index As Integer)
            _Index = index
        End Sub

        Friend Overrides Sub CopyTo(target As StyleBase, name As String)
            Select Case name
                Case "Width" : CType(target, Column).Width = _width
                Case "Visible" : CType(target, Column).Visible = _visible
                Case Else : MyBase.CopyTo(target, name)
            End Select
        End Sub

        Protected Overrides Sub Changed(name As String)
            If _last >= 0 Then
                For i As Integer = Index To _last
                    CopyTo(_sheet.Columns(i), name)
                Next
            Else
                _sheet.Changed()
            End If
        End Sub
    End Class

    ' The columns of a sheet, found by index, Tag, Label or letter. A header's columns only hold Default.
    Public Class Columns
        Private ReadOnly _items As List(Of Column)
        Private ReadOnly _sheet As SheetView

        ' shared: the sheet's columns, when these are a header's view of them.
        Friend Sub New(sheet As SheetView, Optional [shared] As Columns = Nothing)
            _sheet = sheet
            _items = If([shared] Is Nothing, New List(Of Column), [shared]._items)
            [Default] = New Column(sheet, -1, False)
        End Sub

        ' Settings for columns that have none of their own.
        Public ReadOnly Property [Default] As Column

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property

        ' The first column whose Tag, then Label, then letter (A, B, ... AA) is the name; Nothing if none.
        Default Public ReadOnly Property Item(name As String) As Column
            Get
                Dim found = _items.FirstOrDefault(Function(c) c.Tag IsNot Nothing AndAlso CStr(c.Tag) = name)
                If found Is Nothing Then found = _items.FirstOrDefault(Function(c) c.Label = name)
                If found Is Nothing Then found = _items.FirstOrDefault(Function(c) String.Equals(Letter(c.Index), name, StringComparison.OrdinalIgnoreCase))
                Return found
            End Get
        End Property

        ' The columns first to last as one block.
        Default Public ReadOnly Property Item(first As Integer, last As Integer) As Column
            Get
                [Get](first) : [Get](last)
                Return New Column(_sheet, first, last)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            If index < 0 OrElse index >= _items.Count Then Throw New ArgumentOutOfRangeException("index", index, "Column index out of range.")
            Return _items(index)
        End Function

        Friend Sub Resize(count As Integer)
            While _items.Count > count
                _items.RemoveAt(_items.Count - 1)
            End While
            While _items.Count < count
                _items.Add(New Column(_sheet, _items.Count, True) With {.Width = [Default].Width})
            End While
        End Sub

        ' Takes the column out at index and puts it in at toIndex; every column keeps its place in Index.
        Friend Sub Move(index As Integer, toIndex As Integer)
            Dim c As Column = [Get](index)
            [Get](toIndex)
            _items.RemoveAt(index)
            _items.Insert(toIndex, c)
            For i As Integer = 0 To _items.Count - 1
                _items(i).MoveTo(i)
            Next
        End Sub

        Friend Shared Function Letter(index As Integer) As String
            Dim s As String = ""
            Dim n As Integer = index + 1
            While n > 0
                n -= 1
                s = Chr(65 + n Mod 26) & s
                n \= 26
            End While
            Return s
        End Function
    End Class
End Namespace
