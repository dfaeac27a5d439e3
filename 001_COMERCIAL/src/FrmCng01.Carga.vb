' Loads the data for a settings form with message, user and process grids. Load opens a connection
' on the company path, locks the form and starts BackgroundWorker1, whose DoWork fills the shared
' DataTables off the UI thread. RunWorkerCompleted then binds those tables to the grids, reads the
' mail settings, unlocks the form and reports the result. datCargados is shared with the event
' handlers: it is 0 while loading and 2 once binding is done. Option Compare Text makes string
' comparisons here, such as the system type tests, ignore case.
Option Compare Text

Namespace COMERCIAL
Partial Public Class FrmCng01
    Inherits System.Windows.Forms.Form

    Private Sub FRMCNG01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Me.BackgroundWorker1.Dispose()
        Me.BackgroundWorker2.Dispose()
    End Sub

    Private Sub FRMCNG01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        rutactual = FrmPrincipal.PRutaEmpresa

        ' For AdminPAQ, rutatemp is cut from rutactual starting at the last "EMPRESA". Mid is
        ' 1-based, so adding 1 turns the 0-based index into that start. GuardarAutorProcesUsuarios
        ' connects to rutatemp before it updates users.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutatemp = Mid$(rutactual, rutactual.LastIndexOf("EMPRESA") + 1, rutactual.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            rutatemp = "CompacWAdmin"
        Else
            rutatemp = rutactual
        End If

        Call OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)

        Call ICLSConfiguraControl.InicializaForm(Me, "Control de Procesos")

        proceso = 1

        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 15)
        ' The controls stay locked until RunWorkerCompleted calls BloqueaControl with False.
        Call ICLSLlenaControl.BloqueaControl(Me, True)

        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub


    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' With datCargados at 0, the handlers that test it for 1, 3 or 4 do nothing while the
        ' tables are filled.
        datCargados = 0

        ' Each loader catches its own errors and shows a message, so the completion handler still
        ' runs after a failed load.
        CargarMensajesEdoPedidos()
        CargarMensajes()
        CargarUsuarios()
        CargarProcesos()

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Me.Cursor = Cursors.Default

        Me.dgvMensajesEdoPedidos.DataSource = dttMensajesEdoPedidos

        Me.dgvMensajesEdoPedidos.Columns("para_to").Visible = (IIf(para_To, True, False))
        Me.dgvMensajesEdoPedidos.Columns("para_cc").Visible = (IIf(para_Cc, True, False))
        Me.dgvMensajesEdoPedidos.Columns("para_bcc").Visible = (IIf(para_Bcc, True, False))
        Me.dgvMensajesEdoPedidos.Columns("operacion").Visible = (IIf(operacion, True, False))
        Me.dgvMensajesEdoPedidos.Columns("subopera").Visible = (IIf(subopera, True, False))
        Me.dgvMensajesEdoPedidos.Columns("ident").Visible = (IIf(ident, True, False))

        ICLSLlenaControl.TrimDataGridView(Me.dgvMensajesEdoPedidos)

        ' AcceptChanges marks the loaded rows Unchanged. The save routines write only Added or
        ' Modified rows, so they skip data that was just read.
        dttMensajesEdoPedidos.AcceptChanges()
        Me.dgvMensajesEdoPedidos.ClearSelection()

        Me.dgvUsuarios.DataSource = dttUsuarios
        Me.dgvUsuarios.Columns("iduser").Visible = (IIf(iduser, True, False))

        ICLSLlenaControl.TrimDataGridView(Me.dgvUsuarios)

        dttUsuarios.AcceptChanges()
        Me.dgvUsuarios.ClearSelection()

        ' The grid is enabled only if datCargados is 1 at this point.
        Me.dgvUsuarios.Enabled = (IIf(datCargados = 1, True, False))

        Dim dttMSN As DataTable
        ' dgvMensajes is bound to a copy of the order-state table, so edits in that grid leave
        ' dttMensajesEdoPedidos untouched.
        dttMSN = dttMensajesEdoPedidos.Copy

        Me.dgvMensajes.DataSource = dttMSN
        Me.dgvMensajes.Columns("ident").Visible = (IIf(ident, True, False))
        Me.dgvMensajes.Columns("para_to").Visible = (IIf(para_To, True, False))
        Me.dgvMensajes.Columns("para_cc").Visible = (IIf(para_Cc, True, False))
        Me.dgvMensajes.Columns("para_bcc").Visible = (IIf(para_Bcc, True, False))
        Me.dgvMensajes.Columns("operacion").Visible = (IIf(operacion, True, False))
        Me.dgvMensajes.Columns("subopera").Visible = (IIf(subopera, True, False))
        ICLSLlenaControl.TrimDataGridView(Me.dgvMensajes)

        dttMensajes.AcceptChanges()
        Me.dgvMensajes.ClearSelection()

        Me.pnlMSN.Enabled = (IIf(ident, True, False))
        Me.txtAsunto.Text = ""
        Me.txtMSN.Text = ""
        Me.txtFirma.Text = ""

        Me.dgvAutorUsuarios.DataSource = dttAutorUsuarios
        Me.dgvAutorUsuarios.Columns("iduser").Visible = (IIf(iduser, True, False))
        Me.dgvAutorUsuarios.Columns("autoproces").Visible = True

        ICLSLlenaControl.TrimDataGridView(Me.dgvAutorUsuarios)

        dttAutorUsuarios.AcceptChanges()
        Me.dgvAutorUsuarios.ClearSelection()

        Me.dgvAutorProcesos.DataSource = dttAutorProcesos
        Me.dgvAutorProcesos.Columns("valor").Visible = (IIf(valor, True, False))

        ICLSLlenaControl.TrimDataGridView(Me.dgvAutorProcesos)

        dttAutorProcesos.AcceptChanges()
        Me.dgvAutorProcesos.ClearSelection()

        Me.dgvAutorProcesos.Enabled = (IIf(datCargados = 1, True, False))

        'CARGAR DATOS DE CORREO
        Dim dttCorreo As DataTable = ICLSDevuelveDts.DevuelveDTS("*", "tblconceptostk", "WHERE ident = 1 AND ctipodoc = 5000", tpDTab).Tables(0)

        ' Rows are read by position. Row 0 valida sets the Outlook box, row 1 clave gives the SMTP
        ' host, and a row 2 clave of "1" ticks administrator sending. Fewer than three rows makes
        ' this throw. GuardarGenerales writes back to these same rows.
        If dttCorreo.Rows(0)("valida") = 1 Then
            Me.chkSrvOutlook.Checked = True
        Else
            Me.chkSrvOutlook.Checked = False
        End If

        Me.txtSrvSMTP.Text = Trim(dttCorreo.Rows(1)("clave"))
        If Trim(dttCorreo.Rows(2)("clave")) = "1" Then
            Me.chkEnvioAdministrador.Checked = True
        Else
            Me.chkEnvioAdministrador.Checked = False
        End If

        'MSN PRODUCCION
        Dim dttMSNProd As DataTable = ICLSDevuelveDts.DevuelveDTS("*", "tblconceptostk", "WHERE ident = 4 AND ctipodoc = 5003", tpDTab).Tables(0)

        ' GuardarGenerales also updates this ident 4 row's valida from chkVisualizaMSN.
        If dttMSNProd.Rows(0)("valida") = 1 Then
            Me.chkVisualizaMSN.Checked = True
        Else
            Me.chkVisualizaMSN.Checked = False
        End If

        ICLSLlenaControl.BloqueaControl(Me, False)
        ' Setting ScrollBars to None and back makes each grid rebuild its scroll bars for the
        ' rebound rows.
        dgvMensajesEdoPedidos.ScrollBars = Windows.Forms.ScrollBars.None
        dgvMensajesEdoPedidos.ScrollBars = Windows.Forms.ScrollBars.Both
        dgvUsuarios.ScrollBars = Windows.Forms.ScrollBars.None
        dgvUsuarios.ScrollBars = Windows.Forms.ScrollBars.Both
        dgvMensajes.ScrollBars = Windows.Forms.ScrollBars.None
        dgvMensajes.ScrollBars = Windows.Forms.ScrollBars.Both
        dgvAutorUsuarios.ScrollBars = Windows.Forms.ScrollBars.None
        dgvAutorUsuarios.ScrollBars = Windows.Forms.ScrollBars.Both
        dgvAutorProcesos.ScrollBars = Windows.Forms.ScrollBars.None
        dgvAutorProcesos.ScrollBars = Windows.Forms.ScrollBars.Both

        Me.TabControl1.Focus()

        ' This handler also runs after saving, because BackgroundWorker2's completion restarts
        ' BackgroundWorker1. ValidarSMTP fills mensajeSMTP and servidorSMTP only when the port-25
        ' probe fails. In that case the failed host is restored, Outlook is unticked and tab 5 is
        ' selected for correction.
        If mensajeSMTP = "" Then
            If proceso = 4 Then
                Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 14)
            Else
                Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso Terminado... Puede continuar", 16)
            End If
        Else
            Me.txtSrvSMTP.Text = servidorSMTP
            Me.chkSrvOutlook.Checked = False
            Me.TabControl1.SelectedIndex = 5
            Me.txtSrvSMTP.Focus()
            Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, mensajeSMTP, 15)
        End If

        ' The handlers that test datCargados act only in states 1, 3 and 4, so they stay idle at 2
        ' until the value changes.
        datCargados = 2

    End Sub

    Private Sub CargarMensajesEdoPedidos()

        Try
            dttMensajesEdoPedidos = ICLSDevuelveDts.DevuelveDTS("*", "tbl00002tk", "WHERE subopera = 1", tpDTab).Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub CargarMensajes()
        Try
            ' The LEFT JOIN keeps every order state even when it has no saved template, and
            ' asunto, cuerpo and firma then come back null.
            dttMensajes = ICLSDevuelveDts.DevuelveDTS("EDOP.descrip, EDOP.operacion, EDOP.subopera, MSN.asunto, MSN.cuerpo, MSN.firma", "tbl00002tk EDOP LEFT JOIN tbl00003tk MSN ON EDOP.operacion = MSN.operacion AND EDOP.subopera = MSN.subopera", "", tpDTab).Tables(0)
            ' Clone copies the columns but no rows. BackgroundWorker2_RunWorkerCompleted later
            ' binds a copy of dttSubopera to dgvSubopera, whose selection handler reads these
            ' columns.
            dttSubopera = dttMensajes.Clone

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

End Class
End Namespace
