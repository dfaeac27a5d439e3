' The load handler reads a configuration flag to enable or disable the reactivate button. It fills
' the concept code, name and id for document concept 2 from the table set that matches the system
' type, then loads the reason combo. Finally it locks the form's controls and starts a background
' worker whose DoWork calls cargarDatos off the UI thread.
Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    Private Sub FRMPLN01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    Private Sub FRMPLN01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSConfiguraControl.InicializaForm(Me, "Requerimientos de Material")

            ' Only the first character of the trimmed value is kept, because the result is stored
            ' in a Char.
            Dim resultReactiva As Char = Trim(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "Where ident=" & 65536 & " and validar=" & 0, "S"))
            If resultReactiva = "NULL" Or resultReactiva = "F" Then
                tstReactiva.Enabled = False
            Else
                tstReactiva.Enabled = True
            End If

            ' AdminPAQ keeps concepts in mgw10006, keyed by cidconce01; any other system type
            ' reads admConceptos, keyed by CIDCONCEPTODOCUMENTO.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                txtCodConcep.Text = ICLSDevuelveDts.DevuelveValor("ccodigoc01", "mgw10006", "WHERE cidconce01=2", "S").Trim
                txtDesConcep.Text = ICLSDevuelveDts.DevuelveValor("cnombrec01", "mgw10006", "WHERE cidconce01=2", "S").Trim
                sIdConcep = ICLSDevuelveDts.DevuelveValor("cidconce01", "mgw10006", "WHERE cidconce01=2", "S").Trim
            Else
                txtCodConcep.Text = ICLSDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                txtDesConcep.Text = ICLSDevuelveDts.DevuelveValor("CNOMBRECONCEPTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                sIdConcep = ICLSDevuelveDts.DevuelveValor("CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
            End If

            ' With an empty or "NULL" company label the method returns here, so the combo is never
            ' filled and the worker never starts.
            If etiquetaEmpresa = "" Or etiquetaEmpresa = "NULL" Then
                MessageBox.Show("No se ha capturado el identificador de empresa en Configuración General", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo")
            ICLSLlenaControl.llenaCombo(CboMotivoS, "Descrip, ident", "tblconceptostk", " where ctipodoc=40 and clave='V' order by Descrip asc")

            ICLSLlenaControl.BloqueaControl(Me, True)
            ' RunWorkerAsync throws InvalidOperationException if the worker is already busy.
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' An exception thrown by cargarDatos is not caught by the Try in the load handler, since
        ' this runs on a worker thread.
        cargarDatos()
    End Sub

End Class
End Namespace
