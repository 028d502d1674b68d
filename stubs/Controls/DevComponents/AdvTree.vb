' Stand-in for the DevComponents AdvTree tree control (AdvTree, Node, ColumnHeader, NodeConnector) built on the WinForms TreeView.
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree

    ''' <summary>Width of a tree column in pixels.</summary>
    Public Class ColumnWidth
        Public Property Absolute As Integer
        ''' <summary>True sizes the column to its content.</summary>
        Public Property AutoSize As Boolean
    End Class

    ''' <summary>A further column of a node: its text.</summary>
    Public Class Cell
        Public Property Text As String = ""
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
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
        ''' <summary>The node's columns; the first is the node text itself.</summary>
        Public ReadOnly Property Cells As New List(Of Cell) From {New Cell()}

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            MyBase.New(text)
            Cells(0).Text = text
        End Sub
    End Class

    ''' <summary>The top nodes of an AdvTree, typed as Node.</summary>
    Public Class NodeCollection
        Implements IEnumerable(Of Node)
        Private ReadOnly _nodes As TreeNodeCollection

        Friend Sub New(nodes As TreeNodeCollection)
            _nodes = nodes
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Node
            Get
                Return CType(_nodes(index), Node)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _nodes.Count
            End Get
        End Property

        Public Function Add(node As Node) As Integer
            Return _nodes.Add(node)
        End Function

        Public Sub Clear()
            _nodes.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Node) Implements IEnumerable(Of Node).GetEnumerator
            Return _nodes.Cast(Of Node)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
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
        ''' <summary>The column headings of the top level.</summary>
        Public ReadOnly Property Columns As New List(Of ColumnHeader)

        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                Return New NodeCollection(MyBase.Nodes)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
