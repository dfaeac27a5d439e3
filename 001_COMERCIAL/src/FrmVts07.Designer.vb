Namespace COMERCIAL
Partial Class FrmVts07
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVts07))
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbFactura = New System.Windows.Forms.ToolStripButton()
        Me.TsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVer = New System.Windows.Forms.ToolStripButton()
        Me.tsbEmbarques = New System.Windows.Forms.ToolStripButton()
        Me.tsbPedido = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.cmbAgente = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.cmbMonedas = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.azx = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dgvFacturasP = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colESTATUS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Cfolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Dt1 = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtObserv = New System.Windows.Forms.TextBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.btnAtras = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnSig = New System.Windows.Forms.Button()
        Me.pnlGli = New System.Windows.Forms.Panel()
        Me.lblGli3 = New System.Windows.Forms.Label()
        Me.lblGli2 = New System.Windows.Forms.Label()
        Me.lblGli1 = New System.Windows.Forms.Label()
        Me.chkGli = New System.Windows.Forms.CheckBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCont = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtIva = New System.Windows.Forms.TextBox()
        Me.txtSub = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtIdAg = New System.Windows.Forms.TextBox()
        Me.txtCodCli = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtrfc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtCli = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtserie = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblFolio = New System.Windows.Forms.Label()
        Me.lblSerie = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDocumento = New System.Windows.Forms.DataGridView()
        Me.colCont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKilos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAgente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colALMA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPedido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImporte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUMEDIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grb02.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvFacturasP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.Dt1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.pnlGli.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1026, 30)
        Me.Panel1.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbFactura, Me.TsbGuardar, Me.ToolStripSeparator1, Me.tsbVer, Me.tsbEmbarques, Me.tsbPedido, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1024, 28)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbFactura
        '
        Me.tsbFactura.Image = My.Resources.Resources.nuevo1
        Me.tsbFactura.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbFactura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFactura.Name = "tsbFactura"
        Me.tsbFactura.Size = New System.Drawing.Size(99, 25)
        Me.tsbFactura.Text = "Crear Factura"
        Me.tsbFactura.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbFactura.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tsbFactura.ToolTipText = "Ver Facturas"
        '
        'TsbGuardar
        '
        Me.TsbGuardar.Enabled = False
        Me.TsbGuardar.Image = My.Resources.Resources.guardar1
        Me.TsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbGuardar.Name = "TsbGuardar"
        Me.TsbGuardar.Size = New System.Drawing.Size(78, 25)
        Me.TsbGuardar.Text = "Guardar"
        Me.TsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'tsbVer
        '
        Me.tsbVer.Image = My.Resources.Resources.Ver
        Me.tsbVer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVer.Name = "tsbVer"
        Me.tsbVer.Size = New System.Drawing.Size(77, 25)
        Me.tsbVer.Text = "Ver Facturas"
        Me.tsbVer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbEmbarques
        '
        Me.tsbEmbarques.Image = My.Resources.Resources.tranporte1
        Me.tsbEmbarques.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbEmbarques.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEmbarques.Name = "tsbEmbarques"
        Me.tsbEmbarques.Size = New System.Drawing.Size(99, 25)
        Me.tsbEmbarques.Text = " Hoja Embarque"
        Me.tsbEmbarques.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbEmbarques.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbPedido
        '
        Me.tsbPedido.Image = My.Resources.Resources.insertar
        Me.tsbPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbPedido.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPedido.Name = "tsbPedido"
        Me.tsbPedido.Size = New System.Drawing.Size(69, 25)
        Me.tsbPedido.Text = "Pedido"
        Me.tsbPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbPedido.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.salir
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 25)
        Me.tsbSalir.Text = "  Salir "
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grb02
        '
        Me.grb02.BackColor = System.Drawing.SystemColors.Control
        Me.grb02.Controls.Add(Me.cmbAgente)
        Me.grb02.Controls.Add(Me.Label17)
        Me.grb02.Controls.Add(Me.cmbTipo)
        Me.grb02.Controls.Add(Me.cmbMonedas)
        Me.grb02.Controls.Add(Me.Panel8)
        Me.grb02.Controls.Add(Me.Label14)
        Me.grb02.Controls.Add(Me.dgvFacturasP)
        Me.grb02.Controls.Add(Me.Label15)
        Me.grb02.Location = New System.Drawing.Point(220, 136)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(589, 214)
        Me.grb02.TabIndex = 2
        Me.grb02.TabStop = False
        '
        'cmbAgente
        '
        Me.cmbAgente.BackColor = System.Drawing.SystemColors.Control
        Me.cmbAgente.DisplayMember = "Cnombrea01"
        Me.cmbAgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgente.FormattingEnabled = True
        Me.cmbAgente.Location = New System.Drawing.Point(137, 181)
        Me.cmbAgente.Name = "cmbAgente"
        Me.cmbAgente.Size = New System.Drawing.Size(444, 28)
        Me.cmbAgente.TabIndex = 9
        Me.cmbAgente.ValueMember = "Ccodigoa01"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(67, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 20)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Agente"
        '
        'cmbTipo
        '
        Me.cmbTipo.BackColor = System.Drawing.SystemColors.Control
        Me.cmbTipo.DisplayMember = "Cnombrec01"
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Location = New System.Drawing.Point(137, 19)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(444, 28)
        Me.cmbTipo.TabIndex = 3
        Me.cmbTipo.ValueMember = "Cidconce01"
        '
        'cmbMonedas
        '
        Me.cmbMonedas.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMonedas.DisplayMember = "Cnombrem01"
        Me.cmbMonedas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonedas.FormattingEnabled = True
        Me.cmbMonedas.Items.AddRange(New Object() {"Nada"})
        Me.cmbMonedas.Location = New System.Drawing.Point(137, 59)
        Me.cmbMonedas.Name = "cmbMonedas"
        Me.cmbMonedas.Size = New System.Drawing.Size(444, 28)
        Me.cmbMonedas.TabIndex = 5
        Me.cmbMonedas.ValueMember = "Cidmoneda"
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.azx)
        Me.Panel8.Location = New System.Drawing.Point(111, -15)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(372, 30)
        Me.Panel8.TabIndex = 4
        '
        'azx
        '
        Me.azx.AutoSize = True
        Me.azx.BackColor = System.Drawing.Color.Transparent
        Me.azx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.azx.ForeColor = System.Drawing.Color.SteelBlue
        Me.azx.Location = New System.Drawing.Point(69, 8)
        Me.azx.Name = "lblPestaña"
        Me.azx.Size = New System.Drawing.Size(221, 17)
        Me.azx.TabIndex = 0
        Me.azx.Text = "Embarques Para Facturar"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(84, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 20)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Moneda"
        '
        'dgvFacturasP
        '
        Me.dgvFacturasP.AllowUserToAddRows = False
        Me.dgvFacturasP.AllowUserToDeleteRows = False
        Me.dgvFacturasP.AllowUserToResizeColumns = False
        Me.dgvFacturasP.AllowUserToResizeRows = False
        Me.dgvFacturasP.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvFacturasP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFacturasP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFacturasP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFacturasP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column14, Me.Column16, Me.colESTATUS, Me.Cfolio})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFacturasP.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFacturasP.Location = New System.Drawing.Point(19, 91)
        Me.dgvFacturasP.Name = "dgvFacturasP"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFacturasP.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFacturasP.RowHeadersVisible = False
        Me.dgvFacturasP.RowHeadersWidth = 40
        Me.dgvFacturasP.Size = New System.Drawing.Size(558, 111)
        Me.dgvFacturasP.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "pedido"
        Me.Column1.HeaderText = "Pedido"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 77
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "nombre"
        Me.Column14.HeaderText = "Transporte"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 123
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "elaboro"
        Me.Column16.HeaderText = "Elaboro"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 166
        '
        'Column4
        '
        Me.colESTATUS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colESTATUS.DataPropertyName = "estatus"
        Me.colESTATUS.HeaderText = "Selec."
        Me.colESTATUS.Name = "Column4"
        Me.colESTATUS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Cfolio
        '
        Me.Cfolio.HeaderText = "Folio"
        Me.Cfolio.Name = "Cfolio"
        Me.Cfolio.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(96, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 20)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Tipo"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Dt1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtObserv)
        Me.Panel3.Controls.Add(Me.Panel18)
        Me.Panel3.Controls.Add(Me.Panel17)
        Me.Panel3.Controls.Add(Me.Panel16)
        Me.Panel3.Controls.Add(Me.Panel15)
        Me.Panel3.Controls.Add(Me.Panel14)
        Me.Panel3.Controls.Add(Me.Panel13)
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel10)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.dgvDocumento)
        Me.Panel3.Location = New System.Drawing.Point(61, 354)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(916, 265)
        Me.Panel3.TabIndex = 3
        Me.Panel3.Visible = False
        '
        'Dt1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dt1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Dt1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dt1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Dt1.Location = New System.Drawing.Point(2, 367)
        Me.Dt1.Name = "Dt1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dt1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Dt1.Size = New System.Drawing.Size(902, 121)
        Me.Dt1.TabIndex = 55
        Me.Dt1.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(81, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 14)
        Me.Label9.TabIndex = 50
        Me.Label9.Text = "Observaciones"
        '
        'txtObserv
        '
        Me.txtObserv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObserv.Location = New System.Drawing.Point(185, 160)
        Me.txtObserv.Multiline = True
        Me.txtObserv.Name = "txtObserv"
        Me.txtObserv.Size = New System.Drawing.Size(711, 48)
        Me.txtObserv.TabIndex = 48
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Location = New System.Drawing.Point(683, 18)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(170, 43)
        Me.Panel18.TabIndex = 41
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Location = New System.Drawing.Point(548, 220)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(147, 35)
        Me.Panel17.TabIndex = 40
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(110, 79)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(788, 23)
        Me.Panel16.TabIndex = 39
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(110, 11)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(788, 19)
        Me.Panel15.TabIndex = 39
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(-36, 77)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(119, 74)
        Me.Panel14.TabIndex = 36
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(112, 24)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(786, 15)
        Me.Panel13.TabIndex = 33
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.btnAtras)
        Me.Panel12.Controls.Add(Me.Button2)
        Me.Panel12.Controls.Add(Me.btnSig)
        Me.Panel12.Controls.Add(Me.pnlGli)
        Me.Panel12.Controls.Add(Me.lblTotal)
        Me.Panel12.Controls.Add(Me.Label11)
        Me.Panel12.Controls.Add(Me.lblCont)
        Me.Panel12.Controls.Add(Me.Label8)
        Me.Panel12.Controls.Add(Me.Label7)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Controls.Add(Me.Label5)
        Me.Panel12.Controls.Add(Me.PictureBox4)
        Me.Panel12.Controls.Add(Me.PictureBox3)
        Me.Panel12.Controls.Add(Me.PictureBox1)
        Me.Panel12.Location = New System.Drawing.Point(0, 209)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(914, 54)
        Me.Panel12.TabIndex = 8
        '
        'btnAtras
        '
        Me.btnAtras.BackColor = System.Drawing.Color.Transparent
        Me.btnAtras.BackgroundImage = My.Resources.Resources.degradado2
        Me.btnAtras.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAtras.Image = CType(resources.GetObject("btnAtras.Image"), System.Drawing.Image)
        Me.btnAtras.Location = New System.Drawing.Point(116, 14)
        Me.btnAtras.Name = "btnAtras"
        Me.btnAtras.Size = New System.Drawing.Size(39, 34)
        Me.btnAtras.TabIndex = 28
        Me.btnAtras.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Image = My.Resources.Resources.salir
        Me.Button2.Location = New System.Drawing.Point(818, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 45)
        Me.Button2.TabIndex = 27
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnSig
        '
        Me.btnSig.BackColor = System.Drawing.Color.Transparent
        Me.btnSig.BackgroundImage = My.Resources.Resources.degradado2
        Me.btnSig.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSig.Image = CType(resources.GetObject("btnSig.Image"), System.Drawing.Image)
        Me.btnSig.Location = New System.Drawing.Point(472, 14)
        Me.btnSig.Name = "btnSig"
        Me.btnSig.Size = New System.Drawing.Size(29, 29)
        Me.btnSig.TabIndex = 16
        Me.btnSig.UseVisualStyleBackColor = True
        '
        'pnlGli
        '
        Me.pnlGli.BackColor = System.Drawing.Color.Transparent
        Me.pnlGli.Controls.Add(Me.lblGli3)
        Me.pnlGli.Controls.Add(Me.lblGli2)
        Me.pnlGli.Controls.Add(Me.lblGli1)
        Me.pnlGli.Controls.Add(Me.chkGli)
        Me.pnlGli.Location = New System.Drawing.Point(256, 25)
        Me.pnlGli.Name = "pnlGli"
        Me.pnlGli.Size = New System.Drawing.Size(409, 21)
        Me.pnlGli.TabIndex = 15
        Me.pnlGli.Visible = False
        '
        'lblGli3
        '
        Me.lblGli3.AutoSize = True
        Me.lblGli3.Location = New System.Drawing.Point(207, 4)
        Me.lblGli3.Name = "lblGli3"
        Me.lblGli3.Size = New System.Drawing.Size(100, 14)
        Me.lblGli3.TabIndex = 31
        Me.lblGli3.Text = "VENDEDOR 3BX"
        '
        'lblGli2
        '
        Me.lblGli2.AutoSize = True
        Me.lblGli2.Location = New System.Drawing.Point(63, 33)
        Me.lblGli2.Name = "lblGli2"
        Me.lblGli2.Size = New System.Drawing.Size(114, 14)
        Me.lblGli2.TabIndex = 29
        Me.lblGli2.Text = "REF. IVA 2673/14/PT "
        '
        'lblGli1
        '
        Me.lblGli1.AutoSize = True
        Me.lblGli1.Location = New System.Drawing.Point(248, 20)
        Me.lblGli1.Name = "lblGli1"
        Me.lblGli1.Size = New System.Drawing.Size(86, 14)
        Me.lblGli1.TabIndex = 28
        Me.lblGli1.Text = "D. FINAL 2000 "
        '
        'chkGli
        '
        Me.chkGli.AutoSize = True
        Me.chkGli.Location = New System.Drawing.Point(170, 17)
        Me.chkGli.Name = "chkGli"
        Me.chkGli.Size = New System.Drawing.Size(45, 18)
        Me.chkGli.TabIndex = 27
        Me.chkGli.Text = "GLi"
        Me.chkGli.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Tomato
        Me.lblTotal.Location = New System.Drawing.Point(766, 11)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(39, 18)
        Me.lblTotal.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Tomato
        Me.Label11.Location = New System.Drawing.Point(737, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 18)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "de"
        '
        'lblCont
        '
        Me.lblCont.AutoSize = True
        Me.lblCont.BackColor = System.Drawing.Color.Transparent
        Me.lblCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCont.ForeColor = System.Drawing.Color.Tomato
        Me.lblCont.Location = New System.Drawing.Point(121, 15)
        Me.lblCont.Name = "lblCont"
        Me.lblCont.Size = New System.Drawing.Size(24, 18)
        Me.lblCont.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Tomato
        Me.Label8.Location = New System.Drawing.Point(623, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 18)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Factura"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(493, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 14)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Siguiente"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(71, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 14)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "atras"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(841, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 14)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Salir"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Image = My.Resources.Resources.salir
        Me.PictureBox4.Location = New System.Drawing.Point(-226, -75)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(48, 37)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 14
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(-268, -56)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(86, 74)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(555, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(105, 86)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.txtTotal)
        Me.Panel10.Controls.Add(Me.txtIva)
        Me.Panel10.Controls.Add(Me.txtSub)
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Location = New System.Drawing.Point(-1173, 7)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(98, 168)
        Me.Panel10.TabIndex = 34
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal.Location = New System.Drawing.Point(600, 103)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(172, 16)
        Me.txtTotal.TabIndex = 25
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIva
        '
        Me.txtIva.BackColor = System.Drawing.SystemColors.Control
        Me.txtIva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIva.Location = New System.Drawing.Point(524, 89)
        Me.txtIva.Name = "txtIva"
        Me.txtIva.Size = New System.Drawing.Size(248, 16)
        Me.txtIva.TabIndex = 23
        Me.txtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSub
        '
        Me.txtSub.BackColor = System.Drawing.SystemColors.Control
        Me.txtSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSub.Location = New System.Drawing.Point(463, 81)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(309, 16)
        Me.txtSub.TabIndex = 21
        Me.txtSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(385, 103)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 14)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Total"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(494, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 14)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Iva"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(378, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 14)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Sub-Total"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtIdAg)
        Me.Panel4.Controls.Add(Me.txtCodCli)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.txtrfc)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.txtDir)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.txtCli)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(-5, 13)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(917, 186)
        Me.Panel4.TabIndex = 47
        '
        'txtIdAg
        '
        Me.txtIdAg.Location = New System.Drawing.Point(1, 125)
        Me.txtIdAg.Name = "txtIdAg"
        Me.txtIdAg.Size = New System.Drawing.Size(105, 21)
        Me.txtIdAg.TabIndex = 31
        Me.txtIdAg.Visible = False
        '
        'txtCodCli
        '
        Me.txtCodCli.Location = New System.Drawing.Point(824, 40)
        Me.txtCodCli.Name = "txtCodCli"
        Me.txtCodCli.Size = New System.Drawing.Size(52, 21)
        Me.txtCodCli.TabIndex = 29
        Me.txtCodCli.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(714, 79)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(94, 23)
        Me.Panel7.TabIndex = 24
        '
        'txtrfc
        '
        Me.txtrfc.BackColor = System.Drawing.SystemColors.Control
        Me.txtrfc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtrfc.Location = New System.Drawing.Point(618, 83)
        Me.txtrfc.Name = "txtrfc"
        Me.txtrfc.Size = New System.Drawing.Size(196, 20)
        Me.txtrfc.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(540, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 14)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "RFC"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(229, 96)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(543, 23)
        Me.Panel6.TabIndex = 21
        '
        'txtDir
        '
        Me.txtDir.BackColor = System.Drawing.SystemColors.Control
        Me.txtDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDir.Location = New System.Drawing.Point(232, 97)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(540, 20)
        Me.txtDir.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(156, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Dirección"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-19, 113)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(256, 23)
        Me.Panel9.TabIndex = 18
        '
        'txtCli
        '
        Me.txtCli.BackColor = System.Drawing.SystemColors.Control
        Me.txtCli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCli.Location = New System.Drawing.Point(-18, 112)
        Me.txtCli.Name = "txtCli"
        Me.txtCli.Size = New System.Drawing.Size(249, 20)
        Me.txtCli.TabIndex = 17
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtserie)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.lblFolio)
        Me.Panel5.Controls.Add(Me.lblSerie)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.lblFecha)
        Me.Panel5.Location = New System.Drawing.Point(237, 9)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(451, 49)
        Me.Panel5.TabIndex = 16
        '
        'txtserie
        '
        Me.txtserie.BackColor = System.Drawing.SystemColors.Control
        Me.txtserie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtserie.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtserie.ForeColor = System.Drawing.Color.Red
        Me.txtserie.Location = New System.Drawing.Point(6, 16)
        Me.txtserie.Name = "txtserie"
        Me.txtserie.Size = New System.Drawing.Size(103, 25)
        Me.txtserie.TabIndex = 33
        Me.txtserie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(20, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 15)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Serie"
        '
        'lblFolio
        '
        Me.lblFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolio.ForeColor = System.Drawing.Color.Red
        Me.lblFolio.Location = New System.Drawing.Point(10, 28)
        Me.lblFolio.Name = "lblFolio"
        Me.lblFolio.Size = New System.Drawing.Size(43, 18)
        Me.lblFolio.TabIndex = 30
        Me.lblFolio.Text = "?"
        Me.lblFolio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSerie
        '
        Me.lblSerie.AutoSize = True
        Me.lblSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(143, Byte))
        Me.lblSerie.ForeColor = System.Drawing.Color.Red
        Me.lblSerie.Location = New System.Drawing.Point(115, 5)
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Size = New System.Drawing.Size(41, 20)
        Me.lblSerie.TabIndex = 12
        Me.lblSerie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(108, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Folio"
        '
        'lblFecha
        '
        Me.lblFecha.AutoSize = True
        Me.lblFecha.Location = New System.Drawing.Point(250, 4)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(0, 14)
        Me.lblFecha.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(167, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 14)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Cliente"
        '
        'dgvDocumento
        '
        Me.dgvDocumento.AllowUserToAddRows = False
        Me.dgvDocumento.AllowUserToDeleteRows = False
        Me.dgvDocumento.AllowUserToResizeColumns = False
        Me.dgvDocumento.AllowUserToResizeRows = False
        Me.dgvDocumento.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDocumento.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDocumento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDocumento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCont, Me.colCodigo, Me.descrip, Me.colKilos, Me.colPin, Me.colTotal, Me.colAgente, Me.Column6, Me.colALMA, Me.colPedido, Me.colID, Me.IdRef, Me.colCantidad, Me.colImporte, Me.colUMEDIDA})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDocumento.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDocumento.Location = New System.Drawing.Point(-828, 202)
        Me.dgvDocumento.Name = "dgvDocumento"
        Me.dgvDocumento.ReadOnly = True
        Me.dgvDocumento.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDocumento.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDocumento.RowHeadersVisible = False
        Me.dgvDocumento.RowHeadersWidth = 32
        Me.dgvDocumento.Size = New System.Drawing.Size(884, 63)
        Me.dgvDocumento.TabIndex = 46
        '
        'DataGridViewTextBoxColumn1
        '
        Me.colCont.DataPropertyName = "cfolio"
        Me.colCont.HeaderText = "Part."
        Me.colCont.Name = "DataGridViewTextBoxColumn1"
        Me.colCont.ReadOnly = True
        Me.colCont.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCont.Width = 50
        '
        'codigo
        '
        Me.colCodigo.DataPropertyName = "Crazonso01"
        Me.colCodigo.HeaderText = "Código"
        Me.colCodigo.Name = "codigo"
        Me.colCodigo.ReadOnly = True
        Me.colCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCodigo.Width = 97
        '
        'descrip
        '
        Me.descrip.DataPropertyName = "Ciddocum01"
        Me.descrip.HeaderText = "Descripción"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = True
        Me.descrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.descrip.Width = 354
        '
        'cant
        '
        Me.colKilos.DataPropertyName = "Ctextoex01"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colKilos.DefaultCellStyle = DataGridViewCellStyle10
        Me.colKilos.HeaderText = "Cantidad"
        Me.colKilos.Name = "cant"
        Me.colKilos.ReadOnly = True
        Me.colKilos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKilos.Width = 86
        '
        'precio
        '
        Me.colPin.DataPropertyName = "Cidclien01"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPin.DefaultCellStyle = DataGridViewCellStyle11
        Me.colPin.HeaderText = "P. Unitario"
        Me.colPin.Name = "precio"
        Me.colPin.ReadOnly = True
        Me.colPin.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPin.Width = 132
        '
        'importe
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colTotal.DefaultCellStyle = DataGridViewCellStyle12
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "importe"
        Me.colTotal.ReadOnly = True
        Me.colTotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTotal.Width = 83
        '
        'Idmov
        '
        Me.colAgente.HeaderText = "Idmov"
        Me.colAgente.Name = "idmov"
        Me.colAgente.ReadOnly = True
        Me.colAgente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAgente.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "idProd"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Visible = False
        '
        'almacen
        '
        Me.colALMA.HeaderText = "IdAlm"
        Me.colALMA.Name = "almacen"
        Me.colALMA.ReadOnly = True
        Me.colALMA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colALMA.Visible = False
        '
        'folio
        '
        Me.colPedido.HeaderText = "PedCli"
        Me.colPedido.Name = "folio"
        Me.colPedido.ReadOnly = True
        Me.colPedido.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colPedido.Visible = False
        '
        'idemb
        '
        Me.colID.HeaderText = "idemb"
        Me.colID.Name = "idemb"
        Me.colID.ReadOnly = True
        Me.colID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colID.Visible = False
        '
        'IdRef
        '
        Me.IdRef.HeaderText = "IdRef"
        Me.IdRef.Name = "IdRef"
        Me.IdRef.ReadOnly = True
        Me.IdRef.Visible = False
        '
        'colCantidad
        '
        Me.colCantidad.HeaderText = "colCantidad"
        Me.colCantidad.Name = "colCantidad"
        Me.colCantidad.ReadOnly = True
        Me.colCantidad.Visible = False
        '
        'colImporte
        '
        Me.colImporte.HeaderText = "colImporte"
        Me.colImporte.Name = "colImporte"
        Me.colImporte.ReadOnly = True
        Me.colImporte.Visible = False
        '
        'colUMEDIDA
        '
        Me.colUMEDIDA.HeaderText = "colUMEDIDA"
        Me.colUMEDIDA.Name = "colUMEDIDA"
        Me.colUMEDIDA.ReadOnly = True
        Me.colUMEDIDA.Visible = False
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PictureBox2)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(435, 89)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(183, 32)
        Me.pnlMsg.TabIndex = 36
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Image = My.Resources.Resources.loading
        Me.PictureBox2.Location = New System.Drawing.Point(143, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 19)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(6, 8)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(136, 19)
        Me.LblInfo.TabIndex = 13
        Me.LblInfo.Text = "asde"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.txt1)
        Me.Panel11.Location = New System.Drawing.Point(835, 151)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(111, 43)
        Me.Panel11.TabIndex = 37
        Me.Panel11.Visible = False
        '
        'txt1
        '
        Me.txt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1.Location = New System.Drawing.Point(10, 15)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(89, 21)
        Me.txt1.TabIndex = 3
        Me.txt1.Visible = False
        '
        'FrmVts07
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1026, 621)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grb02)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVts07"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmVts07"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.dgvFacturasP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Dt1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.pnlGli.ResumeLayout(False)
        Me.pnlGli.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
