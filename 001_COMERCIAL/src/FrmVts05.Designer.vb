Namespace COMERCIAL
Partial Class FrmVts05
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVts05))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvListaClien = New System.Windows.Forms.DataGridView
        Me.CCODIGOP01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CNOMBREP01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CPRECIO1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.descuento = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CLIENTEPRO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIMPORTE01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FECHA_MOD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.REVISION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DOLARES = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CARTA_A = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.MICROBIO = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.FLUORINADO = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtPrecioProd = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtDescuento = New System.Windows.Forms.TextBox
        Me.txtPrecioL = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtCodCliente = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdF3Productos = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtNomProducto = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCProducto = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlMaquinas = New System.Windows.Forms.Panel
        Me.cmdF3Clientes = New System.Windows.Forms.Button
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.txtNomCliente = New System.Windows.Forms.TextBox
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCCliente = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstAgregar = New System.Windows.Forms.ToolStripButton
        Me.tstGuardarCambios = New System.Windows.Forms.ToolStripButton
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvListaClien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlMaquinas.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvListaClien
        '
        Me.dgvListaClien.AllowUserToAddRows = False
        Me.dgvListaClien.AllowUserToDeleteRows = False
        Me.dgvListaClien.AllowUserToResizeColumns = False
        Me.dgvListaClien.AllowUserToResizeRows = False
        Me.dgvListaClien.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvListaClien.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvListaClien.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvListaClien.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListaClien.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCODIGOP01, Me.CNOMBREP01, Me.CPRECIO1, Me.descuento, Me.CLIENTEPRO, Me.CIMPORTE01, Me.FECHA_MOD, Me.REVISION, Me.DOLARES, Me.CARTA_A, Me.MICROBIO, Me.FLUORINADO})
        Me.dgvListaClien.Location = New System.Drawing.Point(3, 273)
        Me.dgvListaClien.MultiSelect = False
        Me.dgvListaClien.Name = "dgvListaClien"
        Me.dgvListaClien.RowHeadersVisible = False
        Me.dgvListaClien.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListaClien.Size = New System.Drawing.Size(1061, 361)
        Me.dgvListaClien.StandardTab = True
        Me.dgvListaClien.TabIndex = 10
        '
        'CCODIGOP01
        '
        Me.CCODIGOP01.DataPropertyName = "CCODIGOP01"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = "0"
        Me.CCODIGOP01.DefaultCellStyle = DataGridViewCellStyle2
        Me.CCODIGOP01.HeaderText = "Código"
        Me.CCODIGOP01.Name = "CCODIGOP01"
        Me.CCODIGOP01.ReadOnly = True
        Me.CCODIGOP01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CCODIGOP01.Width = 50
        '
        'CNOMBREP01
        '
        Me.CNOMBREP01.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.CNOMBREP01.DataPropertyName = "CNOMBREP01"
        Me.CNOMBREP01.HeaderText = "Producto"
        Me.CNOMBREP01.Name = "CNOMBREP01"
        Me.CNOMBREP01.ReadOnly = True
        Me.CNOMBREP01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CPRECIO1
        '
        Me.CPRECIO1.DataPropertyName = "CPRECIO1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.CPRECIO1.DefaultCellStyle = DataGridViewCellStyle3
        Me.CPRECIO1.HeaderText = "Precio"
        Me.CPRECIO1.Name = "CPRECIO1"
        Me.CPRECIO1.ReadOnly = True
        Me.CPRECIO1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CPRECIO1.Width = 80
        '
        'descuento
        '
        Me.descuento.DataPropertyName = "descuento"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.descuento.DefaultCellStyle = DataGridViewCellStyle4
        Me.descuento.HeaderText = "% de Ajuste"
        Me.descuento.Name = "descuento"
        Me.descuento.ReadOnly = True
        Me.descuento.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.descuento.Width = 82
        '
        'CLIENTEPRO
        '
        Me.CLIENTEPRO.DataPropertyName = "CLIENTEPRO"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CLIENTEPRO.DefaultCellStyle = DataGridViewCellStyle5
        Me.CLIENTEPRO.HeaderText = "Código del Cliente"
        Me.CLIENTEPRO.Name = "CLIENTEPRO"
        Me.CLIENTEPRO.ReadOnly = True
        Me.CLIENTEPRO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CIMPORTE01
        '
        Me.CIMPORTE01.DataPropertyName = "CIMPORTE01"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CIMPORTE01.DefaultCellStyle = DataGridViewCellStyle6
        Me.CIMPORTE01.HeaderText = "Unidad de Empaque"
        Me.CIMPORTE01.Name = "CIMPORTE01"
        Me.CIMPORTE01.ReadOnly = True
        Me.CIMPORTE01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CIMPORTE01.Width = 90
        '
        'FECHA_MOD
        '
        Me.FECHA_MOD.DataPropertyName = "FECHA_MOD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FECHA_MOD.DefaultCellStyle = DataGridViewCellStyle7
        Me.FECHA_MOD.HeaderText = "Fecha de Modificación"
        Me.FECHA_MOD.Name = "FECHA_MOD"
        Me.FECHA_MOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FECHA_MOD.Width = 93
        '
        'REVISION
        '
        Me.REVISION.DataPropertyName = "REVISION"
        Me.REVISION.HeaderText = "Revisión"
        Me.REVISION.Name = "REVISION"
        Me.REVISION.ReadOnly = True
        Me.REVISION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DOLARES
        '
        Me.DOLARES.DataPropertyName = "DOLARES"
        Me.DOLARES.HeaderText = "Dolar"
        Me.DOLARES.Name = "DOLARES"
        Me.DOLARES.ReadOnly = True
        Me.DOLARES.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DOLARES.Visible = False
        Me.DOLARES.Width = 50
        '
        'CARTA_A
        '
        Me.CARTA_A.DataPropertyName = "CARTA_A"
        Me.CARTA_A.HeaderText = "Carta de Aprobación"
        Me.CARTA_A.Name = "CARTA_A"
        Me.CARTA_A.ReadOnly = True
        Me.CARTA_A.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CARTA_A.Visible = False
        Me.CARTA_A.Width = 64
        '
        'MICROBIO
        '
        Me.MICROBIO.DataPropertyName = "MICROBIO"
        Me.MICROBIO.HeaderText = "Proceso1"
        Me.MICROBIO.Name = "MICROBIO"
        Me.MICROBIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MICROBIO.Visible = False
        Me.MICROBIO.Width = 50
        '
        'FLUORINADO
        '
        Me.FLUORINADO.DataPropertyName = "FLUORINADO"
        Me.FLUORINADO.HeaderText = "Proceso2"
        Me.FLUORINADO.Name = "FLUORINADO"
        Me.FLUORINADO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FLUORINADO.Visible = False
        Me.FLUORINADO.Width = 50
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.txtPrecioProd)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.Panel6)
        Me.Panel8.Controls.Add(Me.Panel7)
        Me.Panel8.Controls.Add(Me.txtDescuento)
        Me.Panel8.Controls.Add(Me.txtPrecioL)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Location = New System.Drawing.Point(223, 176)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(557, 34)
        Me.Panel8.TabIndex = 12
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(-135, -89)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(406, 8)
        Me.Panel10.TabIndex = 15
        '
        'txtPrecioProd
        '
        Me.txtPrecioProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtPrecioProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrecioProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPrecioProd.Location = New System.Drawing.Point(-452, 13)
        Me.txtPrecioProd.Name = "txtPrecioProd"
        Me.txtPrecioProd.ReadOnly = True
        Me.txtPrecioProd.Size = New System.Drawing.Size(50, 13)
        Me.txtPrecioProd.TabIndex = 6
        Me.txtPrecioProd.Text = "0"
        Me.txtPrecioProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(228, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(214, 26)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Precio LORLEREL i® Producción $:"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(-640, -90)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(405, 0)
        Me.Panel6.TabIndex = 6
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(-534, -72)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(50, 1)
        Me.Panel7.TabIndex = 23
        '
        'txtDescuento
        '
        Me.txtDescuento.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescuento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuento.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtDescuento.Location = New System.Drawing.Point(3, 6)
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(186, 20)
        Me.txtDescuento.TabIndex = 20
        Me.txtDescuento.Text = "0"
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrecioL
        '
        Me.txtPrecioL.BackColor = System.Drawing.SystemColors.Control
        Me.txtPrecioL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPrecioL.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtPrecioL.Enabled = False
        Me.txtPrecioL.Location = New System.Drawing.Point(342, 6)
        Me.txtPrecioL.Name = "txtPrecioL"
        Me.txtPrecioL.Size = New System.Drawing.Size(150, 13)
        Me.txtPrecioL.TabIndex = 17
        Me.txtPrecioL.Text = "0"
        Me.txtPrecioL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(194, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "% de Ajuste"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(200, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 26)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Precio LORLEREL i® Comercial $:"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Location = New System.Drawing.Point(-107, -24)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(877, 6)
        Me.Panel9.TabIndex = 10
        '
        'txtCodCliente
        '
        Me.txtCodCliente.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCodCliente.Location = New System.Drawing.Point(39, 127)
        Me.txtCodCliente.MaxLength = 5
        Me.txtCodCliente.Name = "txtCodCliente"
        Me.txtCodCliente.Size = New System.Drawing.Size(867, 22)
        Me.txtCodCliente.TabIndex = 24
        Me.txtCodCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(-94, -19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1323, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Código Cliente"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(223, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(555, 24)
        Me.Panel2.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(216, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Productos"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.cmdF3Productos)
        Me.Panel3.Controls.Add(Me.txtCodCliente)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtNomProducto)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtCProducto)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(4, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1060, 211)
        Me.Panel3.TabIndex = 9
        '
        'cmdF3Productos
        '
        Me.cmdF3Productos.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Productos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Productos.Location = New System.Drawing.Point(-81, 14)
        Me.cmdF3Productos.Name = "cmdF3Productos"
        Me.cmdF3Productos.Size = New System.Drawing.Size(76, 25)
        Me.cmdF3Productos.TabIndex = 21
        Me.cmdF3Productos.Text = "F3"
        Me.cmdF3Productos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Productos.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(291, -72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(688, 1)
        Me.Panel4.TabIndex = 26
        '
        'txtNomProducto
        '
        Me.txtNomProducto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNomProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Location = New System.Drawing.Point(-631, -42)
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.ReadOnly = True
        Me.txtNomProducto.Size = New System.Drawing.Size(1231, 15)
        Me.txtNomProducto.TabIndex = 3
        Me.txtNomProducto.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(63, 20)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(934, 1)
        Me.Panel5.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(-791, -52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1428, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nombre"
        '
        'txtCProducto
        '
        Me.txtCProducto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProducto.Location = New System.Drawing.Point(290, -7)
        Me.txtCProducto.Name = "txtCProducto"
        Me.txtCProducto.Size = New System.Drawing.Size(473, 13)
        Me.txtCProducto.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(-867, -111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1398, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Código"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(216, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Clientes"
        '
        'pnlMaquinas
        '
        Me.pnlMaquinas.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlMaquinas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMaquinas.Controls.Add(Me.cmdF3Clientes)
        Me.pnlMaquinas.Controls.Add(Me.Panel13)
        Me.pnlMaquinas.Controls.Add(Me.txtNomCliente)
        Me.pnlMaquinas.Controls.Add(Me.Panel14)
        Me.pnlMaquinas.Controls.Add(Me.Label7)
        Me.pnlMaquinas.Controls.Add(Me.txtCCliente)
        Me.pnlMaquinas.Controls.Add(Me.Label8)
        Me.pnlMaquinas.Location = New System.Drawing.Point(-167, 31)
        Me.pnlMaquinas.Name = "pnlMaquinas"
        Me.pnlMaquinas.Size = New System.Drawing.Size(482, 79)
        Me.pnlMaquinas.TabIndex = 7
        '
        'cmdF3Clientes
        '
        Me.cmdF3Clientes.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Clientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Clientes.Location = New System.Drawing.Point(559, 50)
        Me.cmdF3Clientes.Name = "cmdF3Clientes"
        Me.cmdF3Clientes.Size = New System.Drawing.Size(60, 25)
        Me.cmdF3Clientes.TabIndex = 8
        Me.cmdF3Clientes.Text = "F3"
        Me.cmdF3Clientes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Clientes.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(-487, -1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1076, 17)
        Me.Panel13.TabIndex = 20
        '
        'txtNomCliente
        '
        Me.txtNomCliente.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNomCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomCliente.Enabled = False
        Me.txtNomCliente.Location = New System.Drawing.Point(-604, 0)
        Me.txtNomCliente.Name = "txtNomCliente"
        Me.txtNomCliente.ReadOnly = True
        Me.txtNomCliente.Size = New System.Drawing.Size(633, 13)
        Me.txtNomCliente.TabIndex = 4
        Me.txtNomCliente.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(-127, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(2, 8)
        Me.Panel14.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(-1652, -97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1480, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Nombre"
        '
        'txtCCliente
        '
        Me.txtCCliente.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCliente.Location = New System.Drawing.Point(289, 12)
        Me.txtCCliente.Name = "txtCCliente"
        Me.txtCCliente.Size = New System.Drawing.Size(467, 13)
        Me.txtCCliente.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(-479, -135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1387, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Código"
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(64, -110)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1265, 167)
        Me.pnlMsg.TabIndex = 8
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(191, 13)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(95, 119)
        Me.picMensajes.TabIndex = 16
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(-673, 40)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(1717, 14)
        Me.lblMensajes.TabIndex = 14
        Me.lblMensajes.Text = "a"
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1062, 30)
        Me.pnlMenu.TabIndex = 0
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAgregar, Me.tstGuardarCambios, Me.tstEliminar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(1062, 33)
        Me.tstMenu.TabIndex = 1
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstAgregar
        '
        Me.tstAgregar.Image = My.Resources.Resources.agregar
        Me.tstAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAgregar.Name = "tstAgregar"
        Me.tstAgregar.Size = New System.Drawing.Size(67, 30)
        Me.tstAgregar.Text = "Agregar"
        Me.tstAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstGuardarCambios
        '
        Me.tstGuardarCambios.Image = My.Resources.Resources.guardar1
        Me.tstGuardarCambios.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tstGuardarCambios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardarCambios.Name = "tstGuardarCambios"
        Me.tstGuardarCambios.Size = New System.Drawing.Size(70, 30)
        Me.tstGuardarCambios.Text = "Guardar"
        Me.tstGuardarCambios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstGuardarCambios.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(65, 30)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 33)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(50, 30)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(80, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(281, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ajuste lista de prec. 1 LORLEREL i® Comercial"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(2, 97)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1062, 24)
        Me.Panel1.TabIndex = 9
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CCODIGOP01"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Format = "N3"
        DataGridViewCellStyle8.NullValue = "0"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CNOMBREP01"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CPRECIO1"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn3.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "descuento"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn4.HeaderText = "% de Ajuste"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 82
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CLIENTEPRO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn5.HeaderText = "Código del Cliente"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CIMPORTE01"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn6.HeaderText = "Unidad de Empaque"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 90
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "FECHA_MOD"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn7.HeaderText = "Fecha de Modificación"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 93
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "REVISION"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Revisión"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmVts05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 637)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.dgvListaClien)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlMaquinas)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlMenu)
        Me.Name = "FrmVts05"
        Me.Text = "Lista de Precios con % de Ajuste - Carta de Aprobación"
        CType(Me.dgvListaClien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlMaquinas.ResumeLayout(False)
        Me.pnlMaquinas.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
