' Prepares the production-order resource assignment form on load and then hands data loading to a
' background worker. Load configures the form, shows a wait message, fills the overtime and exit
' reason combos, and locks controls by permission level. It then reads concept 2 from the active
' system's table before starting the worker, whose DoWork runs cargarDatos. Closing disposes the
' worker and closes FrmGen09 if it is open.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    Private Sub FrmPln02_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' FrmGen09 is closed only when it is visible.
        If FrmGen09.Visible = True Then
            FrmGen09.Close()
        End If
    End Sub

    ''' <summary>
    ''' Disposes the background worker when the window handle is destroyed.
    ''' </summary>
    Private Sub FRMPLN02_HandleDestroyed(sender As Object, e As EventArgs) Handles MyBase.HandleDestroyed
        Me.bgwPedidos.Dispose()
    End Sub

    Private Sub FRMPLN02_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ICLSConfiguraControl.InicializaForm(Me, "Asignación de Recursos - Orden de Producción ")
            Me.ICLSLlenaControl.Mensaje(Me.Mensajes, Me.Mensaje, "Espere un momento... Proceso activo", 2)
            Me.ICLSLlenaControl.llenaCombo(Me.cboMotivoHE, "DESCRIP, ident", "tblconceptostk", " where ctipodoc=71 and clave='PNOP' order by Descrip asc") 'CARGA MOTIVOS PARA HORAS EXTRAS AMBOS SISTEMAS
            Me.ICLSLlenaControl.llenaCombo(Me.CboMotivoS, "DESCRIP, ident", "tblconceptostk", " where ctipodoc=40 and clave='V' order by Descrip asc") 'CARGA MOTIVOS PARA SALIDAS AMBOS SISTEMAS
            Me.ICLSLlenaControl.BloqueaControl(Me, CType(PermisosModulos.VerModulo.Si, Integer)) 'Bloquea controles segun nivel permiso
            ' AdminPAQ reads the mgw10006 columns, and any other system reads admConceptos. Both
            ' filter on concept id 2 and trim the results.
            If (OdbConnection.sTipoSistema = "AdminPAQ") = True Then
                Me.txtCodConcep.Text = Me.ICLSDevuelveDts.DevuelveValor("ccodigoc01", "mgw10006", "WHERE cidconce01=2", "S").Trim
                Me.txtDesConcep.Text = Me.ICLSDevuelveDts.DevuelveValor("cnombrec01", "mgw10006", "WHERE cidconce01=2", "S").Trim
                ' The id goes into a member field, not a text box.
                sIdConcep = Me.ICLSDevuelveDts.DevuelveValor("cidconce01", "mgw10006", "WHERE cidconce01=2", "S").Trim
            Else
                Me.txtCodConcep.Text = Me.ICLSDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                Me.txtDesConcep.Text = Me.ICLSDevuelveDts.DevuelveValor("CNOMBRECONCEPTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                sIdConcep = Me.ICLSDevuelveDts.DevuelveValor("CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
            End If
            ' The worker starts only after every setup step succeeds. Any exception shows its
            ' message and skips the load.
            Me.bgwPedidos.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub bgwPedidos_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwPedidos.DoWork
        ' cargarDatos runs on the worker thread, not on the UI thread.
        cargarDatos()
    End Sub

End Class
End Namespace
