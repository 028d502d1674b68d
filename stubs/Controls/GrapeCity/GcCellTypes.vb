' Stand-in for the GrapeCity InputMan cell types used inside a FarPoint Spread sheet.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    ' A text box cell; Multiline lets one cell hold several lines.
    Public Class GcTextBoxCellType
        Inherits FarPoint.Win.Spread.CellType.BaseCellType
        Public Property Multiline As Boolean
    End Class

    ' One entry of a combo list: its column texts.
    Public Class ListItemInfo
        Public Sub New(ParamArray subItems As Object())
            Me.SubItems = subItems.Select(Function(o) CStr(o & "")).ToList()
        End Sub
        Public ReadOnly Property SubItems As List(Of String)
        Public Property ForeColor As Color
    End Class

    ' A column of a combo list.
    Public Class ListColumnInfo
        Public Property Header As String = ""
        Public Property Width As Integer = 80
    End Class

    Public Class ListColumnInfoCollection
        Inherits ObjectModel.Collection(Of ListColumnInfo)
        Public Overloads Function Add(header As String) As ListColumnInfo
            Dim c As New ListColumnInfo With {.Header = header}
            Add(c)
            Return c
        End Function
    End Class

    ' Size of the drop-down list; the header pane height only changes the look.
    Public Class DropDownInfo
        Public Property Width As Integer
    End Class

    Public Class ListHeaderPaneInfo
        Public Property Height As Integer
    End Class

    ' A key and the action it runs in the editor (only held).
    Public Class ShortcutDictionaryEntry
        Public Sub New(key As Keys, action As String)
            Me.Key = key
            Me.Action = action
        End Sub
        Public ReadOnly Property Key As Keys
        Public ReadOnly Property Action As String
    End Class

    Public Class SideButtonBaseInfo
    End Class

    ' The drop-down arrow beside the cell (the list opens on a click in the cell, Alt+Down or F4).
    Public Class DropDownButtonInfo
        Inherits SideButtonBaseInfo
    End Class

    ' A combo cell: the user types a value or picks one from the list (see FpSpread.ShowComboList).
    Public Class GcComboBoxCellType
        Inherits FarPoint.Win.Spread.CellType.BaseCellType
        Public ReadOnly Property Items As New List(Of ListItemInfo)
        Public ReadOnly Property ListColumns As New ListColumnInfoCollection
        Public ReadOnly Property DropDown As New DropDownInfo
        Public Property DropDownMaxHeight As Integer
        Public Property TextSubItemIndex As Integer
        Public Property ValueSubItemIndex As Integer
        Public Property BackgroundImage As FarPoint.Win.Picture
        Public Property ClearCollection As Boolean
        Public Property EllipsisString As String = ""
        Public ReadOnly Property ListHeaderPane As New ListHeaderPaneInfo
        Public ReadOnly Property ShortcutKeys As New List(Of ShortcutDictionaryEntry)
        Public ReadOnly Property SideButtons As New List(Of SideButtonBaseInfo)
    End Class
End Namespace
