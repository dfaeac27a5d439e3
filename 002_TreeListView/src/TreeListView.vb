' Draws a tree of nodes in the first column of a column view and routes mouse presses into that
' tree. It owns the root NodeCollection plus separate selection lists for nodes and items. The
' constructor hooks their Changed events, so edits anywhere below the root and changes to the
' selected nodes repaint the control and raise its own events. A mouse press goes to the root
' collection's HitTest, which recurses through each node, toggling expansion and selection.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing

Partial Public Class TreeListView
    Inherits View

    ''' <summary>
    ''' Pixels added per depth level in GetNodeBounds; 16 until the host sets it.
    ''' </summary>
    Private mIndent As Int32 = 16
    Private mSortType As SortType

    Public Property Indent() As Integer
        Get
            Return mIndent
        End Get
        Set(ByVal Value As Integer)
            mIndent = Value
        End Set
    End Property
    Public Property SortType() As SortType
        Get
            Return mSortType
        End Get
        Set(ByVal Value As SortType)
            mSortType = Value
            ' Setting the root collection's SortType re-sorts every level below it before the
            ' repaint.
            mNodes.SortType = mSortType
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' This is the root collection. It is given the view but no owner node, so nodes created in it
    ''' get Depth 0 and no parent.
    ''' </summary>
    Private WithEvents mNodes As New NodeCollection(Me)
    <Browsable(False)> _
    Public ReadOnly Property Nodes() As NodeCollection
        Get
            Return mNodes
        End Get
    End Property
    ''' <summary>
    ''' This list is built with neither a view nor an owner, which is what makes
    ''' NodeCollection.Remove skip resetting Selected when a node leaves it.
    ''' </summary>
    Private WithEvents mSelectedNodes As New NodeCollection
    <Browsable(False)> _
    Public ReadOnly Property SelectedNodes() As NodeCollection
        Get
            Return mSelectedNodes
        End Get
    End Property
    Private WithEvents mSelectedItems As New ItemCollection
    <Browsable(False)> _
    Public ReadOnly Property SelectedItems() As ItemCollection
        Get
            Return mSelectedItems
        End Get
    End Property

    Private ViewableRows As Integer = 0

    Public Sub New()
        AddHandler mNodes.Changed, AddressOf OnNodesChanged
        AddHandler mSelectedNodes.Changed, AddressOf OnSelectedNodesChanged
        AddHandler mSelectedItems.Changed, AddressOf OnSelectedItemsChanged
        MyBase.OnFontChanged(New EventArgs)
    End Sub

    Protected Overrides Sub DrawItems(ByVal g As System.Drawing.Graphics, ByVal r As System.Drawing.Rectangle)
        ' Integer division rounds down, so a 200-pixel viewport with 18-pixel rows gives 11 whole
        ' rows.
        ViewableRows = Viewport.Height \ RowHeight
        DrawNodes(g, r, mNodes)
    End Sub

    Private Sub DrawPlus(ByVal n As Node, ByVal g As Graphics)
        ' With the box at (21, 80), the plus strokes run from x 24 to 27 at y 84, and from y 83 to
        ' 85 at x 25.
        g.DrawRectangle(SystemPens.ControlDark, n.BoxBounds)
        g.DrawLine(SystemPens.WindowText, _
                    n.BoxBounds.Left + 3, _
                    n.BoxBounds.Top + 4, _
                    n.BoxBounds.Left + 6, _
                    n.BoxBounds.Top + 4)
        g.DrawLine(SystemPens.WindowText, _
                        n.BoxBounds.Left + 4, _
                        n.BoxBounds.Top + 3, _
                        n.BoxBounds.Left + 4, _
                        n.BoxBounds.Top + 5)
    End Sub
    Private Sub DrawMinus(ByVal n As Node, ByVal g As Graphics)
        ' This draws the same box and horizontal stroke as DrawPlus, without the vertical stroke.
        g.DrawRectangle(SystemPens.ControlDark, n.BoxBounds)
        g.DrawLine(SystemPens.WindowText, _
                    n.BoxBounds.Left + 3, _
                    n.BoxBounds.Top + 4, _
                    n.BoxBounds.Left + 6, _
                    n.BoxBounds.Top + 4)
    End Sub
    ''' <summary>
    ''' X moves right by one indent per level plus one, so with Indent 16 and Depth 1, X is 32 minus
    ''' the horizontal scroll. With HeaderHeight 20, RowHeight 18, three lines drawn and no scroll,
    ''' Y is 20 + 1 + 54 + 1 = 76 and the height is 16. A first column 200 wide gives a width of 200
    ''' - 32 - 1 = 167. BoxBounds then places the box in the indent gap left of X.
    ''' </summary>
    Private Function GetNodeBounds(ByVal n As Node, ByVal LinesDrawn As Integer) As Rectangle
        Dim r As New Rectangle( _
            (mIndent * (n.Depth + 1)) - Me.HScroll.Value, _
            HeaderHeight + 1 + (LinesDrawn * RowHeight) - Me.VScroll.Value + 1, _
            Columns(0).Width - (mIndent * (n.Depth + 1)) - 1, _
            RowHeight - 2)
        Return r
    End Function
    Private Sub DrawLines(ByVal n As Node, ByVal g As Graphics)
    End Sub
    Public Sub Clear()
        mSelectedNodes.Clear()
        mSelectedItems.Clear()
        mNodes.Clear()
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Every mouse-button press, whichever button, starts a depth-first hit test of the whole
        ' tree after the base handling.
        mNodes.HitTest(e)
    End Sub

    Public Event NodesChanged(ByVal sender As Object, ByVal e As EventArgs)
    ' Nodes
    Protected Friend Sub OnNodesChanged(ByVal sender As Object, ByVal e As EventArgs)
        Invalidate()
        RaiseEvent NodesChanged(sender, e)
    End Sub

    Public Event SelectedNodesChanged(ByVal sender As Object, ByVal e As EventArgs)
    ' Selected Nodes
    Protected Friend Sub OnSelectedNodesChanged(ByVal sender As Object, ByVal e As EventArgs)
        Invalidate()
        RaiseEvent SelectedNodesChanged(sender, e)
    End Sub

    Public Event SelectedItemsChanged(ByVal sender As Object, ByVal e As EventArgs)
    ' Selected Items
    Protected Friend Sub OnSelectedItemsChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SelectedItemsChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Handlers can set Cancel on the CancelEventArgs. RaiseEvent returns with that same object, so
    ''' the caller must read e.Cancel afterwards to honour it.
    ''' </summary>
    Public Event BeforeExpand(ByVal n As Node, ByVal e As CancelEventArgs)
    ' Before Node Expand
    Protected Friend Sub OnBeforeExpand(ByVal n As Node, ByVal e As CancelEventArgs)
        RaiseEvent BeforeExpand(n, e)
    End Sub

    Public Event AfterExpand(ByVal n As Node, ByVal e As EventArgs)
    ' After Node Expand
    Protected Friend Sub OnAfterExpand(ByVal n As Node, ByVal e As EventArgs)
        RaiseEvent AfterExpand(n, e)
    End Sub

End Class
