' Stand-in for the DevComponents DotNetBar form, button, label and panels (OfficeForm, ButtonX, LabelX, PanelEx, Controls.GroupPanel) built on their WinForms counterparts.
Namespace DevComponents.DotNetBar

    ''' <summary>Office-styled form; a plain Form with the glass setting held.</summary>
    Public Class OfficeForm
        Inherits Form
        Public Property EnableGlass As Boolean = True
    End Class

    ''' <summary>Button with DotNetBar looks (colour table, shape, symbol) held as values.</summary>
    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property ImagePosition As eImagePosition
        Public Property Shape As ShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color = Color.Empty
        Public Property SymbolSize As Single
        ''' <summary>Items of the button's drop-down menu, opened from the arrow at its right edge.</summary>
        Public ReadOnly Property SubItems As New BaseItemCollection

        Private Const ArrowWidth As Integer = 14
        Private _onArrow As Boolean
        Private _menu As ContextMenuStrip

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _onArrow = SubItems.Count > 0 AndAlso e.X >= Width - ArrowWidth
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A click on the arrow opens the menu instead of clicking the button.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            If _onArrow Then
                _onArrow = False
                ShowSubItems()
                Return
            End If
            MyBase.OnClick(e)
        End Sub

        ''' <summary>Shows the visible sub-items as a menu below the button; choosing one clicks that item.</summary>
        Private Sub ShowSubItems()
            If _menu IsNot Nothing Then _menu.Dispose()
            _menu = New ContextMenuStrip
            For Each it In SubItems
                If Not it.Visible Then Continue For
                Dim item = TryCast(it, ButtonItem)
                AddHandler _menu.Items.Add(it.Text).Click, Sub() item?.PerformClick()
            Next
            _menu.Show(Me, New Point(0, Height))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SubItems.Count = 0 Then Return
            Dim x = Width - ArrowWidth
            Dim y = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, x, 4, x, Height - 5)
            e.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(x + 3, y - 2), New Point(x + 10, y - 2), New Point(x + 6, y + 2)})
        End Sub
    End Class

    ''' <summary>An entry of a ButtonX drop-down menu.</summary>
    Public Class ButtonItem
        Inherits BaseItem

        Public Event Click As EventHandler
        Public Property Enabled As Boolean = True
        Public Property AutoExpandOnClick As Boolean
        ''' <summary>A separator line before the item (only held).</summary>
        Public Property BeginGroup As Boolean
        ''' <summary>The items of the menu this item opens (a ContextMenuBar's popup).</summary>
        Public ReadOnly Property SubItems As New BaseItemCollection

        ''' <summary>The sub-items as a WinForms menu; choosing an enabled one clicks it.</summary>
        Friend Function ToMenu() As ContextMenuStrip
            Dim menu As New ContextMenuStrip
            For Each it In SubItems
                If Not it.Visible Then Continue For
                Dim item = TryCast(it, ButtonItem)
                Dim mi = menu.Items.Add(it.Text)
                mi.Enabled = item Is Nothing OrElse item.Enabled
                AddHandler mi.Click, Sub() item?.PerformClick()
            Next
            Return menu
        End Function

        ''' <summary>Raises Click, as choosing the item in the menu does.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Items of a ribbon left in the designer file (only held).</summary>
    Public Class ItemContainer
        Inherits BaseItem
    End Class

    Public Class GalleryContainer
        Inherits BaseItem
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    Public Class ApplicationButton
        Inherits ButtonItem
    End Class

    ''' <summary>
    ''' Holds popup menus (ButtonItems in Items) and puts one on a control with SetContextMenuEx:
    ''' a right click on the control opens the item's SubItems; the bar itself is not shown.
    ''' </summary>
    Public Class ContextMenuBar
        Inherits Control
        Implements ISupportInitialize
        Public ReadOnly Property Items As New BaseItemCollection
        Public Property AntiAlias As Boolean
        Public Property DockSide As eDockSide
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub SetVisibleCore(value As Boolean)
            MyBase.SetVisibleCore(False)
        End Sub

        ''' <summary>Sets (or with Nothing removes) the popup of ctrl.</summary>
        Public Sub SetContextMenuEx(ctrl As Control, item As BaseItem)
            Dim old = ctrl.ContextMenuStrip
            Dim button = TryCast(item, ButtonItem)
            ctrl.ContextMenuStrip = If(button Is Nothing, Nothing, button.ToMenu())
            If old IsNot Nothing AndAlso old IsNot ctrl.ContextMenuStrip Then old.Dispose()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Label whose TextAlignment and FontBold change how the text is drawn.</summary>
    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Symbol As String = ""
        Public Property SymbolSize As Single

        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(value As StringAlignment)
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(value As Boolean)
                Font = New Font(Font, If(value, Font.Style Or FontStyle.Bold, Font.Style And Not FontStyle.Bold))
            End Set
        End Property

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub
    End Class

    ''' <summary>Panel that shows its Text (aligned by Style.Alignment) and a single-line border when Style.Border asks for one.</summary>
    Public Class PanelEx
        Inherits Panel
        Public Property CanvasColor As Color = SystemColors.Control
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color = Color.Empty
        Public ReadOnly Property Style As New ItemStyle

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Style.Border <> eBorderType.None Then
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End If
            If Text <> "" Then
                Using sf As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = StringAlignment.Center}
                    Using br As New SolidBrush(ForeColor)
                        e.Graphics.DrawString(Text, Font, br, ClientRectangle, sf)
                    End Using
                End Using
            End If
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    ''' <summary>TextBox with a DotNetBar border style, a watermark shown while it is empty and up to two custom buttons at its right edge.</summary>
    Public Class TextBoxX
        Inherits TextBox
        Private _watermark As String = ""

        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New Global.DevComponents.Editors.InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New Global.DevComponents.Editors.InputButtonSettings
        ''' <summary>When True, Enter in the box does not beep.</summary>
        Public Property PreventEnterBeep As Boolean
        ''' <summary>HideOnFocus hides the watermark while the box has focus; HideOnKeyPress only once text is typed.</summary>
        Public Property WatermarkBehavior As eWatermarkBehavior

        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler

        Public Sub New()
            AddInputButton(ButtonCustom2, "...", Sub() RaiseEvent ButtonCustom2Click(Me, EventArgs.Empty))
            AddInputButton(ButtonCustom, "...", Sub() RaiseEvent ButtonCustomClick(Me, EventArgs.Empty))
        End Sub

        ''' <summary>Grey text shown while the box is empty.</summary>
        Public Property WatermarkText As String
            Get
                Return _watermark
            End Get
            Set(value As String)
                _watermark = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Adds a button docked at the right edge, shown while settings.Visible is set; its caption is settings.Text, else fallback.</summary>
        Protected Sub AddInputButton(settings As Global.DevComponents.Editors.InputButtonSettings, fallback As String, onClick As Action)
            Dim b As New Button With {.Dock = DockStyle.Right, .Visible = False, .TabStop = False, .Cursor = Cursors.Default, .FlatStyle = FlatStyle.Flat}
            b.FlatAppearance.BorderSize = 0
            AddHandler b.Click, Sub() onClick()
            settings.Changed =
                Sub()
                    b.Text = If(settings.Text <> "", settings.Text, fallback)
                    b.Width = Math.Max(18, TextRenderer.MeasureText(b.Text, b.Font).Width + 6)
                    b.Visible = settings.Visible
                End Sub
            settings.Changed()
            Controls.Add(b)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            Const WM_PAINT As Integer = &HF
            If m.Msg <> WM_PAINT OrElse _watermark = "" OrElse TextLength > 0 Then Return
            If Focused AndAlso WatermarkBehavior = eWatermarkBehavior.HideOnFocus Then Return
            Using g = CreateGraphics()
                TextRenderer.DrawText(g, _watermark, Font, New Point(1, 1), SystemColors.GrayText)
            End Using
        End Sub
    End Class

    ''' <summary>Text box whose drop-down button shows DropDownControl below it (for example a CheckedListBox the form reads back into Text).</summary>
    Public Class TextBoxDropDown
        Inherits TextBoxX
        Private _dropDownControl As Control
        Private _popup As ToolStripDropDown

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonDropDown As New Global.DevComponents.Editors.InputButtonSettings
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            AddInputButton(ButtonDropDown, ChrW(&H25BC), AddressOf ShowDropDown)
        End Sub

        ''' <summary>The control shown in the drop-down; it stays hidden where it is placed until the drop-down opens.</summary>
        Public Property DropDownControl As Control
            Get
                Return _dropDownControl
            End Get
            Set(value As Control)
                _dropDownControl = value
                If _popup IsNot Nothing Then _popup.Dispose()
                _popup = Nothing
                If value IsNot Nothing Then value.Visible = False
            End Set
        End Property

        Private Sub ShowDropDown()
            If _dropDownControl Is Nothing Then Return
            If _popup Is Nothing Then
                _dropDownControl.Parent?.Controls.Remove(_dropDownControl)
                _popup = New ToolStripDropDown With {.Padding = Padding.Empty}
                _popup.Items.Add(New ToolStripControlHost(_dropDownControl) With {.Margin = Padding.Empty, .AutoSize = False, .Size = _dropDownControl.Size})
            End If
            _dropDownControl.Visible = True
            _popup.Show(Me, New Point(0, Height))
        End Sub
    End Class

    ''' <summary>Progress bar that can show its Text over the bar; Value is kept within Minimum and Maximum.</summary>
    Public Class ProgressBarX
        Inherits ProgressBar
        Private _textVisible As Boolean

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(value As Boolean)
                _textVisible = value
                Invalidate()
            End Set
        End Property

        <Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Public Shadows Property Value As Integer
            Get
                Return MyBase.Value
            End Get
            Set(v As Integer)
                MyBase.Value = Math.Max(Minimum, Math.Min(Maximum, v))
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            Const WM_PAINT As Integer = &HF
            If m.Msg <> WM_PAINT OrElse Not _textVisible OrElse Text = "" Then Return
            Using g = CreateGraphics()
                TextRenderer.DrawText(g, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End Using
        End Sub
    End Class

    ''' <summary>ComboBox that holds ComboItem entries (or plain text) and draws them itself when owner-drawn.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        ''' <summary>Comma-separated data columns shown side by side in each drop-down row of a bound list.</summary>
        Public Property DropDownColumns As String = ""
        ''' <summary>Headings of those columns, one a line (held).</summary>
        Public Property DropDownColumnsHeaders As String = ""

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim item = Items(e.Index)
                Dim row = TryCast(item, DataRowView)
                Dim cols = DropDownColumns.Split(","c).Select(Function(c) c.Trim()).Where(Function(c) c <> "").ToArray()
                If row IsNot Nothing AndAlso cols.Length > 0 AndAlso (e.State And DrawItemState.ComboBoxEdit) = 0 Then
                    Dim w = e.Bounds.Width \ cols.Length
                    For i = 0 To cols.Length - 1
                        Dim r As New Rectangle(e.Bounds.X + i * w, e.Bounds.Y, w, e.Bounds.Height)
                        Dim v = If(row.DataView.Table.Columns.Contains(cols(i)), row(cols(i)), "")
                        TextRenderer.DrawText(e.Graphics, Convert.ToString(v), e.Font, r, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                    Next
                Else
                    TextRenderer.DrawText(e.Graphics, GetItemText(item), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End If
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>CheckBox whose CheckValue is "Y" when checked and "N" when not.</summary>
    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Private _checkBoxStyle As eCheckBoxStyle

        ''' <summary>RadioButton: a click only checks the box, and checking it unchecks the other radio-style boxes of the same parent.</summary>
        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _checkBoxStyle
            End Get
            Set(value As eCheckBoxStyle)
                _checkBoxStyle = value
                AutoCheck = (value <> eCheckBoxStyle.RadioButton)
            End Set
        End Property

        ''' <summary>Click is raised before the click changes the state (a Click handler reads the state the user clicked on).</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim toggles As Boolean = AutoCheck
            AutoCheck = False
            MyBase.OnClick(e)
            AutoCheck = toggles
            If _checkBoxStyle = eCheckBoxStyle.RadioButton Then Checked = True Else If toggles Then Checked = Not Checked
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso _checkBoxStyle = eCheckBoxStyle.RadioButton AndAlso Parent IsNot Nothing Then
                For Each c In Parent.Controls.OfType(Of CheckBoxX)()
                    If c IsNot Me AndAlso c.CheckBoxStyle = eCheckBoxStyle.RadioButton Then c.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Raised after CheckValue changed (each time Checked changes).</summary>
        Public Event CheckValueChanged As EventHandler

        Public Property CheckValue As Object
            Get
                Return If(Checked, "Y", "N")
            End Get
            Set(value As Object)
                Checked = String.Equals(CStr(If(value, "")), "Y")
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    ''' <summary>Panel grouping controls, with a single-line border when Style.BorderTop asks for one; the other looks are held.</summary>
    Public Class GroupPanel
        Inherits Panel
        Public Property CanvasColor As Color = SystemColors.Control
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color = Color.Empty
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Style.BorderTop <> eStyleBorderType.None Then
                ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End If
        End Sub
    End Class

End Namespace
