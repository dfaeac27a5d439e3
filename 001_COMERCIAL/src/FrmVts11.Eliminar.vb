' Looks up an agent's name when its code box loses focus, closes the form, and removes the
' selected grid row before recalculating totals.
Namespace COMERCIAL
Partial Public Class FrmVts11
    Inherits System.Windows.Forms.Form

    Private Sub txtCodAgente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodAgente.LostFocus
        If txtCodAgente.Text <> "" Then
            ' Single quotes in the typed code are doubled before it is embedded in the quoted
            ' WHERE value, and the returned name is trimmed.
            txtAgente.Text = iCLSdevuelveDts.DevuelveValor _
                        ("Cnombrea01", "Mgw10001", "WHERE Ccodigoa010=" + "'" + txtCodAgente.Text.Replace("'", "''") + "'", "S").Trim

            ' A lookup result of the text NULL is treated as an unknown code.
            If txtAgente.Text = "NULL" Then
                txtAgente.Text = ""
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "Código introducido no existe", 2)
                LblInfo.Focus()
            End If
        End If
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        If DgvEntradas.RowCount > 0 Then
            DgvEntradas.Rows.RemoveAt(DgvEntradas.CurrentRow.Index)
            ' Totals are recomputed so they reflect only the remaining rows.
            totales()
        Else
            iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No hay elementos que eliminar", 2)
            LblInfo.Focus()
        End If
    End Sub

End Class
End Namespace
