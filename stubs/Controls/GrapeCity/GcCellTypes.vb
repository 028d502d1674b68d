' Stand-in for the GrapeCity InputMan cell types used inside a FarPoint Spread sheet.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    ' A text box cell; Multiline lets one cell hold several lines.
    Public Class GcTextBoxCellType
        Inherits FarPoint.Win.Spread.CellType.BaseCellType
        Public Property Multiline As Boolean
    End Class

    ' A drop-down list cell: each item has one sub-item per list column; the item picked (Alt+Down on the
    ' cell, see FpSpread) puts its TextSubItemIndex sub-item into the cell.
    Public Class GcComboBoxCellType
        Inherits FarPoint.Win.Spread.CellType.BaseCellType
        Public ReadOnly Property ListColumns As New ListColumnInfoCollection
        Public ReadOnly Property Items As New List(Of ListItemInfo)
        Public ReadOnly Property DropDown As New DropDownInfo
        Public Property DropDownMaxHeight As Integer
        Public Property TextSubItemIndex As Integer
    End Class

    Public Class ListColumnInfo
        Public Property Header As String
        Public Property Width As Integer
    End Class

    Public Class ListColumnInfoCollection
        Inherits List(Of ListColumnInfo)

        Public Overloads Sub Add(header As String)
            Add(New ListColumnInfo With {.Header = header})
        End Sub
    End Class

    ' One entry of the list: its values, one per list column.
    Public Class ListItemInfo
        Public Sub New(subItems As Object())
            Me.SubItems = subItems
        End Sub

        Public ReadOnly Property SubItems As Object()
    End Class

    ' Size of the dropped list.
    Public Class DropDownInfo
        Public Property Width As Integer
    End Class
End Namespace
