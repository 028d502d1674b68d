' Stand-in for the DevComponents DotNetBar form, button, label and panel (OfficeForm, ButtonX, LabelX, PanelEx) built on their WinForms counterparts.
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

    ''' <summary>TextBox with a DotNetBar border style and optional custom buttons (held as settings).</summary>
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New Global.DevComponents.Editors.InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New Global.DevComponents.Editors.InputButtonSettings
        ''' <summary>When True, Enter in the box does not beep.</summary>
        Public Property PreventEnterBeep As Boolean

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) Then e.Handled = True
        End Sub
    End Class

    ''' <summary>ComboBox that holds ComboItem entries (or plain text) and draws them itself when owner-drawn.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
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

End Namespace
