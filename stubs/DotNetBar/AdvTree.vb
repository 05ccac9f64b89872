' Stand-in for the DevComponents AdvTree library (not served by any registry): a tree of nodes
' shown through a plain Windows Forms TreeView.
Imports System.ComponentModel

Namespace DevComponents.AdvTree

    Public Enum eTreeAction
        Code
        Mouse
        Keyboard
    End Enum

    Public Class NodeConnector
        Inherits Component
    End Class

    Public Class NodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Node)
        Private ReadOnly m_Nodes As TreeNodeCollection

        Friend Sub New(ByVal nodes As TreeNodeCollection)
            m_Nodes = nodes
        End Sub

        ''' <summary>
        ''' The action argument is ignored in this stub. In AdvTree it tells the node-insert events
        ''' whether code, mouse or keyboard caused the change, and this stub raises no such events.
        ''' </summary>
        Public Overloads Sub Add(ByVal node As Node, ByVal action As eTreeAction)
            Add(node)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Node)
            MyBase.InsertItem(index, item)
            m_Nodes.Insert(index, item.TreeNode)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            m_Nodes.RemoveAt(index)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            m_Nodes.Clear()
        End Sub
    End Class

    Public Class Node
        Inherits Component

        Friend ReadOnly TreeNode As New TreeNode
        Private ReadOnly m_Nodes As NodeCollection
        Private m_Tag As Object

        Public Sub New()
            TreeNode.Tag = Me
            m_Nodes = New NodeCollection(TreeNode.Nodes)
        End Sub

        Public Property Name As String
        Public Property Tag As Object
            Get
                Return m_Tag
            End Get
            Set(ByVal value As Object)
                m_Tag = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return TreeNode.Text
            End Get
            Set(ByVal value As String)
                TreeNode.Text = value
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return TreeNode.ImageIndex
            End Get
            Set(ByVal value As Integer)
                TreeNode.ImageIndex = value
                TreeNode.SelectedImageIndex = value
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return TreeNode.IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then TreeNode.Expand() Else TreeNode.Collapse()
            End Set
        End Property

        Public ReadOnly Property Nodes As NodeCollection
            Get
                Return m_Nodes
            End Get
        End Property

        Public ReadOnly Property Level As Integer
            Get
                Return TreeNode.Level
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The tree. SelectedIndex is the row of the selected node counting every node above it in
    ''' display order (-1 with none). A mouse button selects the node under it before MouseDown is
    ''' raised; the second press of a double click raises DoubleClick instead. Dragging a node
    ''' raises NodeDragStart.
    ''' </summary>
    Public Class AdvTree
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly m_Tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private ReadOnly m_Nodes As NodeCollection

        Public Shadows Event DoubleClick As EventHandler
        Public Shadows Event MouseDown As MouseEventHandler
        Public Event NodeDragStart As EventHandler

        Public Sub New()
            m_Nodes = New NodeCollection(m_Tree.Nodes)
            Controls.Add(m_Tree)
            AddHandler m_Tree.MouseDown, AddressOf Tree_MouseDown
            AddHandler m_Tree.ItemDrag, Sub(s, e)
                                            m_Tree.SelectedNode = CType(e.Item, TreeNode)
                                            RaiseEvent NodeDragStart(Me, EventArgs.Empty)
                                        End Sub
        End Sub

        Public ReadOnly Property Nodes As NodeCollection
            Get
                Return m_Nodes
            End Get
        End Property

        Public Property ImageList As ImageList
            Get
                Return m_Tree.ImageList
            End Get
            Set(ByVal value As ImageList)
                m_Tree.ImageList = value
            End Set
        End Property

        ''' <summary>
        ''' NodesConnector, NodeStyle and Styles are only stored in this stub, and nothing draws
        ''' with them. AdvTree uses them to draw the connector lines and the node styles.
        ''' </summary>
        Public Property NodesConnector As NodeConnector
        Public Property NodeStyle As DotNetBar.ElementStyle
        Public ReadOnly Property Styles As New List(Of DotNetBar.ElementStyle)

        Public Property SelectedNode As Node
            Get
                If m_Tree.SelectedNode Is Nothing Then Return Nothing
                Return CType(m_Tree.SelectedNode.Tag, Node)
            End Get
            Set(ByVal value As Node)
                m_Tree.SelectedNode = If(value Is Nothing, Nothing, value.TreeNode)
            End Set
        End Property

        Public ReadOnly Property SelectedIndex As Integer
            Get
                If m_Tree.SelectedNode Is Nothing Then Return -1
                Dim row As Integer = 0
                Dim n As TreeNode = If(m_Tree.Nodes.Count > 0, m_Tree.Nodes(0), Nothing)
                Do While n IsNot Nothing
                    If n Is m_Tree.SelectedNode Then Return row
                    row += 1
                    n = n.NextVisibleNode
                Loop
                Return -1
            End Get
        End Property

        Private Sub Tree_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim hit As TreeNode = m_Tree.GetNodeAt(e.Location)
            If hit IsNot Nothing Then m_Tree.SelectedNode = hit
            If e.Clicks = 2 Then
                RaiseEvent DoubleClick(Me, e)
            Else
                RaiseEvent MouseDown(Me, e)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
