' Stand-in for the DevExpress.Utils helpers named by the designer files (appearance objects, shortcuts, SVG images, StackPanel).
Namespace DevExpress.Utils

    ''' <summary>Which appearance settings are in use; UseFont makes Font apply, UseForeColor ForeColor.</summary>
    Public Class AppearanceOptions
        Friend Changed As Action
        Private _useFont As Boolean
        Private _useForeColor As Boolean

        Public Property UseForeColor As Boolean
            Get
                Return _useForeColor
            End Get
            Set(value As Boolean)
                _useForeColor = value
                Changed?.Invoke()
            End Set
        End Property

        Private _useBackColor As Boolean

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
                Changed?.Invoke()
            End Set
        End Property

        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>Appearance of a control; its Font (ForeColor) is given to the control while Options.UseFont (UseForeColor) is set.</summary>
    Public Class AppearanceObject
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _foreColor As Color = Color.Empty

        Public Property ForeColor As Color
            Get
                Return If(_foreColor.IsEmpty, _owner.ForeColor, _foreColor)
            End Get
            Set(value As Color)
                _foreColor = value
                Apply()
            End Set
        End Property

        Public ReadOnly Property Options As New AppearanceOptions

        Friend Sub New(owner As Control)
            _owner = owner
            Options.Changed = AddressOf Apply
        End Sub

        Public Property Font As Font
            Get
                Return If(_font, _owner.Font)
            End Get
            Set(value As Font)
                _font = value
                Apply()
            End Set
        End Property

        Private _backColor As Color = Color.Empty

        Public Property BackColor As Color
            Get
                Return If(_backColor.IsEmpty, _owner.BackColor, _backColor)
            End Get
            Set(value As Color)
                _backColor = value
                Apply()
            End Set
        End Property

        Private Sub Apply()
            If Options.UseBackColor AndAlso Not _backColor.IsEmpty Then _owner.BackColor = _backColor
            If Options.UseFont AndAlso _font IsNot Nothing Then _owner.Font = _font
            If Options.UseForeColor AndAlso Not _foreColor.IsEmpty Then _owner.ForeColor = _foreColor
        End Sub
    End Class

    ''' <summary>Appearance of an editor button (only held).</summary>
    Public Class SerializableAppearanceObject
    End Class

    ''' <summary>A keyboard shortcut of an editor button (held).</summary>
    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys

        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Enum ToolTipAnchor
        [Default]
        Top
        Bottom
    End Enum

End Namespace

Namespace DevExpress.Utils.Svg

    ''' <summary>A vector image read from a form's resources (held, not drawn).</summary>
    Public Class SvgImage
    End Class

End Namespace

Namespace DevExpress.Utils.Layout

    ''' <summary>Lays its controls out side by side from left to right, in the order they were added.</summary>
    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public Sub New()
            WrapContents = False
            FlowDirection = FlowDirection.LeftToRight
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
