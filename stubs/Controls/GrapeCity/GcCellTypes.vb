' Stand-in for the GrapeCity InputMan cell types used inside a FarPoint Spread sheet.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    ' A text box cell; Multiline lets one cell hold several lines.
    Public Class GcTextBoxCellType
        Inherits FarPoint.Win.Spread.CellType.BaseCellType
        Public Property Multiline As Boolean
    End Class
End Namespace
