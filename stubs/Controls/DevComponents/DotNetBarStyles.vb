' Stand-in for the DevComponents DotNetBar style objects (ElementStyle, ItemStyle, shapes); they only hold the values the designer files set.
Namespace DevComponents.DotNetBar

    ''' <summary>Background, border and text style of a DotNetBar control or calendar part.</summary>
    Public Class ElementStyle
        Public Property Name As String = ""
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property TextColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property CornerDiameter As Integer
        Public Property TextColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>A colour given by a part of the colour scheme or directly.</summary>
    Public Class ItemStyleColor
        Public Property ColorSchemePart As eColorSchemePart
        Public Property Color As Color
    End Class

    ''' <summary>Style of a PanelEx: text alignment, border and scheme colours.</summary>
    Public Class ItemStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property Border As eBorderType
        Public Property BorderSide As eBorderSide = eBorderSide.All
        Public Property GradientAngle As Integer
        Public Property BorderWidth As Integer
        Public Property Font As Font
        Public Property WordWrap As Boolean
        Public ReadOnly Property BackColor1 As New ItemStyleColor
        Public ReadOnly Property BackColor2 As New ItemStyleColor
        Public ReadOnly Property BorderColor As New ItemStyleColor
        Public ReadOnly Property ForeColor As New ItemStyleColor
        Public Property MarginLeft As Integer
    End Class

    ''' <summary>Outline shape of a ButtonX.</summary>
    Public MustInherit Class ShapeDescriptor
    End Class

    Public Class RoundRectangleShapeDescriptor
        Inherits ShapeDescriptor
        Public Property CornerSize As Integer

        Public Sub New(Optional cornerSize As Integer = 2)
            Me.CornerSize = cornerSize
        End Sub
    End Class

End Namespace
