Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try
            Dim lp As Process = Process.GetCurrentProcess
            ' Passing -1 for both sizes asks Windows to trim this process's working set before the
            ' explosion runs.
            OdbConnection.SetProcessWorkingSetSize(lp.Handle, -1, -1)

            If grdPartidas.RowCount > 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", 1)
                ' Only status 9 is analysed; any other status replaces the wait message with the
                ' out-of-area notice.
                If IestadoPedido = 9 Then
                    cargarExplosion()
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 2)
                End If
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un producto a explosionar ...", 2)
            End If

            grdExplosion.Refresh()
        Catch ex As Exception
            ' Errors end here as a message box, so the click never throws.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub grdExplosion_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdExplosion.CellBeginEdit
    End Sub


    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
