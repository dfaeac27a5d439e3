Namespace COMERCIAL
Partial Class FrmAlm07
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAlm07))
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
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.rdbLibre = New System.Windows.Forms.RadioButton()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.rdbFecha = New System.Windows.Forms.RadioButton()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.rdbFolio = New System.Windows.Forms.RadioButton()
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvMateriaPrima = New System.Windows.Forms.DataGridView()
        Me.idMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacenMP = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.cantidadMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpFechaF = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaI = New System.Windows.Forms.DateTimePicker()
        Me.grb01 = New System.Windows.Forms.GroupBox()
        Me.cmbFolioFin = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbFolioInicio = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.grbProrra = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dgvTotales = New System.Windows.Forms.DataGridView()
        Me.codigoTotMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreTotMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entradaTotMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidadTotMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacenTotMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvDistribucion = New System.Windows.Forms.DataGridView()
        Me.opPro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigoProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.productoProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.entradaProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cantidadProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacenProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.identProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProdProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUMProMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblMatPri = New System.Windows.Forms.Label()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tsbBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grbDocto = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDesConcep = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.DgvEntradas = New System.Windows.Forms.DataGridView()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUnidad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lote2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cseries = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cproceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cObserv1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlRango.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.grb03.SuspendLayout()
        CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvMateriaPrima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb02.SuspendLayout()
        Me.grb01.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.grbProrra.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvTotales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDistribucion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grbDocto.SuspendLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRango.Controls.Add(Me.Panel32)
        Me.PnlRango.Controls.Add(Me.Panel31)
        Me.PnlRango.Controls.Add(Me.Panel30)
        Me.PnlRango.Controls.Add(Me.grb03)
        Me.PnlRango.Controls.Add(Me.GroupBox1)
        Me.PnlRango.Controls.Add(Me.grb02)
        Me.PnlRango.Controls.Add(Me.grb01)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(1667, 191)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(317, 340)
        Me.PnlRango.TabIndex = 46
        Me.PnlRango.Visible = False
        '
        'Panel32
        '
        Me.Panel32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel32.Controls.Add(Me.rdbLibre)
        Me.Panel32.Location = New System.Drawing.Point(1888, 601)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(317, 20)
        Me.Panel32.TabIndex = 49
        '
        'rdbLibre
        '
        Me.rdbLibre.BackColor = System.Drawing.Color.Transparent
        Me.rdbLibre.Checked = True
        Me.rdbLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbLibre.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbLibre.Location = New System.Drawing.Point(1103, 1)
        Me.rdbLibre.Name = "rdbLibre"
        Me.rdbLibre.Size = New System.Drawing.Size(169, 18)
        Me.rdbLibre.TabIndex = 3
        Me.rdbLibre.TabStop = True
        Me.rdbLibre.Text = "Selección libre"
        Me.rdbLibre.UseVisualStyleBackColor = False
        '
        'Panel31
        '
        Me.Panel31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel31.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel31.Controls.Add(Me.rdbFecha)
        Me.Panel31.Location = New System.Drawing.Point(1888, 191)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(317, 20)
        Me.Panel31.TabIndex = 48
        '
        'rdbFecha
        '
        Me.rdbFecha.BackColor = System.Drawing.Color.Transparent
        Me.rdbFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbFecha.Location = New System.Drawing.Point(1891, 192)
        Me.rdbFecha.Name = "rdbFecha"
        Me.rdbFecha.Size = New System.Drawing.Size(75, 18)
        Me.rdbFecha.TabIndex = 12
        Me.rdbFecha.TabStop = True
        Me.rdbFecha.Text = "Rango por Fecha"
        Me.rdbFecha.UseVisualStyleBackColor = False
        '
        'Panel30
        '
        Me.Panel30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel30.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel30.Controls.Add(Me.rdbFolio)
        Me.Panel30.Location = New System.Drawing.Point(1103, 177)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(121, 20)
        Me.Panel30.TabIndex = 47
        '
        'rdbFolio
        '
        Me.rdbFolio.BackColor = System.Drawing.Color.Transparent
        Me.rdbFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbFolio.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.rdbFolio.Location = New System.Drawing.Point(871, 1)
        Me.rdbFolio.Name = "rdbFolio"
        Me.rdbFolio.Size = New System.Drawing.Size(117, 17)
        Me.rdbFolio.TabIndex = 0
        Me.rdbFolio.TabStop = True
        Me.rdbFolio.Text = "Rango de folios"
        Me.rdbFolio.UseVisualStyleBackColor = False
        '
        'grb03
        '
        Me.grb03.Controls.Add(Me.dgvDestino)
        Me.grb03.Controls.Add(Me.dgvFuente)
        Me.grb03.Controls.Add(Me.btnRegresaTodo)
        Me.grb03.Controls.Add(Me.btnRegresaUno)
        Me.grb03.Controls.Add(Me.btnAgregaTodo)
        Me.grb03.Controls.Add(Me.btnAgregaUno)
        Me.grb03.Location = New System.Drawing.Point(-1613, 1)
        Me.grb03.Name = "grb03"
        Me.grb03.Size = New System.Drawing.Size(484, 243)
        Me.grb03.TabIndex = 46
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDestino.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDestino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDestino.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDestino.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDestino.Location = New System.Drawing.Point(97, 11)
        Me.dgvDestino.Name = "dgvDestino"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDestino.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDestino.RowHeadersVisible = False
        Me.dgvDestino.RowHeadersWidth = 42
        Me.dgvDestino.Size = New System.Drawing.Size(372, 231)
        Me.dgvDestino.TabIndex = 48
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn13.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'dgvFuente
        '
        Me.dgvFuente.AllowUserToAddRows = False
        Me.dgvFuente.AllowUserToDeleteRows = False
        Me.dgvFuente.AllowUserToResizeColumns = False
        Me.dgvFuente.AllowUserToResizeRows = False
        Me.dgvFuente.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvFuente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFuente.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFuente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFuente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFuente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFuente.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFuente.Location = New System.Drawing.Point(7, 11)
        Me.dgvFuente.Name = "dgvFuente"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFuente.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvFuente.RowHeadersVisible = False
        Me.dgvFuente.RowHeadersWidth = 38
        Me.dgvFuente.Size = New System.Drawing.Size(87, 232)
        Me.dgvFuente.TabIndex = 47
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn11.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 76
        '
        'btnRegresaTodo
        '
        Me.btnRegresaTodo.Image = CType(resources.GetObject("btnRegresaTodo.Image"), System.Drawing.Image)
        Me.btnRegresaTodo.Location = New System.Drawing.Point(205, 158)
        Me.btnRegresaTodo.Name = "btnRegresaTodo"
        Me.btnRegresaTodo.Size = New System.Drawing.Size(75, 23)
        Me.btnRegresaTodo.TabIndex = 46
        Me.btnRegresaTodo.UseVisualStyleBackColor = True
        '
        'btnRegresaUno
        '
        Me.btnRegresaUno.Image = CType(resources.GetObject("btnRegresaUno.Image"), System.Drawing.Image)
        Me.btnRegresaUno.Location = New System.Drawing.Point(205, 111)
        Me.btnRegresaUno.Name = "btnRegresaUno"
        Me.btnRegresaUno.Size = New System.Drawing.Size(75, 23)
        Me.btnRegresaUno.TabIndex = 45
        Me.btnRegresaUno.UseVisualStyleBackColor = True
        '
        'btnAgregaTodo
        '
        Me.btnAgregaTodo.Image = CType(resources.GetObject("btnAgregaTodo.Image"), System.Drawing.Image)
        Me.btnAgregaTodo.Location = New System.Drawing.Point(205, 65)
        Me.btnAgregaTodo.Name = "btnAgregaTodo"
        Me.btnAgregaTodo.Size = New System.Drawing.Size(75, 23)
        Me.btnAgregaTodo.TabIndex = 44
        Me.btnAgregaTodo.UseVisualStyleBackColor = True
        '
        'btnAgregaUno
        '
        Me.btnAgregaUno.Image = CType(resources.GetObject("btnAgregaUno.Image"), System.Drawing.Image)
        Me.btnAgregaUno.Location = New System.Drawing.Point(205, 18)
        Me.btnAgregaUno.Name = "btnAgregaUno"
        Me.btnAgregaUno.Size = New System.Drawing.Size(75, 23)
        Me.btnAgregaUno.TabIndex = 43
        Me.btnAgregaUno.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.dgvMateriaPrima)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(642, 155)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(9, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 26)
        Me.Panel1.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Peru
        Me.Label2.Location = New System.Drawing.Point(8, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Materia Prima"
        '
        'dgvMateriaPrima
        '
        Me.dgvMateriaPrima.AllowUserToAddRows = False
        Me.dgvMateriaPrima.AllowUserToDeleteRows = False
        Me.dgvMateriaPrima.AllowUserToResizeColumns = False
        Me.dgvMateriaPrima.AllowUserToResizeRows = False
        Me.dgvMateriaPrima.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvMateriaPrima.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMateriaPrima.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvMateriaPrima.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMateriaPrima.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idMP, Me.codigoMP, Me.nombreMP, Me.almacenMP, Me.cantidadMP})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMateriaPrima.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvMateriaPrima.Location = New System.Drawing.Point(3, 38)
        Me.dgvMateriaPrima.Name = "dgvMateriaPrima"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMateriaPrima.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvMateriaPrima.RowHeadersVisible = False
        Me.dgvMateriaPrima.RowHeadersWidth = 42
        Me.dgvMateriaPrima.Size = New System.Drawing.Size(623, 112)
        Me.dgvMateriaPrima.TabIndex = 28
        '
        'idMP
        '
        Me.idMP.DataPropertyName = "idMP"
        Me.idMP.HeaderText = "Id MP"
        Me.idMP.Name = "idMP"
        Me.idMP.Visible = False
        '
        'codigoMP
        '
        Me.codigoMP.DataPropertyName = "codigoMP"
        Me.codigoMP.HeaderText = "Código"
        Me.codigoMP.Name = "codigoMP"
        Me.codigoMP.ReadOnly = True
        Me.codigoMP.Width = 95
        '
        'nombreMP
        '
        Me.nombreMP.DataPropertyName = "nombreMP"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombreMP.DefaultCellStyle = DataGridViewCellStyle12
        Me.nombreMP.HeaderText = "Materia Prima"
        Me.nombreMP.Name = "nombreMP"
        Me.nombreMP.ReadOnly = True
        Me.nombreMP.Width = 255
        '
        'almacenMP
        '
        Me.almacenMP.DataPropertyName = "almacenMP"
        Me.almacenMP.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.almacenMP.HeaderText = "Almacén"
        Me.almacenMP.Name = "almacenMP"
        Me.almacenMP.Width = 120
        '
        'cantidadMP
        '
        Me.cantidadMP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cantidadMP.DataPropertyName = "cantidadMP"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N3"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.cantidadMP.DefaultCellStyle = DataGridViewCellStyle13
        Me.cantidadMP.HeaderText = "Cantidad"
        Me.cantidadMP.Name = "cantidadMP"
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.Label21)
        Me.grb02.Controls.Add(Me.Label20)
        Me.grb02.Controls.Add(Me.dtpFechaF)
        Me.grb02.Controls.Add(Me.dtpFechaI)
        Me.grb02.Location = New System.Drawing.Point(-389, 272)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(193, 63)
        Me.grb02.TabIndex = 30
        Me.grb02.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(1908, 585)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Fecha final:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(-902, -298)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Fecha inicial:"
        '
        'dtpFechaF
        '
        Me.dtpFechaF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaF.Location = New System.Drawing.Point(1103, 40)
        Me.dtpFechaF.Name = "dtpFechaF"
        Me.dtpFechaF.Size = New System.Drawing.Size(237, 20)
        Me.dtpFechaF.TabIndex = 1
        '
        'dtpFechaI
        '
        Me.dtpFechaI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaI.Location = New System.Drawing.Point(-2102, -200)
        Me.dtpFechaI.Name = "dtpFechaI"
        Me.dtpFechaI.Size = New System.Drawing.Size(95, 20)
        Me.dtpFechaI.TabIndex = 0
        '
        'grb01
        '
        Me.grb01.Controls.Add(Me.cmbFolioFin)
        Me.grb01.Controls.Add(Me.Label19)
        Me.grb01.Controls.Add(Me.cmbFolioInicio)
        Me.grb01.Controls.Add(Me.Label13)
        Me.grb01.Location = New System.Drawing.Point(6, 198)
        Me.grb01.Name = "grb01"
        Me.grb01.Size = New System.Drawing.Size(913, 63)
        Me.grb01.TabIndex = 28
        Me.grb01.TabStop = False
        '
        'cmbFolioFin
        '
        Me.cmbFolioFin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFolioFin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFolioFin.DisplayMember = "folio"
        Me.cmbFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFolioFin.FormattingEnabled = True
        Me.cmbFolioFin.Location = New System.Drawing.Point(69, 23)
        Me.cmbFolioFin.Name = "cmbFolioFin"
        Me.cmbFolioFin.Size = New System.Drawing.Size(279, 21)
        Me.cmbFolioFin.TabIndex = 16
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(-960, 215)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Folio final:"
        '
        'cmbFolioInicio
        '
        Me.cmbFolioInicio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFolioInicio.DisplayMember = "folio"
        Me.cmbFolioInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFolioInicio.FormattingEnabled = True
        Me.cmbFolioInicio.Location = New System.Drawing.Point(-355, 188)
        Me.cmbFolioInicio.Name = "cmbFolioInicio"
        Me.cmbFolioInicio.Size = New System.Drawing.Size(237, 21)
        Me.cmbFolioInicio.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Folio inicial:"
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.Label47)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(77, 1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(719, 1)
        Me.Panel13.TabIndex = 15
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label47.Location = New System.Drawing.Point(-2036, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(122, 27)
        Me.Label47.TabIndex = 22
        Me.Label47.Text = "Materia prima a distribuir"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbAnalizar, Me.ToolStripSeparator2, Me.tsbCancelarMovEnl})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(724, 39)
        Me.ToolStrip6.TabIndex = 44
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(89, 36)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbAnalizar
        '
        Me.tsbAnalizar.Image = My.Resources.Resources.recur
        Me.tsbAnalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAnalizar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAnalizar.Name = "tsbAnalizar"
        Me.tsbAnalizar.Size = New System.Drawing.Size(91, 36)
        Me.tsbAnalizar.Text = "Actualizar"
        Me.tsbAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(101, 36)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grbProrra
        '
        Me.grbProrra.Controls.Add(Me.Panel5)
        Me.grbProrra.Controls.Add(Me.dgvTotales)
        Me.grbProrra.Controls.Add(Me.dgvDistribucion)
        Me.grbProrra.Controls.Add(Me.Panel12)
        Me.grbProrra.Location = New System.Drawing.Point(-1546, 5)
        Me.grbProrra.Name = "grbProrra"
        Me.grbProrra.Size = New System.Drawing.Size(712, 1000)
        Me.grbProrra.TabIndex = 25
        Me.grbProrra.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Info
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Location = New System.Drawing.Point(1372, 548)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1577, 27)
        Me.Panel5.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Peru
        Me.Label8.Location = New System.Drawing.Point(1372, 1229)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 14)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Total"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Peru
        Me.Label9.Location = New System.Drawing.Point(2078, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Total"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Peru
        Me.Label10.Location = New System.Drawing.Point(1, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Total a Distribuir"
        '
        'dgvTotales
        '
        Me.dgvTotales.AllowUserToAddRows = False
        Me.dgvTotales.AllowUserToDeleteRows = False
        Me.dgvTotales.AllowUserToResizeColumns = False
        Me.dgvTotales.AllowUserToResizeRows = False
        Me.dgvTotales.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvTotales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTotales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvTotales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTotales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigoTotMp, Me.nombreTotMP, Me.entradaTotMP, Me.cantidadTotMP, Me.almacenTotMP})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTotales.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTotales.Location = New System.Drawing.Point(-228, 53)
        Me.dgvTotales.Name = "dgvTotales"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTotales.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvTotales.RowHeadersVisible = False
        Me.dgvTotales.RowHeadersWidth = 42
        Me.dgvTotales.Size = New System.Drawing.Size(686, 299)
        Me.dgvTotales.TabIndex = 32
        '
        'codigoTotMp
        '
        Me.codigoTotMp.DataPropertyName = "codigoTotMP"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.codigoTotMp.DefaultCellStyle = DataGridViewCellStyle17
        Me.codigoTotMp.HeaderText = "Código"
        Me.codigoTotMp.Name = "codigoTotMp"
        Me.codigoTotMp.ReadOnly = True
        Me.codigoTotMp.Width = 60
        '
        'nombreTotMP
        '
        Me.nombreTotMP.DataPropertyName = "nombreTotMP"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.nombreTotMP.DefaultCellStyle = DataGridViewCellStyle18
        Me.nombreTotMP.HeaderText = "Producto"
        Me.nombreTotMP.Name = "nombreTotMP"
        Me.nombreTotMP.Width = 200
        '
        'entradaTotMP
        '
        Me.entradaTotMP.DataPropertyName = "entradaTotMP"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.entradaTotMP.DefaultCellStyle = DataGridViewCellStyle19
        Me.entradaTotMP.HeaderText = "Consumos"
        Me.entradaTotMP.Name = "entradaTotMP"
        Me.entradaTotMP.ReadOnly = True
        '
        'cantidadTotMP
        '
        Me.cantidadTotMP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cantidadTotMP.DataPropertyName = "cantidadTotMP"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.Format = "N3"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.cantidadTotMP.DefaultCellStyle = DataGridViewCellStyle20
        Me.cantidadTotMP.HeaderText = "Cantidad Dist."
        Me.cantidadTotMP.Name = "cantidadTotMP"
        '
        'almacenTotMP
        '
        Me.almacenTotMP.DataPropertyName = "almacenTotMP"
        Me.almacenTotMP.HeaderText = "Almacén"
        Me.almacenTotMP.Name = "almacenTotMP"
        Me.almacenTotMP.Visible = False
        '
        'dgvDistribucion
        '
        Me.dgvDistribucion.AllowUserToAddRows = False
        Me.dgvDistribucion.AllowUserToDeleteRows = False
        Me.dgvDistribucion.AllowUserToResizeColumns = False
        Me.dgvDistribucion.AllowUserToResizeRows = False
        Me.dgvDistribucion.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDistribucion.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDistribucion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvDistribucion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDistribucion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.opPro, Me.codigoProMP, Me.productoProMP, Me.entradaProMP, Me.cantidadProMP, Me.almacenProMP, Me.identProMP, Me.idProdProMP, Me.idUMProMP})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDistribucion.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgvDistribucion.Location = New System.Drawing.Point(18, 569)
        Me.dgvDistribucion.Name = "dgvDistribucion"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDistribucion.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvDistribucion.RowHeadersVisible = False
        Me.dgvDistribucion.RowHeadersWidth = 42
        Me.dgvDistribucion.Size = New System.Drawing.Size(-1136, -433)
        Me.dgvDistribucion.TabIndex = 54
        '
        'opPro
        '
        Me.opPro.DataPropertyName = "opPro"
        Me.opPro.HeaderText = "Ord. de Producción"
        Me.opPro.Name = "opPro"
        Me.opPro.Width = 145
        '
        'codigoProMP
        '
        Me.codigoProMP.DataPropertyName = "codigoProMP"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.codigoProMP.DefaultCellStyle = DataGridViewCellStyle24
        Me.codigoProMP.HeaderText = "Código"
        Me.codigoProMP.Name = "codigoProMP"
        Me.codigoProMP.ReadOnly = True
        Me.codigoProMP.Width = 95
        '
        'productoProMP
        '
        Me.productoProMP.DataPropertyName = "productoProMP"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.productoProMP.DefaultCellStyle = DataGridViewCellStyle25
        Me.productoProMP.HeaderText = "Producto"
        Me.productoProMP.Name = "productoProMP"
        Me.productoProMP.Width = 210
        '
        'entradaProMP
        '
        Me.entradaProMP.DataPropertyName = "entradaProMP"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.entradaProMP.DefaultCellStyle = DataGridViewCellStyle26
        Me.entradaProMP.HeaderText = "Entrada"
        Me.entradaProMP.Name = "entradaProMP"
        Me.entradaProMP.ReadOnly = True
        '
        'cantidadProMP
        '
        Me.cantidadProMP.DataPropertyName = "cantidadProMP"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N3"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.cantidadProMP.DefaultCellStyle = DataGridViewCellStyle27
        Me.cantidadProMP.HeaderText = "Cantidad Dist."
        Me.cantidadProMP.Name = "cantidadProMP"
        '
        'almacenProMP
        '
        Me.almacenProMP.DataPropertyName = "almacenProMP"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.almacenProMP.DefaultCellStyle = DataGridViewCellStyle28
        Me.almacenProMP.HeaderText = "Almacén"
        Me.almacenProMP.Name = "almacenProMP"
        Me.almacenProMP.Width = 110
        '
        'identProMP
        '
        Me.identProMP.DataPropertyName = "identProMP"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.identProMP.DefaultCellStyle = DataGridViewCellStyle29
        Me.identProMP.HeaderText = "ident"
        Me.identProMP.Name = "identProMP"
        Me.identProMP.Visible = False
        Me.identProMP.Width = 70
        '
        'idProdProMP
        '
        Me.idProdProMP.DataPropertyName = "idProdProMP"
        Me.idProdProMP.HeaderText = "idProducto"
        Me.idProdProMP.Name = "idProdProMP"
        Me.idProdProMP.Visible = False
        Me.idProdProMP.Width = 90
        '
        'idUMProMP
        '
        Me.idUMProMP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.idUMProMP.DataPropertyName = "idUMProMP"
        Me.idUMProMP.HeaderText = "idUM"
        Me.idUMProMP.Name = "idUMProMP"
        Me.idUMProMP.Visible = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Info
        Me.Panel12.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblMatPri)
        Me.Panel12.Location = New System.Drawing.Point(3, 1192)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(2336, 25)
        Me.Panel12.TabIndex = 31
        '
        'lblMatPri
        '
        Me.lblMatPri.AutoSize = True
        Me.lblMatPri.BackColor = System.Drawing.Color.Transparent
        Me.lblMatPri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatPri.ForeColor = System.Drawing.Color.Peru
        Me.lblMatPri.Location = New System.Drawing.Point(6, 1211)
        Me.lblMatPri.Name = "lblMatPri"
        Me.lblMatPri.Size = New System.Drawing.Size(132, 14)
        Me.lblMatPri.TabIndex = 1
        Me.lblMatPri.Text = "Cálculo de Prorrateo"
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(-1100, 11)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(606, 41)
        Me.pnlMsg.TabIndex = 51
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(9, 3)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(41, 34)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMsg.TabIndex = 2
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(49, 14)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(481, 16)
        Me.LblInfo.TabIndex = 3
        Me.LblInfo.Text = "a"
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(-1577, 3)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(612, 27)
        Me.pnlMenu.TabIndex = 50
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbGuardar, Me.tsbEliminar, Me.tsbBuscar, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(595, 36)
        Me.ToolStrip1.TabIndex = 16
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(80, 33)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(91, 33)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.cancelar
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(99, 33)
        Me.tsbEliminar.Text = "Cancelar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tsbEliminar.Visible = False
        '
        'tsbBuscar
        '
        Me.tsbBuscar.Image = My.Resources.Resources.busca1
        Me.tsbBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBuscar.Name = "tsbBuscar"
        Me.tsbBuscar.Size = New System.Drawing.Size(89, 33)
        Me.tsbBuscar.Text = "Buscar"
        Me.tsbBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.salir
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(81, 33)
        Me.tsbSalir.Text = "  Salir "
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grbDocto
        '
        Me.grbDocto.Controls.Add(Me.Label4)
        Me.grbDocto.Controls.Add(Me.dtpFecha)
        Me.grbDocto.Controls.Add(Me.Panel2)
        Me.grbDocto.Controls.Add(Me.Label6)
        Me.grbDocto.Controls.Add(Me.txtDesConcep)
        Me.grbDocto.Controls.Add(Me.Button2)
        Me.grbDocto.Controls.Add(Me.Panel3)
        Me.grbDocto.Controls.Add(Me.Label7)
        Me.grbDocto.Controls.Add(Me.txtCodConcep)
        Me.grbDocto.Location = New System.Drawing.Point(2061, 113)
        Me.grbDocto.Name = "grbDocto"
        Me.grbDocto.Size = New System.Drawing.Size(623, 63)
        Me.grbDocto.TabIndex = 26
        Me.grbDocto.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-1547, -313)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Fecha"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(-175, 134)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(360, 20)
        Me.dtpFecha.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(-1371, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1907, 4)
        Me.Panel2.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1011, -31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Descripción"
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcep.Location = New System.Drawing.Point(1977, -200)
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(359, 17)
        Me.txtDesConcep.TabIndex = 62
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(-756, -20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 28)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "F3"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(1107, 99)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(767, 25)
        Me.Panel3.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(-145, -225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Concepto"
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcep.Location = New System.Drawing.Point(-1066, -155)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(311, 20)
        Me.txtCodConcep.TabIndex = 62
        '
        'DgvEntradas
        '
        Me.DgvEntradas.AllowUserToAddRows = False
        Me.DgvEntradas.AllowUserToDeleteRows = False
        Me.DgvEntradas.AllowUserToResizeColumns = False
        Me.DgvEntradas.AllowUserToResizeRows = False
        Me.DgvEntradas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DgvEntradas.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEntradas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DgvEntradas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.descrip, Me.almacen, Me.cant, Me.Column5, Me.idProd1, Me.idAlm1, Me.idUnidad1, Me.lote2, Me.DocExt, Me.cseries, Me.Cproceso, Me.cCosto, Me.cCostoMP, Me.cCostoServ, Me.cObserv1, Me.Column4})
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvEntradas.DefaultCellStyle = DataGridViewCellStyle31
        Me.DgvEntradas.Location = New System.Drawing.Point(-1372, 45)
        Me.DgvEntradas.Name = "DgvEntradas"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DgvEntradas.RowHeadersVisible = False
        Me.DgvEntradas.RowHeadersWidth = 42
        Me.DgvEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvEntradas.Size = New System.Drawing.Size(-1168, -337)
        Me.DgvEntradas.TabIndex = 37
        '
        'codigo
        '
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        Me.codigo.Width = 60
        '
        'descrip
        '
        Me.descrip.HeaderText = "Producto"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = True
        '
        'almacen
        '
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "N3"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.almacen.DefaultCellStyle = DataGridViewCellStyle33
        Me.almacen.HeaderText = "Almacén"
        Me.almacen.Name = "almacen"
        Me.almacen.ReadOnly = True
        Me.almacen.Width = 90
        '
        'cant
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cant.DefaultCellStyle = DataGridViewCellStyle34
        Me.cant.HeaderText = "Cantidad"
        Me.cant.Name = "cant"
        Me.cant.ReadOnly = True
        Me.cant.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "Ord. Prod."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'idProd1
        '
        Me.idProd1.HeaderText = "idProd"
        Me.idProd1.Name = "idProd1"
        Me.idProd1.ReadOnly = True
        Me.idProd1.Width = 60
        '
        'idAlm1
        '
        Me.idAlm1.HeaderText = "idAlm"
        Me.idAlm1.Name = "idAlm1"
        Me.idAlm1.ReadOnly = True
        Me.idAlm1.Width = 45
        '
        'idUnidad1
        '
        Me.idUnidad1.HeaderText = "idUnidad"
        Me.idUnidad1.Name = "idUnidad1"
        Me.idUnidad1.ReadOnly = True
        Me.idUnidad1.Width = 62
        '
        'lote2
        '
        Me.lote2.HeaderText = "Lote"
        Me.lote2.Name = "lote2"
        Me.lote2.ReadOnly = True
        Me.lote2.Width = 75
        '
        'DocExt
        '
        Me.DocExt.HeaderText = "DoctoExt"
        Me.DocExt.Name = "DocExt"
        Me.DocExt.ReadOnly = True
        Me.DocExt.Width = 89
        '
        'cseries
        '
        Me.cseries.HeaderText = "Series"
        Me.cseries.Name = "cseries"
        Me.cseries.ReadOnly = True
        Me.cseries.Width = 75
        '
        'Cproceso
        '
        Me.Cproceso.HeaderText = "Proceso"
        Me.Cproceso.Name = "Cproceso"
        Me.Cproceso.ReadOnly = True
        Me.Cproceso.Width = 59
        '
        'cCosto
        '
        Me.cCosto.HeaderText = "Costo"
        Me.cCosto.Name = "cCosto"
        Me.cCosto.ReadOnly = True
        Me.cCosto.Width = 60
        '
        'cCostoMP
        '
        Me.cCostoMP.HeaderText = "Costo MP"
        Me.cCostoMP.Name = "cCostoMP"
        Me.cCostoMP.ReadOnly = True
        Me.cCostoMP.Width = 80
        '
        'cCostoServ
        '
        Me.cCostoServ.HeaderText = "Costo Serv"
        Me.cCostoServ.Name = "cCostoServ"
        Me.cCostoServ.ReadOnly = True
        Me.cCostoServ.Width = 62
        '
        'cObserv1
        '
        Me.cObserv1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cObserv1.HeaderText = "Observaciones"
        Me.cObserv1.Name = "cObserv1"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Id Externo"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'FrmAlm07
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 366)
        Me.Controls.Add(Me.DgvEntradas)
        Me.Controls.Add(Me.PnlRango)
        Me.Controls.Add(Me.grbProrra)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.grbDocto)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAlm07"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAlm07"
        Me.PnlRango.ResumeLayout(False)
        Me.PnlRango.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel31.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.grb03.ResumeLayout(False)
        CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvMateriaPrima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.grb01.ResumeLayout(False)
        Me.grb01.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.grbProrra.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgvTotales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDistribucion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbDocto.ResumeLayout(False)
        Me.grbDocto.PerformLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
