Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen10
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvTipEstatus = New System.Windows.Forms.DataGridView()
        Me.selec = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdF3Productos = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNomProducto = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCProducto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlMaquinas = New System.Windows.Forms.Panel()
        Me.cmdF3Clientes = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtNomCliente = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCCliente = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstConsulta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir1 = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoPPConflicto = New System.Windows.Forms.RadioButton()
        Me.rdoPPTodos = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvTipEstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.pnlMaquinas.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(4, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Fecha Inicial:"
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaIni.Location = New System.Drawing.Point(87, 8)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(116, 20)
        Me.dtpFechaIni.TabIndex = 0
        Me.dtpFechaIni.Value = New Date(2015, 9, 29, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(217, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Fecha Final:"
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFin.Location = New System.Drawing.Point(301, 8)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(116, 20)
        Me.dtpFechaFin.TabIndex = 1
        Me.dtpFechaFin.Value = New Date(2015, 9, 29, 0, 0, 0, 0)
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.dtpFechaFin)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.dtpFechaIni)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Location = New System.Drawing.Point(1286, 224)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(431, 34)
        Me.Panel8.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(1287, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 13)
        Me.Label2.TabIndex = 1960
        Me.Label2.Text = "Rango de Fechas de Entrega:"
        '
        'dgvTipEstatus
        '
        Me.dgvTipEstatus.AllowUserToAddRows = False
        Me.dgvTipEstatus.AllowUserToDeleteRows = False
        Me.dgvTipEstatus.AllowUserToResizeColumns = False
        Me.dgvTipEstatus.AllowUserToResizeRows = False
        Me.dgvTipEstatus.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvTipEstatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTipEstatus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTipEstatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTipEstatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clave, Me.selec})
        Me.dgvTipEstatus.Location = New System.Drawing.Point(1287, 262)
        Me.dgvTipEstatus.MultiSelect = False
        Me.dgvTipEstatus.Name = "dgvTipEstatus"
        Me.dgvTipEstatus.RowHeadersVisible = False
        Me.dgvTipEstatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTipEstatus.Size = New System.Drawing.Size(431, 316)
        Me.dgvTipEstatus.StandardTab = True
        Me.dgvTipEstatus.TabIndex = 1957
        '
        'selec
        '
        Me.selec.DataPropertyName = "selec"
        Me.selec.FalseValue = "0"
        Me.selec.HeaderText = "Elegir"
        Me.selec.Name = "selec"
        Me.selec.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.selec.TrueValue = "1"
        Me.selec.Width = 43
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cmdF3Productos)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.txtNomProducto)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtCProducto)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(1279, 125)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(447, 34)
        Me.Panel3.TabIndex = 1434
        '
        'cmdF3Productos
        '
        Me.cmdF3Productos.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Productos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Productos.Location = New System.Drawing.Point(272, 3)
        Me.cmdF3Productos.Name = "cmdF3Productos"
        Me.cmdF3Productos.Size = New System.Drawing.Size(63, 26)
        Me.cmdF3Productos.TabIndex = 1
        Me.cmdF3Productos.Text = "F3"
        Me.cmdF3Productos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Productos.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(176, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(88, 2)
        Me.Panel4.TabIndex = 1416
        '
        'txtNomProducto
        '
        Me.txtNomProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Location = New System.Drawing.Point(151, 5)
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.ReadOnly = True
        Me.txtNomProducto.Size = New System.Drawing.Size(119, 22)
        Me.txtNomProducto.TabIndex = 2
        Me.txtNomProducto.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(2, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(359, 29)
        Me.Panel5.TabIndex = 1437
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(74, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 1897
        Me.Label4.Text = "Nombre"
        '
        'txtCProducto
        '
        Me.txtCProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProducto.Location = New System.Drawing.Point(370, 5)
        Me.txtCProducto.Name = "txtCProducto"
        Me.txtCProducto.Size = New System.Drawing.Size(77, 22)
        Me.txtCProducto.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(302, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Código"
        '
        'pnlMaquinas
        '
        Me.pnlMaquinas.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMaquinas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMaquinas.Controls.Add(Me.cmdF3Clientes)
        Me.pnlMaquinas.Controls.Add(Me.Panel13)
        Me.pnlMaquinas.Controls.Add(Me.txtNomCliente)
        Me.pnlMaquinas.Controls.Add(Me.Panel14)
        Me.pnlMaquinas.Controls.Add(Me.Label7)
        Me.pnlMaquinas.Controls.Add(Me.txtCCliente)
        Me.pnlMaquinas.Controls.Add(Me.Label8)
        Me.pnlMaquinas.Location = New System.Drawing.Point(783, 125)
        Me.pnlMaquinas.Name = "pnlMaquinas"
        Me.pnlMaquinas.Size = New System.Drawing.Size(484, 34)
        Me.pnlMaquinas.TabIndex = 1433
        '
        'cmdF3Clientes
        '
        Me.cmdF3Clientes.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Clientes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Clientes.Location = New System.Drawing.Point(396, 3)
        Me.cmdF3Clientes.Name = "cmdF3Clientes"
        Me.cmdF3Clientes.Size = New System.Drawing.Size(83, 26)
        Me.cmdF3Clientes.TabIndex = 1
        Me.cmdF3Clientes.Text = "F3"
        Me.cmdF3Clientes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Clientes.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(3, 2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(170, 28)
        Me.Panel13.TabIndex = 1895
        '
        'txtNomCliente
        '
        Me.txtNomCliente.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomCliente.Enabled = False
        Me.txtNomCliente.Location = New System.Drawing.Point(262, 6)
        Me.txtNomCliente.Name = "txtNomCliente"
        Me.txtNomCliente.ReadOnly = True
        Me.txtNomCliente.Size = New System.Drawing.Size(217, 22)
        Me.txtNomCliente.TabIndex = 8
        Me.txtNomCliente.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(176, 2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(84, 1)
        Me.Panel14.TabIndex = 1894
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(199, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 1897
        Me.Label7.Text = "Nombre"
        '
        'txtCCliente
        '
        Me.txtCCliente.BackColor = System.Drawing.SystemColors.Control
        Me.txtCCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCliente.Location = New System.Drawing.Point(176, 6)
        Me.txtCCliente.Name = "txtCCliente"
        Me.txtCCliente.Size = New System.Drawing.Size(102, 22)
        Me.txtCCliente.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(441, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Código"
        '
        'BackgroundWorker1
        '
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(69, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 1436
        Me.Label6.Text = "Clientes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(1344, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Productos"
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1750, 105)
        Me.pnlMenu.TabIndex = 1432
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(42, 42)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstConsulta, Me.ToolStripSeparator1, Me.tstSalir1})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(1746, 43)
        Me.tstMenu.TabIndex = 31
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstConsulta
        '
        Me.tstConsulta.Image = My.Resources.Resources.busca1
        Me.tstConsulta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstConsulta.Name = "tstConsulta"
        Me.tstConsulta.Size = New System.Drawing.Size(64, 40)
        Me.tstConsulta.Text = "Consultar"
        Me.tstConsulta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 43)
        '
        'tstSalir1
        '
        Me.tstSalir1.AutoToolTip = False
        Me.tstSalir1.Image = My.Resources.Resources.salir
        Me.tstSalir1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir1.Name = "tstSalir1"
        Me.tstSalir1.Size = New System.Drawing.Size(50, 40)
        Me.tstSalir1.Text = "Salir"
        Me.tstSalir1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tstSalir1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 19)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(463, 24)
        Me.pnlMsg.TabIndex = 1427
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(4, 1)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(21, 21)
        Me.picMensajes.TabIndex = 6
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(27, 4)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(13, 17)
        Me.lblMensajes.TabIndex = 5
        Me.lblMensajes.Text = "a"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rdoPPConflicto)
        Me.Panel1.Controls.Add(Me.rdoPPTodos)
        Me.Panel1.Location = New System.Drawing.Point(1455, 155)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(263, 63)
        Me.Panel1.TabIndex = 1914
        '
        'rdoPPConflicto
        '
        Me.rdoPPConflicto.AutoSize = True
        Me.rdoPPConflicto.Location = New System.Drawing.Point(20, 34)
        Me.rdoPPConflicto.Name = "rdoPPConflicto"
        Me.rdoPPConflicto.Size = New System.Drawing.Size(219, 17)
        Me.rdoPPConflicto.TabIndex = 1
        Me.rdoPPConflicto.Text = "Con Fecha de Entrega en Conflicto"
        Me.rdoPPConflicto.UseVisualStyleBackColor = False
        '
        'rdoPPTodos
        '
        Me.rdoPPTodos.AutoSize = True
        Me.rdoPPTodos.Checked = True
        Me.rdoPPTodos.Location = New System.Drawing.Point(20, 9)
        Me.rdoPPTodos.Name = "rdoPPTodos"
        Me.rdoPPTodos.Size = New System.Drawing.Size(54, 17)
        Me.rdoPPTodos.TabIndex = 0
        Me.rdoPPTodos.TabStop = True
        Me.rdoPPTodos.Text = "Todos"
        Me.rdoPPTodos.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(1287, 169)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 1913
        Me.Label9.Text = "Pedidos Pendientes:"
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(362, 103)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(733, 22)
        Me.Panel2.TabIndex = 1916
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(7, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(147, 17)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Estatus que desea incluir"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "clave"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = "0"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Estatus"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clave
        '
        Me.clave.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.clave.DataPropertyName = "clave"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = "0"
        Me.clave.DefaultCellStyle = DataGridViewCellStyle2
        Me.clave.HeaderText = "Estatus"
        Me.clave.Name = "clave"
        Me.clave.ReadOnly = True
        Me.clave.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmGen10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1748, 770)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvTipEstatus)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMaquinas)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmGen10"
        Me.Text = "Pedidos Pendientes"
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.dgvTipEstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlMaquinas.ResumeLayout(False)
        Me.pnlMaquinas.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvTipEstatus As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Productos As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNomProducto As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlMaquinas As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Clientes As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtNomCliente As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents selec As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoPPConflicto As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPPTodos As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tstConsulta As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents picMensajes As System.Windows.Forms.PictureBox
    Public WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
End Namespace
