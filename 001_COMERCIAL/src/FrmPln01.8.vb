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

    ''' <summary>
    ''' Exports the material list of the analysed line to Excel; the result is told in the message line.
    ''' </summary>
    Private Sub tstExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstExcel.Click
        Try
            If grdExplosion.Rows.Count > 0 Then
                Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
                Select Case IClsAutomatizacionOffice.ExportarGridAExcel(grdExplosion, "Requerimientos de Material", "", "Orden: " & Trim(grdPartidas.CurrentRow.Cells("GrdOrden").Value), "")
                    Case 0
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
                    Case 1
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Error al tratar de exportar a MS Excel", 2)
                    Case 2
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Esta computadora no tiene instalado MS Excel", 2)
                End Select
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No hay datos para mostrar", 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
