Namespace COMERCIAL
Partial Class FrmVts04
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
        Me.grdFolios = New System.Windows.Forms.DataGridView()
        Me.grdFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTEXTOEX01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUNIDADE01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCODIGOC01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDDOCUM01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtcliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grdPartidas = New System.Windows.Forms.DataGridView()
        Me.GrdOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdUnidades = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdFechaE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDPRODU01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDMOVIM01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdExp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CIDDOCUM012 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COBSERVA01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDUNIDA01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtReservado = New System.Windows.Forms.TextBox()
        Me.grdExplosion = New System.Windows.Forms.DataGridView()
        Me.grdProceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCodigo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdNombreP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdReservado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdIdprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grd_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCantidad_u = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdComp_mt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grd_unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdRH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdSufijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCimporte02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MPRESERVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALIDA_ACT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADADMIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.bgwExplosion = New System.ComponentModel.BackgroundWorker()
        Me.bgwExplosionRe = New System.ComponentModel.BackgroundWorker()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.mskAcceso = New System.Windows.Forms.MaskedTextBox()
        Me.l12 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblEstadoM = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstprogramar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.Mensajes = New System.Windows.Forms.Label()
        Me.Mensaje = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblPedidos = New System.Windows.Forms.Label()
        CType(Me.grdFolios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdExplosion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdFolios
        '
        Me.grdFolios.AllowUserToAddRows = False
        Me.grdFolios.AllowUserToDeleteRows = False
        Me.grdFolios.AllowUserToOrderColumns = True
        Me.grdFolios.AllowUserToResizeColumns = False
        Me.grdFolios.AllowUserToResizeRows = False
        Me.grdFolios.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdFolios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFolios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFolios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFolios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdFolio, Me.grdcliente, Me.CTEXTOEX01, Me.CUNIDADE01, Me.CCODIGOC01, Me.CIDDOCUM01})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFolios.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdFolios.Location = New System.Drawing.Point(13, 23)
        Me.grdFolios.MultiSelect = False
        Me.grdFolios.Name = "grdFolios"
        Me.grdFolios.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFolios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFolios.RowHeadersVisible = False
        Me.grdFolios.RowHeadersWidth = 15
        Me.grdFolios.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.grdFolios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFolios.Size = New System.Drawing.Size(162, 40)
        Me.grdFolios.StandardTab = True
        Me.grdFolios.TabIndex = 0
        '
        'grdFolio
        '
        Me.grdFolio.DataPropertyName = "Cfolio"
        Me.grdFolio.HeaderText = "Folio"
        Me.grdFolio.Name = "grdFolio"
        Me.grdFolio.ReadOnly = True
        '
        'grdcliente
        '
        Me.grdcliente.DataPropertyName = "CRAZONSO01"
        Me.grdcliente.HeaderText = "Cliente"
        Me.grdcliente.Name = "grdcliente"
        Me.grdcliente.ReadOnly = True
        Me.grdcliente.Width = 200
        '
        'CTEXTOEX01
        '
        Me.CTEXTOEX01.DataPropertyName = "CTEXTOEX01"
        Me.CTEXTOEX01.HeaderText = "CTEXTOEX01"
        Me.CTEXTOEX01.Name = "CTEXTOEX01"
        Me.CTEXTOEX01.ReadOnly = True
        '
        'CUNIDADE01
        '
        Me.CUNIDADE01.DataPropertyName = "CUNIDADE01"
        Me.CUNIDADE01.HeaderText = "CUNIDADE01"
        Me.CUNIDADE01.Name = "CUNIDADE01"
        Me.CUNIDADE01.ReadOnly = True
        '
        'CCODIGOC01
        '
        Me.CCODIGOC01.DataPropertyName = "CCODIGOC01"
        Me.CCODIGOC01.HeaderText = "CCODIGOC01"
        Me.CCODIGOC01.Name = "CCODIGOC01"
        Me.CCODIGOC01.ReadOnly = True
        '
        'CIDDOCUM01
        '
        Me.CIDDOCUM01.DataPropertyName = "CIDDOCUM01"
        Me.CIDDOCUM01.HeaderText = "CIDDOCUM01"
        Me.CIDDOCUM01.Name = "CIDDOCUM01"
        Me.CIDDOCUM01.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(122, 105)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(548, 1)
        Me.Panel4.TabIndex = 120
        '
        'txtcliente
        '
        Me.txtcliente.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtcliente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcliente.Enabled = False
        Me.txtcliente.ForeColor = System.Drawing.Color.Black
        Me.txtcliente.Location = New System.Drawing.Point(124, 108)
        Me.txtcliente.Name = "txtcliente"
        Me.txtcliente.Size = New System.Drawing.Size(538, 14)
        Me.txtcliente.TabIndex = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(45, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Razón Social"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtObservaciones)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.txtcliente)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(19, 69)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(685, 72)
        Me.Panel5.TabIndex = 1
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Enabled = False
        Me.txtObservaciones.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Location = New System.Drawing.Point(123, 35)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(547, 35)
        Me.txtObservaciones.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(49, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 121
        Me.Label16.Text = "Observaciones"
        '
        'grdPartidas
        '
        Me.grdPartidas.AllowUserToAddRows = False
        Me.grdPartidas.AllowUserToDeleteRows = False
        Me.grdPartidas.AllowUserToResizeColumns = False
        Me.grdPartidas.AllowUserToResizeRows = False
        Me.grdPartidas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdPartidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPartidas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPartidas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrdOrden, Me.GrdCodigo, Me.GrdNombre, Me.GrdUnidades, Me.GrdFechaE, Me.CIDPRODU01, Me.CIDMOVIM01, Me.GrdExp, Me.CIDDOCUM012, Me.COBSERVA01, Me.CIDUNIDA01})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdPartidas.Location = New System.Drawing.Point(4, 243)
        Me.grdPartidas.Name = "grdPartidas"
        Me.grdPartidas.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPartidas.RowHeadersVisible = False
        Me.grdPartidas.RowHeadersWidth = 15
        Me.grdPartidas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdPartidas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPartidas.Size = New System.Drawing.Size(702, 151)
        Me.grdPartidas.StandardTab = True
        Me.grdPartidas.TabIndex = 13
        '
        'GrdOrden
        '
        Me.GrdOrden.DataPropertyName = "Cfolio"
        Me.GrdOrden.HeaderText = "Orden"
        Me.GrdOrden.Name = "GrdOrden"
        Me.GrdOrden.ReadOnly = True
        '
        'GrdCodigo
        '
        Me.GrdCodigo.DataPropertyName = "CCODIGOP01"
        Me.GrdCodigo.HeaderText = "Código"
        Me.GrdCodigo.Name = "GrdCodigo"
        Me.GrdCodigo.ReadOnly = True
        '
        'GrdNombre
        '
        Me.GrdNombre.DataPropertyName = "CNOMBREP01"
        Me.GrdNombre.HeaderText = "Nombre"
        Me.GrdNombre.Name = "GrdNombre"
        Me.GrdNombre.ReadOnly = True
        Me.GrdNombre.Width = 300
        '
        'GrdUnidades
        '
        Me.GrdUnidades.DataPropertyName = "CUNIDADE03"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.GrdUnidades.DefaultCellStyle = DataGridViewCellStyle7
        Me.GrdUnidades.HeaderText = "Unidades"
        Me.GrdUnidades.Name = "GrdUnidades"
        Me.GrdUnidades.ReadOnly = True
        '
        'GrdFechaE
        '
        Me.GrdFechaE.DataPropertyName = "CFECHAEX01"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.GrdFechaE.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrdFechaE.HeaderText = "Fecha Entrega"
        Me.GrdFechaE.Name = "GrdFechaE"
        Me.GrdFechaE.ReadOnly = True
        Me.GrdFechaE.Width = 125
        '
        'CIDPRODU01
        '
        Me.CIDPRODU01.DataPropertyName = "CIDPRODU01"
        Me.CIDPRODU01.HeaderText = "CIDPRODU01"
        Me.CIDPRODU01.Name = "CIDPRODU01"
        Me.CIDPRODU01.ReadOnly = True
        Me.CIDPRODU01.Visible = False
        '
        'CIDMOVIM01
        '
        Me.CIDMOVIM01.DataPropertyName = "CIDMOVIM01"
        Me.CIDMOVIM01.HeaderText = "CIDMOVIM01"
        Me.CIDMOVIM01.Name = "CIDMOVIM01"
        Me.CIDMOVIM01.ReadOnly = True
        Me.CIDMOVIM01.Visible = False
        '
        'GrdExp
        '
        Me.GrdExp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.GrdExp.DataPropertyName = "EXPLOSION"
        Me.GrdExp.HeaderText = "Exp"
        Me.GrdExp.Name = "GrdExp"
        Me.GrdExp.ReadOnly = True
        Me.GrdExp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdExp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'CIDDOCUM012
        '
        Me.CIDDOCUM012.DataPropertyName = "CIDDOCUM01"
        Me.CIDDOCUM012.HeaderText = "CIDDOCUM01"
        Me.CIDDOCUM012.Name = "CIDDOCUM012"
        Me.CIDDOCUM012.ReadOnly = True
        Me.CIDDOCUM012.Visible = False
        '
        'COBSERVA01
        '
        Me.COBSERVA01.DataPropertyName = "COBSERVA01"
        Me.COBSERVA01.HeaderText = "COBSERVA01"
        Me.COBSERVA01.Name = "COBSERVA01"
        Me.COBSERVA01.ReadOnly = True
        Me.COBSERVA01.Visible = False
        '
        'CIDUNIDA01
        '
        Me.CIDUNIDA01.DataPropertyName = "CIDUNIDA01"
        Me.CIDUNIDA01.HeaderText = "CIDUNIDA01"
        Me.CIDUNIDA01.Name = "CIDUNIDA01"
        Me.CIDUNIDA01.ReadOnly = True
        Me.CIDUNIDA01.Visible = False
        '
        'txtReservado
        '
        Me.txtReservado.Enabled = False
        Me.txtReservado.Location = New System.Drawing.Point(-130, -110)
        Me.txtReservado.Name = "txtReservado"
        Me.txtReservado.Size = New System.Drawing.Size(82, 20)
        Me.txtReservado.TabIndex = 105
        Me.txtReservado.Visible = False
        '
        'grdExplosion
        '
        Me.grdExplosion.AllowUserToAddRows = False
        Me.grdExplosion.AllowUserToDeleteRows = False
        Me.grdExplosion.AllowUserToResizeColumns = False
        Me.grdExplosion.AllowUserToResizeRows = False
        Me.grdExplosion.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdExplosion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdExplosion.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExplosion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdExplosion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExplosion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdProceso, Me.grdCodigo2, Me.grdNombreP, Me.grdUnidad, Me.grdCantidad, Me.GrdDisponible, Me.GrdReservado, Me.GrdSaldo, Me.GrdIdprodu01, Me.GrdPadre, Me.Grd_Codigo, Me.GrdCantidad_u, Me.GrdComp_mt, Me.Grd_unidad, Me.GrdRH, Me.GrdSufijo, Me.GrdProducto, Me.GrdCimporte02, Me.MPRESERVA, Me.SALIDA_ACT, Me.ident, Me.UNIDADADMIN})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdExplosion.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdExplosion.Location = New System.Drawing.Point(200, 110)
        Me.grdExplosion.Name = "grdExplosion"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExplosion.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdExplosion.RowHeadersVisible = False
        Me.grdExplosion.RowHeadersWidth = 25
        Me.grdExplosion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdExplosion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdExplosion.Size = New System.Drawing.Size(702, 144)
        Me.grdExplosion.StandardTab = True
        Me.grdExplosion.TabIndex = 2
        '
        'grdProceso
        '
        Me.grdProceso.HeaderText = "Proc"
        Me.grdProceso.Name = "grdProceso"
        Me.grdProceso.ReadOnly = True
        Me.grdProceso.Width = 62
        '
        'grdCodigo2
        '
        Me.grdCodigo2.HeaderText = "Código"
        Me.grdCodigo2.Name = "grdCodigo2"
        Me.grdCodigo2.ReadOnly = True
        Me.grdCodigo2.Width = 86
        '
        'grdNombreP
        '
        Me.grdNombreP.HeaderText = "Nombre"
        Me.grdNombreP.Name = "grdNombreP"
        Me.grdNombreP.ReadOnly = True
        Me.grdNombreP.Width = 174
        '
        'grdUnidad
        '
        Me.grdUnidad.HeaderText = "Unidad"
        Me.grdUnidad.Name = "grdUnidad"
        Me.grdUnidad.ReadOnly = True
        Me.grdUnidad.Width = 69
        '
        'grdCantidad
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N5"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.grdCantidad.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdCantidad.HeaderText = "Requerido"
        Me.grdCantidad.Name = "grdCantidad"
        Me.grdCantidad.ReadOnly = True
        '
        'GrdDisponible
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N5"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.GrdDisponible.DefaultCellStyle = DataGridViewCellStyle13
        Me.GrdDisponible.HeaderText = "Disponible"
        Me.GrdDisponible.Name = "GrdDisponible"
        Me.GrdDisponible.ReadOnly = True
        '
        'GrdReservado
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N5"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.GrdReservado.DefaultCellStyle = DataGridViewCellStyle14
        Me.GrdReservado.HeaderText = "Reservado"
        Me.GrdReservado.Name = "GrdReservado"
        '
        'GrdSaldo
        '
        Me.GrdSaldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N5"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.GrdSaldo.DefaultCellStyle = DataGridViewCellStyle15
        Me.GrdSaldo.HeaderText = "Saldo"
        Me.GrdSaldo.Name = "GrdSaldo"
        Me.GrdSaldo.ReadOnly = True
        '
        'GrdIdprodu01
        '
        Me.GrdIdprodu01.HeaderText = "Idprodu01"
        Me.GrdIdprodu01.Name = "GrdIdprodu01"
        Me.GrdIdprodu01.Visible = False
        '
        'GrdPadre
        '
        Me.GrdPadre.HeaderText = "Padre"
        Me.GrdPadre.Name = "GrdPadre"
        Me.GrdPadre.Visible = False
        '
        'Grd_Codigo
        '
        Me.Grd_Codigo.HeaderText = "Codigo"
        Me.Grd_Codigo.Name = "Grd_Codigo"
        Me.Grd_Codigo.Visible = False
        '
        'GrdCantidad_u
        '
        Me.GrdCantidad_u.HeaderText = "Cantidad_u"
        Me.GrdCantidad_u.Name = "GrdCantidad_u"
        Me.GrdCantidad_u.Visible = False
        '
        'GrdComp_mt
        '
        Me.GrdComp_mt.HeaderText = "Comp_mt"
        Me.GrdComp_mt.Name = "GrdComp_mt"
        Me.GrdComp_mt.Visible = False
        '
        'Grd_unidad
        '
        Me.Grd_unidad.HeaderText = "unidad"
        Me.Grd_unidad.Name = "Grd_unidad"
        Me.Grd_unidad.Visible = False
        '
        'GrdRH
        '
        Me.GrdRH.HeaderText = "RH"
        Me.GrdRH.Name = "GrdRH"
        Me.GrdRH.Visible = False
        '
        'GrdSufijo
        '
        Me.GrdSufijo.HeaderText = "Sufijo"
        Me.GrdSufijo.Name = "GrdSufijo"
        Me.GrdSufijo.Visible = False
        '
        'GrdProducto
        '
        Me.GrdProducto.HeaderText = "Producto"
        Me.GrdProducto.Name = "GrdProducto"
        Me.GrdProducto.Visible = False
        '
        'GrdCimporte02
        '
        Me.GrdCimporte02.HeaderText = "Cimporte02"
        Me.GrdCimporte02.Name = "GrdCimporte02"
        Me.GrdCimporte02.Visible = False
        '
        'MPRESERVA
        '
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = "0"
        Me.MPRESERVA.DefaultCellStyle = DataGridViewCellStyle16
        Me.MPRESERVA.HeaderText = "MPRESERVA"
        Me.MPRESERVA.Name = "MPRESERVA"
        Me.MPRESERVA.Visible = False
        Me.MPRESERVA.Width = 70
        '
        'SALIDA_ACT
        '
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = "0"
        Me.SALIDA_ACT.DefaultCellStyle = DataGridViewCellStyle17
        Me.SALIDA_ACT.HeaderText = "SALIDA_ACT"
        Me.SALIDA_ACT.Name = "SALIDA_ACT"
        Me.SALIDA_ACT.Visible = False
        '
        'ident
        '
        Me.ident.HeaderText = "Ident"
        Me.ident.Name = "ident"
        Me.ident.Visible = False
        '
        'UNIDADADMIN
        '
        Me.UNIDADADMIN.HeaderText = "UNIDADADMIN"
        Me.UNIDADADMIN.Name = "UNIDADADMIN"
        Me.UNIDADADMIN.Visible = False
        '
        'BackgroundWorker1
        '
        '
        'bgwExplosion
        '
        '
        'bgwExplosionRe
        '
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(554, 170)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(2, 89)
        Me.Panel8.TabIndex = 128
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(4, 107)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(195, 129)
        Me.Panel3.TabIndex = 2
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-340, 220)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(195, 34)
        Me.Panel9.TabIndex = 15
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(511, 231)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(194, 74)
        Me.Panel10.TabIndex = 17
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(510, 110)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(68, 119)
        Me.Panel11.TabIndex = 18
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(343, 109)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(68, 119)
        Me.Panel12.TabIndex = 19
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Location = New System.Drawing.Point(209, 86)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(2, 111)
        Me.Panel13.TabIndex = 20
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Location = New System.Drawing.Point(8, 77)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(195, 139)
        Me.Panel14.TabIndex = 35
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(26, 96)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(94, 115)
        Me.Panel15.TabIndex = 93
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Location = New System.Drawing.Point(20, 118)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(2, 115)
        Me.Panel16.TabIndex = 98
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Location = New System.Drawing.Point(305, 92)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(1, 127)
        Me.Panel17.TabIndex = 33
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel18.Location = New System.Drawing.Point(4, 133)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(2, 96)
        Me.Panel18.TabIndex = 56
        '
        'Panel19
        '
        Me.Panel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel19.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel19.Controls.Add(Me.Label5)
        Me.Panel19.Location = New System.Drawing.Point(3, 2)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(712, 22)
        Me.Panel19.TabIndex = 92
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(18, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Análisis de Requerimientos"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.mskAcceso)
        Me.Panel6.Controls.Add(Me.l12)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.lblEstadoM)
        Me.Panel6.Controls.Add(Me.lblEstado)
        Me.Panel6.Controls.Add(Me.ToolStrip1)
        Me.Panel6.Location = New System.Drawing.Point(704, -1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(94, 61)
        Me.Panel6.TabIndex = 80
        '
        'mskAcceso
        '
        Me.mskAcceso.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.mskAcceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskAcceso.Location = New System.Drawing.Point(-1111, 47)
        Me.mskAcceso.Name = "mskAcceso"
        Me.mskAcceso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(183)
        Me.mskAcceso.Size = New System.Drawing.Size(182, 20)
        Me.mskAcceso.TabIndex = 0
        Me.mskAcceso.UseSystemPasswordChar = True
        '
        'l12
        '
        Me.l12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l12.Location = New System.Drawing.Point(-1101, 19)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(205, 17)
        Me.l12.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(-1195, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Acceso"
        '
        'lblEstadoM
        '
        Me.lblEstadoM.AutoSize = True
        Me.lblEstadoM.BackColor = System.Drawing.Color.Transparent
        Me.lblEstadoM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoM.ForeColor = System.Drawing.Color.Red
        Me.lblEstadoM.Location = New System.Drawing.Point(457, 38)
        Me.lblEstadoM.MaximumSize = New System.Drawing.Size(293, 0)
        Me.lblEstadoM.Name = "lblEstadoM"
        Me.lblEstadoM.Size = New System.Drawing.Size(0, 19)
        Me.lblEstadoM.TabIndex = 112
        Me.lblEstadoM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Blue
        Me.lblEstado.Location = New System.Drawing.Point(819, -4)
        Me.lblEstado.MaximumSize = New System.Drawing.Size(95, 36)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(48, 13)
        Me.lblEstado.TabIndex = 119
        Me.lblEstado.Text = "Estado"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstprogramar, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(-133, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(844, 61)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.cargar
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(51, 58)
        Me.tstAnalizar.Text = "Analizar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstprogramar
        '
        Me.tstprogramar.BackColor = System.Drawing.Color.Transparent
        Me.tstprogramar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstprogramar.Image = My.Resources.Resources.guardar1
        Me.tstprogramar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstprogramar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstprogramar.Name = "tstprogramar"
        Me.tstprogramar.Size = New System.Drawing.Size(50, 58)
        Me.tstprogramar.Text = "Guardar"
        Me.tstprogramar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstprogramar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 58)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(35, 58)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.Mensaje)
        Me.pnlMsg.Location = New System.Drawing.Point(-1093, 62)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(338, 24)
        Me.pnlMsg.TabIndex = 75
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Location = New System.Drawing.Point(-1081, 16)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(0, 13)
        Me.Mensajes.TabIndex = 161
        '
        'Mensaje
        '
        Me.Mensaje.BackColor = System.Drawing.Color.Transparent
        Me.Mensaje.Image = My.Resources.Resources.information_white
        Me.Mensaje.Location = New System.Drawing.Point(-1112, 10)
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(31, 24)
        Me.Mensaje.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Mensaje.TabIndex = 162
        Me.Mensaje.TabStop = False
        Me.Mensaje.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.lblPedidos)
        Me.Panel1.Location = New System.Drawing.Point(-130, -82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(170, 22)
        Me.Panel1.TabIndex = 92
        '
        'lblPedidos
        '
        Me.lblPedidos.AutoSize = True
        Me.lblPedidos.BackColor = System.Drawing.Color.Transparent
        Me.lblPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPedidos.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPedidos.Location = New System.Drawing.Point(51, 3)
        Me.lblPedidos.Name = "lblPedidos"
        Me.lblPedidos.Size = New System.Drawing.Size(66, 14)
        Me.lblPedidos.TabIndex = 1
        Me.lblPedidos.Text = "Pedidos"
        '
        'FrmVts04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 478)
        Me.Controls.Add(Me.grdFolios)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.txtReservado)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grdExplosion)
        Me.Controls.Add(Me.grdPartidas)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmVts04"
        Me.Text = "Requerimientos de Material - Ventas"
        CType(Me.grdFolios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdExplosion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
