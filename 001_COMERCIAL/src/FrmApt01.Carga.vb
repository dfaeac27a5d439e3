' Sets up a production-tracking form for entries or exits of finished product and fills its lookup
' data in the background. The Load handler titles and lays out the form according to
' OdbConnection.tipoMovimiento, enables toolbar buttons from the permission flags, and reads
' concept 2 from the AdminPAQ or the other schema depending on OdbConnection.sTipoSistema. It then
' shows a wait message, calls BloqueaControl and starts bgwMovimientos, whose DoWork runs
' llenarTablas. The completion handler clears the message, calls BloqueaControl again and binds
' dtOrdProd to the order combo. Load must finish its setup before the worker starts, because only
' the completion handler clears the wait message.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports System.ServiceModel

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    Private Sub btnConcepto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        buscaTipo()
    End Sub

    Private Sub FrmEntradaAlm_PT_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' The background worker is released together with the form's window handle.
        bgwMovimientos.Dispose()
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
        End If
    End Sub

    Private Sub FrmEntradaAlm_PT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F2 Then
        End If
    End Sub
    Private Sub FrmEntradaAlm_PT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ColIdProd1 As New DataColumn
            Dim ColIdAlm1 As New DataColumn
            Dim ColIdUnidad1 As New DataColumn
            dtF3.Columns.Add("Código", Type.GetType("System.String"))
            dtF3.Columns.Add("Descripción", Type.GetType("System.String"))
            dtF3.Columns.Add("Identificador", Type.GetType("System.String"))
            ' Format returns a string, so k holds the server date as text in day/month/year form
            ' rather than as a date.
            k = Format(iclsLlenaControl.FechaServer(), "dd/MM/yyyy")
            If OdbConnection.tipoMovimiento = "Entrada" Then
                iclsConfiguraControl.InicializaForm(Me, "Seguimiento de Producción ->> Registro de Entrada <<Producto Terminado>>")

            Else
                iclsConfiguraControl.InicializaForm(Me, "Seguimiento de Producción ->> Registro de Salidas <<Producto Terminado>>")
            End If

            Me.BackColor = System.Drawing.SystemColors.Control
            TxtFecha.Text = iclsLlenaControl.FechaServer().ToString("dd/MM/yyyy")

            titulo = Me.Text

            tsbAgregar.Enabled = nuevof4
            tsbEliminar.Enabled = elimina
            tsbGuardar.Enabled = modifica
            ' When nuevof4 is zero the button follows the modifica flag; for any other value it is
            ' always enabled.
            btnConcepto.Enabled = IIf(nuevof4 = 0, modifica, True)
            btnProd.Enabled = IIf(nuevof4 = 0, modifica, True)
            btnAlmacen.Enabled = modifica
            txtExis.Enabled = modifica
            iclsLlenaControl.Mensaje(LblInfo, PicMsg,
            "Espere un momento… proceso activo", 2)
            ' Load passes Not modifica here, and the completion handler later passes modifica.
            iclsLlenaControl.BloqueaControl(Me, Not modifica)

            ' Each branch reads the code, name and id of the concept with id 2, using one query
            ' per column and trimming each result.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                txtCodConcep.Text = iclsDevuelveDts.DevuelveValor("ccodigoc01",
                                       "mgw10006", "WHERE cidconce01=2", "S").Trim
                txtDesConcep.Text = iclsDevuelveDts.DevuelveValor("cnombrec01",
                                       "mgw10006", "WHERE cidconce01=2", "S").Trim
                sIdConcep = iclsDevuelveDts.DevuelveValor("cidconce01",
                                       "mgw10006", "WHERE cidconce01=2", "S").Trim
            Else
                txtCodConcep.Text = iclsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO",
                                       "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                txtDesConcep.Text = iclsDevuelveDts.DevuelveValor("CNOMBRECONCEPTO",
                                       "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
                sIdConcep = iclsDevuelveDts.DevuelveValor("CIDCONCEPTODOCUMENTO",
                                       "admConceptos", "where CIDCONCEPTODOCUMENTO=2", "S").Trim
            End If


            If OdbConnection.tipoMovimiento = "Entrada" Then
                Me.Label19.Text = "Cantidad a producir"
                Label20.Visible = True
                txtCantRes.Visible = True
                cCosto.Visible = True
            Else
                Me.Label19.Text = "Cantidad entregada"
                Label20.Visible = False
                txtCantRes.Visible = False
                cCosto.Visible = False
            End If
            ' The configuration value for ident 46 and document type 101 is implicitly converted
            ' to Boolean, so it must be text such as True, False or a number; any other text
            ' raises an exception that the Catch below shows.
            If iclsDevuelveDts.DevuelveValor("validar",
                                       "tblconfiguraciontk", "where ident=46 and ctipodoc=101", "S").Trim Then
                TxtFecha.Visible = True
                dtpfechaMov.Visible = False
                dtpfechaMov.Enabled = True
            Else
                TxtFecha.Visible = False
                dtpfechaMov.Visible = True
            End If
            nuevo()
            ' llenarTablas runs on a worker thread, so UI binding waits for RunWorkerCompleted.
            bgwMovimientos.RunWorkerAsync()
            Me.lblNombre.Text = FrmPrincipal.SNomusuario
            TxtTipo.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMovimientos.DoWork
        llenarTablas()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMovimientos.RunWorkerCompleted
        ' On a worker error only the wait message is cleared before returning; the combo stays
        ' unbound and BloqueaControl is not called again.
        If e.Error IsNot Nothing Then
            iclsLlenaControl.Mensaje(LblInfo, PicMsg,
            "", 0)
            MessageBox.Show(e.Error.Message)
            Exit Sub
        End If

        iclsLlenaControl.BloqueaControl(Me, modifica)
        iclsLlenaControl.Mensaje(LblInfo, PicMsg,
        "", 0)
        ' Binding happens on the UI thread, and clearing the text afterwards leaves no order shown
        ' as selected.
        CmbOrdPro.DataSource = dtOrdProd
        CmbOrdPro.Text = ""

    End Sub


End Class
End Namespace
