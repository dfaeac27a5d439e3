Namespace COMERCIAL
Partial Class FrmPln06
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPln06))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.pnlOpciones = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.chkMuestra = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboTurnos = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtObservOp = New System.Windows.Forms.TextBox()
        Me.dtpFechaPed = New System.Windows.Forms.DateTimePicker()
        Me.bttnCodigo = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Txtserie = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnFolio = New System.Windows.Forms.Button()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.TxtRfc = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grbDetalle = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnDivProd = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.dtpFechaProd = New System.Windows.Forms.DateTimePicker()
        Me.btnGrid = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DgvPedidos = New System.Windows.Forms.DataGridView()
        Me.Ccodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cnombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Calmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ccantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cunidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Csegcont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cobserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CidMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cObserv1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlTotales = New System.Windows.Forms.Panel()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.txtTotalProd = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDivCap = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.tsbCanDiv = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnAcepDiv = New System.Windows.Forms.Button()
        Me.rdbDivOrd = New System.Windows.Forms.RadioButton()
        Me.rdbPzaOrd = New System.Windows.Forms.RadioButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtDivCant = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtDivPart = New System.Windows.Forms.TextBox()
        Me.dgvDivPart = New System.Windows.Forms.DataGridView()
        Me.Iclave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Idescrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Iident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOpciones.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grbEncabezado.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grbDetalle.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DgvPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.SuspendLayout()
        Me.pnlDivCap.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.ToolStrip8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgvDivPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(382, 43)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(263, 28)
        Me.pnlMsg.TabIndex = 308
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picMensajes.Image = My.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(7, 9)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 16)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMensajes.TabIndex = 13
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(33, 6)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(11, 16)
        Me.LblInfo.TabIndex = 11
        Me.LblInfo.Text = " "
        '
        'pnlOpciones
        '
        Me.pnlOpciones.AutoSize = True
        Me.pnlOpciones.BackgroundImage = My.Resources.BarraM
        Me.pnlOpciones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlOpciones.Controls.Add(Me.Label2)
        Me.pnlOpciones.Controls.Add(Me.lblEstado)
        Me.pnlOpciones.Controls.Add(Me.ToolStrip1)
        Me.pnlOpciones.Location = New System.Drawing.Point(380, 2)
        Me.pnlOpciones.Name = "pnlOpciones"
        Me.pnlOpciones.Size = New System.Drawing.Size(524, 40)
        Me.pnlOpciones.TabIndex = 307
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(370, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 19)
        Me.Label2.TabIndex = 337
        Me.Label2.Text = "Estado"
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Red
        Me.lblEstado.Location = New System.Drawing.Point(81, 4)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(71, 19)
        Me.lblEstado.TabIndex = 336
        Me.lblEstado.Text = "Estado"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImage = My.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbNuevo, Me.ToolStripSeparator1, Me.tsbEliminar, Me.tsbCancelar, Me.tsbGuardar, Me.tsbPrint, Me.ToolStripSeparator2, Me.TsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(4, 8)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(517, 29)
        Me.ToolStrip1.TabIndex = 80
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbNuevo
        '
        Me.TsbNuevo.Image = My.Resources.nuevo1
        Me.TsbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNuevo.Name = "TsbNuevo"
        Me.TsbNuevo.Size = New System.Drawing.Size(56, 26)
        Me.TsbNuevo.Text = "Nuevo"
        Me.TsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(57, 26)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.cancelar
        Me.tsbCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(70, 26)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tsbCancelar.ToolTipText = "Cancelar"
        Me.tsbCancelar.Visible = False
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(56, 26)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.print2
        Me.tsbPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(73, 26)
        Me.tsbPrint.Text = "Imprimir"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tsbPrint.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        '
        'TsbSalir
        '
        Me.TsbSalir.Image = My.Resources.salir
        Me.TsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSalir.Name = "TsbSalir"
        Me.TsbSalir.Size = New System.Drawing.Size(58, 26)
        Me.TsbSalir.Text = "  Salir "
        Me.TsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.chkMuestra)
        Me.grbEncabezado.Controls.Add(Me.Label11)
        Me.grbEncabezado.Controls.Add(Me.comboTurnos)
        Me.grbEncabezado.Controls.Add(Me.Label7)
        Me.grbEncabezado.Controls.Add(Me.txtObservOp)
        Me.grbEncabezado.Controls.Add(Me.dtpFechaPed)
        Me.grbEncabezado.Controls.Add(Me.bttnCodigo)
        Me.grbEncabezado.Controls.Add(Me.Panel6)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.Label6)
        Me.grbEncabezado.Controls.Add(Me.Panel12)
        Me.grbEncabezado.Controls.Add(Me.TxtRfc)
        Me.grbEncabezado.Controls.Add(Me.Panel11)
        Me.grbEncabezado.Controls.Add(Me.TxtNombre)
        Me.grbEncabezado.Controls.Add(Me.TxtCodigo)
        Me.grbEncabezado.Controls.Add(Me.Panel10)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Controls.Add(Me.Label3)
        Me.grbEncabezado.Location = New System.Drawing.Point(384, 39)
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(522, 82)
        Me.grbEncabezado.TabIndex = 344
        Me.grbEncabezado.TabStop = False
        '
        'chkMuestra
        '
        Me.chkMuestra.AutoSize = True
        Me.chkMuestra.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMuestra.Location = New System.Drawing.Point(179, 30)
        Me.chkMuestra.Name = "chkMuestra"
        Me.chkMuestra.Size = New System.Drawing.Size(81, 17)
        Me.chkMuestra.TabIndex = 45
        Me.chkMuestra.Text = "OP Muestra"
        Me.chkMuestra.UseVisualStyleBackColor = True
        Me.chkMuestra.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(198, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 13)
        Me.Label11.TabIndex = 341
        Me.Label11.Text = "Jornada Productiva"
        Me.Label11.Visible = False
        '
        'comboTurnos
        '
        Me.comboTurnos.FormattingEnabled = True
        Me.comboTurnos.Location = New System.Drawing.Point(263, 48)
        Me.comboTurnos.Name = "comboTurnos"
        Me.comboTurnos.Size = New System.Drawing.Size(147, 21)
        Me.comboTurnos.TabIndex = 339
        Me.comboTurnos.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(435, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 152
        Me.Label7.Text = "Observaciones"
        '
        'txtObservOp
        '
        Me.txtObservOp.BackColor = System.Drawing.SystemColors.Control
        Me.txtObservOp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtObservOp.Location = New System.Drawing.Point(432, 50)
        Me.txtObservOp.Multiline = True
        Me.txtObservOp.Name = "txtObservOp"
        Me.txtObservOp.Size = New System.Drawing.Size(85, 24)
        Me.txtObservOp.TabIndex = 107
        '
        'dtpFechaPed
        '
        Me.dtpFechaPed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaPed.Location = New System.Drawing.Point(427, 16)
        Me.dtpFechaPed.Name = "dtpFechaPed"
        Me.dtpFechaPed.Size = New System.Drawing.Size(86, 20)
        Me.dtpFechaPed.TabIndex = 105
        '
        'bttnCodigo
        '
        Me.bttnCodigo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bttnCodigo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bttnCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bttnCodigo.Image = My.Resources.magnifier_zoom_actual_equal
        Me.bttnCodigo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bttnCodigo.Location = New System.Drawing.Point(506, 36)
        Me.bttnCodigo.Name = "bttnCodigo"
        Me.bttnCodigo.Size = New System.Drawing.Size(10, 21)
        Me.bttnCodigo.TabIndex = 83
        Me.bttnCodigo.Text = "F3"
        Me.bttnCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bttnCodigo.UseVisualStyleBackColor = True
        Me.bttnCodigo.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.BackgroundImage = My.Resources.degradado2
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Location = New System.Drawing.Point(-38, -16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(558, 15)
        Me.Panel6.TabIndex = 34
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(520, -14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Orden de Producción"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Txtserie)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.btnFolio)
        Me.Panel3.Controls.Add(Me.txtFolio)
        Me.Panel3.Location = New System.Drawing.Point(-537, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(525, 22)
        Me.Panel3.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(1437, -1223)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(38, 153)
        Me.Panel4.TabIndex = 0
        '
        'Txtserie
        '
        Me.Txtserie.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txtserie.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtserie.Location = New System.Drawing.Point(347, 5)
        Me.Txtserie.Name = "Txtserie"
        Me.Txtserie.Size = New System.Drawing.Size(65, 13)
        Me.Txtserie.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(315, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 401
        Me.Label21.Text = "Serie"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(224, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Folio"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(-1375, -1246)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1539, 162)
        Me.Panel5.TabIndex = 2
        '
        'btnFolio
        '
        Me.btnFolio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFolio.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFolio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFolio.Image = My.Resources.magnifier_zoom_actual_equal
        Me.btnFolio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolio.Location = New System.Drawing.Point(37, 6)
        Me.btnFolio.Name = "btnFolio"
        Me.btnFolio.Size = New System.Drawing.Size(13, 13)
        Me.btnFolio.TabIndex = 0
        Me.btnFolio.Text = "F3"
        Me.btnFolio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolio.UseVisualStyleBackColor = True
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolio.Location = New System.Drawing.Point(71, 4)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(131, 13)
        Me.txtFolio.TabIndex = 3
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(637, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "RFC"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(-663347, -372463)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1645, 162)
        Me.Panel12.TabIndex = 49
        '
        'TxtRfc
        '
        Me.TxtRfc.BackColor = System.Drawing.SystemColors.Control
        Me.TxtRfc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRfc.Enabled = False
        Me.TxtRfc.Location = New System.Drawing.Point(665, 25)
        Me.TxtRfc.Name = "TxtRfc"
        Me.TxtRfc.Size = New System.Drawing.Size(72, 13)
        Me.TxtRfc.TabIndex = 104
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(1661, -1228)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(2147, 150)
        Me.Panel11.TabIndex = 47
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(245, 26)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(380, 13)
        Me.TxtNombre.TabIndex = 103
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(6, 35)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(578, 21)
        Me.Panel10.TabIndex = 22
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(9, 38)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(90, 13)
        Me.TxtCodigo.TabIndex = 102
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(243, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Nombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(11, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(427, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Fecha"
        '
        'grbDetalle
        '
        Me.grbDetalle.Controls.Add(Me.Label8)
        Me.grbDetalle.Controls.Add(Me.btnDivProd)
        Me.grbDetalle.Controls.Add(Me.Label65)
        Me.grbDetalle.Controls.Add(Me.dtpFechaProd)
        Me.grbDetalle.Controls.Add(Me.btnGrid)
        Me.grbDetalle.Controls.Add(Me.Panel8)
        Me.grbDetalle.Controls.Add(Me.DgvPedidos)
        Me.grbDetalle.Location = New System.Drawing.Point(380, 121)
        Me.grbDetalle.Name = "grbDetalle"
        Me.grbDetalle.Size = New System.Drawing.Size(526, 232)
        Me.grbDetalle.TabIndex = 351
        Me.grbDetalle.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(189, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "División por capacidad"
        '
        'btnDivProd
        '
        Me.btnDivProd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDivProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDivProd.Image = CType(resources.GetObject("btnDivProd.Image"), System.Drawing.Image)
        Me.btnDivProd.Location = New System.Drawing.Point(4, 246)
        Me.btnDivProd.Name = "btnDivProd"
        Me.btnDivProd.Size = New System.Drawing.Size(181, 19)
        Me.btnDivProd.TabIndex = 110
        Me.btnDivProd.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(754, 102)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(104, 13)
        Me.Label65.TabIndex = 353
        Me.Label65.Text = "Supr. Elimina registro"
        '
        'dtpFechaProd
        '
        Me.dtpFechaProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProd.Location = New System.Drawing.Point(244, 402)
        Me.dtpFechaProd.Name = "dtpFechaProd"
        Me.dtpFechaProd.Size = New System.Drawing.Size(82, 20)
        Me.dtpFechaProd.TabIndex = 344
        Me.dtpFechaProd.Visible = False
        '
        'btnGrid
        '
        Me.btnGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrid.Image = CType(resources.GetObject("btnGrid.Image"), System.Drawing.Image)
        Me.btnGrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGrid.Location = New System.Drawing.Point(174, 18)
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.Size = New System.Drawing.Size(104, 33)
        Me.btnGrid.TabIndex = 338
        Me.btnGrid.UseVisualStyleBackColor = True
        Me.btnGrid.Visible = False
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(-2, -2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(528, 23)
        Me.Panel8.TabIndex = 109
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 16)
        Me.Label9.TabIndex = 335
        Me.Label9.Text = "Detalles de Documento"
        '
        'DgvPedidos
        '
        Me.DgvPedidos.AllowUserToAddRows = False
        Me.DgvPedidos.AllowUserToDeleteRows = False
        Me.DgvPedidos.AllowUserToResizeColumns = False
        Me.DgvPedidos.AllowUserToResizeRows = False
        Me.DgvPedidos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvPedidos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPedidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ccodigo, Me.Cnombre, Me.Calmacen, Me.Ccantidad, Me.Cunidad, Me.Csegcont, Me.Cobserv, Me.CidMov, Me.cObserv1})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPedidos.DefaultCellStyle = DataGridViewCellStyle10
        Me.DgvPedidos.Location = New System.Drawing.Point(-1, 101)
        Me.DgvPedidos.Name = "DgvPedidos"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPedidos.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DgvPedidos.RowHeadersVisible = False
        Me.DgvPedidos.RowHeadersWidth = 25
        Me.DgvPedidos.Size = New System.Drawing.Size(527, 277)
        Me.DgvPedidos.TabIndex = 0
        '
        'Ccodigo
        '
        Me.Ccodigo.HeaderText = "Código"
        Me.Ccodigo.Name = "Ccodigo"
        Me.Ccodigo.Width = 90
        '
        'Cnombre
        '
        Me.Cnombre.HeaderText = "Nombre"
        Me.Cnombre.Name = "Cnombre"
        Me.Cnombre.ReadOnly = True
        Me.Cnombre.Width = 170
        '
        'Calmacen
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N3"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Calmacen.DefaultCellStyle = DataGridViewCellStyle12
        Me.Calmacen.HeaderText = "Almacén"
        Me.Calmacen.Name = "Calmacen"
        Me.Calmacen.Width = 85
        '
        'Ccantidad
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ccantidad.DefaultCellStyle = DataGridViewCellStyle13
        Me.Ccantidad.HeaderText = "Cantidad"
        Me.Ccantidad.Name = "Ccantidad"
        Me.Ccantidad.Width = 70
        '
        'Cunidad
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cunidad.DefaultCellStyle = DataGridViewCellStyle15
        Me.Cunidad.HeaderText = "Unidad"
        Me.Cunidad.Name = "Cunidad"
        Me.Cunidad.Width = 65
        '
        'Csegcont
        '
        Me.Csegcont.HeaderText = "Seg. Cont."
        Me.Csegcont.Name = "Csegcont"
        Me.Csegcont.Visible = False
        '
        'Cobserv
        '
        Me.Cobserv.HeaderText = "Observ."
        Me.Cobserv.Name = "Cobserv"
        Me.Cobserv.Visible = False
        '
        'CidMov
        '
        Me.CidMov.HeaderText = "idMov"
        Me.CidMov.Name = "CidMov"
        Me.CidMov.Visible = False
        '
        'cObserv1
        '
        Me.cObserv1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cObserv1.HeaderText = "Observaciones"
        Me.cObserv1.Name = "cObserv1"
        '
        'pnlTotales
        '
        Me.pnlTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTotales.Controls.Add(Me.Panel36)
        Me.pnlTotales.Controls.Add(Me.txtTotalProd)
        Me.pnlTotales.Controls.Add(Me.Label60)
        Me.pnlTotales.Location = New System.Drawing.Point(634, 353)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(272, 28)
        Me.pnlTotales.TabIndex = 352
        '
        'Panel36
        '
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel36.Location = New System.Drawing.Point(-2, -11)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(266, 15)
        Me.Panel36.TabIndex = 1
        '
        'txtTotalProd
        '
        Me.txtTotalProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTotalProd.Enabled = False
        Me.txtTotalProd.Location = New System.Drawing.Point(191, 0)
        Me.txtTotalProd.Name = "txtTotalProd"
        Me.txtTotalProd.Size = New System.Drawing.Size(73, 19)
        Me.txtTotalProd.TabIndex = 0
        Me.txtTotalProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, -1)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(183, 21)
        Me.Label60.TabIndex = 8
        Me.Label60.Text = "Total de productos"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 90
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn5.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Existencia"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn7.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn8.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 75
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.HeaderText = "Seg. Cont."
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Observ."
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "idMov"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'pnlDivCap
        '
        Me.pnlDivCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDivCap.Controls.Add(Me.Panel21)
        Me.pnlDivCap.Controls.Add(Me.GroupBox5)
        Me.pnlDivCap.Location = New System.Drawing.Point(8, 398)
        Me.pnlDivCap.Name = "pnlDivCap"
        Me.pnlDivCap.Size = New System.Drawing.Size(1036, 208)
        Me.pnlDivCap.TabIndex = 353
        Me.pnlDivCap.Visible = False
        '
        'Panel21
        '
        Me.Panel21.AutoSize = True
        Me.Panel21.BackgroundImage = My.Resources.degradado2
        Me.Panel21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel21.Controls.Add(Me.Label41)
        Me.Panel21.Controls.Add(Me.ToolStrip8)
        Me.Panel21.Location = New System.Drawing.Point(-96, 49)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(1357, 49)
        Me.Panel21.TabIndex = 2
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label41.Location = New System.Drawing.Point(117, 1)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(109, 17)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "Div. por Capacidad"
        '
        'ToolStrip8
        '
        Me.ToolStrip8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip8.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton9, Me.tsbCanDiv, Me.ToolStripSeparator9, Me.ToolStripButton1})
        Me.ToolStrip8.Location = New System.Drawing.Point(44, 6)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.Size = New System.Drawing.Size(265, 39)
        Me.ToolStrip8.TabIndex = 0
        Me.ToolStrip8.Text = "ToolStrip8"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStripButton9.Enabled = False
        Me.ToolStripButton9.Image = My.Resources.si
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(80, 20)
        Me.ToolStripButton9.Text = "Aceptar"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsbCanDiv
        '
        Me.tsbCanDiv.Image = My.Resources.cross
        Me.tsbCanDiv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCanDiv.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCanDiv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCanDiv.Name = "tsbCanDiv"
        Me.tsbCanDiv.Size = New System.Drawing.Size(80, 35)
        Me.tsbCanDiv.Text = "Cancelar"
        Me.tsbCanDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCanDiv.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(78, 17)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.btnAcepDiv)
        Me.GroupBox5.Controls.Add(Me.rdbDivOrd)
        Me.GroupBox5.Controls.Add(Me.rdbPzaOrd)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.txtDivCant)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.txtDivPart)
        Me.GroupBox5.Controls.Add(Me.dgvDivPart)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 23)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(473, 175)
        Me.GroupBox5.TabIndex = 344
        Me.GroupBox5.TabStop = False
        '
        'btnAcepDiv
        '
        Me.btnAcepDiv.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnAcepDiv.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnAcepDiv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAcepDiv.Image = CType(resources.GetObject("btnAcepDiv.Image"), System.Drawing.Image)
        Me.btnAcepDiv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAcepDiv.Location = New System.Drawing.Point(385, 115)
        Me.btnAcepDiv.Name = "btnAcepDiv"
        Me.btnAcepDiv.Size = New System.Drawing.Size(84, 43)
        Me.btnAcepDiv.TabIndex = 365
        Me.btnAcepDiv.Text = "Calcular"
        Me.btnAcepDiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAcepDiv.UseVisualStyleBackColor = True
        '
        'rdbDivOrd
        '
        Me.rdbDivOrd.AutoSize = True
        Me.rdbDivOrd.Location = New System.Drawing.Point(274, 11)
        Me.rdbDivOrd.Name = "rdbDivOrd"
        Me.rdbDivOrd.Size = New System.Drawing.Size(116, 17)
        Me.rdbDivOrd.TabIndex = 364
        Me.rdbDivOrd.Text = "División de orden"
        Me.rdbDivOrd.UseVisualStyleBackColor = True
        '
        'rdbPzaOrd
        '
        Me.rdbPzaOrd.AutoSize = True
        Me.rdbPzaOrd.Checked = True
        Me.rdbPzaOrd.Location = New System.Drawing.Point(130, 11)
        Me.rdbPzaOrd.Name = "rdbPzaOrd"
        Me.rdbPzaOrd.Size = New System.Drawing.Size(113, 17)
        Me.rdbPzaOrd.TabIndex = 363
        Me.rdbPzaOrd.TabStop = True
        Me.rdbPzaOrd.Text = "Piezas por orden"
        Me.rdbPzaOrd.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label42.Location = New System.Drawing.Point(166, 123)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(49, 13)
        Me.Label42.TabIndex = 352
        Me.Label42.Text = "Unidades"
        '
        'txtDivCant
        '
        Me.txtDivCant.Enabled = False
        Me.txtDivCant.Location = New System.Drawing.Point(142, 119)
        Me.txtDivCant.Name = "txtDivCant"
        Me.txtDivCant.Size = New System.Drawing.Size(20, 20)
        Me.txtDivCant.TabIndex = 351
        Me.txtDivCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(89, 123)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 13)
        Me.Label40.TabIndex = 350
        Me.Label40.Text = "Cantidad"
        '
        'txtDivPart
        '
        Me.txtDivPart.Location = New System.Drawing.Point(198, 94)
        Me.txtDivPart.Name = "txtDivPart"
        Me.txtDivPart.Size = New System.Drawing.Size(114, 20)
        Me.txtDivPart.TabIndex = 348
        Me.txtDivPart.Text = "1"
        Me.txtDivPart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvDivPart
        '
        Me.dgvDivPart.AllowUserToAddRows = False
        Me.dgvDivPart.AllowUserToDeleteRows = False
        Me.dgvDivPart.AllowUserToResizeColumns = False
        Me.dgvDivPart.AllowUserToResizeRows = False
        Me.dgvDivPart.BackgroundColor = System.Drawing.Color.White
        Me.dgvDivPart.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDivPart.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDivPart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDivPart.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Iclave, Me.Idescrip, Me.Iident})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDivPart.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDivPart.Location = New System.Drawing.Point(8, 33)
        Me.dgvDivPart.MultiSelect = False
        Me.dgvDivPart.Name = "dgvDivPart"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDivPart.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvDivPart.RowHeadersVisible = False
        Me.dgvDivPart.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDivPart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDivPart.Size = New System.Drawing.Size(461, 77)
        Me.dgvDivPart.StandardTab = True
        Me.dgvDivPart.TabIndex = 0
        '
        'Iclave
        '
        Me.Iclave.DataPropertyName = "clave"
        Me.Iclave.HeaderText = "Partidas"
        Me.Iclave.Name = "Iclave"
        Me.Iclave.ReadOnly = True
        Me.Iclave.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Iclave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Iclave.Width = 90
        '
        'Idescrip
        '
        Me.Idescrip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Idescrip.DataPropertyName = "descrip"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Idescrip.DefaultCellStyle = DataGridViewCellStyle6
        Me.Idescrip.HeaderText = "Cantidad"
        Me.Idescrip.Name = "Idescrip"
        Me.Idescrip.ReadOnly = True
        Me.Idescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Idescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Iident
        '
        Me.Iident.DataPropertyName = "ident"
        Me.Iident.HeaderText = "ident"
        Me.Iident.Name = "Iident"
        Me.Iident.Visible = False
        '
        'FrmPln06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1054, 660)
        Me.Controls.Add(Me.pnlDivCap)
        Me.Controls.Add(Me.pnlTotales)
        Me.Controls.Add(Me.grbDetalle)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlOpciones)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Name = "FrmPln06"
        Me.Text = "FrmPln06"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOpciones.ResumeLayout(False)
        Me.pnlOpciones.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbEncabezado.ResumeLayout(False)
        Me.grbEncabezado.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grbDetalle.ResumeLayout(False)
        Me.grbDetalle.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.DgvPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.pnlDivCap.ResumeLayout(False)
        Me.pnlDivCap.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.dgvDivPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
