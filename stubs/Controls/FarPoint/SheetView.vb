' Stand-in for the FarPoint Spread sheet model: SheetView with its cells, rows, columns and headers.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class SheetView
        Implements ISupportInitialize

        Private _rowCount As Integer
        Private _protect As Boolean
        Private _activeRow As Integer
        Private _activeColumn As Integer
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
            ColumnHeader = New HeaderArea(Me, 1)
            ColumnFooter = New HeaderArea(Me, 1)
            RowHeader = New HeaderArea(Me, 1)
            FilterBar = New HeaderArea(Me, 1)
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
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView, rowCount As Integer)
            _sheet = sheet
            Me.RowCount = rowCount
            Cells = New Cells(sheet, Me)
            Rows = New Rows(sheet, Me)
            Columns = New Columns(sheet)
        End Sub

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
        Private ReadOnly _cells As Cells

        Friend Sub New(cells As Cells, row As Integer, column As Integer)
            _cells = cells
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Property Tag As Object

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value : Changed()
            End Set
        End Property

        ' The value as shown; for a check box cell the value is a Boolean.
        Public Property Text As String
            Get
                If _value Is Nothing OrElse IsDBNull(_value) Then Return ""
                Return CStr(_value)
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

        Protected Overrides Sub Changed()
            If _cells.Header Is Nothing Then _cells.Sheet.CellChanged() Else _cells.Sheet.Changed()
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

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Protected Overrides Sub Changed()
            _sheet.Changed()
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

        Friend Sub New(sheet As SheetView, index As Integer, inSheet As Boolean)
            _sheet = sheet
            _inSheet = inSheet
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property Resizable As Boolean = True

        ' The text in the column header (its last header row).
        Public Property Label As String
            Get
                If Not _inSheet Then Return ""
                Dim h As HeaderArea = _sheet.ColumnHeader
                Dim c As Cell = h.Cells.Find(h.RowCount - 1, Index)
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
                _width = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Protected Overrides Sub Changed()
            _sheet.Changed()
        End Sub
    End Class

    ' The columns of a sheet, found by index, Tag, Label or letter. A header's columns only hold Default.
    Public Class Columns
        Private ReadOnly _items As New List(Of Column)
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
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
