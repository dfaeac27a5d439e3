Namespace COMERCIAL
Partial Class FrmCos01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCos01))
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlOpciones = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TsbCalcular = New System.Windows.Forms.ToolStripButton()
        Me.TsbGastos = New System.Windows.Forms.ToolStripButton()
        Me.tsbExporta = New System.Windows.Forms.ToolStripButton()
        Me.tsbGrafico = New System.Windows.Forms.ToolStripButton()
        Me.tsbAfecta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEstandar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCatGastos = New System.Windows.Forms.ToolStripButton()
        Me.tsbOtroGasto = New System.Windows.Forms.ToolStripButton()
        Me.tsbProrrateo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.TabCostos = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvComodin = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblMatEmp = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblMatPri = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblComponentes = New System.Windows.Forms.Label()
        Me.dgvEmpaque = New System.Windows.Forms.DataGridView()
        Me.cME01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cME02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cME03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cME04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cME05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cME06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvMateriaPrima = New System.Windows.Forms.DataGridView()
        Me.cMP01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMP06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgvComponentes = New System.Windows.Forms.DataGridView()
        Me.EncProducto = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlBuscaProd = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtPorVariable = New System.Windows.Forms.TextBox()
        Me.rdbVariable = New System.Windows.Forms.RadioButton()
        Me.rdbEstructura = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNombreP = New System.Windows.Forms.TextBox()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdF3P = New System.Windows.Forms.Button()
        Me.txtCodigoP = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmbOrd2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ChkRango = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpFechaCorte = New System.Windows.Forms.DateTimePicker()
        Me.TxtUnid = New System.Windows.Forms.TextBox()
        Me.txtTotalProd = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbOrdPro = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.dtvPlanea = New AdvancedDataGridView.TreeGridView()
        Me.CcodigoMp = New AdvancedDataGridView.TreeGridColumn()
        Me.CnombreMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CuniMedMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Csalida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CcostoMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CimportMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Ccodigo = New AdvancedDataGridView.TreeGridColumn()
        Me.Cdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cfactor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Copera = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Crh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkAsignado = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkUltimo = New System.Windows.Forms.CheckBox()
        Me.chkPromedio = New System.Windows.Forms.CheckBox()
        Me.chkEstandar = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDecimal = New System.Windows.Forms.TextBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.rdbCostotekno = New System.Windows.Forms.RadioButton()
        Me.rdbCostoAdmin = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.rdbProyectado = New System.Windows.Forms.RadioButton()
        Me.rdbComercial = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.txtCostoDir = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.txtGastoOp = New System.Windows.Forms.TextBox()
        Me.txtCostoProd = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dgvMO = New System.Windows.Forms.DataGridView()
        Me.cProceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cnombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Calmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ccantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cunidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cexistencias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cprecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cneto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cdescuento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cdescuento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cproceso2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlOpciones.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCostos.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvComodin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvEmpaque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMateriaPrima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvComponentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EncProducto.SuspendLayout()
        Me.pnlBuscaProd.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dtvPlanea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgvMO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOpciones
        '
        Me.pnlOpciones.AutoSize = True
        Me.pnlOpciones.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlOpciones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOpciones.Controls.Add(Me.ToolStrip1)
        Me.pnlOpciones.Location = New System.Drawing.Point(-2, -6)
        Me.pnlOpciones.Name = "pnlOpciones"
        Me.pnlOpciones.Size = New System.Drawing.Size(1285, 39)
        Me.pnlOpciones.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.TsbCalcular, Me.TsbGastos, Me.tsbExporta, Me.tsbGrafico, Me.tsbAfecta, Me.ToolStripSeparator1, Me.tsbEstandar, Me.tsbCatGastos, Me.tsbOtroGasto, Me.tsbProrrateo, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(662, 31)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(81, 28)
        Me.tsbNuevo.Text = "  Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TsbCalcular
        '
        Me.TsbCalcular.Image = CType(resources.GetObject("TsbCalcular.Image"), System.Drawing.Image)
        Me.TsbCalcular.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TsbCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbCalcular.Name = "TsbCalcular"
        Me.TsbCalcular.Size = New System.Drawing.Size(77, 28)
        Me.TsbCalcular.Text = "Calcular"
        Me.TsbCalcular.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TsbCalcular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TsbCalcular.ToolTipText = "Calcular Costo"
        '
        'TsbGastos
        '
        Me.TsbGastos.Image = My.Resources.Resources.costosInd
        Me.TsbGastos.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TsbGastos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbGastos.Name = "TsbGastos"
        Me.TsbGastos.Size = New System.Drawing.Size(123, 28)
        Me.TsbGastos.Text = "Hoj. Indirecto"
        Me.TsbGastos.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TsbGastos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TsbGastos.ToolTipText = "Gastos Indirectos"
        '
        'tsbExporta
        '
        Me.tsbExporta.Image = My.Resources.Resources.expoExcel
        Me.tsbExporta.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tsbExporta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExporta.Name = "tsbExporta"
        Me.tsbExporta.Size = New System.Drawing.Size(123, 28)
        Me.tsbExporta.Text = "Exportar"
        Me.tsbExporta.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tsbExporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbExporta.ToolTipText = "Gastos Indirectos"
        '
        'tsbGrafico
        '
        Me.tsbGrafico.Image = CType(resources.GetObject("tsbGrafico.Image"), System.Drawing.Image)
        Me.tsbGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrafico.Name = "tsbGrafico"
        Me.tsbGrafico.Size = New System.Drawing.Size(92, 28)
        Me.tsbGrafico.Text = "Gráfico"
        Me.tsbGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbAfecta
        '
        Me.tsbAfecta.Image = My.Resources.Resources.iconocomercial1
        Me.tsbAfecta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAfecta.Name = "tsbAfecta"
        Me.tsbAfecta.Size = New System.Drawing.Size(89, 28)
        Me.tsbAfecta.Text = "Afectar"
        Me.tsbAfecta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAfecta.ToolTipText = "Afectar Costo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbEstandar
        '
        Me.tsbEstandar.Image = My.Resources.Resources.MatPri
        Me.tsbEstandar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbEstandar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEstandar.Name = "tsbEstandar"
        Me.tsbEstandar.Size = New System.Drawing.Size(103, 28)
        Me.tsbEstandar.Text = "Cost. Estándar"
        Me.tsbEstandar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbEstandar.ToolTipText = "Costo Estándar de Materia Prima"
        '
        'tsbCatGastos
        '
        Me.tsbCatGastos.Image = My.Resources.Resources.Guardar
        Me.tsbCatGastos.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.tsbCatGastos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCatGastos.Name = "tsbCatGastos"
        Me.tsbCatGastos.Size = New System.Drawing.Size(123, 28)
        Me.tsbCatGastos.Text = "Cat. Ind."
        Me.tsbCatGastos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCatGastos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCatGastos.ToolTipText = "Catálogo de Gastos"
        '
        'tsbOtroGasto
        '
        Me.tsbOtroGasto.Image = My.Resources.Resources.CentroCostos
        Me.tsbOtroGasto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbOtroGasto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOtroGasto.Name = "tsbOtroGasto"
        Me.tsbOtroGasto.Size = New System.Drawing.Size(92, 28)
        Me.tsbOtroGasto.Text = "Montos a Ind."
        Me.tsbOtroGasto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbOtroGasto.ToolTipText = "Otros Gastos"
        '
        'tsbProrrateo
        '
        Me.tsbProrrateo.Image = My.Resources.Resources.centroCos
        Me.tsbProrrateo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbProrrateo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProrrateo.Name = "tsbProrrateo"
        Me.tsbProrrateo.Size = New System.Drawing.Size(132, 28)
        Me.tsbProrrateo.Text = "Prorr. Indirectos"
        Me.tsbProrrateo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbProrrateo.ToolTipText = "Prorrateo Indirectos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.salir
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(81, 28)
        Me.tsbSalir.Text = "  Salir"
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.Button1)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(3, -155)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(77, 34)
        Me.pnlMsg.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-184, 495)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(-125, 33)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(15, 21)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMensajes.TabIndex = 11
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(-40, 9)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(1, 19)
        Me.LblInfo.TabIndex = 10
        Me.LblInfo.Text = " "
        '
        'TabCostos
        '
        Me.TabCostos.Controls.Add(Me.TabPage1)
        Me.TabCostos.Controls.Add(Me.TabPage2)
        Me.TabCostos.Location = New System.Drawing.Point(0, 158)
        Me.TabCostos.Name = "TabCostos"
        Me.TabCostos.SelectedIndex = 0
        Me.TabCostos.Size = New System.Drawing.Size(1570, 653)
        Me.TabCostos.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvComodin)
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.dgvEmpaque)
        Me.TabPage1.Controls.Add(Me.dgvMateriaPrima)
        Me.TabPage1.Controls.Add(Me.DgvComponentes)
        Me.TabPage1.Controls.Add(Me.pnlBuscaProd)
        Me.TabPage1.Controls.Add(Me.EncProducto)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1574, 627)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Costo Estandar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvComodin
        '
        Me.dgvComodin.AllowUserToAddRows = False
        Me.dgvComodin.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComodin.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvComodin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComodin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Cantidad})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvComodin.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvComodin.Location = New System.Drawing.Point(952, 509)
        Me.dgvComodin.Name = "dgvComodin"
        Me.dgvComodin.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComodin.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvComodin.RowHeadersVisible = False
        Me.dgvComodin.Size = New System.Drawing.Size(562, 114)
        Me.dgvComodin.TabIndex = 152
        Me.dgvComodin.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Descripción"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Factor"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Horas Totales"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Importe Consumo"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Cantidad
        '
        Me.Cantidad.HeaderText = "cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Info
        Me.Panel7.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblMatEmp)
        Me.Panel7.Location = New System.Drawing.Point(952, 237)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(384, 30)
        Me.Panel7.TabIndex = 151
        '
        'lblMatEmp
        '
        Me.lblMatEmp.AutoSize = True
        Me.lblMatEmp.BackColor = System.Drawing.Color.Transparent
        Me.lblMatEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatEmp.ForeColor = System.Drawing.Color.Peru
        Me.lblMatEmp.Location = New System.Drawing.Point(60, 6)
        Me.lblMatEmp.Name = "lblMatEmp"
        Me.lblMatEmp.Size = New System.Drawing.Size(156, 17)
        Me.lblMatEmp.TabIndex = 5
        Me.lblMatEmp.Text = "Material de Empaque"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Info
        Me.Panel6.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.lblMatPri)
        Me.Panel6.Location = New System.Drawing.Point(290, 238)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(664, 30)
        Me.Panel6.TabIndex = 148
        '
        'lblMatPri
        '
        Me.lblMatPri.AutoSize = True
        Me.lblMatPri.BackColor = System.Drawing.Color.Transparent
        Me.lblMatPri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatPri.ForeColor = System.Drawing.Color.Peru
        Me.lblMatPri.Location = New System.Drawing.Point(2, 6)
        Me.lblMatPri.Name = "lblMatPri"
        Me.lblMatPri.Size = New System.Drawing.Size(113, 17)
        Me.lblMatPri.TabIndex = 1
        Me.lblMatPri.Text = "Materia Prima"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblComponentes)
        Me.Panel1.Location = New System.Drawing.Point(6, 528)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 29)
        Me.Panel1.TabIndex = 150
        '
        'lblComponentes
        '
        Me.lblComponentes.AutoSize = True
        Me.lblComponentes.BackColor = System.Drawing.Color.Transparent
        Me.lblComponentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComponentes.ForeColor = System.Drawing.Color.Peru
        Me.lblComponentes.Location = New System.Drawing.Point(340, 6)
        Me.lblComponentes.Name = "lblComponentes"
        Me.lblComponentes.Size = New System.Drawing.Size(204, 17)
        Me.lblComponentes.TabIndex = 5
        Me.lblComponentes.Text = "Componentes del Producto"
        '
        'dgvEmpaque
        '
        Me.dgvEmpaque.AllowUserToAddRows = False
        Me.dgvEmpaque.AllowUserToDeleteRows = False
        Me.dgvEmpaque.AllowUserToResizeColumns = False
        Me.dgvEmpaque.AllowUserToResizeRows = False
        Me.dgvEmpaque.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvEmpaque.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpaque.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpaque.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpaque.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cME01, Me.cME02, Me.cME03, Me.cME04, Me.cME05, Me.cME06})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpaque.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpaque.Location = New System.Drawing.Point(952, 271)
        Me.dgvEmpaque.Name = "dgvEmpaque"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpaque.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEmpaque.RowHeadersVisible = False
        Me.dgvEmpaque.RowHeadersWidth = 65
        Me.dgvEmpaque.Size = New System.Drawing.Size(614, 244)
        Me.dgvEmpaque.TabIndex = 69
        '
        'cME01
        '
        Me.cME01.DataPropertyName = "codigEC"
        Me.cME01.HeaderText = "Código"
        Me.cME01.Name = "cME01"
        Me.cME01.Width = 105
        '
        'cME02
        '
        Me.cME02.DataPropertyName = "nombEmC"
        Me.cME02.HeaderText = "Nombre"
        Me.cME02.Name = "cME02"
        Me.cME02.ReadOnly = True
        Me.cME02.Width = 330
        '
        'cME03
        '
        Me.cME03.DataPropertyName = "factoEC"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.cME03.DefaultCellStyle = DataGridViewCellStyle7
        Me.cME03.HeaderText = "Factor"
        Me.cME03.Name = "cME03"
        Me.cME03.Width = 60
        '
        'cME04
        '
        Me.cME04.DataPropertyName = "unimeEC"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cME04.DefaultCellStyle = DataGridViewCellStyle8
        Me.cME04.HeaderText = "U. Medida"
        Me.cME04.Name = "cME04"
        Me.cME04.Width = 80
        '
        'cME05
        '
        Me.cME05.DataPropertyName = "CostoEC"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cME05.DefaultCellStyle = DataGridViewCellStyle9
        Me.cME05.HeaderText = "Costo"
        Me.cME05.Name = "cME05"
        Me.cME05.ReadOnly = True
        Me.cME05.Width = 50
        '
        'cME06
        '
        Me.cME06.DataPropertyName = "imporEC"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cME06.DefaultCellStyle = DataGridViewCellStyle10
        Me.cME06.HeaderText = "Importe M.P."
        Me.cME06.Name = "cME06"
        Me.cME06.Width = 50
        '
        'dgvMateriaPrima
        '
        Me.dgvMateriaPrima.AllowUserToAddRows = False
        Me.dgvMateriaPrima.AllowUserToDeleteRows = False
        Me.dgvMateriaPrima.AllowUserToResizeColumns = False
        Me.dgvMateriaPrima.AllowUserToResizeRows = False
        Me.dgvMateriaPrima.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvMateriaPrima.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMateriaPrima.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvMateriaPrima.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMateriaPrima.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cMP01, Me.cMP02, Me.cMP03, Me.cMP04, Me.cMP05, Me.cMP06})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMateriaPrima.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvMateriaPrima.Location = New System.Drawing.Point(3, 271)
        Me.dgvMateriaPrima.Name = "dgvMateriaPrima"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMateriaPrima.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvMateriaPrima.RowHeadersVisible = False
        Me.dgvMateriaPrima.RowHeadersWidth = 70
        Me.dgvMateriaPrima.Size = New System.Drawing.Size(946, 244)
        Me.dgvMateriaPrima.TabIndex = 67
        '
        'cMP01
        '
        Me.cMP01.DataPropertyName = "codigMC"
        Me.cMP01.HeaderText = "Código"
        Me.cMP01.Name = "cMP01"
        Me.cMP01.Width = 90
        '
        'cMP02
        '
        Me.cMP02.DataPropertyName = "nombrMC"
        Me.cMP02.HeaderText = "Nombre"
        Me.cMP02.Name = "cMP02"
        Me.cMP02.ReadOnly = True
        Me.cMP02.Width = 350
        '
        'cMP03
        '
        Me.cMP03.DataPropertyName = "factoMC"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N3"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.cMP03.DefaultCellStyle = DataGridViewCellStyle14
        Me.cMP03.HeaderText = "Factor"
        Me.cMP03.Name = "cMP03"
        Me.cMP03.Width = 50
        '
        'cMP04
        '
        Me.cMP04.DataPropertyName = "unimeMC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.cMP04.DefaultCellStyle = DataGridViewCellStyle15
        Me.cMP04.HeaderText = "U. Medida"
        Me.cMP04.Name = "cMP04"
        Me.cMP04.Width = 70
        '
        'cMP05
        '
        Me.cMP05.DataPropertyName = "CostoMC"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cMP05.DefaultCellStyle = DataGridViewCellStyle16
        Me.cMP05.HeaderText = "Costo"
        Me.cMP05.Name = "cMP05"
        Me.cMP05.ReadOnly = True
        Me.cMP05.Width = 80
        '
        'cMP06
        '
        Me.cMP06.DataPropertyName = "imporMC"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMP06.DefaultCellStyle = DataGridViewCellStyle17
        Me.cMP06.HeaderText = "Importe M.P."
        Me.cMP06.Name = "cMP06"
        Me.cMP06.Width = 140
        '
        'DgvComponentes
        '
        Me.DgvComponentes.AllowUserToAddRows = False
        Me.DgvComponentes.AllowUserToDeleteRows = False
        Me.DgvComponentes.AllowUserToResizeColumns = False
        Me.DgvComponentes.AllowUserToResizeRows = False
        Me.DgvComponentes.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvComponentes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvComponentes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DgvComponentes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.DgvComponentes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Cnombre, Me.Calmacen, Me.Ccantidad, Me.Cunidad, Me.Cexistencias, Me.Cprecio, Me.Cneto, Me.Cdescuento1, Me.Cdescuento2, Me.Cproceso2})
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvComponentes.DefaultCellStyle = DataGridViewCellStyle19
        Me.DgvComponentes.Location = New System.Drawing.Point(6, 557)
        Me.DgvComponentes.Name = "DgvComponentes"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvComponentes.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DgvComponentes.RowHeadersVisible = False
        Me.DgvComponentes.RowHeadersWidth = 20
        Me.DgvComponentes.Size = New System.Drawing.Size(1338, 62)
        Me.DgvComponentes.TabIndex = 147
        '
        'EncProducto
        '
        Me.EncProducto.BackColor = System.Drawing.SystemColors.Info
        Me.EncProducto.BackgroundImage = My.Resources.Resources.degradado2
        Me.EncProducto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.EncProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EncProducto.Controls.Add(Me.Label1)
        Me.EncProducto.Location = New System.Drawing.Point(-485, 2)
        Me.EncProducto.Name = "EncProducto"
        Me.EncProducto.Size = New System.Drawing.Size(1329, 30)
        Me.EncProducto.TabIndex = 145
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(20, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 17)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Producto"
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBuscaProd.Controls.Add(Me.GroupBox4)
        Me.pnlBuscaProd.Controls.Add(Me.Label4)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreP)
        Me.pnlBuscaProd.Controls.Add(Me.txtCantidad)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.cmdF3P)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(3, 0)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(1483, 61)
        Me.pnlBuscaProd.TabIndex = 129
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtPorVariable)
        Me.GroupBox4.Controls.Add(Me.rdbVariable)
        Me.GroupBox4.Controls.Add(Me.rdbEstructura)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(640, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1481, 40)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Merma de materia prima"
        '
        'txtPorVariable
        '
        Me.txtPorVariable.Location = New System.Drawing.Point(1270, 16)
        Me.txtPorVariable.Name = "txtPorVariable"
        Me.txtPorVariable.Size = New System.Drawing.Size(65, 20)
        Me.txtPorVariable.TabIndex = 3
        Me.txtPorVariable.Text = "0"
        Me.txtPorVariable.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPorVariable.Visible = False
        '
        'rdbVariable
        '
        Me.rdbVariable.AutoSize = True
        Me.rdbVariable.Location = New System.Drawing.Point(1339, 16)
        Me.rdbVariable.Name = "rdbVariable"
        Me.rdbVariable.Size = New System.Drawing.Size(70, 17)
        Me.rdbVariable.TabIndex = 2
        Me.rdbVariable.TabStop = True
        Me.rdbVariable.Text = "% Variable"
        Me.rdbVariable.UseVisualStyleBackColor = True
        Me.rdbVariable.Visible = False
        '
        'rdbEstructura
        '
        Me.rdbEstructura.AutoSize = True
        Me.rdbEstructura.Location = New System.Drawing.Point(562, 9)
        Me.rdbEstructura.Name = "rdbEstructura"
        Me.rdbEstructura.Size = New System.Drawing.Size(120, 30)
        Me.rdbEstructura.TabIndex = 1
        Me.rdbEstructura.TabStop = True
        Me.rdbEstructura.Text = "% Por estructura"
        Me.rdbEstructura.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(372, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(271, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Cantidad"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(565, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(70, 27)
        Me.Panel4.TabIndex = 135
        '
        'txtNombreP
        '
        Me.txtNombreP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombreP.Enabled = False
        Me.txtNombreP.Location = New System.Drawing.Point(10, 27)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.Size = New System.Drawing.Size(205, 22)
        Me.txtNombreP.TabIndex = 7
        '
        'txtCantidad
        '
        Me.txtCantidad.Location = New System.Drawing.Point(321, 35)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(65, 20)
        Me.txtCantidad.TabIndex = 3
        Me.txtCantidad.Text = "0"
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(390, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(167, 26)
        Me.Panel5.TabIndex = 126
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(13, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Nombre"
        '
        'cmdF3P
        '
        Me.cmdF3P.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3P.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3P.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3P.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3P.Location = New System.Drawing.Point(221, 1)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(51, 24)
        Me.cmdF3P.TabIndex = 4
        Me.cmdF3P.Text = "F3"
        Me.cmdF3P.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cmdF3P.UseVisualStyleBackColor = False
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(122, 3)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(98, 23)
        Me.txtCodigoP.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(3, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Código"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1574, 627)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Costo Real"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbOrd2)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ChkRango)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtpFechaCorte)
        Me.GroupBox1.Controls.Add(Me.TxtUnid)
        Me.GroupBox1.Controls.Add(Me.txtTotalProd)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbOrdPro)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(901, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(662, 90)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'CmbOrd2
        '
        Me.CmbOrd2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbOrd2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrd2.DisplayMember = "lote"
        Me.CmbOrd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrd2.FormattingEnabled = True
        Me.CmbOrd2.Location = New System.Drawing.Point(78, 8)
        Me.CmbOrd2.Name = "CmbOrd2"
        Me.CmbOrd2.Size = New System.Drawing.Size(194, 30)
        Me.CmbOrd2.TabIndex = 91
        Me.CmbOrd2.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(984, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 15)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "A:"
        Me.Label11.Visible = False
        '
        'ChkRango
        '
        Me.ChkRango.AutoSize = True
        Me.ChkRango.Location = New System.Drawing.Point(9, 11)
        Me.ChkRango.Name = "ChkRango"
        Me.ChkRango.Size = New System.Drawing.Size(64, 17)
        Me.ChkRango.TabIndex = 13
        Me.ChkRango.Text = "Rango"
        Me.ChkRango.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(72, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Fecha corte"
        '
        'dtpFechaCorte
        '
        Me.dtpFechaCorte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaCorte.Location = New System.Drawing.Point(143, 35)
        Me.dtpFechaCorte.Name = "dtpFechaCorte"
        Me.dtpFechaCorte.Size = New System.Drawing.Size(129, 20)
        Me.dtpFechaCorte.TabIndex = 12
        '
        'TxtUnid
        '
        Me.TxtUnid.Enabled = False
        Me.TxtUnid.Location = New System.Drawing.Point(477, 61)
        Me.TxtUnid.Name = "TxtUnid"
        Me.TxtUnid.Size = New System.Drawing.Size(174, 23)
        Me.TxtUnid.TabIndex = 122
        Me.TxtUnid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalProd
        '
        Me.txtTotalProd.Location = New System.Drawing.Point(293, 59)
        Me.txtTotalProd.Name = "txtTotalProd"
        Me.txtTotalProd.Size = New System.Drawing.Size(126, 24)
        Me.txtTotalProd.TabIndex = 105
        Me.txtTotalProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(173, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 13)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Total a Producir"
        '
        'CmbOrdPro
        '
        Me.CmbOrdPro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbOrdPro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrdPro.DisplayMember = "lote"
        Me.CmbOrdPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdPro.FormattingEnabled = True
        Me.CmbOrdPro.Location = New System.Drawing.Point(477, 12)
        Me.CmbOrdPro.Name = "CmbOrdPro"
        Me.CmbOrdPro.Size = New System.Drawing.Size(165, 24)
        Me.CmbOrdPro.TabIndex = 99
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(313, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 13)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Orden de Producción"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.dtvPlanea)
        Me.GroupBox7.Controls.Add(Me.Panel8)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 10)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1563, 618)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        '
        'dtvPlanea
        '
        Me.dtvPlanea.AllowUserToAddRows = False
        Me.dtvPlanea.AllowUserToDeleteRows = False
        Me.dtvPlanea.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dtvPlanea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dtvPlanea.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvPlanea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dtvPlanea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CcodigoMp, Me.CnombreMp, Me.CuniMedMp, Me.Csalida, Me.CcostoMp, Me.CimportMp})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtvPlanea.DefaultCellStyle = DataGridViewCellStyle22
        Me.dtvPlanea.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dtvPlanea.ImageList = Nothing
        Me.dtvPlanea.Location = New System.Drawing.Point(3, 51)
        Me.dtvPlanea.MultiSelect = False
        Me.dtvPlanea.Name = "dtvPlanea"
        Me.dtvPlanea.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtvPlanea.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dtvPlanea.RowHeadersVisible = False
        Me.dtvPlanea.RowHeadersWidth = 35
        Me.dtvPlanea.Size = New System.Drawing.Size(1554, 563)
        Me.dtvPlanea.TabIndex = 110
        '
        'CcodigoMp
        '
        Me.CcodigoMp.DefaultNodeImage = Nothing
        Me.CcodigoMp.HeaderText = "Código"
        Me.CcodigoMp.Name = "CcodigoMp"
        Me.CcodigoMp.ReadOnly = True
        Me.CcodigoMp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CcodigoMp.Width = 90
        '
        'CnombreMp
        '
        Me.CnombreMp.HeaderText = "Nombre"
        Me.CnombreMp.Name = "CnombreMp"
        Me.CnombreMp.ReadOnly = True
        Me.CnombreMp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CnombreMp.Width = 345
        '
        'CuniMedMp
        '
        Me.CuniMedMp.HeaderText = "U. Medida"
        Me.CuniMedMp.Name = "CuniMedMp"
        Me.CuniMedMp.ReadOnly = True
        Me.CuniMedMp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Csalida
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Csalida.DefaultCellStyle = DataGridViewCellStyle24
        Me.Csalida.HeaderText = "Salidas"
        Me.Csalida.Name = "Csalida"
        Me.Csalida.ReadOnly = True
        Me.Csalida.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CcostoMp
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CcostoMp.DefaultCellStyle = DataGridViewCellStyle25
        Me.CcostoMp.HeaderText = "Costo"
        Me.CcostoMp.Name = "CcostoMp"
        Me.CcostoMp.ReadOnly = True
        Me.CcostoMp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CimportMp
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CimportMp.DefaultCellStyle = DataGridViewCellStyle26
        Me.CimportMp.HeaderText = "Importe M.P."
        Me.CimportMp.Name = "CimportMp"
        Me.CimportMp.ReadOnly = True
        Me.CimportMp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Location = New System.Drawing.Point(9, 9)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(805, 33)
        Me.Panel8.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.Location = New System.Drawing.Point(13, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 0
        '
        'Ccodigo
        '
        Me.Ccodigo.DefaultNodeImage = Nothing
        Me.Ccodigo.HeaderText = "Código"
        Me.Ccodigo.Name = "Ccodigo"
        Me.Ccodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cdescrip
        '
        Me.Cdescrip.HeaderText = "Descripción"
        Me.Cdescrip.Name = "Cdescrip"
        Me.Cdescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cfactor
        '
        Me.Cfactor.HeaderText = "Factor"
        Me.Cfactor.Name = "Cfactor"
        Me.Cfactor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Copera
        '
        Me.Copera.HeaderText = "Operaciones"
        Me.Copera.Name = "Copera"
        Me.Copera.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Crh
        '
        Me.Crh.HeaderText = "Rec. Humanos"
        Me.Crh.Name = "Crh"
        Me.Crh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkAsignado)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.chkUltimo)
        Me.GroupBox2.Controls.Add(Me.chkPromedio)
        Me.GroupBox2.Controls.Add(Me.chkEstandar)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtDecimal)
        Me.GroupBox2.Controls.Add(Me.dtpFecha)
        Me.GroupBox2.Controls.Add(Me.rdbCostotekno)
        Me.GroupBox2.Controls.Add(Me.rdbCostoAdmin)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 38)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1210, 64)
        Me.GroupBox2.TabIndex = 147
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Costo de materia prima"
        '
        'chkAsignado
        '
        Me.chkAsignado.AutoSize = True
        Me.chkAsignado.Location = New System.Drawing.Point(290, 26)
        Me.chkAsignado.Name = "chkAsignado"
        Me.chkAsignado.Size = New System.Drawing.Size(289, 17)
        Me.chkAsignado.TabIndex = 16
        Me.chkAsignado.Text = "Costo configurado en el sistema Comercial/AdminPaq"
        Me.chkAsignado.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(280, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 23)
        Me.Panel2.TabIndex = 157
        '
        'chkUltimo
        '
        Me.chkUltimo.AutoSize = True
        Me.chkUltimo.Location = New System.Drawing.Point(180, 26)
        Me.chkUltimo.Name = "chkUltimo"
        Me.chkUltimo.Size = New System.Drawing.Size(95, 17)
        Me.chkUltimo.TabIndex = 17
        Me.chkUltimo.Text = "Ultimo Costo"
        Me.chkUltimo.UseVisualStyleBackColor = True
        '
        'chkPromedio
        '
        Me.chkPromedio.AutoSize = True
        Me.chkPromedio.Location = New System.Drawing.Point(95, 26)
        Me.chkPromedio.Name = "chkPromedio"
        Me.chkPromedio.Size = New System.Drawing.Size(80, 17)
        Me.chkPromedio.TabIndex = 17
        Me.chkPromedio.Text = "Promedio"
        Me.chkPromedio.UseVisualStyleBackColor = True
        '
        'chkEstandar
        '
        Me.chkEstandar.AutoSize = True
        Me.chkEstandar.Checked = True
        Me.chkEstandar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEstandar.Location = New System.Drawing.Point(10, 26)
        Me.chkEstandar.Name = "chkEstandar"
        Me.chkEstandar.Size = New System.Drawing.Size(78, 17)
        Me.chkEstandar.TabIndex = 16
        Me.chkEstandar.Text = "Estandar"
        Me.chkEstandar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(920, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(223, 34)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "No decimal que se utilizan para el calculo"
        '
        'txtDecimal
        '
        Me.txtDecimal.Location = New System.Drawing.Point(1150, 24)
        Me.txtDecimal.Name = "txtDecimal"
        Me.txtDecimal.Size = New System.Drawing.Size(48, 13)
        Me.txtDecimal.TabIndex = 80
        Me.txtDecimal.Text = "2"
        Me.txtDecimal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(810, 24)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpFecha.TabIndex = 12
        '
        'rdbCostotekno
        '
        Me.rdbCostotekno.AutoSize = True
        Me.rdbCostotekno.Location = New System.Drawing.Point(590, 16)
        Me.rdbCostotekno.Name = "rdbCostotekno"
        Me.rdbCostotekno.Size = New System.Drawing.Size(210, 17)
        Me.rdbCostotekno.TabIndex = 9
        Me.rdbCostotekno.Text = "LORLEREL i® PRODUCCION"
        Me.rdbCostotekno.UseVisualStyleBackColor = True
        '
        'rdbCostoAdmin
        '
        Me.rdbCostoAdmin.AutoSize = True
        Me.rdbCostoAdmin.Checked = True
        Me.rdbCostoAdmin.Location = New System.Drawing.Point(590, 38)
        Me.rdbCostoAdmin.Name = "rdbCostoAdmin"
        Me.rdbCostoAdmin.Size = New System.Drawing.Size(210, 17)
        Me.rdbCostoAdmin.TabIndex = 1
        Me.rdbCostoAdmin.TabStop = True
        Me.rdbCostoAdmin.Text = "LORLEREL i® COMERCIAL/ADMINPAQ"
        Me.rdbCostoAdmin.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(149, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.rdbProyectado)
        Me.GroupBox3.Controls.Add(Me.rdbComercial)
        Me.GroupBox3.Location = New System.Drawing.Point(2196, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(118, 90)
        Me.GroupBox3.TabIndex = 148
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tipo de Cambio"
        Me.GroupBox3.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(263, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(85, 23)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Text = "0"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdbProyectado
        '
        Me.rdbProyectado.AutoSize = True
        Me.rdbProyectado.Location = New System.Drawing.Point(13, 10)
        Me.rdbProyectado.Name = "rdbProyectado"
        Me.rdbProyectado.Size = New System.Drawing.Size(90, 17)
        Me.rdbProyectado.TabIndex = 5
        Me.rdbProyectado.TabStop = True
        Me.rdbProyectado.Text = "Proyectado"
        Me.rdbProyectado.UseVisualStyleBackColor = True
        '
        'rdbComercial
        '
        Me.rdbComercial.AutoSize = True
        Me.rdbComercial.Location = New System.Drawing.Point(285, 7)
        Me.rdbComercial.Name = "rdbComercial"
        Me.rdbComercial.Size = New System.Drawing.Size(76, 17)
        Me.rdbComercial.TabIndex = 4
        Me.rdbComercial.TabStop = True
        Me.rdbComercial.Text = "Comercial"
        Me.rdbComercial.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.TextBox8)
        Me.GroupBox5.Controls.Add(Me.txtCostoDir)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.txtGastoOp)
        Me.GroupBox5.Controls.Add(Me.txtCostoProd)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 104)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1301, 50)
        Me.GroupBox5.TabIndex = 145
        Me.GroupBox5.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1170, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "C. Total Int."
        Me.Label17.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "C. Directo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(829, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Costo Total"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(290, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(98, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "G. de Operación"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(595, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "C. de Producción"
        '
        'TextBox8
        '
        Me.TextBox8.Enabled = False
        Me.TextBox8.Location = New System.Drawing.Point(1171, 62)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(123, 23)
        Me.TextBox8.TabIndex = 26
        Me.TextBox8.Text = "0"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox8.Visible = False
        '
        'txtCostoDir
        '
        Me.txtCostoDir.Enabled = False
        Me.txtCostoDir.Location = New System.Drawing.Point(95, 18)
        Me.txtCostoDir.Name = "txtCostoDir"
        Me.txtCostoDir.Size = New System.Drawing.Size(170, 23)
        Me.txtCostoDir.TabIndex = 30
        Me.txtCostoDir.Text = "0"
        Me.txtCostoDir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(213, 43)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(163, 22)
        Me.TextBox7.TabIndex = 29
        Me.TextBox7.Text = "0"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.Visible = False
        '
        'txtGastoOp
        '
        Me.txtGastoOp.Enabled = False
        Me.txtGastoOp.Location = New System.Drawing.Point(400, 18)
        Me.txtGastoOp.Name = "txtGastoOp"
        Me.txtGastoOp.Size = New System.Drawing.Size(170, 21)
        Me.txtGastoOp.TabIndex = 31
        Me.txtGastoOp.Text = "0"
        Me.txtGastoOp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCostoProd
        '
        Me.txtCostoProd.Enabled = False
        Me.txtCostoProd.Location = New System.Drawing.Point(715, 18)
        Me.txtCostoProd.Name = "txtCostoProd"
        Me.txtCostoProd.Size = New System.Drawing.Size(97, 23)
        Me.txtCostoProd.TabIndex = 32
        Me.txtCostoProd.Text = "0"
        Me.txtCostoProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.dgvMO)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.TextBox12)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.TextBox5)
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Controls.Add(Me.TextBox11)
        Me.GroupBox6.Location = New System.Drawing.Point(2119, 88)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1647, 147)
        Me.GroupBox6.TabIndex = 116
        Me.GroupBox6.TabStop = False
        '
        'dgvMO
        '
        Me.dgvMO.AllowUserToAddRows = False
        Me.dgvMO.AllowUserToDeleteRows = False
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvMO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cProceso, Me.cMO, Me.Column6, Me.Column7, Me.Column8})
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMO.DefaultCellStyle = DataGridViewCellStyle28
        Me.dgvMO.Location = New System.Drawing.Point(-14059, -303)
        Me.dgvMO.Name = "dgvMO"
        Me.dgvMO.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMO.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvMO.RowHeadersVisible = False
        Me.dgvMO.Size = New System.Drawing.Size(1634, 89)
        Me.dgvMO.TabIndex = 159
        Me.dgvMO.Visible = False
        '
        'cProceso
        '
        Me.cProceso.HeaderText = "Proceso"
        Me.cProceso.Name = "cve_proceso"
        Me.cProceso.ReadOnly = True
        '
        'cMO
        '
        Me.cMO.HeaderText = "Mano de Obra"
        Me.cMO.Name = "cc_costo"
        Me.cMO.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Idmolde"
        Me.Column6.Name = "Id_molde"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 140
        '
        'Column7
        '
        Me.Column7.HeaderText = "IdProd"
        Me.Column7.Name = "Idprodu01"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 109
        '
        'Column8
        '
        Me.Column8.HeaderText = "ToltalHrs"
        Me.Column8.Name = "cc_maquinas"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 140
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(-957, 93)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 13)
        Me.Label22.TabIndex = 151
        Me.Label22.Text = "Hora C. T."
        Me.Label22.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(-2717, -235)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(66, 23)
        Me.TextBox12.TabIndex = 153
        Me.TextBox12.Text = "0"
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextBox12.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(-1688, -293)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 155
        Me.Label18.Text = "Margen Total"
        Me.Label18.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(-1357, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 13)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Margen Interno"
        Me.Label19.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(-345, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 13)
        Me.Label20.TabIndex = 152
        Me.Label20.Text = "Precio de venta"
        Me.Label20.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(-1621, -137)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(79, 23)
        Me.TextBox5.TabIndex = 157
        Me.TextBox5.Text = "0"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox5.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(-1392, 200)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(82, 22)
        Me.TextBox10.TabIndex = 193
        Me.TextBox10.Text = "0"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox10.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(-262, 229)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(155, 20)
        Me.TextBox11.TabIndex = 195
        Me.TextBox11.Text = "0"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextBox11.Visible = False
        '
        'DataGridView1
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridView1.Location = New System.Drawing.Point(-8116, -19)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridView1.Size = New System.Drawing.Size(413, 270)
        Me.DataGridView1.TabIndex = 122
        Me.DataGridView1.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codigoC12"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 90
        '
        'Cnombre
        '
        Me.Cnombre.DataPropertyName = "nombreC"
        Me.Cnombre.HeaderText = "Nombre"
        Me.Cnombre.Name = "Cnombre"
        Me.Cnombre.ReadOnly = True
        Me.Cnombre.Width = 240
        '
        'Calmacen
        '
        Me.Calmacen.DataPropertyName = "pesoGrC"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N3"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.Calmacen.DefaultCellStyle = DataGridViewCellStyle33
        Me.Calmacen.HeaderText = "Peso grs."
        Me.Calmacen.Name = "Calmacen"
        Me.Calmacen.Width = 100
        '
        'Ccantidad
        '
        Me.Ccantidad.DataPropertyName = "pesoMrC"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ccantidad.DefaultCellStyle = DataGridViewCellStyle34
        Me.Ccantidad.HeaderText = "Peso Merma"
        Me.Ccantidad.Name = "Ccantidad"
        Me.Ccantidad.Width = 80
        '
        'Cunidad
        '
        Me.Cunidad.DataPropertyName = "porMerC"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cunidad.DefaultCellStyle = DataGridViewCellStyle35
        Me.Cunidad.HeaderText = "% de Merma"
        Me.Cunidad.Name = "Cunidad"
        Me.Cunidad.ReadOnly = True
        Me.Cunidad.Width = 60
        '
        'Cexistencias
        '
        Me.Cexistencias.DataPropertyName = "prodHrC"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cexistencias.DefaultCellStyle = DataGridViewCellStyle36
        Me.Cexistencias.HeaderText = "Prod. x Hora"
        Me.Cexistencias.Name = "Cexistencias"
        '
        'Cprecio
        '
        Me.Cprecio.DataPropertyName = "uniProC"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cprecio.DefaultCellStyle = DataGridViewCellStyle37
        Me.Cprecio.HeaderText = "Unid. de Producción"
        Me.Cprecio.Name = "Cprecio"
        Me.Cprecio.Width = 90
        '
        'Cneto
        '
        Me.Cneto.DataPropertyName = "cicloPC"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cneto.DefaultCellStyle = DataGridViewCellStyle38
        Me.Cneto.HeaderText = "Ciclo"
        Me.Cneto.Name = "Cneto"
        Me.Cneto.ReadOnly = True
        Me.Cneto.Width = 50
        '
        'Cdescuento1
        '
        Me.Cdescuento1.DataPropertyName = "recHumC"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cdescuento1.DefaultCellStyle = DataGridViewCellStyle39
        Me.Cdescuento1.HeaderText = "R.H."
        Me.Cdescuento1.Name = "Cdescuento1"
        Me.Cdescuento1.Width = 50
        '
        'Cdescuento2
        '
        Me.Cdescuento2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cdescuento2.DataPropertyName = "pzaEmpC"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cdescuento2.DefaultCellStyle = DataGridViewCellStyle40
        Me.Cdescuento2.HeaderText = "Pza. x Emp"
        Me.Cdescuento2.Name = "Cdescuento2"
        '
        'Cproceso2
        '
        Me.Cproceso2.HeaderText = "Proceso"
        Me.Cproceso2.Name = "Cproceso2"
        Me.Cproceso2.Visible = False
        '
        'FrmCos01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1570, 811)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TabCostos)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlOpciones)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Name = "FrmCos01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlOpciones.ResumeLayout(False)
        Me.pnlOpciones.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCostos.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvComodin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvEmpaque, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMateriaPrima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvComponentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EncProducto.ResumeLayout(False)
        Me.EncProducto.PerformLayout()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.dtvPlanea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.dgvMO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
