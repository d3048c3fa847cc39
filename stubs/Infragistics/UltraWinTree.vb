' Stand-in for the Infragistics tree library (Infragistics.Win.UltraWinTree), an outside library no
' package registry serves, built on the WinForms TreeView. A node's style decides how it is
' ticked: CheckBox nodes on their own, Option nodes one per group, Hyperlink and Standard nodes
' not at all. Node keys are unique in a tree.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinTree

    ''' <summary>
    ''' Mimics the tree control on top of the WinForms TreeView. Each node and node collection wraps
    ''' its TreeNode counterpart, and the tree's check handlers apply the style rules. A flag stops
    ''' the unticking of sibling Option nodes from running those handlers again.
    ''' </summary>
    Public Enum NodeStyle
        Standard
        CheckBox
        [Option]
        Hyperlink
    End Enum

    Public Enum ExpandAllType
        Always
    End Enum

    Public Class NodeAppearance
        Private ReadOnly m_Node As UltraTreeNode

        Friend Sub New(ByVal node As UltraTreeNode)
            m_Node = node
        End Sub

        Public Property BackColor() As Color
            Get
                Return m_Node.BackColor
            End Get
            Set(ByVal value As Color)
                m_Node.BackColor = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Settings of one node that override the tree's.
    ''' </summary>
    Public Class Override
        Private ReadOnly m_Node As UltraTreeNode
        Private m_NodeStyle As NodeStyle

        Friend Sub New(ByVal node As UltraTreeNode)
            m_Node = node
        End Sub

        Public Property NodeStyle() As NodeStyle
            Get
                Return m_NodeStyle
            End Get
            Set(ByVal value As NodeStyle)
                m_NodeStyle = value
                If value = NodeStyle.Hyperlink Then
                    m_Node.ForeColor = Color.Blue
                    m_Node.Checked = False
                End If
            End Set
        End Property

        Public ReadOnly Property NodeAppearance() As NodeAppearance
            Get
                Return New NodeAppearance(m_Node)
            End Get
        End Property
    End Class

    Public Class UltraTreeNode
        Inherits TreeNode

        Private ReadOnly m_Override As Override
        Private ReadOnly m_Nodes As TreeNodesCollection

        Public Sub New()
            MyBase.New()
            m_Override = New Override(Me)
            m_Nodes = New TreeNodesCollection(MyBase.Nodes)
        End Sub

        Public Sub New(ByVal key As String, ByVal text As String)
            Me.New()
            Name = key
            Me.Text = text
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return Name
            End Get
        End Property

        Public ReadOnly Property Override() As Override
            Get
                Return m_Override
            End Get
        End Property

        Public Shadows ReadOnly Property Nodes() As TreeNodesCollection
            Get
                Return m_Nodes
            End Get
        End Property

        Public Shadows ReadOnly Property Parent() As UltraTreeNode
            Get
                Return TryCast(MyBase.Parent, UltraTreeNode)
            End Get
        End Property

        ''' <summary>
        ''' The style set on the node.
        ''' </summary>
        Public ReadOnly Property NodeStyleResolved() As NodeStyle
            Get
                ' Only the node's own Override is read, so a style set on a parent or on the tree
                ' never applies here; in Infragistics, NodeStyleResolved also falls back to the
                ' parent's and the tree's overrides.
                Return m_Override.NodeStyle
            End Get
        End Property

        Public Property CheckedState() As CheckState
            Get
                ' Only Checked or Unchecked comes back, and Indeterminate is stored as unticked,
                ' whereas the Infragistics CheckedState keeps the three-state value.
                Return If(Checked, CheckState.Checked, CheckState.Unchecked)
            End Get
            Set(ByVal value As CheckState)
                Checked = (value = CheckState.Checked)
            End Set
        End Property

        ''' <summary>
        ''' Scrolls the node into view; with scrollToTop it becomes the tree's top node.
        ''' </summary>
        Public Sub BringIntoView(Optional ByVal scrollToTop As Boolean = False)
            EnsureVisible()
            If scrollToTop AndAlso Not TreeView Is Nothing Then TreeView.TopNode = Me
        End Sub

        ''' <summary>
        ''' A copy of the node and its child nodes, with their styles.
        ''' </summary>
        Public Shadows Function Clone() As UltraTreeNode
            Dim copy As New UltraTreeNode(Key, Text)
            copy.Tag = Tag
            copy.Checked = Checked
            copy.BackColor = BackColor
            copy.Override.NodeStyle = Override.NodeStyle
            For Each child As UltraTreeNode In m_Nodes
                copy.Nodes.Add(child.Clone())
            Next
            Return copy
        End Function
    End Class

    ''' <summary>
    ''' The child nodes of a tree or node.
    ''' </summary>
    Public Class TreeNodesCollection
        Implements IEnumerable(Of UltraTreeNode)

        Private ReadOnly m_Nodes As TreeNodeCollection

        Friend Sub New(ByVal nodes As TreeNodeCollection)
            m_Nodes = nodes
        End Sub

        ''' <summary>
        ''' Adds a node; a key already used in the tree throws an ArgumentException.
        ''' </summary>
        Public Sub Add(ByVal node As UltraTreeNode)
            CheckKey(node)
            m_Nodes.Add(node)
        End Sub

        Public Sub Insert(ByVal index As Integer, ByVal node As UltraTreeNode)
            CheckKey(node)
            m_Nodes.Insert(index, node)
        End Sub

        Public Sub Remove(ByVal node As UltraTreeNode)
            m_Nodes.Remove(node)
        End Sub

        Public Sub Clear()
            m_Nodes.Clear()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Nodes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return DirectCast(m_Nodes(index), UltraTreeNode)
            End Get
        End Property

        Private Sub CheckKey(ByVal node As UltraTreeNode)
            If String.IsNullOrEmpty(node.Key) Then Exit Sub
            Dim tree As TreeView = Nothing
            ' The tree is found only through a node already in this collection, so the first node
            ' added to any collection is never checked for a duplicate key, while Infragistics
            ' checks keys against the whole tree the collection belongs to.
            If m_Nodes.Count > 0 Then tree = m_Nodes(0).TreeView
            If tree Is Nothing Then Exit Sub
            If tree.Nodes.Find(node.Key, True).Length > 0 Then Throw New ArgumentException("Key already exists, key: " & node.Key)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of UltraTreeNode) Implements IEnumerable(Of UltraTreeNode).GetEnumerator
            Dim list As New List(Of UltraTreeNode)
            For Each node As TreeNode In m_Nodes
                list.Add(DirectCast(node, UltraTreeNode))
            Next
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class SelectedNodesCollection
        Private ReadOnly m_Items As List(Of UltraTreeNode)

        Friend Sub New(ByVal items As List(Of UltraTreeNode))
            m_Items = items
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return m_Items(index)
            End Get
        End Property
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs

        Private ReadOnly m_TreeNode As UltraTreeNode

        Friend Sub New(ByVal node As UltraTreeNode)
            m_TreeNode = node
        End Sub

        Public ReadOnly Property TreeNode() As UltraTreeNode
            Get
                Return m_TreeNode
            End Get
        End Property
    End Class

    Public Class SelectEventArgs
        Inherits EventArgs

        Private ReadOnly m_NewSelections As SelectedNodesCollection

        Friend Sub New(ByVal selections As SelectedNodesCollection)
            m_NewSelections = selections
        End Sub

        Public ReadOnly Property NewSelections() As SelectedNodesCollection
            Get
                Return m_NewSelections
            End Get
        End Property
    End Class

    Public Delegate Sub AfterNodeChangedEventHandler(ByVal sender As Object, ByVal e As NodeEventArgs)
    Public Delegate Sub AfterNodeSelectEventHandler(ByVal sender As Object, ByVal e As SelectEventArgs)

    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize

        Private ReadOnly m_Nodes As TreeNodesCollection
        Private m_Checking As Boolean

        Public Shadows Event AfterCheck As AfterNodeChangedEventHandler
        Public Shadows Event AfterSelect As AfterNodeSelectEventHandler

        Public Sub New()
            MyBase.New()
            CheckBoxes = True
            m_Nodes = New TreeNodesCollection(MyBase.Nodes)
        End Sub

        Public Shadows ReadOnly Property Nodes() As TreeNodesCollection
            Get
                Return m_Nodes
            End Get
        End Property

        Public ReadOnly Property SelectedNodes() As SelectedNodesCollection
            Get
                ' At most one node is returned, the TreeView's single selection, while the
                ' Infragistics SelectedNodes can hold several nodes when multiple selection is
                ' allowed.
                Dim list As New List(Of UltraTreeNode)
                Dim node As UltraTreeNode = TryCast(SelectedNode, UltraTreeNode)
                If Not node Is Nothing Then list.Add(node)
                Return New SelectedNodesCollection(list)
            End Get
        End Property

        Public Shadows Sub ExpandAll()
            MyBase.ExpandAll()
        End Sub

        Public Shadows Sub ExpandAll(ByVal type As ExpandAllType)
            MyBase.ExpandAll()
        End Sub

        ''' <summary>
        ''' Only CheckBox and Option nodes can be ticked.
        ''' </summary>
        Protected Overrides Sub OnBeforeCheck(ByVal e As TreeViewCancelEventArgs)
            MyBase.OnBeforeCheck(e)
            Dim node As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If m_Checking OrElse node Is Nothing Then Exit Sub
            If e.Action <> TreeViewAction.Unknown AndAlso node.NodeStyleResolved <> NodeStyle.CheckBox AndAlso node.NodeStyleResolved <> NodeStyle.Option Then e.Cancel = True
        End Sub

        ''' <summary>
        ''' Ticking an Option node unticks the other Option nodes of its group.
        ''' </summary>
        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            Dim node As UltraTreeNode = TryCast(e.Node, UltraTreeNode)
            If node Is Nothing OrElse m_Checking Then Exit Sub
            If node.Checked AndAlso node.NodeStyleResolved = NodeStyle.Option Then
                m_Checking = True
                Try
                    Dim siblings As TreeNodeCollection = If(e.Node.Parent Is Nothing, MyBase.Nodes, e.Node.Parent.Nodes)
                    For Each sibling As TreeNode In siblings
                        Dim other As UltraTreeNode = TryCast(sibling, UltraTreeNode)
                        If Not other Is node AndAlso Not other Is Nothing AndAlso other.NodeStyleResolved = NodeStyle.Option Then other.Checked = False
                    Next
                Finally
                    m_Checking = False
                End Try
            End If
            RaiseEvent AfterCheck(Me, New NodeEventArgs(node))
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterSelect(Me, New SelectEventArgs(SelectedNodes))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

End Namespace
