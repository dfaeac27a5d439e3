''' <summary>
''' The TreeListView control in a real window under Xvfb: nodes drawn, expanded, and hit by a click.
''' </summary>
Public Class TreeListViewTests

    ''' <summary>
    ''' The mouse press a user gives, sent the way the control receives it.
    ''' </summary>
    Private Class ClickableTree
        Inherits TreeListView.TreeListView
        ''' <summary>
        ''' Sends a left-button, single-click press straight to OnMouseDown at control coordinates,
        ''' so the control's own hit test runs without moving a real pointer; a second Press on the
        ''' same point clears the selection again, as the tests show.
        ''' </summary>
        Public Sub Press(ByVal x As Integer, ByVal y As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        End Sub
        Public Sub PressRight(ByVal x As Integer, ByVal y As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Right, 1, x, y, 0))
        End Sub
        ''' <summary>
        ''' A move with no button and zero clicks, like hovering; it runs before a press so the
        ''' control sees the pointer where the press will land.
        ''' </summary>
        Public Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
            OnMouseMove(New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        End Sub
    End Class

    ''' <summary>
    ''' Hosts the tree filling a 400 by 300 window, with an indent of 16 and columns 150 and 80
    ''' wide, then shows and paints it so node Bounds are set before any test reads them.
    ''' </summary>
    Private Shared Function Shown(ByVal tree As ClickableTree) As Form
        Dim f As New Form With {.Width = 400, .Height = 300}
        tree.Dock = DockStyle.Fill
        tree.Indent = 16
        tree.Columns.Add("Nombre", 150)
        tree.Columns.Add("Cantidad", 80)
        f.Controls.Add(tree)
        f.Show()
        Paint(tree)
        Return f
    End Function

    ''' <summary>
    ''' Refresh then DoEvents, so the paint is handled and Bounds are updated; the tests call it
    ''' after each Expand or Collapse before reading Bounds.
    ''' </summary>
    Private Shared Sub Paint(ByVal tree As ClickableTree)
        tree.Refresh()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub DrawsOnlyTheRowsOfExpandedNodes()
        Dim tree As New ClickableTree
        Dim padre As TreeListView.Node = tree.Nodes.Add("Producto")
        padre.Items.Add("10")
        Dim hijo As TreeListView.Node = padre.Nodes.Add("Componente")
        Dim otro As TreeListView.Node = tree.Nodes.Add("Otro")
        Using f As Form = Shown(tree)
            ' The root sits one indent in (16), and the next root row starts 2 pixels below the
            ' bottom of the row above.
            Assert.Equal(16, padre.Bounds.X)
            Assert.Equal(padre.Bounds.Y + padre.Bounds.Height + 2, otro.Bounds.Y)
            ' The child of a collapsed node is never laid out, so its Bounds stay empty.
            Assert.Equal(Rectangle.Empty, hijo.Bounds)

            padre.Expand()
            Paint(tree)
            ' Two indents for the child: 2 × 16 = 32; Otro now follows the child's row.
            Assert.Equal(32, hijo.Bounds.X)
            Assert.Equal(hijo.Bounds.Y + hijo.Bounds.Height + 2, otro.Bounds.Y)
            ' The parent's first item is drawn in the second column, which starts at the first
            ' column's width of 150.
            Assert.Equal(150, padre.Items(0).Bounds.X)

            padre.Collapse()
            Paint(tree)
            ' The child keeps its last Bounds after collapsing, and Otro moves back up into that
            ' same row.
            Assert.Equal(hijo.Bounds.Y, otro.Bounds.Y)
        End Using
    End Sub

    <Fact>
    Public Sub AHostThatSetsNoIndentStillIndentsTheChildren()
        Dim tree As New ClickableTree With {.Dock = DockStyle.Fill}
        tree.Columns.Add("Nombre", 150)
        Dim padre As TreeListView.Node = tree.Nodes.Add("Producto")
        Dim hijo As TreeListView.Node = padre.Nodes.Add("Componente")
        padre.Expand()
        Using f As New Form With {.Width = 400, .Height = 300}
            f.Controls.Add(tree)
            f.Show()
            Paint(tree)
            ' With no Indent set, the box must not start left of the control and the child must
            ' still sit right of its parent.
            Assert.True(padre.BoxBounds.X >= 0)
            Assert.True(hijo.Bounds.X > padre.Bounds.X)
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnARowTogglesItsSelection()
        Dim tree As New ClickableTree
        Dim uno As TreeListView.Node = tree.Nodes.Add("Uno")
        Dim dos As TreeListView.Node = tree.Nodes.Add("Dos")
        Using f As Form = Shown(tree)
            ' Pressing 5 pixels inside the row selects only that node; pressing it again leaves
            ' nothing selected.
            tree.Press(dos.Bounds.X + 5, dos.Bounds.Y + 5)
            Assert.True(dos.Selected)
            Assert.False(uno.Selected)
            Assert.Same(dos, tree.SelectedNodes(0))

            tree.Press(dos.Bounds.X + 5, dos.Bounds.Y + 5)
            Assert.Equal(0, tree.SelectedNodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnTheBoxTogglesTheNode()
        Dim tree As New ClickableTree
        Dim padre As TreeListView.Node = tree.Nodes.Add("Padre")
        Dim hijo As TreeListView.Node = padre.Nodes.Add("Hijo")
        Dim otro As TreeListView.Node = tree.Nodes.Add("Otro")
        padre.Expand()
        Using f As Form = Shown(tree)
            ' The box is read while expanded; a press 4 pixels inside it collapses the node and a
            ' second press expands it again.
            Dim caja As Rectangle = padre.BoxBounds
            Assert.Equal(hijo.Bounds.Y + hijo.Bounds.Height + 2, otro.Bounds.Y)

            tree.Press(caja.X + 4, caja.Y + 4)
            Paint(tree)
            Assert.Equal(padre.Bounds.Y + padre.Bounds.Height + 2, otro.Bounds.Y)

            tree.Press(caja.X + 4, caja.Y + 4)
            Paint(tree)
            Assert.Equal(hijo.Bounds.Y + hijo.Bounds.Height + 2, otro.Bounds.Y)
        End Using
    End Sub

    <Fact>
    Public Sub AClickMissesTheChildrenOfACollapsedNode()
        Dim tree As New ClickableTree
        Dim padre As TreeListView.Node = tree.Nodes.Add("Padre")
        Dim hijo As TreeListView.Node = padre.Nodes.Add("Hijo")
        Using f As Form = Shown(tree)
            padre.Expand()
            Paint(tree)
            ' The child's place is kept from the expanded layout, so the press after collapsing
            ' lands where it used to be drawn.
            Dim dondeHijo As Rectangle = hijo.Bounds
            padre.Collapse()
            Paint(tree)
            tree.Press(dondeHijo.X + 5, dondeHijo.Y + 5)
            Assert.False(hijo.Selected)
        End Using
    End Sub

    <Fact>
    Public Sub ClearingTheNodesDropsTheirSelection()
        Dim tree As New ClickableTree
        Dim uno As TreeListView.Node = tree.Nodes.Add("Uno")
        Using f As Form = Shown(tree)
            tree.Press(uno.Bounds.X + 5, uno.Bounds.Y + 5)
            ' Clearing the nodes also empties SelectedNodes; tree.Clear after a new selection
            ' leaves no nodes.
            tree.Nodes.Clear()
            Assert.Equal(0, tree.SelectedNodes.Count)

            Dim dos As TreeListView.Node = tree.Nodes.Add("Dos")
            Paint(tree)
            tree.Press(dos.Bounds.X + 5, dos.Bounds.Y + 5)
            tree.Clear()
            Assert.Equal(0, tree.Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ARightPressOnAColumnEdgeDoesNotSizeIt()
        Dim tree As New ClickableTree
        Using f As Form = Shown(tree)
            ' Hover at x = 150, the first column's right edge, then a right press and a 40-pixel
            ' move: the width must stay 150.
            tree.MoveTo(150, 5)
            tree.PressRight(150, 5)
            tree.MoveTo(190, 5)
            Assert.Equal(150, tree.Columns(0).Width)
        End Using
    End Sub

    <Fact>
    Public Sub AClickOnTheScrollArrowMovesTheRows()
        Dim tree As New ClickableTree
        For i As Integer = 1 To 40
            tree.Nodes.Add("Nodo " & i)
        Next
        Using f As Form = Shown(tree)
            Paint(tree)
            ' Forty rows overflow the 300-pixel window, so exactly one vertical bar is expected
            ' among the tree's controls.
            Dim barra As VScrollBar = tree.Controls.OfType(Of VScrollBar).Single
            ' The centre of the bottom arrow, taking the arrow as a square as wide as the bar: x =
            ' width \ 2, y = height − width \ 2.
            Dim flecha As New MouseEventArgs(MouseButtons.Left, 1, barra.Width \ 2, barra.Height - barra.Width \ 2, 0)
            Dim alto As Integer = tree.Nodes(1).Bounds.Y - tree.Nodes(0).Bounds.Y
            Dim antes As Integer = tree.Nodes(0).Bounds.Y
            ' OnMouseDown and OnMouseUp are protected on Control, so they are reached by
            ' reflection; one arrow click scrolls by one row spacing (alto).
            GetType(Control).GetMethod("OnMouseDown", Privado).Invoke(barra, {flecha})
            GetType(Control).GetMethod("OnMouseUp", Privado).Invoke(barra, {flecha})
            Paint(tree)
            Assert.Equal(antes - alto, tree.Nodes(0).Bounds.Y)
        End Using
    End Sub

    <Fact>
    Public Sub SortTypeOrdersEveryLevel()
        Dim tree As New ClickableTree
        Dim b As TreeListView.Node = tree.Nodes.Add("b")
        b.Nodes.Add("z")
        b.Nodes.Add("y")
        tree.Nodes.Add("a")
        ' Setting SortType reorders at once and at every level: descending puts b before a and z
        ' before y, and ascending reverses both.
        tree.SortType = TreeListView.SortType.TextDescending
        Assert.Equal("b", tree.Nodes(0).Text)
        Assert.Equal("z", b.Nodes(0).Text)
        tree.SortType = TreeListView.SortType.TextAscending
        Assert.Equal("a", tree.Nodes(0).Text)
        Assert.Equal("y", b.Nodes(0).Text)
    End Sub
End Class
