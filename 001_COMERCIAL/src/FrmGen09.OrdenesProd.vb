' Drives the production-order report screen: the order selector, an Excel export run in the
' background, and a refresh action. The field datCargados is shared state across these handlers:
' the selector and process handlers reload only when it equals 1, the refresh sets it to 2 before
' starting BackgroundWorker1, and export completion resets it to 0. BackgroundWorker3 exports
' dgvReporteProd with a title and column list chosen by the checked radio button, and stores a
' result code in datExportados that the completion handler turns into a status message.
Imports Core.Contabilidad.Publico.CLS_ContabCS
Imports Core.Integracion.Publico.clsConex
Imports Core.Publico.Controles.Funciones
Imports Core.Publico.clsMsgBox

Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    Private Sub cmbOrdenesProd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOrdenesProd.KeyUp
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ' The message is cleared on every key, but only Enter, with data loaded, reloads the
        ' report.
        If e.KeyCode = Keys.Enter Then
            If datCargados = 1 Then
                Call ObtenerReporteSegPlan()
            End If
        End If
    End Sub

    Private Sub cmbOrdenesProd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrdenesProd.Leave
        ' Leaving the combo reloads nothing while datCargados is 2 (refreshing) or 0 (after an
        ' export).
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            Call ObtenerReporteSegPlan()
        End If
    End Sub

    Private Sub cmbOrdenesProd_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrdenesProd.SelectionChangeCommitted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ' Unlike KeyUp and Leave, a committed selection reloads without checking datCargados.
        Call ObtenerReporteSegPlan()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 2 Then

        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' If fichaDatos is not 0 or the grid has no columns, datExportados keeps its previous
        ' value, and the completion handler reports that value.
        If fichaDatos = 0 Then
            If dgvReporteProd.ColumnCount > 0 Then
                If rdoProdMaq.Checked = True Then
                    ' New String(ChrW(9), 10) puts ten tab characters between the label and the
                    ' print date.
                    datExportados = IClsAutomatizacionOffice.ExportarGridAExcel(dgvReporteProd, "PROGRAMA DE PRODUCCIÓN", "", "Fecha de impresión de Reporte:" & New String(ChrW(9), 10) & FormatDateTime(Now, DateFormat.GeneralDate), "")
                ElseIf rdoProdMol.Checked = True Then
                    datExportados = IClsAutomatizacionOffice.ExportarGridAExcel(dgvReporteProd, "PROGRAMA DE PRODUCCIÓN", "Molde,Máquina", "Fecha de impresión de Reporte:" & New String(ChrW(9), 10) & FormatDateTime(Now, DateFormat.GeneralDate), "")
                ElseIf rdoProdMaMd.Checked = True Then
                    datExportados = IClsAutomatizacionOffice.ExportarGridAExcel(dgvReporteProd, "PROGRAMA DE PRODUCCIÓN", "Máquina", "Fecha de impresión de Reporte:" & New String(ChrW(9), 10) & FormatDateTime(Now, DateFormat.GeneralDate), "")
                Else
                    ' When none of the three production views is checked, the grid is exported
                    ' under the raw-material consumption title.
                    datExportados = IClsAutomatizacionOffice.ExportarGridAExcel(dgvReporteProd, "PROGRAMA DE CONSUMO DE MATERIA PRIMA", "Código", "Fecha de impresión de Reporte:" & New String(ChrW(9), 10) & FormatDateTime(Now, DateFormat.GeneralDate), "")
                End If
            End If
        Else
            'programa de producción
        End If
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' Code 0 clears the message, 1 reports an export error, and 2 reports that Excel is
        ' missing. Any other value leaves the message as it was.
        Select Case datExportados
            Case Is = 0
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            Case Is = 1
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error al tratar de exportar a MS Excel")
            Case Is = 2
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Esta computadora no tiene instalado MS Excel")
        End Select
        ' 1 = 0 evaluates to False, the opposite of the True passed when the refresh locks the
        ' form.
        ICLSLlenaControl.BloqueaControl(Me, 1 = 0)
        tstMenu.Focus()
        ' Resetting to 0 stops the selector and process handlers from reloading.
        datCargados = 0
    End Sub

    Private Sub chkTodosProcesos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTodosProcesos.CheckedChanged

        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            Call BuscarXBitacora()
        End If

    End Sub

    Private Sub tstActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstActualizar.Click
        Try

            ' Setting 2 first makes handlers that test for 1 skip reloads while the combos are
            ' refilled.
            datCargados = 2
            ' Adds one calendar month to the server date. For example, 31 January becomes the last
            ' day of February because DateAdd clamps to the month end.
            dtpFechaFinProd.Value = DateAdd("M", 1, ICLSLlenaControl.FechaServer.Date)
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
            ' Locks the form's controls while processes load.
            ICLSLlenaControl.BloqueaControl(Me, True)

            ICLSLlenaControl.llenaCombo(cmbProcesos, "clave, nombre", "procesos", "ORDER BY nombre")
            ' RunWorkerAsync throws if BackgroundWorker1 is still busy. The Catch then shows the
            ' error message.
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
