' Stand-in for the DevComponents.Editors inputs (ComboItem, IntegerInput, DoubleInput, DateTimeInput) built on WinForms NumericUpDown and DateTimePicker.
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    Public Enum eHorizontalAlignment
        Left
        Center
        Right
        Far
    End Enum

    ''' <summary>One entry of a ComboBoxEx: the shown Text and the Value behind it.</summary>
    Public Class ComboItem
        Public Property Text As String = ""
        Public Property Value As Object

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>Settings of a button built into an input control; the control shows the button while Visible is set.</summary>
    Public Class InputButtonSettings
        Friend Changed As Action
        Private _text As String = ""
        Private _symbol As String = ""
        Private _visible As Boolean

        Public Property Shortcut As eShortcut

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Changed?.Invoke()
            End Set
        End Property

        Public Property Symbol As String
            Get
                Return _symbol
            End Get
            Set(value As String)
                _symbol = If(value, "")
                Changed?.Invoke()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed?.Invoke()
            End Set
        End Property
    End Class

    ''' <summary>Whole-number input; Value, MinValue and MaxValue are Integers over the NumericUpDown range.</summary>
    Public Class IntegerInput
        Inherits NumericUpDown
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        ''' <summary>
        ''' ShowUpDown is only held here, since NumericUpDown always shows its spin buttons;
        ''' DotNetBar's IntegerInput shows its up and down buttons only while ShowUpDown is True.
        ''' </summary>
        Public Property ShowUpDown As Boolean

        Public Sub New()
            Minimum = Integer.MinValue
            Maximum = Integer.MaxValue
        End Sub

        Public Shadows Property Value As Integer
            Get
                Return CInt(MyBase.Value)
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, CDec(v)))
            End Set
        End Property

        Public Property MaxValue As Integer
            Get
                Return CInt(Maximum)
            End Get
            Set(v As Integer)
                Maximum = v
            End Set
        End Property

        Public Property MinValue As Integer
            Get
                Return CInt(Minimum)
            End Get
            Set(v As Integer)
                Minimum = v
            End Set
        End Property
    End Class

    ''' <summary>Decimal-number input (four places); Value, MinValue, MaxValue and Increment are Doubles over the NumericUpDown range.</summary>
    Public Class DoubleInput
        Inherits NumericUpDown
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        ''' <summary>
        ''' Only held, as in IntegerInput: the spin buttons stay visible whatever this is set to.
        ''' </summary>
        Public Property ShowUpDown As Boolean

        Public Sub New()
            DecimalPlaces = 4
            Minimum = Decimal.MinValue
            Maximum = Decimal.MaxValue
        End Sub

        Public Shadows Property Value As Double
            Get
                Return CDbl(MyBase.Value)
            End Get
            Set(v As Double)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, CDec(v)))
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return CDbl(Maximum)
            End Get
            Set(v As Double)
                Maximum = CDec(v)
            End Set
        End Property

        Public Property MinValue As Double
            Get
                Return CDbl(Minimum)
            End Get
            Set(v As Double)
                Minimum = CDec(v)
            End Set
        End Property

        Public Shadows Property Increment As Double
            Get
                Return CDbl(MyBase.Increment)
            End Get
            Set(v As Double)
                MyBase.Increment = CDec(v)
            End Set
        End Property
    End Class

End Namespace

Namespace DevComponents.Editors.DateTimeAdv

    ''' <summary>Look of the drop-down calendar of a DateTimeInput (only held).</summary>
    Public Class MonthCalendarItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public Property CalendarDimensions As Size = New Size(1, 1)
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
        Public Property DisplayMonth As Date = Date.Today
    End Class

    ''' <summary>Date input: a DateTimePicker showing the short date, whose Value is the chosen date.</summary>
    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private _popupOpen As Boolean

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonDropDown As New Global.DevComponents.Editors.InputButtonSettings
        Public ReadOnly Property MonthCalendar As New MonthCalendarItem
        ''' <summary>
        ''' Only held here: a DateTimePicker always holds a date, so this input cannot be left
        ''' empty, unlike DotNetBar's DateTimeInput, which accepts an empty value while
        ''' AllowEmptyState is True.
        ''' </summary>
        Public Property AllowEmptyState As Boolean
        Public Property InputHorizontalAlignment As Global.DevComponents.Editors.eHorizontalAlignment
        Public Property Style As eDotNetBarStyle

        ' Text set in code is read as a date in any usual form.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                Dim d As Date
                If Date.TryParse(value, d) Then Me.Value = d Else MyBase.Text = value
            End Set
        End Property

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        ''' <summary>True while the drop-down calendar is shown.</summary>
        Public Property IsPopupCalendarOpen As Boolean
            Get
                Return _popupOpen
            End Get
            Set(value As Boolean)
                ' Setting the flag only records it, and the drop-down calendar neither opens nor
                ' closes, unlike DotNetBar, where setting IsPopupCalendarOpen shows or hides the
                ' popup.
                _popupOpen = value
            End Set
        End Property

        Protected Overrides Sub OnDropDown(e As EventArgs)
            _popupOpen = True
            MyBase.OnDropDown(e)
        End Sub

        Protected Overrides Sub OnCloseUp(e As EventArgs)
            _popupOpen = False
            MyBase.OnCloseUp(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
