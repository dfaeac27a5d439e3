' Represents one tree node holding text, tag, depth, a selection flag, an expand state and two
' child collections. The constructor feeds the Changed events of its Nodes and Items, and the
' MouseDown of its Items, into its own events. The owning NodeCollection subscribes to those
' events, so a change at any depth is passed up level by level to the view's root collection.
' Other code writes mBounds, and it is not assigned here; BoxBounds and HitTest use whatever
' rectangle was last stored in it. Selection is mirrored in the view's SelectedNodes list.
Imports System.ComponentModel

Public Class Node

    ''' <summary>
    ''' ID is the owner collection's count at construction, before the node is added, so with three
    ''' siblings present the new node gets ID 3. After a sibling is removed, a later node can repeat
    ''' an existing ID.
    ''' </summary>
    Public Sub New(ByVal v As TreeListView, ByVal c As NodeCollection)
        mView = v
        mOwnerCollection = c
        mID = mOwnerCollection.Count
        ' Depth is counted from the root collection, whose OwnerNode is Nothing, so a root node is
        ' 0 and its child is 1.
        If c.OwnerNode Is Nothing Then
            mDepth = 0
        Else
            mDepth = c.OwnerNode.Depth + 1
            mParentNode = c.OwnerNode
        End If
        mNodes = New NodeCollection(mView, Me)
        mItems = New ItemCollection(mView, Me)
        AddHandler mNodes.Changed, AddressOf OnChanged
        AddHandler mItems.Changed, AddressOf OnChanged
        AddHandler mItems.MouseDown, AddressOf OnMouseDown
    End Sub

    Private mView As TreeListView
    Private mOwnerCollection As NodeCollection
    Private mParentNode As Node

    Private mID As Int32
    Private mText As String
    Private mTag As Object
    Private mDepth As Int32
    Private mSelected As Boolean = False
    Friend mBounds As Rectangle
    Private mState As NodeState = NodeState.Collapsed

    Public ReadOnly Property View() As TreeListView
        Get
            Return mView
        End Get
    End Property
    Public ReadOnly Property OwnerCollection() As NodeCollection
        Get
            Return mOwnerCollection
        End Get
    End Property
    Public ReadOnly Property ParentNode() As Node
        Get
            Return mParentNode
        End Get
    End Property
    Public ReadOnly Property ID() As Int32
        Get
            Return mID
        End Get
    End Property
    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal Value As String)
            mText = Value
        End Set
    End Property
    Public Property Tag() As Object
        Get
            Return mTag
        End Get
        Set(ByVal Value As Object)
            mTag = Value
        End Set
    End Property
    Public ReadOnly Property Depth() As Int32
        Get
            Return mDepth
        End Get
    End Property
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            ' The early exit stops a node from being added twice to SelectedNodes. It also stops a
            ' removal when the node is not in that list, which would make List.Remove throw.
            If mSelected = Value Then Exit Property
            mSelected = Value
            If mSelected Then
                mView.SelectedNodes.Add(Me)
            Else
                mView.SelectedNodes.Remove(Me)
            End If
        End Set
    End Property
    Public ReadOnly Property State() As NodeState
        Get
            ' A node with no child nodes reports the value 1 instead of its stored state, so the
            ' stored state only matters once children exist.
            If Me.HasChildren = False Then Return 1
            Return mState
        End Get
    End Property
    Public ReadOnly Property Bounds() As Rectangle
        Get
            Return mBounds
        End Get
    End Property
    Public ReadOnly Property BoxBounds() As Rectangle
        Get
            ' The box is a 9-by-9 square placed 11 pixels left of and 4 pixels below the top-left
            ' corner of mBounds; bounds at (32, 76) give a box at (21, 80).
            Return New Rectangle(mBounds.X - 11, mBounds.Y + 4, 9, 9)
        End Get
    End Property
    Public ReadOnly Property BoxShown() As Boolean
        Get
            Return mNodes.Count > 0
        End Get
    End Property

    Private WithEvents mNodes As NodeCollection
    Public ReadOnly Property Nodes() As NodeCollection
        Get
            Return mNodes
        End Get
    End Property
    Private WithEvents mItems As ItemCollection
    Public ReadOnly Property Items() As ItemCollection
        Get
            Return mItems
        End Get
    End Property

    Public ReadOnly Property HasChildren() As Boolean
        Get
            Return mNodes.Count > 0
        End Get
    End Property
    Public Sub Expand()
        mState = NodeState.Expanded
        mView.Invalidate()
    End Sub
    Public Sub Collapse()
        mState = NodeState.Collapsed
        mView.Invalidate()
    End Sub
    Public Sub Remove()
        mOwnerCollection.Remove(Me)
    End Sub

    Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub
    Public Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Protected Friend Sub OnMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub

    Protected Friend Sub HitTest(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim i As Integer
        ' Children are tested first, so one click walks the whole subtree depth-first before this
        ' node checks itself.
        mNodes.HitTest(e)
        ' This node ignores the click when its parent's state shares a bit with
        ' NodeState.Collapsed; a root node has no parent and is always tested.
        If Me.mParentNode Is Nothing = False AndAlso _
            (mParentNode.State And NodeState.Collapsed) Then Exit Sub
        ' The plus/minus box lies left of this node's bounds, so it is tested before them.
        If Me.BoxShown Then

            ' Edges count as inside, so for a box at X 21 with width 9, any X from 21 to 30 hits
            ' and flips the expand state.
            If Not e.X < Me.BoxBounds.X AndAlso _
                Not e.X > Me.BoxBounds.X + Me.BoxBounds.Width AndAlso _
                Not e.Y < Me.BoxBounds.Y AndAlso _
                Not e.Y > Me.BoxBounds.Y + Me.BoxBounds.Height Then
                If Me.mState = NodeState.Expanded Then
                    Collapse()
                Else
                    Expand()
                End If
            End If
        End If
        ' This uses the same inclusive test against mBounds. The box ends at mBounds.X - 2, so
        ' clicking the box changes expansion without also changing selection.
        If e.X < Me.mBounds.X OrElse _
            e.X > Me.mBounds.X + Me.mBounds.Width OrElse _
            e.Y < Me.mBounds.Y OrElse _
            e.Y > Me.mBounds.Y + Me.mBounds.Height Then Exit Sub
        OnMouseDown(Me, e)
        ' Any hit toggles selection.
        Me.Selected = Not Me.Selected
        mView.Invalidate()
        For i = 0 To mItems.Count - 1
            mItems(i).HitTest(e)
        Next i
    End Sub
End Class
