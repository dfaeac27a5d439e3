Namespace COMERCIAL
Partial Class FrmCng01
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbpControlMails = New System.Windows.Forms.TabPage
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.tbpAlmacenes = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvMensajesEdoPedidos = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.dgvUsuarios = New System.Windows.Forms.DataGridView
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkSrvOutlook = New System.Windows.Forms.CheckBox
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtSrvSMTP = New System.Windows.Forms.TextBox
        Me.chkEnvioAdministrador = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.dgvMensajes = New System.Windows.Forms.DataGridView
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.dgvSubopera = New System.Windows.Forms.DataGridView
        Me.pnlMSN = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtAsunto = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMSN = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFirma = New System.Windows.Forms.TextBox
        Me.chkVisualizaMSN = New System.Windows.Forms.CheckBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.dgvAutorUsuarios = New System.Windows.Forms.DataGridView
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.dgvAutorProcesos = New System.Windows.Forms.DataGridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PnlProceso = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtClave = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDescrip = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(900, 26)
        Me.picMensajes.Location = New System.Drawing.Point(4, 3)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 20)
        Me.lblMensajes.Location = New System.Drawing.Point(28, 6)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(860, 16)
        '
        'pnlMenu
        '
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(900, 27)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstGuardar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Name = "tstMenu"
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Text = "Guardar"
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpControlMails)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tbpAlmacenes)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        '
        'tbpControlMails: mails per order state, their addressees and the mail server
        '
        Me.tbpControlMails.Controls.Add(Me.Panel1)
        Me.tbpControlMails.Controls.Add(Me.dgvMensajesEdoPedidos)
        Me.tbpControlMails.Controls.Add(Me.Panel2)
        Me.tbpControlMails.Controls.Add(Me.dgvUsuarios)
        Me.tbpControlMails.Controls.Add(Me.Panel14)
        Me.tbpControlMails.Controls.Add(Me.chkSrvOutlook)
        Me.tbpControlMails.Controls.Add(Me.Panel15)
        Me.tbpControlMails.Controls.Add(Me.chkEnvioAdministrador)
        Me.tbpControlMails.Name = "tbpControlMails"
        Me.tbpControlMails.Text = "Control de mails"
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Size = New System.Drawing.Size(420, 20)
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Text = "Estados de pedidos"
        Me.dgvMensajesEdoPedidos.AllowUserToAddRows = False
        Me.dgvMensajesEdoPedidos.Location = New System.Drawing.Point(6, 28)
        Me.dgvMensajesEdoPedidos.Name = "dgvMensajesEdoPedidos"
        Me.dgvMensajesEdoPedidos.Size = New System.Drawing.Size(420, 380)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(440, 6)
        Me.Panel2.Size = New System.Drawing.Size(440, 20)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Text = "Usuarios"
        Me.dgvUsuarios.AllowUserToAddRows = False
        Me.dgvUsuarios.Location = New System.Drawing.Point(440, 28)
        Me.dgvUsuarios.Name = "dgvUsuarios"
        Me.dgvUsuarios.Size = New System.Drawing.Size(440, 300)
        Me.Panel14.Controls.Add(Me.Label12)
        Me.Panel14.Location = New System.Drawing.Point(440, 334)
        Me.Panel14.Size = New System.Drawing.Size(440, 20)
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Text = "Servidor de correo"
        Me.chkSrvOutlook.Location = New System.Drawing.Point(440, 358)
        Me.chkSrvOutlook.Name = "chkSrvOutlook"
        Me.chkSrvOutlook.Size = New System.Drawing.Size(140, 20)
        Me.chkSrvOutlook.Text = "Servidor SMTP"
        Me.Panel15.Controls.Add(Me.txtSrvSMTP)
        Me.Panel15.Location = New System.Drawing.Point(584, 358)
        Me.Panel15.Size = New System.Drawing.Size(296, 22)
        Me.txtSrvSMTP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSrvSMTP.Name = "txtSrvSMTP"
        Me.chkEnvioAdministrador.Location = New System.Drawing.Point(440, 384)
        Me.chkEnvioAdministrador.Name = "chkEnvioAdministrador"
        Me.chkEnvioAdministrador.Size = New System.Drawing.Size(300, 20)
        Me.chkEnvioAdministrador.Text = "Enviar copia al administrador"
        '
        'TabPage1: the text of each mail
        '
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.dgvMensajes)
        Me.TabPage1.Controls.Add(Me.Panel9)
        Me.TabPage1.Controls.Add(Me.dgvSubopera)
        Me.TabPage1.Controls.Add(Me.pnlMSN)
        Me.TabPage1.Controls.Add(Me.chkVisualizaMSN)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Mensajes"
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Size = New System.Drawing.Size(420, 20)
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Text = "Operaciones"
        Me.dgvMensajes.AllowUserToAddRows = False
        Me.dgvMensajes.Location = New System.Drawing.Point(6, 28)
        Me.dgvMensajes.Name = "dgvMensajes"
        Me.dgvMensajes.Size = New System.Drawing.Size(420, 190)
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Location = New System.Drawing.Point(6, 222)
        Me.Panel9.Size = New System.Drawing.Size(420, 20)
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Text = "Suboperaciones"
        Me.dgvSubopera.AllowUserToAddRows = False
        Me.dgvSubopera.Location = New System.Drawing.Point(6, 244)
        Me.dgvSubopera.Name = "dgvSubopera"
        Me.dgvSubopera.Size = New System.Drawing.Size(420, 164)
        Me.pnlMSN.Controls.Add(Me.Label15)
        Me.pnlMSN.Controls.Add(Me.txtAsunto)
        Me.pnlMSN.Controls.Add(Me.Label6)
        Me.pnlMSN.Controls.Add(Me.txtMSN)
        Me.pnlMSN.Controls.Add(Me.Label8)
        Me.pnlMSN.Controls.Add(Me.txtFirma)
        Me.pnlMSN.Location = New System.Drawing.Point(440, 6)
        Me.pnlMSN.Name = "pnlMSN"
        Me.pnlMSN.Size = New System.Drawing.Size(440, 370)
        Me.Label15.Location = New System.Drawing.Point(0, 4)
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.Text = "Asunto"
        Me.txtAsunto.Location = New System.Drawing.Point(80, 2)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(356, 20)
        Me.Label6.Location = New System.Drawing.Point(0, 30)
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.Text = "Mensaje"
        Me.txtMSN.Location = New System.Drawing.Point(80, 28)
        Me.txtMSN.Multiline = True
        Me.txtMSN.Name = "txtMSN"
        Me.txtMSN.Size = New System.Drawing.Size(356, 250)
        Me.Label8.Location = New System.Drawing.Point(0, 288)
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.Text = "Firma"
        Me.txtFirma.Location = New System.Drawing.Point(80, 286)
        Me.txtFirma.Multiline = True
        Me.txtFirma.Name = "txtFirma"
        Me.txtFirma.Size = New System.Drawing.Size(356, 80)
        Me.chkVisualizaMSN.Location = New System.Drawing.Point(440, 384)
        Me.chkVisualizaMSN.Name = "chkVisualizaMSN"
        Me.chkVisualizaMSN.Size = New System.Drawing.Size(300, 20)
        Me.chkVisualizaMSN.Text = "Visualizar el mensaje antes de enviarlo"
        '
        'tbpAlmacenes: which processes each user may authorize
        '
        Me.tbpAlmacenes.Controls.Add(Me.PnlProceso)
        Me.tbpAlmacenes.Controls.Add(Me.Panel5)
        Me.tbpAlmacenes.Controls.Add(Me.dgvAutorUsuarios)
        Me.tbpAlmacenes.Controls.Add(Me.Panel6)
        Me.tbpAlmacenes.Controls.Add(Me.dgvAutorProcesos)
        Me.tbpAlmacenes.Name = "tbpAlmacenes"
        Me.tbpAlmacenes.Text = "Autorización de procesos"
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(6, 6)
        Me.Panel5.Size = New System.Drawing.Size(420, 20)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Text = "Usuarios"
        Me.dgvAutorUsuarios.AllowUserToAddRows = False
        Me.dgvAutorUsuarios.Location = New System.Drawing.Point(6, 28)
        Me.dgvAutorUsuarios.Name = "dgvAutorUsuarios"
        Me.dgvAutorUsuarios.Size = New System.Drawing.Size(420, 380)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Location = New System.Drawing.Point(440, 6)
        Me.Panel6.Size = New System.Drawing.Size(440, 20)
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Text = "Procesos (clic derecho: Nuevo)"
        Me.dgvAutorProcesos.AllowUserToAddRows = False
        Me.dgvAutorProcesos.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgvAutorProcesos.Location = New System.Drawing.Point(440, 28)
        Me.dgvAutorProcesos.Name = "dgvAutorProcesos"
        Me.dgvAutorProcesos.Size = New System.Drawing.Size(440, 380)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem})
        Me.NuevoToolStripMenuItem.Name = "NuevoToolStripMenuItem"
        Me.NuevoToolStripMenuItem.Text = "Nuevo"
        '
        'PnlProceso: a new process
        '
        Me.PnlProceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlProceso.Controls.Add(Me.GroupBox3)
        Me.PnlProceso.Controls.Add(Me.Panel17)
        Me.PnlProceso.Controls.Add(Me.Panel8)
        Me.PnlProceso.Location = New System.Drawing.Point(250, 120)
        Me.PnlProceso.Name = "PnlProceso"
        Me.PnlProceso.Size = New System.Drawing.Size(400, 150)
        Me.PnlProceso.Visible = False
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Size = New System.Drawing.Size(400, 20)
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Text = "Nuevo proceso"
        Me.Panel17.Controls.Add(Me.ToolStrip6)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Size = New System.Drawing.Size(400, 27)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.ToolStripSeparator2, Me.tsbCancelarMovEnl})
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtClave)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtDescrip)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox3.Size = New System.Drawing.Size(386, 90)
        Me.Label3.Location = New System.Drawing.Point(8, 22)
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.Text = "Clave"
        Me.txtClave.Location = New System.Drawing.Point(90, 20)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(120, 20)
        Me.Label13.Location = New System.Drawing.Point(8, 52)
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.Text = "Descripción"
        Me.txtDescrip.Location = New System.Drawing.Point(90, 50)
        Me.txtDescrip.Name = "txtDescrip"
        Me.txtDescrip.Size = New System.Drawing.Size(286, 20)
        '
        'FrmCng01
        '
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmCng01"
        Me.Text = "Configuraciones especiales"
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpControlMails As System.Windows.Forms.TabPage
    Friend WithEvents tbpAlmacenes As System.Windows.Forms.TabPage
    Friend WithEvents dgvMensajes As System.Windows.Forms.DataGridView
    Friend WithEvents dgvUsuarios As System.Windows.Forms.DataGridView
    Friend WithEvents pnlMSN As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtSrvSMTP As System.Windows.Forms.TextBox
    Friend WithEvents chkSrvOutlook As System.Windows.Forms.CheckBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgvMensajesEdoPedidos As System.Windows.Forms.DataGridView
    Friend WithEvents dgvAutorUsuarios As System.Windows.Forms.DataGridView
    Friend WithEvents dgvAutorProcesos As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents usuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPara_to As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cPara_cc As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cPara_bcc As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descripmsn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvSubopera As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMSN As System.Windows.Forms.TextBox
    Friend WithEvents txtFirma As System.Windows.Forms.TextBox
    Friend WithEvents chkVisualizaMSN As System.Windows.Forms.CheckBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
