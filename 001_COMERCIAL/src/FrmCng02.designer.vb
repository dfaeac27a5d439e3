Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCng02
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CTSMICopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTSMICortar = New System.Windows.Forms.ToolStripMenuItem()
        Me.PTSMIPegar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbpServer = New System.Windows.Forms.TabPage()
        Me.lblFechaSrv = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtIPServidor = New System.Windows.Forms.TextBox()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbpServer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Location = New System.Drawing.Point(-4, -7)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1336, 30)
        Me.pnlMenu.TabIndex = 2
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstGuardar, Me.ToolStripButton1, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(-1, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(1322, 27)
        Me.tstMenu.TabIndex = 0
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstGuardar
        '
        Me.tstGuardar.Enabled = False
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(73, 24)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.conexion
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(87, 24)
        Me.ToolStripButton1.Text = "Comprobar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(58, 24)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'BackgroundWorker3
        '
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(57, 16)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(8, 16)
        Me.lblMensajes.TabIndex = 1
        Me.lblMensajes.Text = "a"
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(34, 10)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 21)
        Me.picMensajes.TabIndex = 33
        Me.picMensajes.TabStop = False
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(-5, 668)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1336, 37)
        Me.pnlMsg.TabIndex = 38
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CTSMICopiar, Me.CTSMICortar, Me.PTSMIPegar})
        Me.CMS.Name = "ContextMenuStrip1"
        Me.CMS.Size = New System.Drawing.Size(105, 70)
        '
        'CTSMICopiar
        '
        Me.CTSMICopiar.Name = "CTSMICopiar"
        Me.CTSMICopiar.Size = New System.Drawing.Size(104, 22)
        Me.CTSMICopiar.Text = "Copiar"
        '
        'CTSMICortar
        '
        Me.CTSMICortar.Name = "CTSMICortar"
        Me.CTSMICortar.Size = New System.Drawing.Size(104, 22)
        Me.CTSMICortar.Text = "Cortar"
        '
        'PTSMIPegar
        '
        Me.PTSMIPegar.Name = "PTSMIPegar"
        Me.PTSMIPegar.Size = New System.Drawing.Size(104, 22)
        Me.PTSMIPegar.Text = "Pegar"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbpServer)
        Me.TabControl1.Location = New System.Drawing.Point(-36, -20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1313, 679)
        Me.TabControl1.TabIndex = 0
        '
        'tbpServer
        '
        Me.tbpServer.BackColor = System.Drawing.SystemColors.Control
        Me.tbpServer.Controls.Add(Me.lblFechaSrv)
        Me.tbpServer.Controls.Add(Me.Label8)
        Me.tbpServer.Controls.Add(Me.Panel14)
        Me.tbpServer.Controls.Add(Me.txtIPServidor)
        Me.tbpServer.Location = New System.Drawing.Point(4, 24)
        Me.tbpServer.Name = "tbpServer"
        Me.tbpServer.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpServer.Size = New System.Drawing.Size(1305, 651)
        Me.tbpServer.TabIndex = 0
        Me.tbpServer.Text = "Ruta de Servidor"
        '
        'lblFechaSrv
        '
        Me.lblFechaSrv.AutoSize = True
        Me.lblFechaSrv.BackColor = System.Drawing.SystemColors.Control
        Me.lblFechaSrv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblFechaSrv.Location = New System.Drawing.Point(966, 302)
        Me.lblFechaSrv.Name = "lblFechaSrv"
        Me.lblFechaSrv.Size = New System.Drawing.Size(62, 17)
        Me.lblFechaSrv.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(302, 293)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 17)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "IP del Servidor:"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(305, 218)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(12, 107)
        Me.Panel14.TabIndex = 2
        '
        'txtIPServidor
        '
        Me.txtIPServidor.BackColor = System.Drawing.SystemColors.Control
        Me.txtIPServidor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPServidor.Location = New System.Drawing.Point(318, 253)
        Me.txtIPServidor.Name = "txtIPServidor"
        Me.txtIPServidor.Size = New System.Drawing.Size(456, 15)
        Me.txtIPServidor.TabIndex = 0
        '
        'FrmCng02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1305, 631)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlMenu)
        Me.Name = "FrmCng02"
        Me.Text = "Ruta de Datos"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        Me.CMS.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tbpServer.ResumeLayout(False)
        Me.tbpServer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CTSMICopiar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CTSMICortar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PTSMIPegar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbpServer As System.Windows.Forms.TabPage
    Friend WithEvents lblFechaSrv As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtIPServidor As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
End Namespace
