Namespace COMERCIAL
Partial Class FrmCos08
    Inherits System.Windows.Forms.Form


    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCos08))
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.grbDocto = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbCantidad = New System.Windows.Forms.RadioButton()
        Me.rdbCosto = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtImporte = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDesMaq = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.lblNomAlm = New System.Windows.Forms.Label()
        Me.txtDesAlm = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDesConcep = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodMaq = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblAm = New System.Windows.Forms.Label()
        Me.txtCodAlm = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnConcepto = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.TxtDescrip = New System.Windows.Forms.TextBox()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbCostoProd = New System.Windows.Forms.RadioButton()
        Me.rdbCostoAdmin = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grbProrra = New System.Windows.Forms.GroupBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblMatPri = New System.Windows.Forms.Label()
        Me.dgvProrrateo = New System.Windows.Forms.DataGridView()
        Me.cMP01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdMovi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idDocumento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.stackPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.grb01 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbFolioFin = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbFolioInicio = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.ptbOpc1 = New System.Windows.Forms.PictureBox()
        Me.rdbFolio = New System.Windows.Forms.RadioButton()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpFechaF = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaI = New System.Windows.Forms.DateTimePicker()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.rdbFecha = New System.Windows.Forms.RadioButton()
        Me.ptbOpc2 = New System.Windows.Forms.PictureBox()
        Me.grb03 = New System.Windows.Forms.GroupBox()
        Me.dgvDestino = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvFuente = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRegresaTodo = New System.Windows.Forms.Button()
        Me.btnRegresaUno = New System.Windows.Forms.Button()
        Me.btnAgregaTodo = New System.Windows.Forms.Button()
        Me.btnAgregaUno = New System.Windows.Forms.Button()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.ptbOpc3 = New System.Windows.Forms.PictureBox()
        Me.rdbLibre = New System.Windows.Forms.RadioButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDocto.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grbProrra.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.dgvProrrateo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlRango.SuspendLayout()
        Me.stackPanel1.SuspendLayout()
        Me.grb01.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.ptbOpc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb02.SuspendLayout()
        Me.Panel31.SuspendLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb03.SuspendLayout()
        CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel32.SuspendLayout()
        CType(Me.ptbOpc3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(-271287674, -107292907)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1313515612, -1719043398)
        Me.pnlMsg.TabIndex = 264
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(1695972700, -444228136)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(-625453514, 592460476)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMsg.TabIndex = 269
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(175808120, -902017577)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(1953453661, 1683280630)
        Me.LblInfo.TabIndex = 265
        Me.LblInfo.Text = "a"
        '
        'grbDocto
        '
        Me.grbDocto.Controls.Add(Me.Label3)
        Me.grbDocto.Controls.Add(Me.GroupBox3)
        Me.grbDocto.Controls.Add(Me.dtpFecha)
        Me.grbDocto.Controls.Add(Me.Panel11)
        Me.grbDocto.Controls.Add(Me.Label11)
        Me.grbDocto.Controls.Add(Me.txtImporte)
        Me.grbDocto.Controls.Add(Me.Panel10)
        Me.grbDocto.Controls.Add(Me.Label10)
        Me.grbDocto.Controls.Add(Me.txtDesMaq)
        Me.grbDocto.Controls.Add(Me.Panel8)
        Me.grbDocto.Controls.Add(Me.lblNomAlm)
        Me.grbDocto.Controls.Add(Me.txtDesAlm)
        Me.grbDocto.Controls.Add(Me.Panel4)
        Me.grbDocto.Controls.Add(Me.Label1)
        Me.grbDocto.Controls.Add(Me.txtDesConcep)
        Me.grbDocto.Controls.Add(Me.Button3)
        Me.grbDocto.Controls.Add(Me.Panel3)
        Me.grbDocto.Controls.Add(Me.Label6)
        Me.grbDocto.Controls.Add(Me.txtCodMaq)
        Me.grbDocto.Controls.Add(Me.Button2)
        Me.grbDocto.Controls.Add(Me.Panel2)
        Me.grbDocto.Controls.Add(Me.lblAm)
        Me.grbDocto.Controls.Add(Me.txtCodAlm)
        Me.grbDocto.Controls.Add(Me.Button1)
        Me.grbDocto.Controls.Add(Me.Panel7)
        Me.grbDocto.Controls.Add(Me.Panel6)
        Me.grbDocto.Controls.Add(Me.Panel5)
        Me.grbDocto.Controls.Add(Me.btnConcepto)
        Me.grbDocto.Controls.Add(Me.Label5)
        Me.grbDocto.Controls.Add(Me.Label4)
        Me.grbDocto.Controls.Add(Me.Label2)
        Me.grbDocto.Controls.Add(Me.txtCodConcep)
        Me.grbDocto.Controls.Add(Me.TxtDescrip)
        Me.grbDocto.Controls.Add(Me.TxtCodigo)
        Me.grbDocto.Controls.Add(Me.GroupBox2)
        Me.grbDocto.Location = New System.Drawing.Point(906184485, -394928835)
        Me.grbDocto.Name = "grbDocto"
        Me.grbDocto.Size = New System.Drawing.Size(1056829387, -271286834)
        Me.grbDocto.TabIndex = 274
        Me.grbDocto.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(-389327102, -301259594)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1683280579, 524477885)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Fecha"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbCantidad)
        Me.GroupBox3.Controls.Add(Me.rdbCosto)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(906183781, 81382480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(-1101235021, -356417766)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Base para el Prorrateo"
        '
        'rdbCantidad
        '
        Me.rdbCantidad.AutoSize = True
        Me.rdbCantidad.Location = New System.Drawing.Point(1638126158, -1370596510)
        Me.rdbCantidad.Name = "rdbCantidad"
        Me.rdbCantidad.Size = New System.Drawing.Size(906184550, -1065516200)
        Me.rdbCantidad.TabIndex = 2
        Me.rdbCantidad.Text = "Cantidad"
        Me.rdbCantidad.UseVisualStyleBackColor = True
        '
        'rdbCosto
        '
        Me.rdbCosto.AutoSize = True
        Me.rdbCosto.Checked = True
        Me.rdbCosto.Location = New System.Drawing.Point(-323861667, 1581568563)
        Me.rdbCosto.Name = "rdbCosto"
        Me.rdbCosto.Size = New System.Drawing.Size(-2090712286, -356417739)
        Me.rdbCosto.TabIndex = 1
        Me.rdbCosto.TabStop = True
        Me.rdbCosto.Text = "Costo"
        Me.rdbCosto.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(-32294043, -1212193248)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(592460452, -323861671)
        Me.Label12.TabIndex = 0
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(563697471, -1566396404)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(-1145748107, -237670140)
        Me.dtpFecha.TabIndex = 46
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(1695972826, 1714217872)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(342427885, -100519675)
        Me.Panel11.TabIndex = 256
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(-107293445, -1370596363)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1030233467, 1378940279)
        Me.Label11.TabIndex = 242
        Me.Label11.Text = "Importe"
        '
        'txtImporte
        '
        Me.txtImporte.BackColor = System.Drawing.SystemColors.Control
        Me.txtImporte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImporte.Location = New System.Drawing.Point(1378940139, 1399690158)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(410371726, -245093312)
        Me.txtImporte.TabIndex = 3
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(-97509522, 921832530)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1399690359, 1)
        Me.Panel10.TabIndex = 240
        Me.Panel10.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(921833216, 563697447)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(-271287743, -323861671)
        Me.Label10.TabIndex = 242
        Me.Label10.Text = "Descripción"
        Me.Label10.Visible = False
        '
        'txtDesMaq
        '
        Me.txtDesMaq.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesMaq.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesMaq.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesMaq.Location = New System.Drawing.Point(-1546013320, 1398844562)
        Me.txtDesMaq.Name = "txtDesMaq"
        Me.txtDesMaq.Size = New System.Drawing.Size(1953453974, 1399690039)
        Me.txtDesMaq.TabIndex = 25
        Me.txtDesMaq.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Controls.Add(Me.TextBox5)
        Me.Panel8.Location = New System.Drawing.Point(1103606813, 1581568600)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(-389326765, 906184472)
        Me.Panel8.TabIndex = 263
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-323861672, 524477870)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(-1167723718, 1)
        Me.Panel9.TabIndex = 253
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(-836663768, 175808106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(-32294061, 2009400253)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "Descripción"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.[Lower]
        Me.TextBox5.Location = New System.Drawing.Point(-2112237420, 1399690036)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(-734073406, -1546013728)
        Me.TextBox5.TabIndex = 250
        '
        'lblNomAlm
        '
        Me.lblNomAlm.AutoSize = True
        Me.lblNomAlm.Location = New System.Drawing.Point(-389326813, 1394606943)
        Me.lblNomAlm.Name = "lblNomAlm"
        Me.lblNomAlm.Size = New System.Drawing.Size(-97511022, -2090712197)
        Me.lblNomAlm.TabIndex = 240
        Me.lblNomAlm.Text = "Descripción"
        '
        'txtDesAlm
        '
        Me.txtDesAlm.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesAlm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesAlm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesAlm.Location = New System.Drawing.Point(832102223, 384711249)
        Me.txtDesAlm.Name = "txtDesAlm"
        Me.txtDesAlm.Size = New System.Drawing.Size(-1566394514, 563697595)
        Me.txtDesAlm.TabIndex = 22
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(384711498, -107292872)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(-301262059, 1)
        Me.Panel4.TabIndex = 237
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1714220271, 824194501)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1714217965, 2130676517)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "Descripción"
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcep.Location = New System.Drawing.Point(-606850977, 1695972624)
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(1399690363, -1019444480)
        Me.txtDesConcep.TabIndex = 10
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(1378940007, 1103607061)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(-1065516192, 524477859)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "F3"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(-1010918289, -924670434)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1139573616, 1)
        Me.Panel3.TabIndex = 230
        Me.Panel3.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(-136063631, -237670000)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(-1699698547, -1231627048)
        Me.Label6.TabIndex = 225
        Me.Label6.Text = "Centro de Trabajo"
        Me.Label6.Visible = False
        '
        'txtCodMaq
        '
        Me.txtCodMaq.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodMaq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodMaq.Location = New System.Drawing.Point(1953453782, -1351880472)
        Me.txtCodMaq.Name = "txtCodMaq"
        Me.txtCodMaq.Size = New System.Drawing.Size(410371726, 682347601)
        Me.txtCodMaq.TabIndex = 23
        Me.txtCodMaq.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(1166562466, -323861533)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(-856298295, -1719043442)
        Me.Button2.TabIndex = 229
        Me.Button2.Text = "F3"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(-1217432802, 1313515201)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(-1613166104, 1)
        Me.Panel2.TabIndex = 227
        '
        'lblAm
        '
        Me.lblAm.AutoSize = True
        Me.lblAm.Location = New System.Drawing.Point(563697546, -1101234885)
        Me.lblAm.Name = "lblAm"
        Me.lblAm.Size = New System.Drawing.Size(592460436, -301259691)
        Me.lblAm.TabIndex = 222
        Me.lblAm.Text = "Almacén"
        '
        'txtCodAlm
        '
        Me.txtCodAlm.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodAlm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodAlm.Location = New System.Drawing.Point(-1370596378, -289507892)
        Me.txtCodAlm.Name = "txtCodAlm"
        Me.txtCodAlm.Size = New System.Drawing.Size(592460368, 1394607075)
        Me.txtCodAlm.TabIndex = 21
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(81382653, -734073663)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(-836663722, 563697549)
        Me.Button1.TabIndex = 20
        Me.Button1.Text = "F3"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(-902017968, -1212193331)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1535764174, 1891833730)
        Me.Panel7.TabIndex = 219
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(1535762878, 1190754889)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(832102276, 1)
        Me.Panel6.TabIndex = 260
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(1166562328, -237670065)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(-136063547, 1435653527)
        Me.Panel5.TabIndex = 208
        '
        'btnConcepto
        '
        Me.btnConcepto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConcepto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConcepto.Location = New System.Drawing.Point(175808347, 384045986)
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(-2112237397, 1103604464)
        Me.btnConcepto.TabIndex = 5
        Me.btnConcepto.Text = "F3"
        Me.btnConcepto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConcepto.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(906184509, 2130675966)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1313515137, -902017574)
        Me.Label5.TabIndex = 207
        Me.Label5.Text = "Concepto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1477638340, -1167723992)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1581568608, 1378940279)
        Me.Label4.TabIndex = 245
        Me.Label4.Text = "Descripción"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-323861718, 1477640133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(-1065516255, 1372039955)
        Me.Label2.TabIndex = 219
        Me.Label2.Text = "Costo Extra/Servicio"
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcep.Location = New System.Drawing.Point(-32293915, -1719043501)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(-301259534, -394928440)
        Me.txtCodConcep.TabIndex = 13
        '
        'TxtDescrip
        '
        Me.TxtDescrip.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDescrip.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDescrip.Location = New System.Drawing.Point(1953454031, -606850282)
        Me.TxtDescrip.Name = "TxtDescrip"
        Me.TxtDescrip.Size = New System.Drawing.Size(-136063326, 1888357279)
        Me.TxtDescrip.TabIndex = 222
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCodigo.Location = New System.Drawing.Point(-1070480945, -1546013775)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(-1195569284, 1581568562)
        Me.TxtCodigo.TabIndex = 206
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbCostoProd)
        Me.GroupBox2.Controls.Add(Me.rdbCostoAdmin)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(1888357273, -237670136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(-1582271248, -1582271202)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        '
        'rdbCostoProd
        '
        Me.rdbCostoProd.AutoSize = True
        Me.rdbCostoProd.Location = New System.Drawing.Point(906183682, -245093312)
        Me.rdbCostoProd.Name = "rdbCostoProd"
        Me.rdbCostoProd.Size = New System.Drawing.Size(-586293539, 1435653511)
        Me.rdbCostoProd.TabIndex = 46
        Me.rdbCostoProd.Text = "LORLEREL i® Producción"
        Me.rdbCostoProd.UseVisualStyleBackColor = True
        '
        'rdbCostoAdmin
        '
        Me.rdbCostoAdmin.AutoSize = True
        Me.rdbCostoAdmin.Checked = True
        Me.rdbCostoAdmin.Location = New System.Drawing.Point(-107293465, -1566395997)
        Me.rdbCostoAdmin.Name = "rdbCostoAdmin"
        Me.rdbCostoAdmin.Size = New System.Drawing.Size(2130675823, 798376258)
        Me.rdbCostoAdmin.TabIndex = 45
        Me.rdbCostoAdmin.TabStop = True
        Me.rdbCostoAdmin.Text = "LORLEREL i® Comercial/RalvoTor"
        Me.rdbCostoAdmin.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1190754953, 1657699155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, -1217430400)
        Me.Label8.TabIndex = 50
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(-1613166250, 592460453)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(384697654, 1103604437)
        Me.pnlMenu.TabIndex = 275
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(-1070480860, -1699698367)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbGuardar, Me.tsbEliminar, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 1953453645)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip1.Size = New System.Drawing.Size(-1065516991, -1351880642)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(1714217756, -1065516166)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(2009400213, 1378940241)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.cancelar
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(-237670055, -421179288)
        Me.tsbEliminar.Text = "Cancelar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tsbEliminar.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.busca1
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(-1351880634, -1065516166)
        Me.ToolStripButton1.Text = "Buscar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(906184483, 674315820)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.salir
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(-1070480850, -356417769)
        Me.tsbSalir.Text = "  Salir "
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grbProrra
        '
        Me.grbProrra.Controls.Add(Me.Panel12)
        Me.grbProrra.Controls.Add(Me.dgvProrrateo)
        Me.grbProrra.Location = New System.Drawing.Point(-97510930, -1195568968)
        Me.grbProrra.Name = "grbProrra"
        Me.grbProrra.Size = New System.Drawing.Size(-606850597, 706024469)
        Me.grbProrra.TabIndex = 279
        Me.grbProrra.TabStop = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Info
        Me.Panel12.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblMatPri)
        Me.Panel12.Location = New System.Drawing.Point(-301259701, 682347603)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(824193207, 901080958)
        Me.Panel12.TabIndex = 8
        '
        'lblMatPri
        '
        Me.lblMatPri.AutoSize = True
        Me.lblMatPri.BackColor = System.Drawing.Color.Transparent
        Me.lblMatPri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.lblMatPri.ForeColor = System.Drawing.Color.Peru
        Me.lblMatPri.Location = New System.Drawing.Point(921832671, -1351880598)
        Me.lblMatPri.Name = "lblMatPri"
        Me.lblMatPri.Size = New System.Drawing.Size(1394606945, 1638126045)
        Me.lblMatPri.TabIndex = 1
        Me.lblMatPri.Text = "Cálculo de Prorrateo"
        '
        'dgvProrrateo
        '
        Me.dgvProrrateo.AllowUserToAddRows = False
        Me.dgvProrrateo.AllowUserToDeleteRows = False
        Me.dgvProrrateo.AllowUserToResizeColumns = False
        Me.dgvProrrateo.AllowUserToResizeRows = False
        Me.dgvProrrateo.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvProrrateo.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProrrateo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProrrateo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProrrateo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cMP01, Me.cMP02, Me.cMP03, Me.cCostoTotal, Me.cMP04, Me.cMP05, Me.cMP06, Me.cIdMovi, Me.idDocumento, Me.cFolio})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvProrrateo.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvProrrateo.Location = New System.Drawing.Point(1657699140, -994308380)
        Me.dgvProrrateo.Name = "dgvProrrateo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProrrateo.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvProrrateo.RowHeadersVisible = False
        Me.dgvProrrateo.RowHeadersWidth = 342427673
        Me.dgvProrrateo.Size = New System.Drawing.Size(-100479481, 1714217876)
        Me.dgvProrrateo.TabIndex = 25
        '
        'cMP01
        '
        Me.cMP01.DataPropertyName = "codigMC"
        Me.cMP01.HeaderText = "Orden de Producción"
        Me.cMP01.Name = "cMP01"
        '
        'cMP02
        '
        Me.cMP02.DataPropertyName = "nombrMC"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMP02.DefaultCellStyle = DataGridViewCellStyle4
        Me.cMP02.HeaderText = "Cantidad"
        Me.cMP02.Name = "cMP02"
        Me.cMP02.ReadOnly = True
        Me.cMP02.Width = -1065516269
        '
        'cMP03
        '
        Me.cMP03.DataPropertyName = "factoMC"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.cMP03.DefaultCellStyle = DataGridViewCellStyle5
        Me.cMP03.HeaderText = "Costo"
        Me.cMP03.Name = "cMP03"
        Me.cMP03.Width = -1070480898
        '
        'cCostoTotal
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cCostoTotal.DefaultCellStyle = DataGridViewCellStyle6
        Me.cCostoTotal.HeaderText = "Costo Total"
        Me.cCostoTotal.Name = "cCostoTotal"
        Me.cCostoTotal.Width = -245093227
        '
        'cMP04
        '
        Me.cMP04.DataPropertyName = "unimeMC"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cMP04.DefaultCellStyle = DataGridViewCellStyle7
        Me.cMP04.HeaderText = "Prorrateo"
        Me.cMP04.Name = "cMP04"
        Me.cMP04.Width = -1209354352
        '
        'cMP05
        '
        Me.cMP05.DataPropertyName = "CostoMC"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMP05.DefaultCellStyle = DataGridViewCellStyle8
        Me.cMP05.HeaderText = "Código"
        Me.cMP05.Name = "cMP05"
        Me.cMP05.ReadOnly = True
        Me.cMP05.Width = 1372038280
        '
        'cMP06
        '
        Me.cMP06.DataPropertyName = "imporMC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMP06.DefaultCellStyle = DataGridViewCellStyle9
        Me.cMP06.HeaderText = "Producto"
        Me.cMP06.Name = "cMP06"
        Me.cMP06.Width = -421179352
        '
        'cIdMovi
        '
        Me.cIdMovi.HeaderText = "idMovimiento"
        Me.cIdMovi.Name = "cIdMovi"
        Me.cIdMovi.Visible = False
        '
        'idDocumento
        '
        Me.idDocumento.HeaderText = "idDocto"
        Me.idDocumento.Name = "idDocumento"
        Me.idDocumento.Visible = False
        '
        'cFolio
        '
        Me.cFolio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cFolio.HeaderText = "Folio"
        Me.cFolio.Name = "cFolio"
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRango.Controls.Add(Me.stackPanel1)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(1535764103, -245093276)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(1888355671, 682348197)
        Me.PnlRango.TabIndex = 288
        Me.PnlRango.Visible = False
        '
        'stackPanel1
        '
        Me.stackPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stackPanel1.AutoScroll = True
        Me.stackPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.stackPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stackPanel1.Controls.Add(Me.grb01)
        Me.stackPanel1.Controls.Add(Me.grb02)
        Me.stackPanel1.Controls.Add(Me.grb03)
        Me.stackPanel1.Location = New System.Drawing.Point(-2119584667, 342427681)
        Me.stackPanel1.Name = "stackPanel1"
        Me.stackPanel1.Size = New System.Drawing.Size(1888355652, -1231627448)
        Me.stackPanel1.TabIndex = 289
        '
        'grb01
        '
        Me.grb01.Controls.Add(Me.Label18)
        Me.grb01.Controls.Add(Me.cmbFolioFin)
        Me.grb01.Controls.Add(Me.Label19)
        Me.grb01.Controls.Add(Me.cmbFolioInicio)
        Me.grb01.Controls.Add(Me.Label7)
        Me.grb01.Controls.Add(Me.Label13)
        Me.grb01.Controls.Add(Me.Panel30)
        Me.grb01.Location = New System.Drawing.Point(-107293476, 342427678)
        Me.grb01.Name = "grb01"
        Me.grb01.Size = New System.Drawing.Size(-2090705707, -1195569255)
        Me.grb01.TabIndex = 290
        Me.grb01.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(824194399, -1566396032)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(-902017556, 682347601)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Ord. de Prod"
        '
        'cmbFolioFin
        '
        Me.cmbFolioFin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFolioFin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFolioFin.DisplayMember = "folio"
        Me.cmbFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.cmbFolioFin.FormattingEnabled = True
        Me.cmbFolioFin.Location = New System.Drawing.Point(1103607267, -1566396019)
        Me.cmbFolioFin.Name = "cmbFolioFin"
        Me.cmbFolioFin.Size = New System.Drawing.Size(1714217888, -1019444424)
        Me.cmbFolioFin.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(-1719056949, 1399690022)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(-245093287, 1888357279)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Hasta:"
        '
        'cmbFolioInicio
        '
        Me.cmbFolioInicio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFolioInicio.DisplayMember = "folio"
        Me.cmbFolioInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.cmbFolioInicio.FormattingEnabled = True
        Me.cmbFolioInicio.Location = New System.Drawing.Point(-1019444364, 1953453744)
        Me.cmbFolioInicio.Name = "cmbFolioInicio"
        Me.cmbFolioInicio.Size = New System.Drawing.Size(798376227, 592460473)
        Me.cmbFolioInicio.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(1103604356, -994308363)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(563697660, -1209354291)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Ord. de Prod."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(-1209354289, 342427696)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(-586293685, 1056821442)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Desde:"
        '
        'Panel30
        '
        Me.Panel30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel30.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel30.Controls.Add(Me.ptbOpc1)
        Me.Panel30.Controls.Add(Me.rdbFolio)
        Me.Panel30.Location = New System.Drawing.Point(-1101234780, 0)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(-836664105, -136063618)
        Me.Panel30.TabIndex = 0
        '
        'ptbOpc1
        '
        Me.ptbOpc1.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc1.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ptbOpc1.Location = New System.Drawing.Point(-606850962, 0)
        Me.ptbOpc1.Name = "ptbOpc1"
        Me.ptbOpc1.Size = New System.Drawing.Size(1581568570, -1896010187)
        Me.ptbOpc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ptbOpc1.TabIndex = 13
        Me.ptbOpc1.TabStop = False
        '
        'rdbFolio
        '
        Me.rdbFolio.AutoSize = True
        Me.rdbFolio.BackColor = System.Drawing.Color.Transparent
        Me.rdbFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.rdbFolio.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbFolio.Location = New System.Drawing.Point(1030233429, 1)
        Me.rdbFolio.Name = "rdbFolio"
        Me.rdbFolio.Size = New System.Drawing.Size(-1212193362, -301259685)
        Me.rdbFolio.TabIndex = 1
        Me.rdbFolio.TabStop = True
        Me.rdbFolio.Text = "Rango de folios"
        Me.rdbFolio.UseVisualStyleBackColor = False
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.Label21)
        Me.grb02.Controls.Add(Me.Label20)
        Me.grb02.Controls.Add(Me.dtpFechaF)
        Me.grb02.Controls.Add(Me.dtpFechaI)
        Me.grb02.Controls.Add(Me.Panel31)
        Me.grb02.Location = New System.Drawing.Point(798376268, -1566396319)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(-1209353948, -734073610)
        Me.grb02.TabIndex = 291
        Me.grb02.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(-1195568906, -2090712239)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(-1070480870, 1683280635)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Fecha Fin"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(-2090712199, -1209354329)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(-902017554, 1908390561)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Fecha Inicio"
        '
        'dtpFechaF
        '
        Me.dtpFechaF.Format = System.Windows.Forms.DateTimePickerFormat.Long
        Me.dtpFechaF.Location = New System.Drawing.Point(1581568776, -625453522)
        Me.dtpFechaF.Name = "dtpFechaF"
        Me.dtpFechaF.Size = New System.Drawing.Size(384711252, 1435653506)
        Me.dtpFechaF.TabIndex = 1
        '
        'dtpFechaI
        '
        Me.dtpFechaI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaI.Location = New System.Drawing.Point(1313515176, 978034137)
        Me.dtpFechaI.Name = "dtpFechaI"
        Me.dtpFechaI.Size = New System.Drawing.Size(-301259532, -1010918374)
        Me.dtpFechaI.TabIndex = 11
        '
        'Panel31
        '
        Me.Panel31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel31.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel31.Controls.Add(Me.rdbFecha)
        Me.Panel31.Controls.Add(Me.ptbOpc2)
        Me.Panel31.Location = New System.Drawing.Point(1030233423, 0)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(-1065516562, -444228151)
        Me.Panel31.TabIndex = 12
        '
        'rdbFecha
        '
        Me.rdbFecha.AutoSize = True
        Me.rdbFecha.BackColor = System.Drawing.Color.Transparent
        Me.rdbFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.rdbFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbFecha.Location = New System.Drawing.Point(-1217430369, -586293652)
        Me.rdbFecha.Name = "rdbFecha"
        Me.rdbFecha.Size = New System.Drawing.Size(1953453780, -1699698380)
        Me.rdbFecha.TabIndex = 1
        Me.rdbFecha.TabStop = True
        Me.rdbFecha.Text = "Rango por Fecha"
        Me.rdbFecha.UseVisualStyleBackColor = False
        '
        'ptbOpc2
        '
        Me.ptbOpc2.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc2.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc2.Location = New System.Drawing.Point(-100479052, 1)
        Me.ptbOpc2.Name = "ptbOpc2"
        Me.ptbOpc2.Size = New System.Drawing.Size(1888357271, -356417743)
        Me.ptbOpc2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ptbOpc2.TabIndex = 13
        Me.ptbOpc2.TabStop = False
        '
        'grb03
        '
        Me.grb03.Controls.Add(Me.dgvDestino)
        Me.grb03.Controls.Add(Me.dgvFuente)
        Me.grb03.Controls.Add(Me.btnRegresaTodo)
        Me.grb03.Controls.Add(Me.btnRegresaUno)
        Me.grb03.Controls.Add(Me.btnAgregaTodo)
        Me.grb03.Controls.Add(Me.btnAgregaUno)
        Me.grb03.Controls.Add(Me.Panel32)
        Me.grb03.Location = New System.Drawing.Point(-394928430, -2119584522)
        Me.grb03.Name = "grb03"
        Me.grb03.Size = New System.Drawing.Size(342428090, 1030233133)
        Me.grb03.TabIndex = -32294115
        Me.grb03.TabStop = False
        '
        'dgvDestino
        '
        Me.dgvDestino.AllowUserToAddRows = False
        Me.dgvDestino.AllowUserToDeleteRows = False
        Me.dgvDestino.AllowUserToResizeColumns = False
        Me.dgvDestino.AllowUserToResizeRows = False
        Me.dgvDestino.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDestino.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDestino.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDestino.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvDestino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDestino.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDestino.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvDestino.Location = New System.Drawing.Point(1030233168, -994308355)
        Me.dgvDestino.Name = "dgvDestino"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDestino.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvDestino.RowHeadersVisible = False
        Me.dgvDestino.RowHeadersWidth = -356417760
        Me.dgvDestino.Size = New System.Drawing.Size(-924670434, 1398844740)
        Me.dgvDestino.TabIndex = 28
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "codigMC"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Destino"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "nombrMC"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn13.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = -245093227
        '
        'dgvFuente
        '
        Me.dgvFuente.AllowUserToAddRows = False
        Me.dgvFuente.AllowUserToDeleteRows = False
        Me.dgvFuente.AllowUserToResizeColumns = False
        Me.dgvFuente.AllowUserToResizeRows = False
        Me.dgvFuente.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvFuente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFuente.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFuente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvFuente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFuente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFuente.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvFuente.Location = New System.Drawing.Point(706025414, 978034131)
        Me.dgvFuente.Name = "dgvFuente"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(System.Drawing.FontStyle.Regular, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFuente.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvFuente.RowHeadersVisible = False
        Me.dgvFuente.RowHeadersWidth = 1477640077
        Me.dgvFuente.Size = New System.Drawing.Size(-586293530, 1313515015)
        Me.dgvFuente.TabIndex = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "codigMC"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Fuente"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "nombrMC"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = -1101234744
        '
        'btnRegresaTodo
        '
        Me.btnRegresaTodo.Image = CType(resources.GetObject("btnRegresaTodo.Image"), System.Drawing.Image)
        Me.btnRegresaTodo.Location = New System.Drawing.Point(-606850150, -1370596480)
        Me.btnRegresaTodo.Name = "btnRegresaTodo"
        Me.btnRegresaTodo.Size = New System.Drawing.Size(-1699698367, 2009400237)
        Me.btnRegresaTodo.TabIndex = 294
        Me.btnRegresaTodo.UseVisualStyleBackColor = True
        '
        'btnRegresaUno
        '
        Me.btnRegresaUno.Image = CType(resources.GetObject("btnRegresaUno.Image"), System.Drawing.Image)
        Me.btnRegresaUno.Location = New System.Drawing.Point(674316221, -2119584514)
        Me.btnRegresaUno.Name = "btnRegresaUno"
        Me.btnRegresaUno.Size = New System.Drawing.Size(-2090712242, -1371045200)
        Me.btnRegresaUno.TabIndex = 295
        Me.btnRegresaUno.UseVisualStyleBackColor = True
        '
        'btnAgregaTodo
        '
        Me.btnAgregaTodo.Image = CType(resources.GetObject("btnAgregaTodo.Image"), System.Drawing.Image)
        Me.btnAgregaTodo.Location = New System.Drawing.Point(563697533, -994308569)
        Me.btnAgregaTodo.Name = "btnAgregaTodo"
        Me.btnAgregaTodo.Size = New System.Drawing.Size(-1231627033, -301259739)
        Me.btnAgregaTodo.TabIndex = 293
        Me.btnAgregaTodo.UseVisualStyleBackColor = True
        '
        'btnAgregaUno
        '
        Me.btnAgregaUno.Image = CType(resources.GetObject("btnAgregaUno.Image"), System.Drawing.Image)
        Me.btnAgregaUno.Location = New System.Drawing.Point(1166562392, 1953453696)
        Me.btnAgregaUno.Name = "btnAgregaUno"
        Me.btnAgregaUno.Size = New System.Drawing.Size(706025408, 1683280587)
        Me.btnAgregaUno.TabIndex = 292
        Me.btnAgregaUno.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel32.Controls.Add(Me.ptbOpc3)
        Me.Panel32.Controls.Add(Me.rdbLibre)
        Me.Panel32.Location = New System.Drawing.Point(-289507935, 0)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(1372038584, -1145748211)
        Me.Panel32.TabIndex = 1
        '
        'ptbOpc3
        '
        Me.ptbOpc3.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc3.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc3.Location = New System.Drawing.Point(-1231627438, 0)
        Me.ptbOpc3.Name = "ptbOpc3"
        Me.ptbOpc3.Size = New System.Drawing.Size(-586293665, -323861679)
        Me.ptbOpc3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ptbOpc3.TabIndex = 13
        Me.ptbOpc3.TabStop = False
        '
        'rdbLibre
        '
        Me.rdbLibre.AutoSize = True
        Me.rdbLibre.BackColor = System.Drawing.Color.Transparent
        Me.rdbLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.rdbLibre.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbLibre.Location = New System.Drawing.Point(1313515358, 2)
        Me.rdbLibre.Name = "rdbLibre"
        Me.rdbLibre.Size = New System.Drawing.Size(-2090712089, -1613166267)
        Me.rdbLibre.TabIndex = 0
        Me.rdbLibre.TabStop = True
        Me.rdbLibre.Text = "Selección libre"
        Me.rdbLibre.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel13.Controls.Add(Me.Label47)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(1714217778, 2009406537)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1103606861, -924670588)
        Me.Panel13.TabIndex = 1398844474
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(System.Drawing.FontStyle.Bold, System.Drawing.FontStyle), CType(3, System.Drawing.GraphicsUnit), CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label47.Location = New System.Drawing.Point(-107292812, 384045168)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(384711476, -1217430287)
        Me.Label47.TabIndex = -1546013708
        Me.Label47.Text = "Ordenes de  producción a Prorratear"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(-734073675, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip6.Size = New System.Drawing.Size(1372177035, 1953453739)
        Me.ToolStrip6.TabIndex = 18
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(832102143, 682347579)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(1030233482, -1019444438)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 175808112)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codigMC"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ord. Producción"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 682348518
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nombrMC"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 832102033
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "factoMC"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N3"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn3.HeaderText = "Costo"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = -394928891
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "unimeMC"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn4.HeaderText = "Prorrateo"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 1394606928
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CostoMC"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn5.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 1953453765
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "imporMC"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn6.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "imporMC"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn7.HeaderText = "idMovimiento"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "idDocto"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "idDocto"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'FrmCos08
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030233695, -394928934)
        Me.Controls.Add(Me.PnlRango)
        Me.Controls.Add(Me.grbDocto)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.grbProrra)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCos08"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos08"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDocto.ResumeLayout(False)
        Me.grbDocto.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbProrra.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.dgvProrrateo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRango.ResumeLayout(False)
        Me.PnlRango.PerformLayout()
        Me.stackPanel1.ResumeLayout(False)
        Me.grb01.ResumeLayout(False)
        Me.grb01.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.ptbOpc1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb03.ResumeLayout(False)
        CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        CType(Me.ptbOpc3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
