' Stand-in for the DevExpress button editors (DateEdit, ComboBoxEdit) with their Properties, editor buttons and look-and-feel settings.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.LookAndFeel

    ''' <summary>Skin settings of an editor (only held).</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Ellipsis
        Close
        Glyph
        Combo
        DropDown
        OK
        Delete
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    ''' <summary>Image of an editor button (held).</summary>
    Public Class EditorButtonImageOptions
        Public Property SvgImage As Global.DevExpress.Utils.Svg.SvgImage
        Public Property SvgImageSize As Size
    End Class

    ''' <summary>A button of a button editor: its kind and caption; DropDown and Combo buttons are the editor's own drop-down arrow.</summary>
    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines
        Public ReadOnly Property Caption As String = ""
        Public ReadOnly Property Enabled As Boolean = True
        Public ReadOnly Property Visible As Boolean = True

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>The designer's full form; width, side, image, shortcut, appearances and tool tips are appearance only.</summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As Global.DevExpress.Utils.KeyShortcut,
                       appearance As Global.DevExpress.Utils.SerializableAppearanceObject, appearanceHovered As Global.DevExpress.Utils.SerializableAppearanceObject,
                       appearancePressed As Global.DevExpress.Utils.SerializableAppearanceObject, appearanceDisabled As Global.DevExpress.Utils.SerializableAppearanceObject,
                       toolTip As String, tag As Object, superTip As Object, toolTipAnchor As Global.DevExpress.Utils.ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = If(caption, "")
            Me.Enabled = enabled
            Me.Visible = visible
        End Sub

        Friend ReadOnly Property IsDropDown As Boolean
            Get
                Return Kind = ButtonPredefines.DropDown OrElse Kind = ButtonPredefines.Combo
            End Get
        End Property
    End Class

    ''' <summary>The buttons of an editor; the editor is told when they change.</summary>
    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Friend Changed As Action

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub
    End Class

    ''' <summary>Tells a ButtonClick handler which editor button was pressed.</summary>
    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)


    ''' <summary>The entries of a ComboBoxEdit's list (the ComboBox's items).</summary>
    Public Class ComboBoxItemCollection
        Implements IEnumerable
        Private ReadOnly _items As ComboBox.ObjectCollection

        Friend Sub New(items As ComboBox.ObjectCollection)
            _items = items
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return _items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function Add(item As Object) As Integer
            Return _items.Add(item)
        End Function

        Public Sub AddRange(items As Object())
            _items.AddRange(items)
        End Sub

        Public Sub Clear()
            _items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask

    ''' <summary>Input-mask options set by name (held).</summary>
    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)

        Public Sub [Set](name As String, value As Object)
            _values(name) = value
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of a button editor: its buttons and skin.</summary>
    ''' <summary>Settings of an editor (Properties); they take effect as they are set, so BeginInit/EndInit do nothing.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
    End Class

    ''' <summary>Settings of a DateEdit.</summary>
    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        ''' <summary>Index of the button that opens the calendar (the drop-down arrow here).</summary>
        Public Property ActionButtonIndex As Integer
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
        Public ReadOnly Property MaskSettings As New Global.DevExpress.XtraEditors.Mask.MaskSettings
    End Class

    ''' <summary>Settings of a ComboBoxEdit: its list and whether text can be typed.</summary>
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _owner As ComboBox

        Friend Sub New(owner As ComboBox)
            _owner = owner
        End Sub

        ''' <summary>The entries of the list.</summary>
        Public ReadOnly Property Items As Global.DevExpress.XtraEditors.Controls.ComboBoxItemCollection
            Get
                Return New Global.DevExpress.XtraEditors.Controls.ComboBoxItemCollection(_owner.Items)
            End Get
        End Property

        ''' <summary>DisableTextEditor and HideTextEditor allow only picking from the list.</summary>
        Public Property TextEditStyle As TextEditStyles
            Get
                Return If(_owner.DropDownStyle = ComboBoxStyle.DropDownList, TextEditStyles.DisableTextEditor, TextEditStyles.Standard)
            End Get
            Set(value As TextEditStyles)
                _owner.DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>Date editor on a DateTimePicker. EditValue is the chosen date, or Nothing when empty (the box then shows blank);
    ''' each editor button other than the drop-down arrow is shown at the right and raises ButtonClick.</summary>
    Public Class DateEdit
        Inherits DateTimePicker

        Private _editValue As Object
        Private _settingValue As Boolean
        Private ReadOnly _glyphButtons As New List(Of Button)

        Public ReadOnly Property Properties As New RepositoryItemDateEdit

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties.Buttons.Changed = AddressOf ShowButtons
            Padding = New Padding(0, 0, 18, 0)
            ShowEmpty()
        End Sub

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If value Is DBNull.Value OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then value = Nothing
                If value IsNot Nothing Then value = CDate(value)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                If value Is Nothing Then
                    ShowEmpty()
                Else
                    _settingValue = True
                    Try
                        MyBase.Value = CDate(value)
                    Finally
                        _settingValue = False
                    End Try
                    Format = DateTimePickerFormat.Short
                End If
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The chosen date; Date.MinValue while empty.</summary>
        Public Property DateTime As Date
            Get
                Return If(_editValue Is Nothing, Date.MinValue, CDate(_editValue))
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property

        Private Sub ShowEmpty()
            Format = DateTimePickerFormat.Custom
            CustomFormat = " "
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If Not _settingValue Then EditValue = MyBase.Value.Date
            MyBase.OnValueChanged(e)
        End Sub

        ''' <summary>Picking the date the empty box already held still fills the box.</summary>
        Protected Overrides Sub OnCloseUp(e As EventArgs)
            If _editValue Is Nothing Then EditValue = MyBase.Value.Date
            MyBase.OnCloseUp(e)
        End Sub

        Private Sub ShowButtons()
            For Each b In _glyphButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            _glyphButtons.Clear()
            For Each eb In Properties.Buttons
                If eb.IsDropDown OrElse Not eb.Visible Then Continue For
                Dim pressed = eb
                Dim b As New Button With {.Text = If(eb.Caption <> "", eb.Caption, "..."), .Dock = DockStyle.Right, .Enabled = eb.Enabled,
                                          .TabStop = False, .Cursor = Cursors.Default, .FlatStyle = FlatStyle.Flat}
                b.FlatAppearance.BorderSize = 0
                b.Width = Math.Max(18, TextRenderer.MeasureText(b.Text, b.Font).Width + 6)
                AddHandler b.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(pressed))
                _glyphButtons.Add(b)
                Controls.Add(b)
            Next
        End Sub
    End Class

    ''' <summary>Drop-down list editor on a ComboBox; Properties.Items is its list.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox(Me)
        End Sub
    End Class

End Namespace
