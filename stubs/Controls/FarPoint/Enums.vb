' Stand-in for the FarPoint Spread enumerations, skin names and border sides used by the screens.
Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum HorizontalAlignment
        Left
        Right
        Center
    End Enum

    Public Enum VerticalAlignment
        Top
        Bottom
        Center
    End Enum

    ' Line styles of a cell border side.
    Public Enum ComplexBorderSideStyle
        None
        ThinLine
        MediumLine
        ThickLine
        DottedLine
        DashedLine
        DoubleLine
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum

    ' Which items count when looking for the last non-empty row.
    Public Enum NonEmptyItemFlag
        Data = 1
    End Enum

    ' Skin names of the control and of a sheet; they only select an appearance.
    Public Enum DefaultSpreadSkins
        [Default]
        Office2007
        Office2016White
    End Enum

    Public Enum DefaultSkins
        [Default]
    End Enum

    ' How the user selects: cells, one row, or a single cell at a time.
    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
        SingleSelect
    End Enum

    ' The areas whose mouse pointer can be set.
    Public Enum CursorType
        Normal
        ColumnHeader
        RowHeader
    End Enum

    ' Printing choices.
    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintType
        All
        CellRange
        CurrentPage
        PageRange
    End Enum

    Public Enum PrintHeader
        Show
        Hide
        Custom
    End Enum

    Public Enum Centering
        None
        Horizontal
        Vertical
        Both
    End Enum

    ' What a smart print rule puts back before trying the next step.
    Public Enum ResetOption
        None
        All
    End Enum
    <Flags>
    Public Enum ButtonDrawModes
        Always = 0
        CurrentCell = 1
        CurrentRow = 2
        CurrentColumn = 4
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    ' Whether equal neighbouring values of a column are shown as one merged cell.
    Public Enum MergePolicy
        None
        Always
        Restricted
    End Enum
End Namespace

Namespace FarPoint.Win
    Public Enum RenderStyle
        Normal
        Stretch
        Tile
        StretchAndScale
    End Enum

    ' An image drawn in a cell with its placement; it only holds the values.
    Public Class Picture
        Public Sub New(image As Image, style As RenderStyle, transparencyColor As Color, transparencyTolerance As Integer, alignH As HorizontalAlignment, alignV As VerticalAlignment)
            Me.Image = image
            Me.Style = style
        End Sub

        Public ReadOnly Property Image As Image
        Public ReadOnly Property Style As RenderStyle
    End Class

    ' One side of a cell border: a line style (or a width) and a colour.
    Public Class ComplexBorderSide
        Public Sub New(style As ComplexBorderSideStyle, color As Color)
            Me.Style = style
            Me.Color = color
            Me.Width = If(style = ComplexBorderSideStyle.None, 0, 1)
        End Sub

        Public Sub New(color As Color, width As Integer)
            Me.Style = ComplexBorderSideStyle.ThinLine
            Me.Color = color
            Me.Width = width
        End Sub

        Public ReadOnly Property Style As ComplexBorderSideStyle
        Public ReadOnly Property Color As Color
        Public ReadOnly Property Width As Integer
    End Class
End Namespace
