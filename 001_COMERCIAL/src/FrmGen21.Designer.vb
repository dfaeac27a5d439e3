Namespace COMERCIAL
Partial Class FrmGen21
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen21))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbImport = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.pnlClonar = New System.Windows.Forms.Panel()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnGuardarClon = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnumAct = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtclonprod = New System.Windows.Forms.TextBox()
        Me.btnClonar = New System.Windows.Forms.Button()
        Me.grbBotones = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnAbajo = New System.Windows.Forms.Button()
        Me.btnArriba = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnGrid = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.dgvAsignacion = New System.Windows.Forms.DataGridView()
        Me.cCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cActividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdOpe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdAsig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSAM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cVPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cProceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCosto = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSec = New System.Windows.Forms.TextBox()
        Me.txtNomOpe = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnOperacion = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodOpe = New System.Windows.Forms.TextBox()
        Me.txtNomProd = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnProducto = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodProd = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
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
        Me.Panel1.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbEncabezado.SuspendLayout()
        Me.pnlClonar.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbBotones.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvAsignacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.tstMenu)
        Me.Panel1.Location = New System.Drawing.Point(1, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1003, 28)
        Me.Panel1.TabIndex = 4
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(26, 26)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbAgregar, Me.tsbGuardar, Me.tsbEliminar, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.tsbImport, Me.tsbSalir, Me.tsbExport, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripSeparator4})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tstMenu.Size = New System.Drawing.Size(999, 26)
        Me.tstMenu.TabIndex = 2
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(81, 23)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Image = My.Resources.Resources.agregar
        Me.tsbAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(93, 23)
        Me.tsbAgregar.Text = "Agregar"
        Me.tsbAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tsbAgregar.Visible = False
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(90, 23)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(92, 23)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.MatPri
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(87, 23)
        Me.ToolStripButton2.Text = "Clonar ACT"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'tsbImport
        '
        Me.tsbImport.Enabled = False
        Me.tsbImport.Image = My.Resources.Resources.import
        Me.tsbImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(95, 23)
        Me.tsbImport.Text = "Importar"
        Me.tsbImport.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbExport
        '
        Me.tsbExport.Enabled = False
        Me.tsbExport.Image = My.Resources.Resources.export
        Me.tsbExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(99, 23)
        Me.tsbExport.Text = "Exportar"
        Me.tsbExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbExport.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.modif_datos
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(87, 23)
        Me.tsbSalir.Text = "Cat Act"
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tsbSalir.ToolTipText = "Catalogo Actividades"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.salir
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(79, 23)
        Me.ToolStripButton1.Text = "  Salir "
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(-225, 55)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1229, 20)
        Me.pnlMsg.TabIndex = 11
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(280, 1)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(18, 16)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicMsg.TabIndex = 17
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(313, 3)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(10, 16)
        Me.LblInfo.TabIndex = 14
        Me.LblInfo.Text = "a"
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.pnlClonar)
        Me.grbEncabezado.Controls.Add(Me.grbBotones)
        Me.grbEncabezado.Controls.Add(Me.Panel7)
        Me.grbEncabezado.Controls.Add(Me.btnGrid)
        Me.grbEncabezado.Controls.Add(Me.Label65)
        Me.grbEncabezado.Controls.Add(Me.dgvAsignacion)
        Me.grbEncabezado.Controls.Add(Me.Panel6)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.txtCosto)
        Me.grbEncabezado.Controls.Add(Me.Panel4)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Controls.Add(Me.txtSec)
        Me.grbEncabezado.Controls.Add(Me.txtNomOpe)
        Me.grbEncabezado.Controls.Add(Me.Panel2)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.btnOperacion)
        Me.grbEncabezado.Controls.Add(Me.Label1)
        Me.grbEncabezado.Controls.Add(Me.Label3)
        Me.grbEncabezado.Controls.Add(Me.txtCodOpe)
        Me.grbEncabezado.Controls.Add(Me.txtNomProd)
        Me.grbEncabezado.Controls.Add(Me.MaskedTextBox1)
        Me.grbEncabezado.Controls.Add(Me.Panel8)
        Me.grbEncabezado.Controls.Add(Me.Panel5)
        Me.grbEncabezado.Controls.Add(Me.btnProducto)
        Me.grbEncabezado.Controls.Add(Me.Label6)
        Me.grbEncabezado.Controls.Add(Me.Label2)
        Me.grbEncabezado.Controls.Add(Me.txtCodProd)
        Me.grbEncabezado.Location = New System.Drawing.Point(-1, 54)
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(1159, 478)
        Me.grbEncabezado.TabIndex = 12
        Me.grbEncabezado.TabStop = False
        '
        'pnlClonar
        '
        Me.pnlClonar.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlClonar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlClonar.Controls.Add(Me.lblID)
        Me.pnlClonar.Controls.Add(Me.btnGuardarClon)
        Me.pnlClonar.Controls.Add(Me.PictureBox1)
        Me.pnlClonar.Controls.Add(Me.Panel9)
        Me.pnlClonar.Controls.Add(Me.Label11)
        Me.pnlClonar.Controls.Add(Me.Label8)
        Me.pnlClonar.Controls.Add(Me.txtnumAct)
        Me.pnlClonar.Controls.Add(Me.Panel10)
        Me.pnlClonar.Controls.Add(Me.Label10)
        Me.pnlClonar.Controls.Add(Me.txtclonprod)
        Me.pnlClonar.Controls.Add(Me.btnClonar)
        Me.pnlClonar.Location = New System.Drawing.Point(138, 270)
        Me.pnlClonar.Name = "pnlClonar"
        Me.pnlClonar.Size = New System.Drawing.Size(871, 134)
        Me.pnlClonar.TabIndex = 237
        Me.pnlClonar.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(-104, -15)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(13, 13)
        Me.lblID.TabIndex = 14
        Me.lblID.Text = "_"
        Me.lblID.Visible = False
        '
        'btnGuardarClon
        '
        Me.btnGuardarClon.Location = New System.Drawing.Point(-2150, 54)
        Me.btnGuardarClon.Name = "btnGuardarClon"
        Me.btnGuardarClon.Size = New System.Drawing.Size(161, 27)
        Me.btnGuardarClon.TabIndex = 13
        Me.btnGuardarClon.Text = "Clonar"
        Me.btnGuardarClon.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.cross
        Me.PictureBox1.Location = New System.Drawing.Point(2841, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 18)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-1569, 8)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Panel9.Size = New System.Drawing.Size(733, 1)
        Me.Panel9.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(-2150, -23)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "# Act:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label8.Location = New System.Drawing.Point(0, -77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(339, 20)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Clonar actividades de otro producto"
        '
        'txtnumAct
        '
        Me.txtnumAct.BackColor = System.Drawing.Color.Gainsboro
        Me.txtnumAct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtnumAct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnumAct.Location = New System.Drawing.Point(-2155, 17)
        Me.txtnumAct.Name = "txtnumAct"
        Me.txtnumAct.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtnumAct.Size = New System.Drawing.Size(165, 13)
        Me.txtnumAct.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(-820, 13)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(570, 20)
        Me.Panel10.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(-869, -57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Código"
        '
        'txtclonprod
        '
        Me.txtclonprod.BackColor = System.Drawing.Color.Gainsboro
        Me.txtclonprod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtclonprod.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtclonprod.Location = New System.Drawing.Point(-799, 50)
        Me.txtclonprod.Name = "txtclonprod"
        Me.txtclonprod.Size = New System.Drawing.Size(491, 13)
        Me.txtclonprod.TabIndex = 2
        '
        'btnClonar
        '
        Me.btnClonar.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnClonar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClonar.Location = New System.Drawing.Point(185, 103)
        Me.btnClonar.Name = "btnClonar"
        Me.btnClonar.Size = New System.Drawing.Size(118, 20)
        Me.btnClonar.TabIndex = 10
        Me.btnClonar.Text = "F3"
        Me.btnClonar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClonar.UseVisualStyleBackColor = True
        '
        'grbBotones
        '
        Me.grbBotones.Controls.Add(Me.Label7)
        Me.grbBotones.Controls.Add(Me.btnAbajo)
        Me.grbBotones.Controls.Add(Me.btnArriba)
        Me.grbBotones.Enabled = False
        Me.grbBotones.Location = New System.Drawing.Point(3, 111)
        Me.grbBotones.Name = "grbBotones"
        Me.grbBotones.Size = New System.Drawing.Size(43, 79)
        Me.grbBotones.TabIndex = 240
        Me.grbBotones.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(3, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Sec."
        '
        'btnAbajo
        '
        Me.btnAbajo.Image = My.Resources.Resources.ExpanderDown
        Me.btnAbajo.Location = New System.Drawing.Point(3, 76)
        Me.btnAbajo.Name = "btnAbajo"
        Me.btnAbajo.Size = New System.Drawing.Size(36, 23)
        Me.btnAbajo.TabIndex = 1
        Me.btnAbajo.UseVisualStyleBackColor = True
        '
        'btnArriba
        '
        Me.btnArriba.Image = My.Resources.Resources.ExpanderUp
        Me.btnArriba.Location = New System.Drawing.Point(3, 11)
        Me.btnArriba.Name = "btnArriba"
        Me.btnArriba.Size = New System.Drawing.Size(36, 23)
        Me.btnArriba.TabIndex = 3
        Me.btnArriba.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel7.BackgroundImage = CType(resources.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Location = New System.Drawing.Point(11, 90)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1056, 11)
        Me.Panel7.TabIndex = 239
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(0, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Actividades"
        '
        'btnGrid
        '
        Me.btnGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrid.Image = CType(resources.GetObject("btnGrid.Image"), System.Drawing.Image)
        Me.btnGrid.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnGrid.Location = New System.Drawing.Point(820, 88)
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.Size = New System.Drawing.Size(101, 13)
        Me.btnGrid.TabIndex = 238
        Me.btnGrid.UseVisualStyleBackColor = True
        Me.btnGrid.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(-645, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(213, 13)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "<<Supr.>> Elimina registro seleccionado"
        '
        'dgvAsignacion
        '
        Me.dgvAsignacion.AllowUserToAddRows = False
        Me.dgvAsignacion.AllowUserToDeleteRows = False
        Me.dgvAsignacion.AllowUserToResizeColumns = False
        Me.dgvAsignacion.AllowUserToResizeRows = False
        Me.dgvAsignacion.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAsignacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsignacion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvAsignacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAsignacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodigo, Me.cActividad, Me.cSecuencia, Me.cCosto, Me.cIdOpe, Me.cIdAct, Me.cIdAsig, Me.cIdProd, Me.cSAM, Me.cVPM, Me.cProceso})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsignacion.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvAsignacion.Location = New System.Drawing.Point(49, 103)
        Me.dgvAsignacion.Name = "dgvAsignacion"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsignacion.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvAsignacion.RowHeadersVisible = False
        Me.dgvAsignacion.RowHeadersWidth = 20
        Me.dgvAsignacion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsignacion.Size = New System.Drawing.Size(901, 167)
        Me.dgvAsignacion.TabIndex = 222
        '
        'cCodigo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cCodigo.DefaultCellStyle = DataGridViewCellStyle4
        Me.cCodigo.HeaderText = "Código"
        Me.cCodigo.Name = "cCodigo"
        Me.cCodigo.ReadOnly = True
        Me.cCodigo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cCodigo.Width = 120
        '
        'cActividad
        '
        Me.cActividad.HeaderText = "Actividad"
        Me.cActividad.Name = "cActividad"
        Me.cActividad.ReadOnly = True
        Me.cActividad.Width = 300
        '
        'cSecuencia
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cSecuencia.DefaultCellStyle = DataGridViewCellStyle5
        Me.cSecuencia.HeaderText = "Sec"
        Me.cSecuencia.Name = "cSecuencia"
        Me.cSecuencia.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cSecuencia.Width = 36
        '
        'cCosto
        '
        Me.cCosto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cCosto.DefaultCellStyle = DataGridViewCellStyle6
        Me.cCosto.HeaderText = "Costo"
        Me.cCosto.Name = "cCosto"
        Me.cCosto.Visible = False
        '
        'cIdOpe
        '
        Me.cIdOpe.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cIdOpe.HeaderText = "idOpe"
        Me.cIdOpe.Name = "cIdOpe"
        Me.cIdOpe.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cIdOpe.Visible = False
        '
        'cIdAct
        '
        Me.cIdAct.HeaderText = "idAct"
        Me.cIdAct.Name = "cIdAct"
        Me.cIdAct.Visible = False
        '
        'cIdAsig
        '
        Me.cIdAsig.HeaderText = "IdAsig"
        Me.cIdAsig.Name = "cIdAsig"
        Me.cIdAsig.Visible = False
        '
        'cIdProd
        '
        Me.cIdProd.HeaderText = "IdProd"
        Me.cIdProd.Name = "cIdProd"
        Me.cIdProd.Visible = False
        '
        'cSAM
        '
        Me.cSAM.HeaderText = "SAM"
        Me.cSAM.Name = "cSAM"
        '
        'cVPM
        '
        Me.cVPM.HeaderText = "VPM"
        Me.cVPM.Name = "cVPM"
        '
        'cProceso
        '
        Me.cProceso.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cProceso.HeaderText = "Proceso"
        Me.cProceso.Name = "cProceso"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(1737, 50)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(98, 20)
        Me.Panel6.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-637, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Costo"
        '
        'txtCosto
        '
        Me.txtCosto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCosto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCosto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCosto.Location = New System.Drawing.Point(-612, 54)
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(69, 13)
        Me.txtCosto.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(-842, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(166, 28)
        Me.Panel4.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1046, -38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Secuencia"
        '
        'txtSec
        '
        Me.txtSec.BackColor = System.Drawing.SystemColors.Control
        Me.txtSec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSec.Location = New System.Drawing.Point(1000, 63)
        Me.txtSec.Name = "txtSec"
        Me.txtSec.Size = New System.Drawing.Size(27, 13)
        Me.txtSec.TabIndex = 3
        '
        'txtNomOpe
        '
        Me.txtNomOpe.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomOpe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomOpe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomOpe.Enabled = False
        Me.txtNomOpe.Location = New System.Drawing.Point(-112, 48)
        Me.txtNomOpe.Name = "txtNomOpe"
        Me.txtNomOpe.Size = New System.Drawing.Size(226, 13)
        Me.txtNomOpe.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(-829, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(387, 15)
        Me.Panel2.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(-794, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1138, 1)
        Me.Panel3.TabIndex = 3
        '
        'btnOperacion
        '
        Me.btnOperacion.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperacion.Location = New System.Drawing.Point(-1250, 23)
        Me.btnOperacion.Name = "btnOperacion"
        Me.btnOperacion.Size = New System.Drawing.Size(135, 21)
        Me.btnOperacion.TabIndex = 3
        Me.btnOperacion.Text = "F3"
        Me.btnOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperacion.UseVisualStyleBackColor = True
        Me.btnOperacion.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-744, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Operación"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-94, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Código"
        '
        'txtCodOpe
        '
        Me.txtCodOpe.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodOpe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodOpe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodOpe.Enabled = False
        Me.txtCodOpe.Location = New System.Drawing.Point(-59, 18)
        Me.txtCodOpe.Name = "txtCodOpe"
        Me.txtCodOpe.Size = New System.Drawing.Size(38, 13)
        Me.txtCodOpe.TabIndex = 5
        '
        'txtNomProd
        '
        Me.txtNomProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomProd.Enabled = False
        Me.txtNomProd.Location = New System.Drawing.Point(69, -19)
        Me.txtNomProd.Name = "txtNomProd"
        Me.txtNomProd.Size = New System.Drawing.Size(405, 13)
        Me.txtNomProd.TabIndex = 1
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MaskedTextBox1.Enabled = False
        Me.MaskedTextBox1.Location = New System.Drawing.Point(3333, 90)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(82, 13)
        Me.MaskedTextBox1.TabIndex = 8
        Me.MaskedTextBox1.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(-832, 34)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(163, 19)
        Me.Panel8.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(-831, -40)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(402, 1)
        Me.Panel5.TabIndex = 13
        '
        'btnProducto
        '
        Me.btnProducto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProducto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProducto.Location = New System.Drawing.Point(582, -61)
        Me.btnProducto.Name = "btnProducto"
        Me.btnProducto.Size = New System.Drawing.Size(93, 21)
        Me.btnProducto.TabIndex = 12
        Me.btnProducto.Text = "F3"
        Me.btnProducto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProducto.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, -25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Producto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-822, -37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Código"
        '
        'txtCodProd
        '
        Me.txtCodProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProd.Location = New System.Drawing.Point(-825, -21)
        Me.txtCodProd.Name = "txtCodProd"
        Me.txtCodProd.Size = New System.Drawing.Size(100, 13)
        Me.txtCodProd.TabIndex = 2
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 110
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Actividad"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 460
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn3.HeaderText = "Secuencia"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn4.HeaderText = "Costo"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn5.HeaderText = "idOpe"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "idAct"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "cIdAsig"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "IdProd"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "SAM"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 70
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn10.HeaderText = "VPM"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'FrmGen21
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 533)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Name = "FrmGen21"
        Me.Text = "FrmGen21"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbEncabezado.ResumeLayout(False)
        Me.grbEncabezado.PerformLayout()
        Me.pnlClonar.ResumeLayout(False)
        Me.pnlClonar.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbBotones.ResumeLayout(False)
        Me.grbBotones.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgvAsignacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
