Namespace COMERCIAL
Partial Class FrmAmp01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAmp01))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbagregar = New System.Windows.Forms.ToolStripButton
        Me.tsbElimina = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton
        Me.tsbAcumulados = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.grbMovMp = New System.Windows.Forms.GroupBox
        Me.btnPlanea2 = New System.Windows.Forms.Button
        Me.btnPlanea = New System.Windows.Forms.Button
        Me.txtDescComp = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSeriePla = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.txtDesConcep = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnProd = New System.Windows.Forms.Button
        Me.txtCodConcep = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtObservDoc = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblSerieDoc = New System.Windows.Forms.Label
        Me.txtSerieDoc = New System.Windows.Forms.TextBox
        Me.chkPlanea = New System.Windows.Forms.CheckBox
        Me.txtUnidMed = New System.Windows.Forms.TextBox
        Me.dtpfechaMov = New System.Windows.Forms.DateTimePicker
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCant = New System.Windows.Forms.TextBox
        Me.btnComponente = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtCodigo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.TxtFecha = New System.Windows.Forms.TextBox
        Me.btnMovimiento = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTipo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmbOrdPro = New System.Windows.Forms.ComboBox
        Me.DgvComponente = New System.Windows.Forms.DataGridView
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CcmbAlm = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CcodHijo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sustituto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cReserv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cObserv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grbDetalle = New System.Windows.Forms.GroupBox
        Me.lblInsumo = New System.Windows.Forms.Label
        Me.pnlInsumo = New System.Windows.Forms.Panel
        Me.btnAgregar = New System.Windows.Forms.Button
        Me.dgvCopia = New System.Windows.Forms.DataGridView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.DgvEntradas = New System.Windows.Forms.DataGridView
        Me.bkwMovAlmacen = New System.ComponentModel.BackgroundWorker
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.picMsg = New System.Windows.Forms.PictureBox
        Me.LblInfo = New System.Windows.Forms.Label
        Me.PnlAgregaMp = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtMpDescrip = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMpCant = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbAlmMp = New System.Windows.Forms.ComboBox
        Me.txtMpExis = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDesMp = New System.Windows.Forms.TextBox
        Me.btnMp = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCodMp = New System.Windows.Forms.TextBox
        Me.pnlMovCapas = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblCapaSupr = New System.Windows.Forms.Label
        Me.lblCapa = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.tsbAgregaCapa = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbAduana = New System.Windows.Forms.ComboBox
        Me.dtpFechaProd = New System.Windows.Forms.DateTimePicker
        Me.dgvCapas = New System.Windows.Forms.DataGridView
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cIdCapa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlSeries = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.tsbAgregarSerie = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblSerieSupr = New System.Windows.Forms.Label
        Me.btnSelecTodo = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCantidadSerie = New System.Windows.Forms.TextBox
        Me.dgvSeries = New System.Windows.Forms.DataGridView
        Me.cSerie = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSelec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewImageColumn
        Me.ccosto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cfolioDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlDevLotes = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.lblDevCapas = New System.Windows.Forms.Label
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.tsbAceptarDevLotes = New System.Windows.Forms.ToolStripButton
        Me.tsbCancelarDevLotes = New System.Windows.Forms.ToolStripButton
        Me.tsbAgregarDevLotes = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbAduanaDev = New System.Windows.Forms.ComboBox
        Me.dtpFechaDev = New System.Windows.Forms.DateTimePicker
        Me.dgvDevCapas = New System.Windows.Forms.DataGridView
        Me.CIDMOVIMIENTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CNUMEROLOTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COSTO_LOTE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CFECHAFABRICACION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CFECHACADUCIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CONSUMIDO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DEVUELTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCOSTOESPECIFICO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIDCAPADEV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CFOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cCodigo = New AdvancedDataGridView.TreeGridColumn
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlSeguimiento = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.TreeGridView1 = New AdvancedDataGridView.TreeGridView
        Me.cCodigo1 = New AdvancedDataGridView.TreeGridColumn
        Me.cDescrip1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cConsumo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cEntregas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label19 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cDescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cConsumo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cant = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.almacen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ctipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cseries = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cReserv2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cObserv1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.grbMovMp.SuspendLayout()
        CType(Me.DgvComponente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDetalle.SuspendLayout()
        CType(Me.dgvCopia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAgregaMp.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlMovCapas.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeries.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDevLotes.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvDevCapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeguimiento.SuspendLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.tstMenu)
        Me.Panel1.Location = New System.Drawing.Point(0, 100)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(340, 45)
        Me.Panel1.TabIndex = 132
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.ToolStripSeparator3, Me.tsbagregar, Me.tsbElimina, Me.ToolStripSeparator4, Me.tsbGuardar, Me.tsbAcumulados, Me.ToolStripSeparator1, Me.ToolStripButton8})
        Me.tstMenu.Location = New System.Drawing.Point(1, -4)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.tstMenu.Size = New System.Drawing.Size(1012, 69)
        Me.tstMenu.TabIndex = 1
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(49, 62)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 69)
        '
        'tsbagregar
        '
        Me.tsbagregar.Image = My.Resources.Resources.agregar
        Me.tsbagregar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbagregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbagregar.Name = "tsbagregar"
        Me.tsbagregar.Size = New System.Drawing.Size(49, 62)
        Me.tsbagregar.Text = "Agregar"
        Me.tsbagregar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbagregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbElimina
        '
        Me.tsbElimina.Image = My.Resources.Resources.eliminar2
        Me.tsbElimina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbElimina.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbElimina.Name = "tsbElimina"
        Me.tsbElimina.Size = New System.Drawing.Size(59, 62)
        Me.tsbElimina.Text = "Eliminar "
        Me.tsbElimina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 69)
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(54, 62)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbAcumulados
        '
        Me.tsbAcumulados.Image = My.Resources.Resources.print2
        Me.tsbAcumulados.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcumulados.Name = "tsbAcumulados"
        Me.tsbAcumulados.Size = New System.Drawing.Size(89, 62)
        Me.tsbAcumulados.Text = "Acumulados"
        Me.tsbAcumulados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAcumulados.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAcumulados.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 69)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.salir
        Me.ToolStripButton8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(54, 62)
        Me.ToolStripButton8.Text = "  Salir "
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grbMovMp
        '
        Me.grbMovMp.BackColor = System.Drawing.SystemColors.Control
        Me.grbMovMp.Controls.Add(Me.btnPlanea2)
        Me.grbMovMp.Controls.Add(Me.btnPlanea)
        Me.grbMovMp.Controls.Add(Me.txtDescComp)
        Me.grbMovMp.Controls.Add(Me.Label16)
        Me.grbMovMp.Controls.Add(Me.txtSeriePla)
        Me.grbMovMp.Controls.Add(Me.txtDesConcep)
        Me.grbMovMp.Controls.Add(Me.btnProd)
        Me.grbMovMp.Controls.Add(Me.txtCodConcep)
        Me.grbMovMp.Controls.Add(Me.Label15)
        Me.grbMovMp.Controls.Add(Me.txtObservDoc)
        Me.grbMovMp.Controls.Add(Me.Label14)
        Me.grbMovMp.Controls.Add(Me.lblSerieDoc)
        Me.grbMovMp.Controls.Add(Me.txtSerieDoc)
        Me.grbMovMp.Controls.Add(Me.chkPlanea)
        Me.grbMovMp.Controls.Add(Me.txtUnidMed)
        Me.grbMovMp.Controls.Add(Me.dtpfechaMov)
        Me.grbMovMp.Controls.Add(Me.Label2)
        Me.grbMovMp.Controls.Add(Me.txtCant)
        Me.grbMovMp.Controls.Add(Me.btnComponente)
        Me.grbMovMp.Controls.Add(Me.Label12)
        Me.grbMovMp.Controls.Add(Me.TxtCodigo)
        Me.grbMovMp.Controls.Add(Me.Label1)
        Me.grbMovMp.Controls.Add(Me.CheckBox1)
        Me.grbMovMp.Controls.Add(Me.TxtFecha)
        Me.grbMovMp.Controls.Add(Me.btnMovimiento)
        Me.grbMovMp.Controls.Add(Me.Label11)
        Me.grbMovMp.Controls.Add(Me.TxtTipo)
        Me.grbMovMp.Controls.Add(Me.Label10)
        Me.grbMovMp.Controls.Add(Me.CmbOrdPro)
        Me.grbMovMp.Controls.Add(Me.DgvComponente)
        Me.grbMovMp.Controls.Add(Me.Panel16)
        Me.grbMovMp.Controls.Add(Me.Panel17)
        Me.grbMovMp.Controls.Add(Me.Panel13)
        Me.grbMovMp.Controls.Add(Me.Panel7)
        Me.grbMovMp.Controls.Add(Me.Panel3)
        Me.grbMovMp.Location = New System.Drawing.Point(0, 3)
        Me.grbMovMp.Name = "grbMovMp"
        Me.grbMovMp.Size = New System.Drawing.Size(1241, 443)
        Me.grbMovMp.TabIndex = 375
        Me.grbMovMp.TabStop = False
        '
        'btnPlanea2
        '
        Me.btnPlanea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlanea2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPlanea2.Location = New System.Drawing.Point(750, 214)
        Me.btnPlanea2.Name = "btnPlanea2"
        Me.btnPlanea2.Size = New System.Drawing.Size(22, 21)
        Me.btnPlanea2.TabIndex = 398
        Me.btnPlanea2.Text = ">>"
        Me.btnPlanea2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlanea2.UseVisualStyleBackColor = True
        '
        'btnPlanea
        '
        Me.btnPlanea.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlanea.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPlanea.Location = New System.Drawing.Point(370, 8)
        Me.btnPlanea.Name = "btnPlanea"
        Me.btnPlanea.Size = New System.Drawing.Size(22, 19)
        Me.btnPlanea.TabIndex = 283
        Me.btnPlanea.Text = ">>"
        Me.btnPlanea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlanea.UseVisualStyleBackColor = True
        '
        'txtDescComp
        '
        Me.txtDescComp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDescComp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescComp.Enabled = False
        Me.txtDescComp.Location = New System.Drawing.Point(483, 213)
        Me.txtDescComp.Name = "txtDescComp"
        Me.txtDescComp.Size = New System.Drawing.Size(266, 25)
        Me.txtDescComp.TabIndex = 282
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(18, 215)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(163, 13)
        Me.Label16.TabIndex = 282
        Me.Label16.Text = "Parcialidades de Planeación"
        '
        'txtSeriePla
        '
        Me.txtSeriePla.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSeriePla.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSeriePla.Enabled = False
        Me.txtSeriePla.Location = New System.Drawing.Point(449, 31)
        Me.txtSeriePla.Name = "txtSeriePla"
        Me.txtSeriePla.Size = New System.Drawing.Size(67, 20)
        Me.txtSeriePla.TabIndex = 281
        Me.txtSeriePla.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel17
        '
        Me.Panel17.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Location = New System.Drawing.Point(796, 22)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(410, 1)
        Me.Panel17.TabIndex = 268
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Location = New System.Drawing.Point(1206, 22)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1, 172)
        Me.Panel13.TabIndex = 239
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcep.Location = New System.Drawing.Point(870, 54)
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(335, 16)
        Me.txtDesConcep.TabIndex = 236
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(866, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(276, 24)
        Me.Panel3.TabIndex = 235
        '
        'btnProd
        '
        Me.btnProd.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProd.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProd.Location = New System.Drawing.Point(1144, 27)
        Me.btnProd.Name = "btnProd"
        Me.btnProd.Size = New System.Drawing.Size(61, 22)
        Me.btnProd.TabIndex = 234
        Me.btnProd.Text = "F3"
        Me.btnProd.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnProd.UseVisualStyleBackColor = True
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodConcep.Location = New System.Drawing.Point(870, 30)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(270, 16)
        Me.txtCodConcep.TabIndex = 233
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(796, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 232
        Me.Label15.Text = "Concepto"
        '
        'txtObservDoc
        '
        Me.txtObservDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtObservDoc.Location = New System.Drawing.Point(520, 24)
        Me.txtObservDoc.Multiline = True
        Me.txtObservDoc.Name = "txtObservDoc"
        Me.txtObservDoc.Size = New System.Drawing.Size(265, 121)
        Me.txtObservDoc.TabIndex = 280
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(520, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(265, 20)
        Me.Label14.TabIndex = 279
        Me.Label14.Text = "Observaciones"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSerieDoc
        '
        Me.lblSerieDoc.AutoSize = True
        Me.lblSerieDoc.BackColor = System.Drawing.Color.Transparent
        Me.lblSerieDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerieDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerieDoc.Location = New System.Drawing.Point(827, 3)
        Me.lblSerieDoc.Name = "lblSerieDoc"
        Me.lblSerieDoc.Size = New System.Drawing.Size(38, 13)
        Me.lblSerieDoc.TabIndex = 277
        Me.lblSerieDoc.Text = "Serie"
        '
        'txtSerieDoc
        '
        Me.txtSerieDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSerieDoc.Enabled = False
        Me.txtSerieDoc.Location = New System.Drawing.Point(919, 0)
        Me.txtSerieDoc.Name = "txtSerieDoc"
        Me.txtSerieDoc.Size = New System.Drawing.Size(140, 20)
        Me.txtSerieDoc.TabIndex = 278
        '
        'chkPlanea
        '
        Me.chkPlanea.Location = New System.Drawing.Point(395, 10)
        Me.chkPlanea.Name = "chkPlanea"
        Me.chkPlanea.Size = New System.Drawing.Size(108, 16)
        Me.chkPlanea.TabIndex = 271
        Me.chkPlanea.Text = "Solo Planeadas"
        Me.chkPlanea.UseVisualStyleBackColor = True
        '
        'txtUnidMed
        '
        Me.txtUnidMed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtUnidMed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUnidMed.Enabled = False
        Me.txtUnidMed.Location = New System.Drawing.Point(1058, 78)
        Me.txtUnidMed.Name = "txtUnidMed"
        Me.txtUnidMed.Size = New System.Drawing.Size(143, 20)
        Me.txtUnidMed.TabIndex = 276
        '
        'dtpfechaMov
        '
        Me.dtpfechaMov.Enabled = False
        Me.dtpfechaMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechaMov.Location = New System.Drawing.Point(265, 8)
        Me.dtpfechaMov.Name = "dtpfechaMov"
        Me.dtpfechaMov.Size = New System.Drawing.Size(100, 20)
        Me.dtpfechaMov.TabIndex = 275
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(866, 50)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(340, 24)
        Me.Panel7.TabIndex = 273
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(796, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "Cantidad"
        '
        'txtCant
        '
        Me.txtCant.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCant.Enabled = False
        Me.txtCant.Location = New System.Drawing.Point(870, 78)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(184, 20)
        Me.txtCant.TabIndex = 274
        Me.txtCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnComponente
        '
        Me.btnComponente.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnComponente.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnComponente.Location = New System.Drawing.Point(449, 76)
        Me.btnComponente.Name = "btnComponente"
        Me.btnComponente.Size = New System.Drawing.Size(31, 21)
        Me.btnComponente.TabIndex = 271
        Me.btnComponente.Text = "F3"
        Me.btnComponente.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnComponente.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(18, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 269
        Me.Label12.Text = "Componente"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigo.Location = New System.Drawing.Point(141, 76)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(304, 20)
        Me.TxtCodigo.TabIndex = 273
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(18, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 247
        Me.Label1.Text = "Ord.  Prod."
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(672, 198)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox1.TabIndex = 238
        Me.CheckBox1.Text = "Integrar MP"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Location = New System.Drawing.Point(795, 12)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(411, 3)
        Me.Panel16.TabIndex = 231
        '
        'TxtFecha
        '
        Me.TxtFecha.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtFecha.Enabled = False
        Me.TxtFecha.Location = New System.Drawing.Point(141, 8)
        Me.TxtFecha.Multiline = True
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.Size = New System.Drawing.Size(120, 19)
        Me.TxtFecha.TabIndex = 275
        '
        'btnMovimiento
        '
        Me.btnMovimiento.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnMovimiento.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMovimiento.Location = New System.Drawing.Point(449, 53)
        Me.btnMovimiento.Name = "btnMovimiento"
        Me.btnMovimiento.Size = New System.Drawing.Size(61, 22)
        Me.btnMovimiento.TabIndex = 221
        Me.btnMovimiento.Text = "F3"
        Me.btnMovimiento.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnMovimiento.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(18, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 16)
        Me.Label11.TabIndex = 237
        Me.Label11.Text = "Tipo de Movimiento"
        '
        'TxtTipo
        '
        Me.TxtTipo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTipo.Location = New System.Drawing.Point(141, 54)
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(305, 19)
        Me.TxtTipo.TabIndex = 269
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 222
        Me.Label10.Text = "Fecha"
        '
        'CmbOrdPro
        '
        Me.CmbOrdPro.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbOrdPro.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrdPro.DisplayMember = "lote"
        Me.CmbOrdPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdPro.FormattingEnabled = True
        Me.CmbOrdPro.Location = New System.Drawing.Point(141, 31)
        Me.CmbOrdPro.Name = "CmbOrdPro"
        Me.CmbOrdPro.Size = New System.Drawing.Size(304, 21)
        Me.CmbOrdPro.TabIndex = 171
        '
        'DgvComponente
        '
        Me.DgvComponente.AllowUserToAddRows = False
        Me.DgvComponente.AllowUserToDeleteRows = False
        Me.DgvComponente.AllowUserToResizeColumns = False
        Me.DgvComponente.AllowUserToResizeRows = False
        Me.DgvComponente.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvComponente.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvComponente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvComponente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvComponente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.CcmbAlm, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.CcodHijo, Me.sustituto, Me.cReserv, Me.cObserv})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvComponente.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvComponente.Location = New System.Drawing.Point(150, 255)
        Me.DgvComponente.Name = "DgvComponente"
        Me.DgvComponente.RowHeadersVisible = False
        Me.DgvComponente.RowHeadersWidth = 18
        Me.DgvComponente.Size = New System.Drawing.Size(773, 178)
        Me.DgvComponente.TabIndex = 362
        '
        'Column8
        '
        Me.Column8.HeaderText = "Código"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 102
        '
        'Column9
        '
        Me.Column9.HeaderText = "Producto"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Cant"
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "U. Med"
        Me.Column11.Name = "Column11"
        '
        'CcmbAlm
        '
        Me.CcmbAlm.HeaderText = "Almacen"
        Me.CcmbAlm.Name = "CcmbAlm"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Almacen"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "Residua MP"
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        Me.Column15.HeaderText = "Lote"
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        Me.Column16.HeaderText = "Caducidad"
        Me.Column16.Name = "Column16"
        '
        'Column17
        '
        Me.Column17.HeaderText = "P. Sugeridos"
        Me.Column17.Name = "Column17"
        '
        'CcodHijo
        '
        Me.CcodHijo.HeaderText = "CodHijo"
        Me.CcodHijo.Name = "CcodHijo"
        '
        'sustituto
        '
        Me.sustituto.HeaderText = "cSustituto"
        Me.sustituto.Name = "sustituto"
        '
        'cReserv
        '
        Me.cReserv.HeaderText = "cReserv"
        Me.cReserv.Name = "cReserv"
        '
        'cObserv
        '
        Me.cObserv.HeaderText = "cObserv"
        Me.cObserv.Name = "cObserv"
        '
        'grbDetalle
        '
        Me.grbDetalle.Controls.Add(Me.lblInsumo)
        Me.grbDetalle.Controls.Add(Me.pnlInsumo)
        Me.grbDetalle.Controls.Add(Me.dgvCopia)
        Me.grbDetalle.Controls.Add(Me.Panel4)
        Me.grbDetalle.Location = New System.Drawing.Point(0, 446)
        Me.grbDetalle.Name = "grbDetalle"
        Me.grbDetalle.Size = New System.Drawing.Size(1220, 312)
        Me.grbDetalle.TabIndex = 376
        Me.grbDetalle.TabStop = False
        '
        'lblInsumo
        '
        Me.lblInsumo.AutoSize = True
        Me.lblInsumo.Location = New System.Drawing.Point(1134, 294)
        Me.lblInsumo.Name = "lblInsumo"
        Me.lblInsumo.Size = New System.Drawing.Size(79, 13)
        Me.lblInsumo.TabIndex = 361
        Me.lblInsumo.Text = "Insumos Total"
        '
        'pnlInsumo
        '
        Me.pnlInsumo.Controls.Add(Me.btnAgregar)
        Me.pnlInsumo.Location = New System.Drawing.Point(1213, 109)
        Me.pnlInsumo.Name = "pnlInsumo"
        Me.pnlInsumo.Size = New System.Drawing.Size(0, 125)
        Me.pnlInsumo.TabIndex = 364
        '
        'btnAgregar
        '
        Me.btnAgregar.Location = New System.Drawing.Point(3, 8)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(28, 21)
        Me.btnAgregar.TabIndex = 0
        Me.btnAgregar.Text = "<<"
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'dgvCopia
        '
        Me.dgvCopia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvCopia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCopia.Location = New System.Drawing.Point(2, 8)
        Me.dgvCopia.Name = "dgvCopia"
        Me.dgvCopia.Size = New System.Drawing.Size(1057, 10)
        Me.dgvCopia.TabIndex = 362
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.DgvEntradas)
        Me.Panel4.Location = New System.Drawing.Point(8, 27)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1204, 269)
        Me.Panel4.TabIndex = 359
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 217
        Me.Label9.Text = "Detalle Docto"
        '
        'DgvEntradas
        '
        Me.DgvEntradas.AllowUserToAddRows = False
        Me.DgvEntradas.AllowUserToResizeColumns = False
        Me.DgvEntradas.AllowUserToResizeRows = False
        Me.DgvEntradas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DgvEntradas.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DgvEntradas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvEntradas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.descrip, Me.cant, Me.Column4, Me.Column5, Me.Column6, Me.Column18, Me.almacen, Me.Column23, Me.ctipo, Me.cseries, Me.cReserv2, Me.cObserv1})
        Me.DgvEntradas.Location = New System.Drawing.Point(2, 15)
        Me.DgvEntradas.Name = "DgvEntradas"
        Me.DgvEntradas.RowHeadersVisible = False
        Me.DgvEntradas.RowHeadersWidth = 18
        Me.DgvEntradas.Size = New System.Drawing.Size(1200, 249)
        Me.DgvEntradas.TabIndex = 361
        '
        'bkwMovAlmacen
        '
        '
        'pnlMsg
        '
        Me.pnlMsg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMsg.Controls.Add(Me.ProgressBar1)
        Me.pnlMsg.Controls.Add(Me.picMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(200, 116)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(327, 66)
        Me.pnlMsg.TabIndex = 431
        Me.pnlMsg.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(-2, 52)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(325, 11)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 220
        '
        'picMsg
        '
        Me.picMsg.Image = My.Resources.Resources.w10
        Me.picMsg.Location = New System.Drawing.Point(3, 4)
        Me.picMsg.Name = "picMsg"
        Me.picMsg.Size = New System.Drawing.Size(37, 36)
        Me.picMsg.TabIndex = 186
        Me.picMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.BackColor = System.Drawing.Color.White
        Me.LblInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.Location = New System.Drawing.Point(31, 4)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(286, 37)
        Me.LblInfo.TabIndex = 185
        Me.LblInfo.Text = "Espere un momento, se est· realizando el proceso de ajuste de a almacÈn."
        '
        'PnlAgregaMp
        '
        Me.PnlAgregaMp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAgregaMp.Controls.Add(Me.Panel2)
        Me.PnlAgregaMp.Controls.Add(Me.GroupBox3)
        Me.PnlAgregaMp.Location = New System.Drawing.Point(36, 51)
        Me.PnlAgregaMp.Name = "PnlAgregaMp"
        Me.PnlAgregaMp.Size = New System.Drawing.Size(972, 139)
        Me.PnlAgregaMp.TabIndex = 430
        Me.PnlAgregaMp.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.ToolStrip6)
        Me.Panel2.Location = New System.Drawing.Point(-1, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(969, 25)
        Me.Panel2.TabIndex = 218
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(485, 9)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(181, 16)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "AGREGAR MATERIA PRIMA"
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2, Me.ToolStripButton13})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(406, 26)
        Me.ToolStrip6.TabIndex = 0
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.ok1
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(114, 23)
        Me.tsbAceptarMovEnl.Text = "     ACEPTAR      "
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.error1
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(114, 23)
        Me.tsbCancelarMovEnl.Text = "    CANCELAR"
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton13.Image = My.Resources.Resources.salir
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(90, 23)
        Me.ToolStripButton13.Text = "     SALIR "
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtMpDescrip)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtMpCant)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmbAlmMp)
        Me.GroupBox3.Controls.Add(Me.txtMpExis)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtDesMp)
        Me.GroupBox3.Controls.Add(Me.btnMp)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtCodMp)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 23)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(966, 59)
        Me.GroupBox3.TabIndex = 238
        Me.GroupBox3.TabStop = False
        '
        'txtMpDescrip
        '
        Me.txtMpDescrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpDescrip.Enabled = False
        Me.txtMpDescrip.Location = New System.Drawing.Point(363, 31)
        Me.txtMpDescrip.Name = "txtMpDescrip"
        Me.txtMpDescrip.Size = New System.Drawing.Size(600, 20)
        Me.txtMpDescrip.TabIndex = 307
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(834, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 307
        Me.Label8.Text = "Almacén"
        '
        'txtMpCant
        '
        Me.txtMpCant.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpCant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpCant.Location = New System.Drawing.Point(813, 31)
        Me.txtMpCant.Name = "txtMpCant"
        Me.txtMpCant.Size = New System.Drawing.Size(150, 20)
        Me.txtMpCant.TabIndex = 308
        Me.txtMpCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(817, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 306
        Me.Label7.Text = "Cantidad"
        '
        'cmbAlmMp
        '
        Me.cmbAlmMp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbAlmMp.Location = New System.Drawing.Point(262, 31)
        Me.cmbAlmMp.Name = "cmbAlmMp"
        Me.cmbAlmMp.Size = New System.Drawing.Size(101, 21)
        Me.cmbAlmMp.TabIndex = 305
        '
        'txtMpExis
        '
        Me.txtMpExis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpExis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpExis.Enabled = False
        Me.txtMpExis.Location = New System.Drawing.Point(96, 31)
        Me.txtMpExis.Name = "txtMpExis"
        Me.txtMpExis.Size = New System.Drawing.Size(75, 20)
        Me.txtMpExis.TabIndex = 303
        Me.txtMpExis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(100, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 304
        Me.Label6.Text = "Existencia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(366, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 302
        Me.Label5.Text = "Producto"
        '
        'txtDesMp
        '
        Me.txtDesMp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtDesMp.Location = New System.Drawing.Point(176, 31)
        Me.txtDesMp.Name = "txtDesMp"
        Me.txtDesMp.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDesMp.Size = New System.Drawing.Size(83, 20)
        Me.txtDesMp.TabIndex = 299
        Me.txtDesMp.Text = "ROJO,GRIS"
        '
        'btnMp
        '
        Me.btnMp.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnMp.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMp.Location = New System.Drawing.Point(34, 31)
        Me.btnMp.Name = "btnMp"
        Me.btnMp.Size = New System.Drawing.Size(29, 21)
        Me.btnMp.TabIndex = 296
        Me.btnMp.Text = "F3"
        Me.btnMp.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnMp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 275
        Me.Label4.Text = "Cve"
        '
        'txtCodMp
        '
        Me.txtCodMp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtCodMp.Location = New System.Drawing.Point(16, 31)
        Me.txtCodMp.Name = "txtCodMp"
        Me.txtCodMp.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtCodMp.Size = New System.Drawing.Size(154, 20)
        Me.txtCodMp.TabIndex = 298
        '
        'pnlMovCapas
        '
        Me.pnlMovCapas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMovCapas.Controls.Add(Me.Label17)
        Me.pnlMovCapas.Controls.Add(Me.Panel5)
        Me.pnlMovCapas.Controls.Add(Me.ToolStrip2)
        Me.pnlMovCapas.Controls.Add(Me.GroupBox1)
        Me.pnlMovCapas.Controls.Add(Me.dgvCapas)
        Me.pnlMovCapas.Location = New System.Drawing.Point(153, 98)
        Me.pnlMovCapas.Name = "pnlMovCapas"
        Me.pnlMovCapas.Size = New System.Drawing.Size(672, 166)
        Me.pnlMovCapas.TabIndex = 452
        Me.pnlMovCapas.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(359, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 13)
        Me.Label17.TabIndex = 108
        Me.Label17.Text = "Capas sin Disponibilidad"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Window
        Me.Panel5.Controls.Add(Me.lblCapaSupr)
        Me.Panel5.Controls.Add(Me.lblCapa)
        Me.Panel5.Location = New System.Drawing.Point(548, 7)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(108, 20)
        Me.Panel5.TabIndex = 107
        '
        'lblCapaSupr
        '
        Me.lblCapaSupr.AutoSize = True
        Me.lblCapaSupr.BackColor = System.Drawing.Color.SeaShell
        Me.lblCapaSupr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCapaSupr.Location = New System.Drawing.Point(9, 0)
        Me.lblCapaSupr.Name = "lblCapaSupr"
        Me.lblCapaSupr.Size = New System.Drawing.Size(13, 13)
        Me.lblCapaSupr.TabIndex = 1
        Me.lblCapaSupr.Text = "0"
        '
        'lblCapa
        '
        Me.lblCapa.AutoSize = True
        Me.lblCapa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCapa.Location = New System.Drawing.Point(50, 3)
        Me.lblCapa.Name = "lblCapa"
        Me.lblCapa.Size = New System.Drawing.Size(13, 13)
        Me.lblCapa.TabIndex = 0
        Me.lblCapa.Text = "0"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.tsbAgregaCapa, Me.ToolStripSeparator5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(348, 23)
        Me.ToolStrip2.TabIndex = 466
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1.Image = My.Resources.Resources.ok1
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(99, 20)
        Me.ToolStripButton1.Text = "  ACEPTAR"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton2.Image = My.Resources.Resources.error2
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(105, 20)
        Me.ToolStripButton2.Text = "     CANCELAR"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbAgregaCapa
        '
        Me.tsbAgregaCapa.BackColor = System.Drawing.Color.Transparent
        Me.tsbAgregaCapa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbAgregaCapa.Image = My.Resources.Resources.agregar_capa_png
        Me.tsbAgregaCapa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregaCapa.Name = "tsbAgregaCapa"
        Me.tsbAgregaCapa.Size = New System.Drawing.Size(103, 30)
        Me.tsbAgregaCapa.Text = " AGREGAR CAPA "
        Me.tsbAgregaCapa.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.tsbAgregaCapa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAgregaCapa.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbAduana)
        Me.GroupBox1.Controls.Add(Me.dtpFechaProd)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 23)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(668, 41)
        Me.GroupBox1.TabIndex = 238
        Me.GroupBox1.TabStop = False
        '
        'cmbAduana
        '
        Me.cmbAduana.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbAduana.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAduana.Location = New System.Drawing.Point(77, 7)
        Me.cmbAduana.Name = "cmbAduana"
        Me.cmbAduana.Size = New System.Drawing.Size(144, 25)
        Me.cmbAduana.TabIndex = 182
        '
        'dtpFechaProd
        '
        Me.dtpFechaProd.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaProd.CalendarTitleBackColor = System.Drawing.SystemColors.WindowFrame
        Me.dtpFechaProd.CalendarTitleForeColor = System.Drawing.Color.Transparent
        Me.dtpFechaProd.CalendarTrailingForeColor = System.Drawing.Color.SteelBlue
        Me.dtpFechaProd.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaProd.Location = New System.Drawing.Point(301, 6)
        Me.dtpFechaProd.Name = "dtpFechaProd"
        Me.dtpFechaProd.Size = New System.Drawing.Size(107, 27)
        Me.dtpFechaProd.TabIndex = 183
        '
        'dgvCapas
        '
        Me.dgvCapas.AllowUserToAddRows = False
        Me.dgvCapas.AllowUserToDeleteRows = False
        Me.dgvCapas.AllowUserToResizeColumns = False
        Me.dgvCapas.AllowUserToResizeRows = False
        Me.dgvCapas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCapas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvCapas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.cIdCapa})
        Me.dgvCapas.Location = New System.Drawing.Point(1, 66)
        Me.dgvCapas.Name = "dgvCapas"
        Me.dgvCapas.RowHeadersVisible = False
        Me.dgvCapas.RowHeadersWidth = 18
        Me.dgvCapas.Size = New System.Drawing.Size(666, 100)
        Me.dgvCapas.TabIndex = 186
        '
        'C01
        '
        Me.C01.HeaderText = "Caduci"
        Me.C01.Name = "C01"
        Me.C01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C01.Width = 74
        '
        'C02
        '
        Me.C02.HeaderText = "Lote"
        Me.C02.Name = "C02"
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C02.Width = 85
        '
        'C03
        '
        Me.C03.HeaderText = "Cant.  Men."
        Me.C03.Name = "C03"
        Me.C03.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C03.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C03.Width = 114
        '
        'C04
        '
        Me.C04.HeaderText = "P. Cant Disp"
        Me.C04.Name = "C04"
        Me.C04.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C04.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C04.Width = 112
        '
        'C05
        '
        Me.C05.HeaderText = "P Entrada"
        Me.C05.Name = "C05"
        Me.C05.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C05.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C05.Width = 99
        '
        'cIdCapa
        '
        Me.cIdCapa.HeaderText = "cIdCapa"
        Me.cIdCapa.Name = "cIdCapa"
        '
        'pnlSeries
        '
        Me.pnlSeries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeries.Controls.Add(Me.Panel6)
        Me.pnlSeries.Controls.Add(Me.ToolStrip1)
        Me.pnlSeries.Controls.Add(Me.GroupBox2)
        Me.pnlSeries.Controls.Add(Me.dgvSeries)
        Me.pnlSeries.Location = New System.Drawing.Point(137, 114)
        Me.pnlSeries.Name = "pnlSeries"
        Me.pnlSeries.Size = New System.Drawing.Size(672, 166)
        Me.pnlSeries.TabIndex = 453
        Me.pnlSeries.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(-1, -1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(668, 25)
        Me.Panel6.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(252, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "MOVIMIENTO DE SERIES"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.tsbAgregarSerie, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(388, 23)
        Me.ToolStrip1.TabIndex = 466
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton4.Image = My.Resources.Resources.ok1
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(99, 20)
        Me.ToolStripButton4.Text = "  ACEPTAR"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton5.Image = My.Resources.Resources.error2
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(105, 20)
        Me.ToolStripButton5.Text = "     CANCELAR"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbAgregarSerie
        '
        Me.tsbAgregarSerie.BackColor = System.Drawing.Color.Transparent
        Me.tsbAgregarSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbAgregarSerie.Image = My.Resources.Resources.agregar1
        Me.tsbAgregarSerie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregarSerie.Name = "tsbAgregarSerie"
        Me.tsbAgregarSerie.Size = New System.Drawing.Size(103, 30)
        Me.tsbAgregarSerie.Text = " AGREGAR "
        Me.tsbAgregarSerie.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.tsbAgregarSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblSerieSupr)
        Me.GroupBox2.Controls.Add(Me.btnSelecTodo)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtCantidadSerie)
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 23)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(668, 41)
        Me.GroupBox2.TabIndex = 238
        Me.GroupBox2.TabStop = False
        '
        'lblSerieSupr
        '
        Me.lblSerieSupr.AutoSize = True
        Me.lblSerieSupr.Location = New System.Drawing.Point(621, 33)
        Me.lblSerieSupr.Name = "lblSerieSupr"
        Me.lblSerieSupr.Size = New System.Drawing.Size(13, 13)
        Me.lblSerieSupr.TabIndex = 184
        Me.lblSerieSupr.Text = "0"
        '
        'btnSelecTodo
        '
        Me.btnSelecTodo.Location = New System.Drawing.Point(572, 24)
        Me.btnSelecTodo.Name = "btnSelecTodo"
        Me.btnSelecTodo.Size = New System.Drawing.Size(27, 29)
        Me.btnSelecTodo.TabIndex = 183
        Me.btnSelecTodo.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(560, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Cantidad"
        '
        'txtCantidadSerie
        '
        Me.txtCantidadSerie.Enabled = False
        Me.txtCantidadSerie.Location = New System.Drawing.Point(607, 1)
        Me.txtCantidadSerie.Name = "txtCantidadSerie"
        Me.txtCantidadSerie.Size = New System.Drawing.Size(41, 20)
        Me.txtCantidadSerie.TabIndex = 4
        Me.txtCantidadSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvSeries
        '
        Me.dgvSeries.AllowUserToAddRows = False
        Me.dgvSeries.AllowUserToDeleteRows = False
        Me.dgvSeries.AllowUserToResizeColumns = False
        Me.dgvSeries.AllowUserToResizeRows = False
        Me.dgvSeries.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvSeries.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvSeries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cSerie, Me.cSelec, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn35, Me.ccosto, Me.cfolioDoc})
        Me.dgvSeries.Location = New System.Drawing.Point(0, 66)
        Me.dgvSeries.Name = "dgvSeries"
        Me.dgvSeries.RowHeadersWidth = 10
        Me.dgvSeries.Size = New System.Drawing.Size(667, 100)
        Me.dgvSeries.TabIndex = 185
        '
        'cSerie
        '
        Me.cSerie.HeaderText = "No Serie"
        Me.cSerie.Name = "cSerie"
        Me.cSerie.ReadOnly = True
        Me.cSerie.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cSerie.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cSerie.Width = 98
        '
        'cSelec
        '
        Me.cSelec.HeaderText = "Seleccion"
        Me.cSelec.Name = "cSelec"
        Me.cSelec.Width = 80
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Width = 90
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.Image = My.Resources.Resources.lapiz
        Me.DataGridViewTextBoxColumn35.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ToolTipText = "Click para escribir un comentario"
        '
        'ccosto
        '
        Me.ccosto.HeaderText = "Ccosto"
        Me.ccosto.Name = "ccosto"
        '
        'cfolioDoc
        '
        Me.cfolioDoc.HeaderText = "cfolioDoc"
        Me.cfolioDoc.Name = "cfolioDoc"
        '
        'pnlDevLotes
        '
        Me.pnlDevLotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDevLotes.Controls.Add(Me.Label18)
        Me.pnlDevLotes.Controls.Add(Me.Panel9)
        Me.pnlDevLotes.Controls.Add(Me.ToolStrip3)
        Me.pnlDevLotes.Controls.Add(Me.GroupBox4)
        Me.pnlDevLotes.Controls.Add(Me.dgvDevCapas)
        Me.pnlDevLotes.Location = New System.Drawing.Point(221, 116)
        Me.pnlDevLotes.Name = "pnlDevLotes"
        Me.pnlDevLotes.Size = New System.Drawing.Size(672, 166)
        Me.pnlDevLotes.TabIndex = 454
        Me.pnlDevLotes.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(359, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(130, 13)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Capas sin Disponibilidad"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Window
        Me.Panel9.Controls.Add(Me.lblDevCapas)
        Me.Panel9.Location = New System.Drawing.Point(548, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(108, 20)
        Me.Panel9.TabIndex = 107
        '
        'lblDevCapas
        '
        Me.lblDevCapas.AutoSize = True
        Me.lblDevCapas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDevCapas.Location = New System.Drawing.Point(58, 3)
        Me.lblDevCapas.Name = "lblDevCapas"
        Me.lblDevCapas.Size = New System.Drawing.Size(13, 13)
        Me.lblDevCapas.TabIndex = 0
        Me.lblDevCapas.Text = "0"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarDevLotes, Me.tsbCancelarDevLotes, Me.tsbAgregarDevLotes, Me.ToolStripSeparator7})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(348, 23)
        Me.ToolStrip3.TabIndex = 466
        '
        'tsbAceptarDevLotes
        '
        Me.tsbAceptarDevLotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbAceptarDevLotes.Image = My.Resources.Resources.ok1
        Me.tsbAceptarDevLotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarDevLotes.Name = "tsbAceptarDevLotes"
        Me.tsbAceptarDevLotes.Size = New System.Drawing.Size(99, 20)
        Me.tsbAceptarDevLotes.Text = "  ACEPTAR"
        Me.tsbAceptarDevLotes.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbCancelarDevLotes
        '
        Me.tsbCancelarDevLotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbCancelarDevLotes.Image = My.Resources.Resources.error2
        Me.tsbCancelarDevLotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarDevLotes.Name = "tsbCancelarDevLotes"
        Me.tsbCancelarDevLotes.Size = New System.Drawing.Size(105, 20)
        Me.tsbCancelarDevLotes.Text = "     CANCELAR"
        Me.tsbCancelarDevLotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarDevLotes.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbAgregarDevLotes
        '
        Me.tsbAgregarDevLotes.BackColor = System.Drawing.Color.Transparent
        Me.tsbAgregarDevLotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbAgregarDevLotes.Image = My.Resources.Resources.agregar_capa_png
        Me.tsbAgregarDevLotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregarDevLotes.Name = "tsbAgregarDevLotes"
        Me.tsbAgregarDevLotes.Size = New System.Drawing.Size(103, 30)
        Me.tsbAgregarDevLotes.Text = " AGREGAR"
        Me.tsbAgregarDevLotes.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.tsbAgregarDevLotes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbAduanaDev)
        Me.GroupBox4.Controls.Add(Me.dtpFechaDev)
        Me.GroupBox4.Location = New System.Drawing.Point(-1, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(668, 41)
        Me.GroupBox4.TabIndex = 238
        Me.GroupBox4.TabStop = False
        '
        'cmbAduanaDev
        '
        Me.cmbAduanaDev.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbAduanaDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAduanaDev.Location = New System.Drawing.Point(77, 7)
        Me.cmbAduanaDev.Name = "cmbAduanaDev"
        Me.cmbAduanaDev.Size = New System.Drawing.Size(144, 25)
        Me.cmbAduanaDev.TabIndex = 182
        '
        'dtpFechaDev
        '
        Me.dtpFechaDev.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaDev.CalendarTitleBackColor = System.Drawing.SystemColors.WindowFrame
        Me.dtpFechaDev.CalendarTitleForeColor = System.Drawing.Color.Transparent
        Me.dtpFechaDev.CalendarTrailingForeColor = System.Drawing.Color.SteelBlue
        Me.dtpFechaDev.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFechaDev.Location = New System.Drawing.Point(301, 6)
        Me.dtpFechaDev.Name = "dtpFechaDev"
        Me.dtpFechaDev.Size = New System.Drawing.Size(107, 27)
        Me.dtpFechaDev.TabIndex = 183
        '
        'dgvDevCapas
        '
        Me.dgvDevCapas.AllowUserToAddRows = False
        Me.dgvDevCapas.AllowUserToDeleteRows = False
        Me.dgvDevCapas.AllowUserToResizeColumns = False
        Me.dgvDevCapas.AllowUserToResizeRows = False
        Me.dgvDevCapas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDevCapas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDevCapas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CIDMOVIMIENTO, Me.CNUMEROLOTE, Me.COSTO_LOTE, Me.CFECHAFABRICACION, Me.CFECHACADUCIDAD, Me.CONSUMIDO, Me.DEVUELTO, Me.CCOSTOESPECIFICO, Me.CCANTIDAD, Me.CIDCAPADEV, Me.CFOLIO})
        Me.dgvDevCapas.Location = New System.Drawing.Point(1, 65)
        Me.dgvDevCapas.Name = "dgvDevCapas"
        Me.dgvDevCapas.RowHeadersVisible = False
        Me.dgvDevCapas.RowHeadersWidth = 18
        Me.dgvDevCapas.Size = New System.Drawing.Size(666, 100)
        Me.dgvDevCapas.TabIndex = 186
        '
        'CIDMOVIMIENTO
        '
        Me.CIDMOVIMIENTO.HeaderText = "CIDMOVIMIENTO"
        Me.CIDMOVIMIENTO.Name = "CIDMOVIMIENTO"
        Me.CIDMOVIMIENTO.Visible = False
        '
        'CNUMEROLOTE
        '
        Me.CNUMEROLOTE.HeaderText = "Lote"
        Me.CNUMEROLOTE.Name = "CNUMEROLOTE"
        Me.CNUMEROLOTE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CNUMEROLOTE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CNUMEROLOTE.Width = 85
        '
        'COSTO_LOTE
        '
        Me.COSTO_LOTE.HeaderText = "Costo"
        Me.COSTO_LOTE.Name = "COSTO_LOTE"
        '
        'CFECHAFABRICACION
        '
        Me.CFECHAFABRICACION.HeaderText = "F. Fab"
        Me.CFECHAFABRICACION.Name = "CFECHAFABRICACION"
        Me.CFECHAFABRICACION.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CFECHAFABRICACION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CFECHACADUCIDAD
        '
        Me.CFECHACADUCIDAD.HeaderText = "F. Cad"
        Me.CFECHACADUCIDAD.Name = "CFECHACADUCIDAD"
        Me.CFECHACADUCIDAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CFECHACADUCIDAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CONSUMIDO
        '
        Me.CONSUMIDO.HeaderText = "Consumido"
        Me.CONSUMIDO.Name = "CONSUMIDO"
        '
        'DEVUELTO
        '
        Me.DEVUELTO.HeaderText = "Devuelto"
        Me.DEVUELTO.Name = "DEVUELTO"
        '
        'CCOSTOESPECIFICO
        '
        Me.CCOSTOESPECIFICO.HeaderText = "costoEsp"
        Me.CCOSTOESPECIFICO.Name = "CCOSTOESPECIFICO"
        '
        'CCANTIDAD
        '
        Me.CCANTIDAD.HeaderText = "cant"
        Me.CCANTIDAD.Name = "CCANTIDAD"
        '
        'CIDCAPADEV
        '
        Me.CIDCAPADEV.HeaderText = "cIdCctoMov"
        Me.CIDCAPADEV.Name = "CIDCAPADEV"
        '
        'CFOLIO
        '
        Me.CFOLIO.HeaderText = "Folio"
        Me.CFOLIO.Name = "CFOLIO"
        '
        'cCodigo
        '
        Me.cCodigo.HeaderText = "Codigo"
        Me.cCodigo.Name = "cCodigo"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "26-happy.png")
        Me.ImageList2.Images.SetKeyName(4, "28-unhappy.png")
        Me.ImageList2.Images.SetKeyName(5, "30-smiley-mad(1).png")
        Me.ImageList2.Images.SetKeyName(6, "31-surburb.png")
        '
        'pnlSeguimiento
        '
        Me.pnlSeguimiento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeguimiento.Controls.Add(Me.Button1)
        Me.pnlSeguimiento.Controls.Add(Me.TreeGridView1)
        Me.pnlSeguimiento.Controls.Add(Me.Label19)
        Me.pnlSeguimiento.Location = New System.Drawing.Point(149, 55)
        Me.pnlSeguimiento.Name = "pnlSeguimiento"
        Me.pnlSeguimiento.Size = New System.Drawing.Size(927, 308)
        Me.pnlSeguimiento.TabIndex = 122
        Me.pnlSeguimiento.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(642, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 26)
        Me.Button1.TabIndex = 128
        Me.Button1.Text = "Detalle"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TreeGridView1
        '
        Me.TreeGridView1.AllowUserToAddRows = False
        Me.TreeGridView1.AllowUserToDeleteRows = False
        Me.TreeGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.TreeGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodigo1, Me.cDescrip1, Me.cConsumo1, Me.cEntregas, Me.cSaldo})
        Me.TreeGridView1.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.TreeGridView1.Location = New System.Drawing.Point(-1, 25)
        Me.TreeGridView1.Name = "TreeGridView1"
        Me.TreeGridView1.RowHeadersWidth = 10
        Me.TreeGridView1.ShowLines = False
        Me.TreeGridView1.Size = New System.Drawing.Size(912, 280)
        Me.TreeGridView1.TabIndex = 129
        '
        'cCodigo1
        '
        Me.cCodigo1.HeaderText = "Codigo"
        Me.cCodigo1.Name = "cCodigo1"
        '
        'cDescrip1
        '
        Me.cDescrip1.HeaderText = "Componentes"
        Me.cDescrip1.Name = "cDescrip1"
        Me.cDescrip1.Width = 380
        '
        'cConsumo1
        '
        Me.cConsumo1.HeaderText = "Consumos"
        Me.cConsumo1.Name = "cConsumo1"
        Me.cConsumo1.Width = 115
        '
        'cEntregas
        '
        Me.cEntregas.HeaderText = "Oc"
        Me.cEntregas.Name = "cEntregas"
        '
        'cSaldo
        '
        Me.cSaldo.HeaderText = "Saldo"
        Me.cSaldo.Name = "cSaldo"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(351, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(165, 16)
        Me.Label19.TabIndex = 126
        Me.Label19.Text = "MATERIAL - SEGUIMIENTO"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Comentario"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 90
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Image = My.Resources.Resources.lapiz
        Me.DataGridViewTextBoxColumn2.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ToolTipText = "Click para escribir un comentario"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ccosto"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "cfolioDoc"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "cReserv"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "cComent"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Folio"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "c Maniobras"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "cCajaReal"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "cEstado"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "CAplicado"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "cCliente"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "cSustituto"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "plazo"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "cFacturar"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "F. Entre."
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 60
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "cEntrFin"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "cGuiaTrans"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "cCliFinal"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "cFecNec"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "cComen"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "cEstad"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "cTransacto"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "cAplicado"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "cFechaEn"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "cLote"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "cFechaCad"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "cPreEnt"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Esp"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "cFechatrans"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "cCODIGO"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "cDESCRI"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Width = 300
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "cUnidad"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "nC4"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "nC5"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "cCosto"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Width = 130
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "nC7"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "nP1"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "nP2"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "nP3"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "nP4"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "cCodFamilia"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.HeaderText = "cNomFamilia"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "cCodCliente"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "cNomCliente"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "cClasif"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        '
        'cDescrip
        '
        Me.cDescrip.HeaderText = "cDESCRI"
        Me.cDescrip.Name = "cDescrip"
        '
        'cConsumo
        '
        Me.cConsumo.HeaderText = "cConsumo"
        Me.cConsumo.Name = "cConsumo"
        '
        'cEntrega
        '
        Me.cEntrega.HeaderText = "cEntrega"
        Me.cEntrega.Name = "cEntrega"
        '
        'codigo
        '
        Me.codigo.HeaderText = "Codigo"
        Me.codigo.Name = "codigo"
        '
        'descrip
        '
        Me.descrip.HeaderText = "Descripcion"
        Me.descrip.Name = "descrip"
        '
        'cant
        '
        Me.cant.HeaderText = "cant"
        Me.cant.Name = "cant"
        '
        'Column4
        '
        Me.Column4.HeaderText = "cReserv"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "cSustituto"
        Me.Column6.Name = "Column6"
        '
        'Column18
        '
        Me.Column18.HeaderText = "cCodHijo"
        Me.Column18.Name = "Column18"
        '
        'almacen
        '
        Me.almacen.HeaderText = "almacen"
        Me.almacen.Name = "almacen"
        '
        'Column23
        '
        Me.Column23.HeaderText = "costoEsp"
        Me.Column23.Name = "Column23"
        '
        'ctipo
        '
        Me.ctipo.HeaderText = "tipo"
        Me.ctipo.Name = "ctipo"
        '
        'cseries
        '
        Me.cseries.HeaderText = "series"
        Me.cseries.Name = "cseries"
        '
        'cReserv2
        '
        Me.cReserv2.HeaderText = "cReserv"
        Me.cReserv2.Name = "cReserv2"
        '
        'cObserv1
        '
        Me.cObserv1.HeaderText = "cObserv"
        Me.cObserv1.Name = "cObserv1"
        '
        'FrmAmp01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1245, 760)
        Me.Controls.Add(Me.pnlSeguimiento)
        Me.Controls.Add(Me.pnlMovCapas)
        Me.Controls.Add(Me.pnlDevLotes)
        Me.Controls.Add(Me.PnlAgregaMp)
        Me.Controls.Add(Me.pnlSeries)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grbMovMp)
        Me.Controls.Add(Me.grbDetalle)
        Me.Name = "FrmAmp01"
        Me.Text = "MOVIMIENTOS DE PRODUCCION"
        Me.Panel1.ResumeLayout(False)
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.grbMovMp.ResumeLayout(False)
        Me.grbMovMp.PerformLayout()
        CType(Me.DgvComponente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDetalle.ResumeLayout(False)
        Me.grbDetalle.PerformLayout()
        CType(Me.dgvCopia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlAgregaMp.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlMovCapas.ResumeLayout(False)
        Me.pnlMovCapas.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeries.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDevLotes.ResumeLayout(False)
        Me.pnlDevLotes.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvDevCapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeguimiento.ResumeLayout(False)
        Me.pnlSeguimiento.PerformLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
