' Prepares the production log form on load: it sets a one-month date range from the server date,
' shows a wait message, locks the controls and starts BackgroundWorker1. It disposes its three
' background workers when the window handle is destroyed.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Object

Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    Private Sub FRMGEN09_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
        BackgroundWorker3.Dispose()
    End Sub

    Private Sub FRMGEN09_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        datCargados = 0

        dtpFechaIniProd.Value = ICLSLlenaControl.FechaServer.Date
        ' DateAdd with "M" adds one calendar month, so a server date of 15 March gives 15 April.
        dtpFechaFinProd.Value = DateAdd("M", 1, ICLSLlenaControl.FechaServer.Date)

        ICLSConfiguraControl.InicializaForm(Me, "Bitácora de Producción")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ' The controls are locked before the worker starts, so the user cannot act while the
        ' process runs.
        ICLSLlenaControl.BloqueaControl(Me, True)
        ICLSLlenaControl.llenaCombo(cmbProcesos, "clave, nombre", "procesos", "ORDER BY nombre")
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub tstSalir1_Click(sender As Object, e As EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub
End Class
End Namespace
