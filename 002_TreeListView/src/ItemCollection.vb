' Stores the Item objects of one node, or of the view's selected-items list, in a CollectionBase
' list and relays their activity. Add and Insert attach this collection's OnMouseDown to each
' item's MouseDown and raise Changed. Remove and Clear detach that handler. An owning Node listens
' to this collection's Changed and MouseDown events to learn about item edits and clicks.
Imports System.Collections

<Serializable()> _
Public Class ItemCollection
    Inherits CollectionBase

    Private mView As TreeListView
    Private mOwner As Node

    Public Sub New(Optional ByVal v As TreeListView = Nothing, _
                    Optional ByVal o As Node = Nothing)
        mView = v
        mOwner = o
    End Sub

    Public ReadOnly Property View() As TreeListView
        Get
            Return mView
        End Get
    End Property
    Public ReadOnly Property Owner() As Node
        Get
            Return mOwner
        End Get
    End Property

    Default Public Property Item(ByVal index As Integer) As Item
        Get
            Return CType(List.Item(index), Item)
        End Get
        Set(ByVal Value As Item)
            List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As Item) As Integer
        ' List.Add runs CollectionBase validation, which throws ArgumentNullException on Nothing,
        ' so a null item is rejected before any handler is attached.
        Add = List.Add(value)
        AddHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Function
    Public Function Add(ByVal text As String) As Item
        Add = New Item(mView, mOwner)
        Add.Text = text
        Me.Add(Add)
    End Function
    Public Function IndexOf(ByVal value As Item) As Integer
        Return List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As Item)
        List.Insert(index, value)
        AddHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Sub
    Public Sub Remove(ByVal value As Item)
        ' List.Remove throws ArgumentException when the item is not in the list, so in that case
        ' no handler is detached and Changed is not raised.
        List.Remove(value)
        RemoveHandler value.MouseDown, AddressOf OnMouseDown
        OnChanged(Me, New System.EventArgs)
    End Sub
    Public Function Contains(ByVal value As Item) As Boolean
        Return List.Contains(value)
    End Function
    ''' <summary>
    ''' Shadows rather than Overrides, so the handlers are detached only when Clear is called
    ''' through an ItemCollection reference; a call through CollectionBase skips this loop.
    ''' </summary>
    Public Shadows Sub Clear()
        For Each i As Item In List
            RemoveHandler i.MouseDown, AddressOf OnMouseDown
        Next
        MyBase.Clear()
        OnChanged(Me, New System.EventArgs)
    End Sub

    Public Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Protected Friend Sub OnMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub

    Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)
    Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Changed(sender, e)
    End Sub

End Class
