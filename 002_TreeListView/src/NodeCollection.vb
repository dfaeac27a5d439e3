' Keeps an ordered list of Node objects, either one level of the tree (with a view and an owner
' node) or the view's selection list (with neither). Add and Insert subscribe to each node's
' Changed and MouseDown events and forward them through this collection's own events. Every
' Changed first re-sorts the list with SortComparer, so the order follows SortType after each add,
' remove, clear or nested change. Nodes and their child collections call each other's HitTest and
' OnChanged, forming the chain that carries clicks down and changes up.
Imports System.Collections

<Serializable()> _
Public Class NodeCollection
    Inherits CollectionBase

    Private mView As TreeListView
    Private mOwnerNode As Node

    Public Sub New(Optional ByVal v As TreeListView = Nothing, _
                    Optional ByVal o As Node = Nothing)
        mView = v
        mOwnerNode = o
    End Sub

    Public ReadOnly Property View() As TreeListView
        Get
            Return mView
        End Get
    End Property
    Public ReadOnly Property OwnerNode() As Node
        Get
            Return mOwnerNode
        End Get
    End Property
    Default Public Property Item(ByVal index As Integer) As Node
        Get
            Return CType(List.Item(index), Node)
        End Get
        Set(ByVal Value As Node)
            List.Item(index) = Value
        End Set
    End Property

    Private mSortType As SortType = SortType.NoSort
    Public Property SortType() As SortType
        Get
            Return mSortType
        End Get
        Set(ByVal Value As SortType)
            mSortType = Value
            ' Re-sorts this level, then sets the same SortType on each child's Nodes, which
            ' repeats the process through the whole subtree.
            Sort()
            For n As Integer = 0 To Me.Count - 1
                Me.Item(n).Nodes.SortType = mSortType
            Next n
        End Set
    End Property

    Public Function Add(ByVal value As Node) As Integer
        Add = List.Add(value)
        AddHandler value.Changed, AddressOf OnChanged
        AddHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Function
    Public Function Add(ByVal text As String) As Node
        ' The node is built before it is added, so Node.New reads the current Count as its ID; the
        ' first node added here gets ID 0.
        Add = New Node(mView, Me)
        Add.Text = text
        Me.Add(Add)
    End Function
    Public Function IndexOf(ByVal value As Node) As Integer
        Return List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As Node)
        List.Insert(index, value)
        AddHandler value.Changed, AddressOf OnChanged
        AddHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Sub
    Public Function Contains(ByVal value As Node) As Boolean
        Return List.Contains(value)
    End Function
    Public Sub Remove(ByVal value As Node)
        ' The selection list has no view, so removing a node from it leaves Selected alone. For a
        ' tree level, deselecting first takes the node out of the view's SelectedNodes.
        If mView Is Nothing = False Then value.Selected = False
        List.Remove(value)
        RemoveHandler value.Changed, AddressOf OnChanged
        RemoveHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Sub
    Public Shadows Sub Clear()
        ' With Count 0 this declares nodes(-1), an empty array, and the loop does nothing. The
        ' copy lets selection and handlers change without the loop walking InnerList itself.
        Dim nodes(Me.Count - 1) As Node
        Me.InnerList.CopyTo(nodes)
        For Each n As Node In nodes
            RemoveHandler n.Changed, AddressOf OnChanged
            RemoveHandler n.MouseDown, AddressOf OnMouseDown
            ' Only the direct children in this list are deselected here; their descendants keep
            ' their selection state.
            If mView Is Nothing = False AndAlso mView.SelectedNodes.Contains(n) Then n.Selected = False
        Next n
        MyBase.Clear()
        OnChanged(Me, New System.EventArgs)
    End Sub
    Protected Friend Sub HitTest(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim i As Integer
        For i = 0 To Me.Count - 1
            Item(i).HitTest(e)
        Next i
    End Sub

    Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Because every change re-sorts the list, an index taken before an Add, Insert or Remove
        ' may point to a different node afterwards.
        Sort()
        RaiseEvent Changed(sender, e)
    End Sub
    Public Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Protected Friend Sub OnMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub

    Public Sub Sort()
        Dim cmp As SortComparer = New SortComparer(mSortType)
        Me.InnerList.Sort(cmp)
    End Sub

    Private Class SortComparer
        Implements IComparer

        Private mSortType As SortType
        Public Sub New(ByVal st As SortType)
            mSortType = st
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim xNode As Node, yNode As Node
            Dim xValue As Object
            Dim yValue As Object

            xValue = x
            yValue = y
            ' Nothing sorts before any node, and two Nothings compare equal.
            If xValue Is Nothing AndAlso yValue Is Nothing Then
                Return 0
            ElseIf xValue Is Nothing And yValue Is Nothing = False Then
                Return -1
            ElseIf xValue Is Nothing = False And yValue Is Nothing Then
                Return 1

            Else
                xNode = CType(xValue, Node)
                yNode = CType(yValue, Node)

                ' A SortType not listed below falls out of the Select Case, and the function
                ' returns 0, treating the pair as equal.
                Select Case mSortType
                    ' NoSort still orders by ID, which is the sibling count when each node was
                    ' made, so an unsorted level keeps creation order as long as the IDs are
                    ' distinct.
                    Case SortType.IDAscending, SortType.NoSort
                        Return xNode.ID.CompareTo(yNode.ID)
                    Case SortType.IDDescending
                        Return yNode.ID.CompareTo(xNode.ID)
                    Case SortType.TextAscending
                        ' String.CompareTo is a culture-sensitive comparison.
                        Return xNode.Text.CompareTo(yNode.Text)
                    Case SortType.TextDescending
                        Return yNode.Text.CompareTo(xNode.Text)
                End Select

            End If
        End Function
    End Class
End Class
