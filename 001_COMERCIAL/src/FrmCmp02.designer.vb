Namespace COMERCIAL
Partial Class FrmCmp02
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCmp02))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.tstCompras = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstExcel = New System.Windows.Forms.ToolStripButton()
        Me.tstSalir1 = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.pbTimer = New System.Windows.Forms.ProgressBar()
        Me.pnlFecha = New System.Windows.Forms.Panel()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbProcesos = New System.Windows.Forms.ComboBox()
        Me.cbSelectTodos = New System.Windows.Forms.CheckBox()
        Me.dgvMateriasPrimas = New System.Windows.Forms.DataGridView()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idcomp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.finicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Consumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvResumen = New System.Windows.Forms.DataGridView()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Materia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cConsumidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cExisten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMaximo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMinimos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTransito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSugerido = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cselec = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rdbFolio = New System.Windows.Forms.RadioButton()
        Me.pnlFolio = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbOrdProdFin = New System.Windows.Forms.ComboBox()
        Me.CmbOrdProdIni = New System.Windows.Forms.ComboBox()
        Me.cmdF3Produccion = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpFechaEnt = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rdbFecha = New System.Windows.Forms.RadioButton()
        Me.BW1 = New System.ComponentModel.BackgroundWorker()
        Me.chkSelec = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbAlmacen = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFecha.SuspendLayout()
        CType(Me.dgvMateriasPrimas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlFolio.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.tstCompras, Me.ToolStripButton4, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.tstExcel, Me.tstSalir1})
        Me.tstMenu.Location = New System.Drawing.Point(-8, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(856, 31)
        Me.tstMenu.TabIndex = 22
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoToolTip = False
        Me.ToolStripButton3.Image = My.Resources.Resources.busca1
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(76, 28)
        Me.ToolStripButton3.Text = "Buscar"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tstCompras
        '
        Me.tstCompras.AutoToolTip = False
        Me.tstCompras.Image = My.Resources.Resources.carritoComp
        Me.tstCompras.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstCompras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstCompras.Name = "tstCompras"
        Me.tstCompras.Size = New System.Drawing.Size(101, 28)
        Me.tstCompras.Text = "Crear  Orden"
        Me.tstCompras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstCompras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoToolTip = False
        Me.ToolStripButton4.Image = My.Resources.Resources.print2
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(103, 28)
        Me.ToolStripButton4.Text = "Crear MRP"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoToolTip = False
        Me.ToolStripButton1.Image = My.Resources.Resources.print2
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripButton1.Text = "Liberar"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tstExcel
        '
        Me.tstExcel.Image = My.Resources.Resources.expExcel
        Me.tstExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstExcel.Name = "tstExcel"
        Me.tstExcel.Size = New System.Drawing.Size(55, 28)
        Me.tstExcel.Text = "Excel"
        Me.tstExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstSalir1
        '
        Me.tstSalir1.AutoToolTip = False
        Me.tstSalir1.Image = My.Resources.Resources.salir
        Me.tstSalir1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir1.Name = "tstSalir1"
        Me.tstSalir1.Size = New System.Drawing.Size(61, 28)
        Me.tstSalir1.Text = "Salir"
        Me.tstSalir1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Controls.Add(Me.pbTimer)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 33)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(853, 21)
        Me.pnlMsg.TabIndex = 36
        '
        'pbTimer
        '
        Me.pbTimer.Maximum = 9
        Me.pbTimer.Name = "pbTimer"
        Me.pbTimer.Visible = False
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(7, 0)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(22, 20)
        Me.picMensajes.TabIndex = 0
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(35, 2)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(14, 16)
        Me.lblMensajes.TabIndex = 1
        Me.lblMensajes.Text = "a"
        '
        'pnlFecha
        '
        Me.pnlFecha.BackColor = System.Drawing.SystemColors.Control
        Me.pnlFecha.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFecha.Controls.Add(Me.dtp2)
        Me.pnlFecha.Controls.Add(Me.Label1)
        Me.pnlFecha.Controls.Add(Me.dtp1)
        Me.pnlFecha.Controls.Add(Me.Label9)
        Me.pnlFecha.Location = New System.Drawing.Point(628, 58)
        Me.pnlFecha.Name = "pnlFecha"
        Me.pnlFecha.Size = New System.Drawing.Size(196, 104)
        Me.pnlFecha.TabIndex = 21
        '
        'dtp2
        '
        Me.dtp2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp2.Location = New System.Drawing.Point(14, 75)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(170, 20)
        Me.dtp2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(14, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Fecha final:"
        '
        'dtp1
        '
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp1.Location = New System.Drawing.Point(14, 27)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(170, 20)
        Me.dtp1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(14, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Fecha inicial:"
        '
        'cbProcesos
        '
        Me.cbProcesos.DisplayMember = "Nombre"
        Me.cbProcesos.FormattingEnabled = True
        Me.cbProcesos.Location = New System.Drawing.Point(471, 89)
        Me.cbProcesos.Name = "cbProcesos"
        Me.cbProcesos.Size = New System.Drawing.Size(122, 21)
        Me.cbProcesos.TabIndex = 3
        Me.cbProcesos.ValueMember = "clave"
        '
        'cbSelectTodos
        '
        Me.cbSelectTodos.AutoSize = True
        Me.cbSelectTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cbSelectTodos.Location = New System.Drawing.Point(985, 1044)
        Me.cbSelectTodos.Name = "cbSelectTodos"
        Me.cbSelectTodos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cbSelectTodos.Size = New System.Drawing.Size(109, 17)
        Me.cbSelectTodos.TabIndex = 40
        Me.cbSelectTodos.Text = "Materias Primas"
        Me.cbSelectTodos.UseVisualStyleBackColor = False
        Me.cbSelectTodos.Visible = False
        '
        'dgvMateriasPrimas
        '
        Me.dgvMateriasPrimas.AllowUserToAddRows = False
        Me.dgvMateriasPrimas.AllowUserToDeleteRows = False
        Me.dgvMateriasPrimas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvMateriasPrimas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMateriasPrimas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMateriasPrimas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column4, Me.Column5, Me.Column6, Me.Column9, Me.DataGridViewTextBoxColumn12, Me.Column7, Me.Column1, Me.idcomp, Me.Column8, Me.Column10, Me.Column12, Me.Column11, Me.Column13, Me.finicial, Me.Consumo})
        Me.dgvMateriasPrimas.Location = New System.Drawing.Point(-392, 86)
        Me.dgvMateriasPrimas.Name = "dgvMateriasPrimas"
        Me.dgvMateriasPrimas.ReadOnly = True
        Me.dgvMateriasPrimas.RowHeadersVisible = False
        Me.dgvMateriasPrimas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMateriasPrimas.Size = New System.Drawing.Size(6, 10)
        Me.dgvMateriasPrimas.TabIndex = 2
        Me.dgvMateriasPrimas.Visible = False
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "value"
        Me.Column4.HeaderText = " "
        Me.Column4.Name = "Sel"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 20
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ident"
        Me.Column5.HeaderText = "ident"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "cidmovim01"
        Me.Column6.HeaderText = "cidmovim"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "idmat"
        Me.Column9.HeaderText = "idmat"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "codigo"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn12.Name = "codigo"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "Materia"
        Me.Column7.HeaderText = "Materia Prima"
        Me.Column7.Name = "codand"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 196
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "cantidad"
        Me.Column1.HeaderText = "Cantidad"
        Me.Column1.Name = "convRequeridos"
        Me.Column1.ReadOnly = True
        '
        'idcomp
        '
        Me.idcomp.DataPropertyName = "idcomp"
        Me.idcomp.HeaderText = "idcomp"
        Me.idcomp.Name = "idcomp"
        Me.idcomp.ReadOnly = True
        Me.idcomp.Visible = False
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "componente"
        Me.Column8.HeaderText = "Componente"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 150
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "Orden"
        Me.Column10.HeaderText = "Orden"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "unidad"
        Me.Column12.HeaderText = "idunidad"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "cnombreu01"
        Me.Column11.HeaderText = "Unidad"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "Proceso"
        Me.Column13.HeaderText = "Proceso"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'finicial
        '
        Me.finicial.DataPropertyName = "finicial"
        Me.finicial.HeaderText = "Fecha inicial"
        Me.finicial.Name = "finicial"
        Me.finicial.ReadOnly = True
        Me.finicial.Visible = False
        '
        'Consumo
        '
        Me.Consumo.DataPropertyName = "salida_act"
        Me.Consumo.HeaderText = "Consumos"
        Me.Consumo.Name = "convSurtir"
        Me.Consumo.ReadOnly = True
        '
        'dgvResumen
        '
        Me.dgvResumen.AllowUserToAddRows = False
        Me.dgvResumen.AllowUserToDeleteRows = False
        Me.dgvResumen.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvResumen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResumen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Materia, Me.Cantidad, Me.cConsumidos, Me.cExisten, Me.cMaximo, Me.cMinimos, Me.cTransito, Me.cSugerido, Me.Cselec})
        Me.dgvResumen.Location = New System.Drawing.Point(-467, 58)
        Me.dgvResumen.Name = "dgvResumen"
        Me.dgvResumen.RowHeadersVisible = False
        Me.dgvResumen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResumen.Size = New System.Drawing.Size(1355, 621)
        Me.dgvResumen.TabIndex = 41
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Codigo"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 88
        '
        'Materia
        '
        Me.Materia.HeaderText = "Materia Prima"
        Me.Materia.Name = "Materia"
        Me.Materia.ReadOnly = True
        Me.Materia.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Materia.Width = 224
        '
        'Cantidad
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cantidad.HeaderText = "Cantidad"
        Me.Cantidad.Name = "uSurtir"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cantidad.Width = 115
        '
        'cConsumidos
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cConsumidos.DefaultCellStyle = DataGridViewCellStyle2
        Me.cConsumidos.HeaderText = "Consumidos"
        Me.cConsumidos.Name = "uRequeridos"
        Me.cConsumidos.ReadOnly = True
        Me.cConsumidos.Width = 115
        '
        'cExisten
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cExisten.DefaultCellStyle = DataGridViewCellStyle3
        Me.cExisten.HeaderText = "Existencias"
        Me.cExisten.Name = "Existencia"
        Me.cExisten.ReadOnly = True
        Me.cExisten.Width = 115
        '
        'cMaximo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMaximo.DefaultCellStyle = DataGridViewCellStyle4
        Me.cMaximo.HeaderText = "Máximos"
        Me.cMaximo.Name = "Excedente"
        Me.cMaximo.ReadOnly = True
        Me.cMaximo.Width = 88
        '
        'cMinimos
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cMinimos.DefaultCellStyle = DataGridViewCellStyle5
        Me.cMinimos.HeaderText = "Mínimos"
        Me.cMinimos.Name = "cMinimos"
        Me.cMinimos.ReadOnly = True
        Me.cMinimos.Width = 115
        '
        'cTransito
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cTransito.DefaultCellStyle = DataGridViewCellStyle6
        Me.cTransito.HeaderText = "Transito"
        Me.cTransito.Name = "Transito"
        Me.cTransito.ReadOnly = True
        '
        'cSugerido
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cSugerido.DefaultCellStyle = DataGridViewCellStyle7
        Me.cSugerido.HeaderText = "Sugerido"
        Me.cSugerido.Name = "Solicitados"
        Me.cSugerido.Width = 93
        '
        'Cselec
        '
        Me.Cselec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Cselec.HeaderText = "Selec."
        Me.Cselec.Name = "Cselec"
        '
        'Panel11
        '
        Me.Panel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel11.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Location = New System.Drawing.Point(25, 197)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(182, 25)
        Me.Panel11.TabIndex = 42
        Me.Panel11.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(17, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Materias Primas"
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(-100, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(236, 27)
        Me.Panel1.TabIndex = 43
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(35, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(159, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Proyección de compra"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.BackgroundImage = CType(ComponentResourceManager.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.rdbFolio)
        Me.Panel6.Location = New System.Drawing.Point(-305, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(271, 31)
        Me.Panel6.TabIndex = 47
        '
        'rdbFolio
        '
        Me.rdbFolio.BackColor = System.Drawing.Color.Transparent
        Me.rdbFolio.Location = New System.Drawing.Point(8, 3)
        Me.rdbFolio.Name = "rdbFolio"
        Me.rdbFolio.Size = New System.Drawing.Size(258, 24)
        Me.rdbFolio.TabIndex = 7
        Me.rdbFolio.TabStop = True
        Me.rdbFolio.Text = "Por Folio"
        Me.rdbFolio.UseVisualStyleBackColor = False
        '
        'pnlFolio
        '
        Me.pnlFolio.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlFolio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFolio.Controls.Add(Me.Label2)
        Me.pnlFolio.Controls.Add(Me.CmbOrdProdFin)
        Me.pnlFolio.Controls.Add(Me.CmbOrdProdIni)
        Me.pnlFolio.Controls.Add(Me.cmdF3Produccion)
        Me.pnlFolio.Controls.Add(Me.Label16)
        Me.pnlFolio.Controls.Add(Me.dtpFechaEnt)
        Me.pnlFolio.Controls.Add(Me.Label10)
        Me.pnlFolio.Controls.Add(Me.Panel5)
        Me.pnlFolio.Controls.Add(Me.txtFolio)
        Me.pnlFolio.Enabled = False
        Me.pnlFolio.Location = New System.Drawing.Point(-471, 252)
        Me.pnlFolio.Name = "pnlFolio"
        Me.pnlFolio.Size = New System.Drawing.Size(477, 326)
        Me.pnlFolio.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(-433, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Folio Final"
        '
        'CmbOrdProdFin
        '
        Me.CmbOrdProdFin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbOrdProdFin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrdProdFin.DisplayMember = "orden"
        Me.CmbOrdProdFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdProdFin.FormattingEnabled = True
        Me.CmbOrdProdFin.Location = New System.Drawing.Point(41, 71)
        Me.CmbOrdProdFin.Name = "CmbOrdProdFin"
        Me.CmbOrdProdFin.Size = New System.Drawing.Size(79, 21)
        Me.CmbOrdProdFin.TabIndex = 19
        Me.CmbOrdProdFin.ValueMember = "ident"
        '
        'CmbOrdProdIni
        '
        Me.CmbOrdProdIni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbOrdProdIni.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrdProdIni.DisplayMember = "orden"
        Me.CmbOrdProdIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOrdProdIni.FormattingEnabled = True
        Me.CmbOrdProdIni.Location = New System.Drawing.Point(-430, 19)
        Me.CmbOrdProdIni.Name = "CmbOrdProdIni"
        Me.CmbOrdProdIni.Size = New System.Drawing.Size(80, 21)
        Me.CmbOrdProdIni.TabIndex = 18
        Me.CmbOrdProdIni.ValueMember = "ident"
        '
        'cmdF3Produccion
        '
        Me.cmdF3Produccion.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Produccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Produccion.Location = New System.Drawing.Point(-377, 16)
        Me.cmdF3Produccion.Name = "cmdF3Produccion"
        Me.cmdF3Produccion.Size = New System.Drawing.Size(36, 24)
        Me.cmdF3Produccion.TabIndex = 210
        Me.cmdF3Produccion.Text = "F3"
        Me.cmdF3Produccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Produccion.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(-440, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 14)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "F. de Entrega"
        '
        'dtpFechaEnt
        '
        Me.dtpFechaEnt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaEnt.Location = New System.Drawing.Point(-426, 118)
        Me.dtpFechaEnt.Name = "dtpFechaEnt"
        Me.dtpFechaEnt.Size = New System.Drawing.Size(87, 20)
        Me.dtpFechaEnt.TabIndex = 48
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(-467, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Folio Inicio"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(507, 465)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(677, 172)
        Me.Panel5.TabIndex = 30
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolio.Location = New System.Drawing.Point(-420, -27)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(62, 26)
        Me.txtFolio.TabIndex = 31
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel4.BackgroundImage = CType(ComponentResourceManager.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.rdbFecha)
        Me.Panel4.Location = New System.Drawing.Point(-141, -26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1340, 43)
        Me.Panel4.TabIndex = 47
        '
        'rdbFecha
        '
        Me.rdbFecha.BackColor = System.Drawing.Color.Transparent
        Me.rdbFecha.Checked = True
        Me.rdbFecha.Location = New System.Drawing.Point(11, 1)
        Me.rdbFecha.Name = "rdbFecha"
        Me.rdbFecha.Size = New System.Drawing.Size(1324, 24)
        Me.rdbFecha.TabIndex = 7
        Me.rdbFecha.TabStop = True
        Me.rdbFecha.Text = "Por fecha"
        Me.rdbFecha.UseVisualStyleBackColor = False
        '
        'chkSelec
        '
        Me.chkSelec.AutoSize = True
        Me.chkSelec.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelec.Location = New System.Drawing.Point(797, 1041)
        Me.chkSelec.Name = "chkSelec"
        Me.chkSelec.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkSelec.Size = New System.Drawing.Size(97, 17)
        Me.chkSelec.TabIndex = 49
        Me.chkSelec.Text = "Seleccionar todo"
        Me.chkSelec.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel7.BackgroundImage = CType(ComponentResourceManager.GetObject("Panel7.BackgroundImage"), System.Drawing.Image)
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(-464, -15)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(351, 31)
        Me.Panel7.TabIndex = 51
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.cmbAlmacen)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.cbSelectTodos)
        Me.Panel8.Controls.Add(Me.cbProcesos)
        Me.Panel8.Location = New System.Drawing.Point(1231, -98)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(190, 66)
        Me.Panel8.TabIndex = 190
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(467, -592)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 194
        Me.Label5.Text = "Almacén"
        '
        'cmbAlmacen
        '
        Me.cmbAlmacen.DisplayMember = "cnombrea01"
        Me.cmbAlmacen.FormattingEnabled = True
        Me.cmbAlmacen.Location = New System.Drawing.Point(280, -575)
        Me.cmbAlmacen.Name = "cmbAlmacen"
        Me.cmbAlmacen.Size = New System.Drawing.Size(313, 21)
        Me.cmbAlmacen.TabIndex = 191
        Me.cmbAlmacen.ValueMember = "cidalmacen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(1231, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Proceso"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "cidmovim01"
        Me.DataGridViewTextBoxColumn2.HeaderText = "cidmovim"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "componente"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Componente"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "idcomp"
        Me.DataGridViewTextBoxColumn4.HeaderText = "idcomp"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Materia"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Materia Prima"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 400
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "idmat"
        Me.DataGridViewTextBoxColumn6.HeaderText = "idmat"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Orden"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Orden"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 100
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "unidad"
        Me.DataGridViewTextBoxColumn8.HeaderText = "idunidad"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 54
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "cnombreu01"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Proceso"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Proceso"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "finicial"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Fecha inicial"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "finicial"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "salida_act"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Materia Prima"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 125
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 134
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 217
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn17.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 124
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn18.HeaderText = "Consumidos"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 112
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn19.HeaderText = "Existencias"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 115
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn20.HeaderText = "Máximos"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 146
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn21.HeaderText = "Mínimos"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Width = 123
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn22.HeaderText = "Comprar"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 83
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn23.HeaderText = "Transito"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 125
        '
        'FrmCmp02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 658)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.dgvResumen)
        Me.Controls.Add(Me.dgvMateriasPrimas)
        Me.Controls.Add(Me.chkSelec)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlFolio)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlFecha)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.tstMenu)
        Me.Controls.Add(Me.Panel11)
        Me.Name = "FrmCmp02"
        Me.Text = "FRM_MRP"
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFecha.ResumeLayout(False)
        CType(Me.dgvMateriasPrimas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.pnlFolio.ResumeLayout(False)
        Me.pnlFolio.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
