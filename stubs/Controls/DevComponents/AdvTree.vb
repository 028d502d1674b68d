' Stand-in for the DevComponents AdvTree tree control (AdvTree, Node, Cell, ColumnHeader, NodeConnector) built on the WinForms TreeView.
Imports DevComponents.DotNetBar

Namespace DevComponents.AdvTree

    ''' <summary>Width of a tree column in pixels.</summary>
    Public Class ColumnWidth
        Public Property Absolute As Integer
        ''' <summary>True sizes the column to its content.</summary>
        Public Property AutoSize As Boolean
    End Class

    ''' <summary>When a node shows its expand button.</summary>
    Public Enum eNodeExpandVisibility
        Auto
        Visible
        Hidden
    End Enum

    ''' <summary>A column of a node: its text and check box. Cell 0 is the node's own text and check box.</summary>
    Public Class Cell
        Private _text As String = ""
        Private _checked As Boolean
        Friend Node As Node
        Friend IsOwn As Boolean

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            _text = If(text, "")
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                Node?.ShowText()
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                If IsOwn AndAlso Node IsNot Nothing Then Return Node.Checked
                Return _checked
            End Get
            Set(value As Boolean)
                If IsOwn AndAlso Node IsNot Nothing Then Node.Checked = value Else _checked = value
            End Set
        End Property
    End Class

    ''' <summary>The cells of a node; the first is the node's own.</summary>
    Public Class CellCollection
        Inherits ObjectModel.Collection(Of Cell)
        Private ReadOnly _node As Node

        Friend Sub New(node As Node)
            _node = node
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Cell)
            item.Node = _node
            MyBase.InsertItem(index, item)
            _node.ShowText()
        End Sub
    End Class

    ''' <summary>A column heading shown over a node's child nodes.</summary>
    Public Class ColumnHeader
        Public Property Text As String = ""
        Public ReadOnly Property Width As New ColumnWidth
    End Class

    ''' <summary>
    ''' A tree node with cells (shown side by side) and column headings for its children. A node whose
    ''' ExpandVisibility is Visible shows its expand button before it has children, so that they can be
    ''' loaded in BeforeExpand.
    ''' </summary>
    Public Class Node
        Inherits TreeNode
        Private _expandVisibility As eNodeExpandVisibility

        Public ReadOnly Property NodesColumns As New List(Of ColumnHeader)
        ''' <summary>The node's columns; the first is the node text itself.</summary>
        Public ReadOnly Property Cells As CellCollection
        Public Property CheckBoxVisible As Boolean

        Public Sub New()
            Cells = New CellCollection(Me)
            Cells.Add(New Cell() With {.IsOwn = True})
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Public Shadows Property Text As String
            Get
                Return Cells(0).Text
            End Get
            Set(value As String)
                Cells(0).Text = value
            End Set
        End Property

        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                Return New NodeCollection(MyBase.Nodes)
            End Get
        End Property

        Public Property ExpandVisibility As eNodeExpandVisibility
            Get
                Return _expandVisibility
            End Get
            Set(value As eNodeExpandVisibility)
                _expandVisibility = value
                Nodes.SetPlaceholder(value = eNodeExpandVisibility.Visible)
            End Set
        End Property

        ''' <summary>What the tree shows: the texts of the cells that hold one.</summary>
        Friend Sub ShowText()
            MyBase.Text = String.Join("  ", Cells.Select(Function(c) c.Text).Where(Function(t) t <> ""))
        End Sub

        ''' <summary>The texts of all cells joined by commas (cell 0 first).</summary>
        Public Overrides Function ToString() As String
            Return String.Join(",", Cells.Select(Function(c) c.Text))
        End Function
    End Class

    ''' <summary>
    ''' Nodes of an AdvTree or of a node, typed as Node. The empty TreeNode that keeps an expand button
    ''' on a node without children is not one of them.
    ''' </summary>
    Public Class NodeCollection
        Implements IEnumerable(Of Node)
        Private ReadOnly _nodes As TreeNodeCollection

        Friend Sub New(nodes As TreeNodeCollection)
            _nodes = nodes
        End Sub

        Private ReadOnly Property Items As List(Of Node)
            Get
                Return _nodes.OfType(Of Node)().ToList()
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Node
            Get
                Return Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function Add(node As Node) As Integer
            SetPlaceholder(False)
            Return _nodes.Add(node)
        End Function

        Public Sub Clear()
            _nodes.Clear()
        End Sub

        Friend Sub SetPlaceholder(show As Boolean)
            Dim holders = _nodes.Cast(Of TreeNode)().Where(Function(n) Not TypeOf n Is Node).ToList()
            If show AndAlso holders.Count = 0 AndAlso _nodes.Count = 0 Then _nodes.Add(New TreeNode())
            If Not show Then holders.ForEach(Sub(h) h.Remove())
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Node) Implements IEnumerable(Of Node).GetEnumerator
            Return Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Line style between nodes (only held).</summary>
    Public Class NodeConnector
        Public Property LineColor As Color = SystemColors.ControlText
    End Class

    ''' <summary>The node clicked and the mouse button.</summary>
    Public Class TreeNodeMouseEventArgs
        Inherits MouseEventArgs
        Public Sub New(node As Node, e As MouseEventArgs)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As Node
    End Class

    ''' <summary>The node about to expand; Cancel keeps it closed.</summary>
    Public Class AdvTreeNodeCancelEventArgs
        Inherits CancelEventArgs
        Public Sub New(node As Node)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As Node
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

        Public Event NodeClick As EventHandler(Of TreeNodeMouseEventArgs)
        Public Event NodeDoubleClick As EventHandler(Of TreeNodeMouseEventArgs)
        Public Shadows Event BeforeExpand As EventHandler(Of AdvTreeNodeCancelEventArgs)

        Public Shadows ReadOnly Property Nodes As NodeCollection
            Get
                Return New NodeCollection(MyBase.Nodes)
            End Get
        End Property

        Public Sub New()
            CheckBoxes = True
        End Sub

        ''' <summary>Raises BeforeExpand; a node whose expand button was kept without children loses it when none came.</summary>
        Protected Overrides Sub OnBeforeExpand(e As TreeViewCancelEventArgs)
            MyBase.OnBeforeExpand(e)
            Dim node = TryCast(e.Node, Node)
            If node Is Nothing Then Return
            Dim args As New AdvTreeNodeCancelEventArgs(node)
            RaiseEvent BeforeExpand(Me, args)
            e.Cancel = args.Cancel
            node.Nodes.SetPlaceholder(False)
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim node = TryCast(e.Node, Node)
            If node IsNot Nothing Then RaiseEvent NodeClick(Me, New TreeNodeMouseEventArgs(node, e))
        End Sub

        Protected Overrides Sub OnNodeMouseDoubleClick(e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseDoubleClick(e)
            Dim node = TryCast(e.Node, Node)
            If node IsNot Nothing Then RaiseEvent NodeDoubleClick(Me, New TreeNodeMouseEventArgs(node, e))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
