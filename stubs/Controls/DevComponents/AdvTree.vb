' Stand-in for the DevComponents AdvTree tree control (AdvTree, Node, ColumnHeader, NodeConnector) built on the WinForms TreeView.
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree

    ''' <summary>Width of a tree column in pixels.</summary>
    Public Class ColumnWidth
        Public Property Absolute As Integer
    End Class

    ''' <summary>A column heading shown over a node's child nodes.</summary>
    Public Class ColumnHeader
        Public Property Text As String = ""
        Public ReadOnly Property Width As New ColumnWidth
    End Class

    ''' <summary>A tree node with column headings for its children.</summary>
    Public Class Node
        Inherits TreeNode
        Public ReadOnly Property NodesColumns As New List(Of ColumnHeader)
    End Class

    ''' <summary>Line style between nodes (only held).</summary>
    Public Class NodeConnector
        Public Property LineColor As Color = SystemColors.ControlText
    End Class

    ''' <summary>Tree control; the styles and connector it is given are only held.</summary>
    Public Class AdvTree
        Inherits TreeView
        Implements ISupportInitialize

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property Styles As New List(Of ElementStyle)
        Public Property NodeStyle As ElementStyle
        Public Property NodesConnector As NodeConnector
        Public Property LicenseKey As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
