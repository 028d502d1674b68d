' Stand-in for the FarPoint Spread cell types, renderers and named styles (they hold appearance values).
Namespace FarPoint.Win.Spread.CellType
    ' Common base of the cell types a cell, row, column or style can carry.
    Public MustInherit Class BaseCellType
    End Class

    Public Class GeneralCellType
        Inherits BaseCellType
    End Class

    ' A text cell; Multiline and WordWrap let the text run over several lines (see Row.GetPreferredHeight).
    Public Class TextCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property WordWrap As Boolean
    End Class

    ' A rich text cell: the value may be RTF; it is shown as its plain text.
    Public Class RichTextCellType
        Inherits BaseCellType
        Public Property MaxLength As Integer = 32767
        Public Property Multiline As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property ScrollBars As RichTextBoxScrollBars
        Public Property WordWrap As Boolean
    End Class

    Public Class FilterBarCellType
        Inherits BaseCellType
        Public Property FormatString As String
    End Class

    ' A check box cell: its value is a Boolean.
    Public Class CheckBoxCellType
        Inherits BaseCellType
        Public ReadOnly Property Picture As New CheckBoxPicture
        Public Property BackgroundImage As FarPoint.Win.Picture
    End Class

    ' A number cell: what is typed becomes a Double, rounded to DecimalPlaces and kept between MinimumValue and MaximumValue.
    Public Class NumberCellType
        Inherits BaseCellType
        Public Property DecimalPlaces As Integer = -1
        Public Property MaximumValue As Double = 99999999999999.0R
        Public Property MinimumValue As Double = -99999999999999.0R

        ' The typed text as the cell's value; Nothing when it is not a number.
        Friend Function Parse(text As String) As Object
            Dim d As Double
            If Not Double.TryParse(text, d) Then Return Nothing
            If DecimalPlaces >= 0 Then d = Math.Round(d, DecimalPlaces, MidpointRounding.AwayFromZero)
            Return Math.Min(MaximumValue, Math.Max(MinimumValue, d))
        End Function
    End Class

    ' The images drawn for the checked and unchecked states.
    Public Class CheckBoxPicture
        Public Property [True] As Image
        Public Property [False] As Image
        Public Property TrueDisabled As Image
        Public Property FalseDisabled As Image
        Public Property TruePressed As Image
        Public Property FalsePressed As Image
    End Class

    ' Header renderers: appearance values only.
    Public Class HeaderRenderer
        Public Property ActiveFontStyle As FontStyle
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property DarkColor As Color
        Public Property LightColor As Color
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property HorizontalAlignment As FarPoint.Win.HorizontalAlignment
        Public Property VerticalAlignment As FarPoint.Win.VerticalAlignment
        Public Property Name As String
        Public Property TextRotationAngle As Double
    End Class

    Public Class FlatColumnHeaderRenderer
        Inherits HeaderRenderer
    End Class

    Public Class FlatColumnFooterRenderer
        Inherits HeaderRenderer
    End Class

    Public Class FlatFilterBarHeaderRenderer
        Inherits HeaderRenderer
    End Class

    Public Class FlatRowHeaderRenderer
        Inherits HeaderRenderer
    End Class

    Public Class FlatCornerHeaderRenderer
        Inherits HeaderRenderer
    End Class

    Public Class FlatCornerFooterRenderer
        Inherits HeaderRenderer
    End Class

    Public Class EnhancedRowHeaderRenderer
        Inherits HeaderRenderer
        Public Property PictureZoomEffect As Boolean
        Public Property RightToLeft As RightToLeft
        Public Property ZoomFactor As Single
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Class EnhancedFocusIndicatorRenderer
    End Class

    Public Class EnhancedScrollBarRenderer
    End Class

    Public Class FlatFocusIndicatorRenderer
    End Class

    Public Class FlatScrollBarRenderer
        Public Property BackColor As Color
    End Class

    ' Appearance shared by cells, rows, columns and styles. A change tells the owner so the grid redraws.
    Public MustInherit Class StyleBase
        Private _backColor As Color
        Private _foreColor As Color
        Private _font As Font
        Private _hAlign As CellHorizontalAlignment
        Private _vAlign As CellVerticalAlignment
        Private _cellType As CellType.BaseCellType
        Protected LockedValue As Boolean?

        ' name is the property that changed.
        Protected Overridable Sub Changed(name As String)
        End Sub

        ' Copies one style property (by name) to another style; used when a range is set at once.
        Friend Overridable Sub CopyTo(target As StyleBase, name As String)
            Select Case name
                Case "BackColor" : target.BackColor = _backColor
                Case "ForeColor" : target.ForeColor = _foreColor
                Case "Font" : target.Font = _font
                Case "HorizontalAlignment" : target.HorizontalAlignment = _hAlign
                Case "VerticalAlignment" : target.VerticalAlignment = _vAlign
                Case "CellType" : target.CellType = _cellType
                Case "Locked" : target.Locked = Locked
            End Select
        End Sub

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : Changed("BackColor")
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value : Changed("ForeColor")
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Changed("Font")
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _hAlign
            End Get
            Set(value As CellHorizontalAlignment)
                _hAlign = value : Changed("HorizontalAlignment")
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vAlign
            End Get
            Set(value As CellVerticalAlignment)
                _vAlign = value : Changed("VerticalAlignment")
            End Set
        End Property

        ' The cell type set here (Nothing when it comes from an outer level).
        Public Property CellType As CellType.BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As CellType.BaseCellType)
                _cellType = value : Changed("CellType")
            End Set
        End Property

        Public Overridable Property Locked As Boolean
            Get
                Return LockedValue.GetValueOrDefault
            End Get
            Set(value As Boolean)
                LockedValue = value : Changed("Locked")
            End Set
        End Property

        Friend ReadOnly Property LockedSet As Boolean?
            Get
                Return LockedValue
            End Get
        End Property

        Public Property VisualStyles As FarPoint.Win.VisualStyles
        Public Property Border As Object
        Public Property NoteIndicatorColor As Color
    End Class

    Public Class NamedStyle
        Inherits StyleBase

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property Name As String
        Public Property Parent As String
        Public Property Renderer As Object
    End Class

    Public Class NamedStyleCollection
        Inherits List(Of NamedStyle)
    End Class
End Namespace
