' Stand-in for the DevComponents DotNetBar TabControl (TabControl, TabItem, TabControlPanel): drawn tabs that select on click, each showing its attached panel.
Namespace DevComponents.DotNetBar

    ''' <summary>Tab background colours of a TabControl (only held).</summary>
    Public Class TabColorScheme
        Public Property TabBackground As Color
        Public Property TabBackground2 As Color
    End Class

    ''' <summary>One tab; AttachedControl is the panel shown while the tab is selected.</summary>
    Public Class TabItem
        Inherits PanelTabItem

        Public Sub New(Optional container As IContainer = Nothing)
        End Sub
    End Class

    ''' <summary>Tabs on top, each showing its attached TabControlPanel.</summary>
    Public Class TabControl
        Inherits SuperTabBase

        Public ReadOnly Property ColorScheme As New TabColorScheme
        Public Property CanReorderTabs As Boolean
        Public Property TabLayoutType As eTabLayoutType
        ''' <summary>Raised after another tab became the selected one.</summary>
        Public Shadows Event SelectedTabChanged As EventHandler(Of TabStripTabChangedEventArgs)

        Protected Overrides Sub OnSelectedTabChanged(oldTab As BaseItem)
            RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs(TryCast(oldTab, TabItem), SelectedTab))
        End Sub

        Public Shadows Property SelectedTab As TabItem
            Get
                Dim i = SelectedTabIndex
                Return If(i >= 0, TryCast(Tabs(i), TabItem), Nothing)
            End Get
            Set(value As TabItem)
                SelectedTabIndex = Tabs.IndexOf(value)
            End Set
        End Property
    End Class

    ''' <summary>The tab selected before and the one selected now.</summary>
    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs
        Public Sub New(oldTab As TabItem, newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub
        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem
    End Class

    ''' <summary>The page of a TabControl tab; its style colours are only held.</summary>
    Public Class TabControlPanel
        Inherits Panel
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ItemStyle
        Public Property TabItem As TabItem
    End Class

End Namespace
