' Stand-in for the DevComponents DotNetBar tab controls (SuperTabControl, SuperTabStrip, SuperTabItem, SuperTabControlPanel): drawn tabs that select on click.
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    ''' <summary>An item of a DotNetBar strip or box.</summary>
    Public Class BaseItem
        Private _text As String = ""
        Friend Owner As Control

        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property GlobalItem As Boolean = True
        Public Property Visible As Boolean = True

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>A list of items with AddRange.</summary>
    Public Class BaseItemCollection
        Inherits Collection(Of BaseItem)

        Public Sub AddRange(items As BaseItem())
            For Each it In items
                Add(it)
            Next
        End Sub
    End Class

    ''' <summary>The menu and close boxes of a tab strip (only held).</summary>
    Public Class SuperTabControlBox
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public ReadOnly Property MenuBox As New BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property SubItems As New BaseItemCollection
    End Class

    ''' <summary>A tab of a SuperTabBase; AttachedControl is the panel shown while the tab is selected.</summary>
    Public MustInherit Class PanelTabItem
        Inherits BaseItem
        Private _attached As Control

        Public Property AttachedControl As Control
            Get
                Return _attached
            End Get
            Set(value As Control)
                _attached = value
                Dim tabs = TryCast(Owner, SuperTabBase)
                If tabs IsNot Nothing Then tabs.ShowSelectedPanel()
            End Set
        End Property
    End Class

    ''' <summary>One tab of a SuperTabControl or SuperTabStrip.</summary>
    Public Class SuperTabItem
        Inherits PanelTabItem
    End Class

    ''' <summary>Holds the tabs, draws them along one side and selects the one clicked.</summary>
    Public MustInherit Class SuperTabBase
        Inherits Panel
        Implements ISupportInitialize

        Private _selectedIndex As Integer = -1
        Private _alignment As eTabStripAlignment = eTabStripAlignment.Top
        Private _tabFont As Font
        Private _selectedTabFont As Font

        Public ReadOnly Property Tabs As New TabCollection(Me)
        ''' <summary>
        ''' The menu and close boxes are never drawn or clicked in this stub, while DotNetBar shows
        ''' them at the end of the tab strip when they are visible.
        ''' </summary>
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        ''' <summary>
        ''' Only stored here, so tabs can't be dragged into a new order in this stub, whereas
        ''' DotNetBar lets the user reorder tabs by dragging when this is set.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean

        ''' <summary>Raised with the clicked tab as sender, after it became the selected tab.</summary>
        Public Event ItemClick(sender As Object, e As EventArgs)
        ''' <summary>Raised after another tab became the selected one (by click or by SelectedTabIndex).</summary>
        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)

        Public Class TabCollection
            Inherits BaseItemCollection
            Private ReadOnly _owner As SuperTabBase

            Friend Sub New(owner As SuperTabBase)
                _owner = owner
            End Sub

            Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
                MyBase.InsertItem(index, item)
                item.Owner = _owner
                _owner.TabsChanged()
            End Sub

            Protected Overrides Sub RemoveItem(index As Integer)
                Me(index).Owner = Nothing
                MyBase.RemoveItem(index)
                _owner.TabsChanged()
            End Sub

            Protected Overrides Sub ClearItems()
                For Each it In Me
                    it.Owner = Nothing
                Next
                MyBase.ClearItems()
                _owner.TabsChanged()
            End Sub
        End Class

        Protected Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            UpdateHeaderPadding()
        End Sub

        Public Property TabFont As Font
            Get
                Return If(_tabFont, Font)
            End Get
            Set(value As Font)
                _tabFont = value
                UpdateHeaderPadding()
            End Set
        End Property

        Public Property SelectedTabFont As Font
            Get
                Return If(_selectedTabFont, TabFont)
            End Get
            Set(value As Font)
                _selectedTabFont = value
                Invalidate()
            End Set
        End Property

        Public Property TabAlignment As eTabStripAlignment
            Get
                Return _alignment
            End Get
            Set(value As eTabStripAlignment)
                _alignment = value
                UpdateHeaderPadding()
            End Set
        End Property

        ''' <summary>Index of the selected tab; it may be set before the tabs are added.</summary>
        Public Property SelectedTabIndex As Integer
            Get
                Return If(_selectedIndex < Tabs.Count, _selectedIndex, -1)
            End Get
            Set(value As Integer)
                If value = _selectedIndex Then Return
                Dim old = SelectedTab
                _selectedIndex = value
                ShowSelectedPanel()
                Invalidate()
                RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(old, SelectedTab))
                OnSelectedTabChanged(old)
            End Set
        End Property

        Public Property SelectedTab As SuperTabItem
            Get
                Dim i = SelectedTabIndex
                Return If(i >= 0, TryCast(Tabs(i), SuperTabItem), Nothing)
            End Get
            Set(value As SuperTabItem)
                SelectedTabIndex = Tabs.IndexOf(value)
            End Set
        End Property

        Private ReadOnly Property Vertical As Boolean
            Get
                Return _alignment = eTabStripAlignment.Left OrElse _alignment = eTabStripAlignment.Right
            End Get
        End Property

        Private ReadOnly Property HeaderThickness As Integer
            Get
                Return TabFont.Height + 10
            End Get
        End Property

        ''' <summary>Keeps docked children clear of the tab row.</summary>
        Private Sub UpdateHeaderPadding()
            Dim h = HeaderThickness
            Select Case _alignment
                Case eTabStripAlignment.Top : Padding = New Padding(0, h, 0, 0)
                Case eTabStripAlignment.Bottom : Padding = New Padding(0, 0, 0, h)
                Case eTabStripAlignment.Left : Padding = New Padding(h, 0, 0, 0)
                Case Else : Padding = New Padding(0, 0, h, 0)
            End Select
            Invalidate()
        End Sub

        ''' <summary>Called after the selected tab changed, with the tab selected before.</summary>
        Protected Overridable Sub OnSelectedTabChanged(oldTab As BaseItem)
        End Sub

        Friend Sub TabsChanged()
            ShowSelectedPanel()
            Invalidate()
        End Sub

        ''' <summary>Shows the panel of the selected tab and hides the panels of the others.</summary>
        Friend Sub ShowSelectedPanel()
            Dim i = SelectedTabIndex
            Dim sel = If(i >= 0, Tabs(i), Nothing)
            For Each it In Tabs
                Dim p = TryCast(it, PanelTabItem)?.AttachedControl
                If p IsNot Nothing Then p.Visible = (it Is sel)
            Next
        End Sub

        ''' <summary>Screen area of each tab, in order.</summary>
        Private Function TabBounds() As List(Of Rectangle)
            Dim list As New List(Of Rectangle)
            Dim pos = 0
            Dim h = HeaderThickness
            Using g = CreateGraphics()
                For Each it In Tabs
                    If Not Vertical Then
                        Dim w = TextRenderer.MeasureText(g, it.Text, SelectedTabFont).Width + 16
                        Dim y = If(_alignment = eTabStripAlignment.Top, 0, ClientSize.Height - h)
                        list.Add(New Rectangle(pos, y, w, h))
                        pos += w
                    Else
                        Dim x = If(_alignment = eTabStripAlignment.Left, 0, ClientSize.Width - h)
                        Dim w = If(Controls.Count = 0, ClientSize.Width, h)
                        list.Add(New Rectangle(If(Controls.Count = 0, 0, x), pos, w, h))
                        pos += h
                    End If
                Next
            End Using
            Return list
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim rects = TabBounds()
            For i = 0 To rects.Count - 1
                Dim r = rects(i)
                Dim sel = (i = SelectedTabIndex)
                Using br As New SolidBrush(If(sel, SystemColors.Window, SystemColors.ControlLight))
                    e.Graphics.FillRectangle(br, r)
                End Using
                ControlPaint.DrawBorder(e.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
                TextRenderer.DrawText(e.Graphics, Tabs(i).Text, If(sel, SelectedTabFont, TabFont), r, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim rects = TabBounds()
            For i = 0 To rects.Count - 1
                If rects(i).Contains(e.Location) Then
                    SelectedTabIndex = i
                    RaiseEvent ItemClick(Tabs(i), EventArgs.Empty)
                    Exit For
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Tabs on top, each showing its attached SuperTabControlPanel.</summary>
    Public Class SuperTabControl
        Inherits SuperTabBase
        ''' <summary>
        ''' TabStripColor and TabStyle are only stored here, and OnPaint always uses system colours
        ''' and plain rectangles, whereas in DotNetBar they set the colours and shape of the drawn
        ''' tabs.
        ''' </summary>
        Public Property TabStripColor As Rendering.SuperTabColorTable
        Public Property TabStyle As eSuperTabStyle
    End Class

    ''' <summary>A strip of tabs without pages; the form reacts to ItemClick.</summary>
    Public Class SuperTabStrip
        Inherits SuperTabBase
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property AutoSelectAttachedControl As Boolean = True
        Public Property ContainerControlProcessDialogKey As Boolean
        ''' <summary>
        ''' Never drawn in this stub, since no tab here has a close button; DotNetBar shows this
        ''' image on a tab's close button while the mouse is over it.
        ''' </summary>
        Public Property TabCloseButtonHot As Image
    End Class

    ''' <summary>The tab selected before and the one selected now.</summary>
    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
        Public Sub New(oldValue As BaseItem, newValue As BaseItem)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
        Public ReadOnly Property OldValue As BaseItem
        Public ReadOnly Property NewValue As BaseItem
    End Class

    ''' <summary>The page of a SuperTabControl tab.</summary>
    Public Class SuperTabControlPanel
        Inherits Panel
        Public Property TabItem As SuperTabItem
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Rendering
    ''' <summary>Colours of a tab strip (only held).</summary>
    Public Class SuperTabColorTable
        Public Property Background As SuperTabLinearGradientColorTable
    End Class

    Public Class SuperTabLinearGradientColorTable
        Public Property Colors As Color() = {}
        Public Property GradientAngle As Integer = 90
    End Class
End Namespace
