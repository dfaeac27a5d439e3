Imports System.Drawing

Partial Public Class TreeListView

    ''' <summary>
    ''' Rows drawn so far in the current paint: each node shown takes one, children only while
    ''' their parent is expanded.
    ''' </summary>
    Private LinesDrawn As Integer

    ''' <summary>
    ''' Draws a level of the tree, the node's text in the first column and its items in the
    ''' columns after it, and goes down into the children of every expanded node. The bounds
    ''' kept here are the ones the hit test uses.
    ''' </summary>
    Private Sub DrawNodes(ByVal g As Graphics, ByVal r As Rectangle, ByVal nodes As NodeCollection)
        If Columns.Count = 0 Then Exit Sub
        If nodes Is mNodes Then LinesDrawn = 0
        Dim selectedBrush As New SolidBrush(SelectedColor)
        For i As Integer = 0 To nodes.Count - 1
            Dim n As Node = nodes(i)
            n.mBounds = GetNodeBounds(n, LinesDrawn)
            LinesDrawn += 1
            If n.Selected Then g.FillRectangle(selectedBrush, n.mBounds)
            If n.BoxShown Then
                If n.State = NodeState.Expanded Then
                    DrawMinus(n, g)
                Else
                    DrawPlus(n, g)
                End If
            End If
            DrawLines(n, g)
            g.DrawString(ClipText(n.Text, g, n.mBounds.Width), Font, SystemBrushes.WindowText, n.mBounds.Left, n.mBounds.Top)
            For j As Integer = 0 To Math.Min(n.Items.Count, Columns.Count - 1) - 1
                Dim it As Item = n.Items(j)
                Dim colR As Rectangle = GetColBounds(j + 1)
                it.mBounds = New Rectangle(colR.Left, n.mBounds.Top, colR.Width, n.mBounds.Height)
                If it.Selected Then g.FillRectangle(selectedBrush, it.mBounds)
                g.DrawString(ClipText(it.Text, g, colR.Width), Font, SystemBrushes.WindowText, colR.Left + 1, n.mBounds.Top)
            Next
            If n.State = NodeState.Expanded Then DrawNodes(g, r, n.Nodes)
        Next
        selectedBrush.Dispose()
        If nodes Is mNodes Then TotalHeight = LinesDrawn * RowHeight
    End Sub

End Class
