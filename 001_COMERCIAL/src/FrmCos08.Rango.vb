' Lets the user pick a range mode with radio buttons and moves rows from the destination grid back
' into the source grid. Each radio handler passes a fixed ten-flag pattern to estadoControl, which
' enables or disables the range controls, grids and transfer buttons. The return buttons copy
' destination rows back in source-column order and then remove them.
Namespace COMERCIAL
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    Private Sub btnRegresaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        ' An empty grid is skipped. Column 2 of the destination row becomes the source grid's
        ' first cell, and column 0 becomes its second cell.
        If dgvDestino.RowCount <> 0 Then
            dgvFuente.Rows.Add(dgvDestino.Item(2, dgvDestino.CurrentRow.Index).Value, dgvDestino.Item(0, dgvDestino.CurrentRow.Index).Value)
            ' The row is removed only after its values are copied.
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnRegresaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        Dim i As Integer

        ' Rows are cleared only after the loop finishes, so every index stays valid while rows are
        ' copied.
        For i = 0 To dgvDestino.RowCount - 1
            dgvFuente.Rows.Add(dgvDestino.Item(2, i).Value, dgvDestino.Item(0, i).Value)
        Next

        dgvDestino.Rows.Clear()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    'combos enable/disable
    Private Sub rdbFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.CheckedChanged
        ' CheckedChanged fires on both the button losing and the button gaining the check. This
        ' test applies the pattern once, for the newly selected mode.
        If rdbFolio.Checked Then
            estadoControl(True, True, False, False, True, True, True, True, True, True)
        End If
    End Sub

    Private Sub rdbFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.CheckedChanged
        If rdbFecha.Checked Then
            estadoControl(False, False, True, True, True, True, True, True, True, True)
        End If
    End Sub

    Private Sub rdbLibre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.CheckedChanged
        If rdbLibre.Checked Then
            ' In free mode only the end folio and end date stay enabled, and the add-one button is
            ' turned off.
            estadoControl(False, True, False, True, True, True, False, True, True, True)
            dgvFuente.Refresh()
        End If
    End Sub

    'activa y desactiva controles
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, _
                              ByRef opc4 As Boolean, ByRef opc5 As Boolean, ByRef opc6 As Boolean, _
                              ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, _
                              ByRef opc10 As Boolean)
        ' Flags map by position, so reordering parameters changes which control each pattern
        ' enables.
        cmbFolioInicio.Enabled = opc1
        cmbFolioFin.Enabled = opc2
        dtpFechaI.Enabled = opc3
        dtpFechaF.Enabled = opc4
        dgvFuente.Enabled = opc5
        dgvDestino.Enabled = opc6
        btnAgregaUno.Enabled = opc7
        btnAgregaTodo.Enabled = opc8
        btnRegresaUno.Enabled = opc9
        btnRegresaTodo.Enabled = opc10
    End Sub

    Private Sub cmbFolioFin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioFin.SelectedIndexChanged

    End Sub

    Private Sub cmbFolioInicio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedIndexChanged

    End Sub

End Class
End Namespace
