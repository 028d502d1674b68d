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

    ''' <summary>The page of a TabControl tab; its style colours are only held.</summary>
    Public Class TabControlPanel
        Inherits Panel
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ItemStyle
        Public Property TabItem As TabItem
    End Class

End Namespace
