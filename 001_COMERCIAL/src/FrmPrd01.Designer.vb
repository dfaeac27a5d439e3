Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrd01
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.mskAcceso = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblEdo = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstCerrarOP = New System.Windows.Forms.ToolStripButton()
        Me.tstCancelarOP = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgvOProduccion = New System.Windows.Forms.DataGridView()
        Me.finicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ffinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkOCerradas = New System.Windows.Forms.CheckBox()
        Me.chkOProgramadas = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvOProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.Panel10)
        Me.pnlMenu.Controls.Add(Me.mskAcceso)
        Me.pnlMenu.Controls.Add(Me.Label13)
        Me.pnlMenu.Controls.Add(Me.lblEdo)
        Me.pnlMenu.Controls.Add(Me.lblEstado)
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(2, -1)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1139, 29)
        Me.pnlMenu.TabIndex = 49
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(-155, -24)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1345, 28)
        Me.Panel10.TabIndex = 46
        '
        'mskAcceso
        '
        Me.mskAcceso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mskAcceso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskAcceso.Location = New System.Drawing.Point(700, 8)
        Me.mskAcceso.Name = "mskAcceso"
        Me.mskAcceso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.mskAcceso.Size = New System.Drawing.Size(109, 14)
        Me.mskAcceso.TabIndex = 6
        Me.mskAcceso.UseSystemPasswordChar = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(658, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Acceso"
        '
        'lblEdo
        '
        Me.lblEdo.AutoSize = True
        Me.lblEdo.BackColor = System.Drawing.Color.Transparent
        Me.lblEdo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdo.ForeColor = System.Drawing.Color.Blue
        Me.lblEdo.Location = New System.Drawing.Point(815, 1)
        Me.lblEdo.MaximumSize = New System.Drawing.Size(110, 24)
        Me.lblEdo.Name = "lblEdo"
        Me.lblEdo.Size = New System.Drawing.Size(36, 13)
        Me.lblEdo.TabIndex = 38
        Me.lblEdo.Text = "Estado"
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Red
        Me.lblEstado.Location = New System.Drawing.Point(855, 5)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(64, 19)
        Me.lblEstado.TabIndex = 37
        Me.lblEstado.Text = "prueba"
        Me.lblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(23, 23)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstCerrarOP, Me.tstCancelarOP, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(1013, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(126, 26)
        Me.tstMenu.TabIndex = 2
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstCerrarOP
        '
        Me.tstCerrarOP.AutoToolTip = False
        Me.tstCerrarOP.Image = My.Resources.Resources.candadoCerrado
        Me.tstCerrarOP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstCerrarOP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstCerrarOP.Name = "tstCerrarOP"
        Me.tstCerrarOP.Size = New System.Drawing.Size(110, 26)
        Me.tstCerrarOP.Text = "Cerrar Orden"
        Me.tstCerrarOP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstCerrarOP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstCancelarOP
        '
        Me.tstCancelarOP.AutoToolTip = False
        Me.tstCancelarOP.Image = My.Resources.Resources.cancelar
        Me.tstCancelarOP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstCancelarOP.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstCancelarOP.Name = "tstCancelarOP"
        Me.tstCancelarOP.Size = New System.Drawing.Size(122, 26)
        Me.tstCancelarOP.Text = "Cancelar Orden"
        Me.tstCancelarOP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstCancelarOP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 26)
        '
        'tstSalir
        '
        Me.tstSalir.AutoToolTip = False
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(71, 26)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(335, -53)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(471, 30)
        Me.pnlMsg.TabIndex = 50
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(332, 1)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(27, 26)
        Me.picMensajes.TabIndex = 1
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(3, 8)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(11, 17)
        Me.lblMensajes.TabIndex = 52
        Me.lblMensajes.Text = "a"
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.BarraA
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Location = New System.Drawing.Point(-752, -26)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1716, 29)
        Me.Panel7.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(764, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Ordenes de Producción"
        '
        'dgvOProduccion
        '
        Me.dgvOProduccion.AllowUserToAddRows = False
        Me.dgvOProduccion.AllowUserToDeleteRows = False
        Me.dgvOProduccion.AllowUserToResizeColumns = False
        Me.dgvOProduccion.AllowUserToResizeRows = False
        Me.dgvOProduccion.BackgroundColor = System.Drawing.Color.White
        Me.dgvOProduccion.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOProduccion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOProduccion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOProduccion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.finicial, Me.ffinal})
        Me.dgvOProduccion.Location = New System.Drawing.Point(-752, 56)
        Me.dgvOProduccion.MultiSelect = False
        Me.dgvOProduccion.Name = "dgvOProduccion"
        Me.dgvOProduccion.ReadOnly = True
        Me.dgvOProduccion.RowHeadersVisible = False
        Me.dgvOProduccion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOProduccion.Size = New System.Drawing.Size(2103, 703)
        Me.dgvOProduccion.StandardTab = True
        Me.dgvOProduccion.TabIndex = 52
        '
        'finicial
        '
        Me.finicial.DataPropertyName = "finicial"
        Me.finicial.HeaderText = "Fecha Inicial"
        Me.finicial.Name = "finicial"
        Me.finicial.ReadOnly = True
        Me.finicial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ffinal
        '
        Me.ffinal.DataPropertyName = "ffinal"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ffinal.DefaultCellStyle = DataGridViewCellStyle2
        Me.ffinal.HeaderText = "Fecha Final"
        Me.ffinal.Name = "ffinal"
        Me.ffinal.ReadOnly = True
        Me.ffinal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.chkOCerradas)
        Me.Panel5.Controls.Add(Me.chkOProgramadas)
        Me.Panel5.Location = New System.Drawing.Point(-1222, 28)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(4565, 28)
        Me.Panel5.TabIndex = 53
        '
        'chkOCerradas
        '
        Me.chkOCerradas.AutoSize = True
        Me.chkOCerradas.Location = New System.Drawing.Point(1380, 1)
        Me.chkOCerradas.Name = "chkOCerradas"
        Me.chkOCerradas.Size = New System.Drawing.Size(215, 17)
        Me.chkOCerradas.TabIndex = 255
        Me.chkOCerradas.Text = "Ordenes Cerradas / Canceladas"
        Me.chkOCerradas.UseVisualStyleBackColor = True
        '
        'chkOProgramadas
        '
        Me.chkOProgramadas.AutoSize = True
        Me.chkOProgramadas.Checked = True
        Me.chkOProgramadas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOProgramadas.Location = New System.Drawing.Point(1234, 1)
        Me.chkOProgramadas.Name = "chkOProgramadas"
        Me.chkOProgramadas.Size = New System.Drawing.Size(140, 17)
        Me.chkOProgramadas.TabIndex = 49
        Me.chkOProgramadas.Text = "Ordenes Programadas"
        Me.chkOProgramadas.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        '
        'FrmPrd01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 651)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.dgvOProduccion)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmPrd01"
        Me.Text = "FRMPRD01"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgvOProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents mskAcceso As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblEdo As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstCancelarOP As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dgvOProduccion As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents finicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ffinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkOProgramadas As System.Windows.Forms.CheckBox
    Friend WithEvents chkOCerradas As System.Windows.Forms.CheckBox
    Friend WithEvents tstCerrarOP As System.Windows.Forms.ToolStripButton

End Class
End Namespace
