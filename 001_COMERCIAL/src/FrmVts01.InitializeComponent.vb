Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVts01))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDirEnv = New System.Windows.Forms.TextBox()
        Me.TxtDirCli = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.TxtRfc = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TxtFecha = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DgvPedidos = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Idprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OrdCli = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrpMotivo = New System.Windows.Forms.GroupBox()
        Me.CmbMotivo = New System.Windows.Forms.ComboBox()
        Me.BtnCanPedido = New System.Windows.Forms.Button()
        Me.BtnSolicitud = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtImpuesto = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Grpetiqueta = New System.Windows.Forms.GroupBox()
        Me.ChkReetiqueta = New System.Windows.Forms.CheckBox()
        Me.ChkEtiqueta = New System.Windows.Forms.CheckBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TxtFechaVen = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Txtserie = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TxtNoPedido = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.CmbTipoDoc = New System.Windows.Forms.ComboBox()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblEdo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TstEmbarque = New System.Windows.Forms.ToolStripButton()
        Me.tstLibera = New System.Windows.Forms.ToolStripButton()
        Me.tstVerifica = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstActualizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TstSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.DgvPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpMotivo.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Grpetiqueta.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtDirEnv)
        Me.GroupBox1.Controls.Add(Me.TxtDirCli)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Panel12)
        Me.GroupBox1.Controls.Add(Me.TxtRfc)
        Me.GroupBox1.Controls.Add(Me.Panel11)
        Me.GroupBox1.Controls.Add(Me.TxtNombre)
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.TxtCodigo)
        Me.GroupBox1.Controls.Add(Me.Panel9)
        Me.GroupBox1.Controls.Add(Me.TxtFecha)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(819, 106)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(392, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Dirección Envio"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Dirección Cliente"
        '
        'TxtDirEnv
        '
        Me.TxtDirEnv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDirEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirEnv.Location = New System.Drawing.Point(497, 39)
        Me.TxtDirEnv.Multiline = True
        Me.TxtDirEnv.Name = "TxtDirEnv"
        Me.TxtDirEnv.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDirEnv.Size = New System.Drawing.Size(317, 63)
        Me.TxtDirEnv.TabIndex = 53
        '
        'TxtDirCli
        '
        Me.TxtDirCli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDirCli.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDirCli.Location = New System.Drawing.Point(113, 41)
        Me.TxtDirCli.Multiline = True
        Me.TxtDirCli.Name = "TxtDirCli"
        Me.TxtDirCli.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDirCli.Size = New System.Drawing.Size(268, 63)
        Me.TxtDirCli.TabIndex = 52
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(670, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "RFC"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(378, 31)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(434, 81)
        Me.Panel12.TabIndex = 38
        '
        'TxtRfc
        '
        Me.TxtRfc.BackColor = System.Drawing.SystemColors.Control
        Me.TxtRfc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRfc.Enabled = False
        Me.TxtRfc.Location = New System.Drawing.Point(700, 12)
        Me.TxtRfc.Name = "TxtRfc"
        Me.TxtRfc.Size = New System.Drawing.Size(110, 14)
        Me.TxtRfc.TabIndex = 44
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(329, 200)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(483, 23)
        Me.Panel11.TabIndex = 37
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(333, 12)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(330, 16)
        Me.TxtNombre.TabIndex = 64
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(0, 36)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(381, 74)
        Me.Panel10.TabIndex = 34
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCodigo.Enabled = False
        Me.TxtCodigo.Location = New System.Drawing.Point(180, 12)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(90, 14)
        Me.TxtCodigo.TabIndex = 42
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-2, 10)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(331, 1)
        Me.Panel9.TabIndex = 36
        '
        'TxtFecha
        '
        Me.TxtFecha.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtFecha.Enabled = False
        Me.TxtFecha.Location = New System.Drawing.Point(45, 12)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.Size = New System.Drawing.Size(80, 16)
        Me.TxtFecha.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(280, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Nombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(135, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(5, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Fecha"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel8)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GrpMotivo)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.Grpetiqueta)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 172)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(819, 362)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(295, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(231, 19)
        Me.Panel8.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(9, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(188, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Detalles de Documento"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.DgvPedidos)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(807, 165)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'DgvPedidos
        '
        Me.DgvPedidos.AllowUserToAddRows = False
        Me.DgvPedidos.AllowUserToDeleteRows = False
        Me.DgvPedidos.AllowUserToResizeRows = False
        Me.DgvPedidos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvPedidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DgvPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Idprod, Me.OrdCli, Me.idAlmacen})
        Me.DgvPedidos.Location = New System.Drawing.Point(10, 9)
        Me.DgvPedidos.Name = "DgvPedidos"
        Me.DgvPedidos.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPedidos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvPedidos.RowHeadersVisible = False
        Me.DgvPedidos.RowHeadersWidth = 15
        Me.DgvPedidos.Size = New System.Drawing.Size(790, 150)
        Me.DgvPedidos.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.HeaderText = "Nombre"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 230
        '
        'Column3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "Unidades"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 75
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "Precio"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 80
        '
        'Column5
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "Neto"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 80
        '
        'Column6
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column6.HeaderText = "Impuesto"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 80
        '
        'Column7
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column7.HeaderText = "Retención"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column8.HeaderText = "Total"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "fcp"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.ToolTipText = "1=Confirmada 0=No confirmada"
        Me.Column9.Width = 60
        '
        'Column10
        '
        Me.Column10.HeaderText = "F.confirmación"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Observación"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 150
        '
        'Idprod
        '
        Me.Idprod.HeaderText = "idprod"
        Me.Idprod.Name = "Idprod"
        Me.Idprod.ReadOnly = True
        Me.Idprod.Visible = False
        '
        'OrdCli
        '
        Me.OrdCli.HeaderText = "OrdCli"
        Me.OrdCli.Name = "OrdCli"
        Me.OrdCli.ReadOnly = True
        Me.OrdCli.Visible = False
        '
        'idAlmacen
        '
        Me.idAlmacen.HeaderText = "idAlm"
        Me.idAlmacen.Name = "idAlmacen"
        Me.idAlmacen.ReadOnly = True
        Me.idAlmacen.Visible = False
        '
        'GrpMotivo
        '
        Me.GrpMotivo.Controls.Add(Me.CmbMotivo)
        Me.GrpMotivo.Controls.Add(Me.BtnCanPedido)
        Me.GrpMotivo.Controls.Add(Me.BtnSolicitud)
        Me.GrpMotivo.Location = New System.Drawing.Point(3, 181)
        Me.GrpMotivo.Name = "GrpMotivo"
        Me.GrpMotivo.Size = New System.Drawing.Size(810, 35)
        Me.GrpMotivo.TabIndex = 12
        Me.GrpMotivo.TabStop = False
        Me.GrpMotivo.Text = "Motivo solicitud de suspensión o cancelación del pedido"
        '
        'CmbMotivo
        '
        Me.CmbMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.CmbMotivo.DisplayMember = "Descrip"
        Me.CmbMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMotivo.FormattingEnabled = True
        Me.CmbMotivo.Location = New System.Drawing.Point(593, 10)
        Me.CmbMotivo.Name = "CmbMotivo"
        Me.CmbMotivo.Size = New System.Drawing.Size(211, 21)
        Me.CmbMotivo.TabIndex = 0
        Me.CmbMotivo.ValueMember = "Ident"
        '
        'BtnCanPedido
        '
        Me.BtnCanPedido.Image = My.Resources.Resources.cancela_Ped
        Me.BtnCanPedido.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCanPedido.Location = New System.Drawing.Point(5, 10)
        Me.BtnCanPedido.Name = "BtnCanPedido"
        Me.BtnCanPedido.Size = New System.Drawing.Size(234, 19)
        Me.BtnCanPedido.TabIndex = 68
        Me.BtnCanPedido.Text = "     Cancelar Pedido"
        Me.BtnCanPedido.UseVisualStyleBackColor = False
        '
        'BtnSolicitud
        '
        Me.BtnSolicitud.Image = My.Resources.Resources.suspencion
        Me.BtnSolicitud.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSolicitud.Location = New System.Drawing.Point(313, 10)
        Me.BtnSolicitud.Name = "BtnSolicitud"
        Me.BtnSolicitud.Size = New System.Drawing.Size(267, 19)
        Me.BtnSolicitud.TabIndex = 1
        Me.BtnSolicitud.Text = "   Solicitar Suspensión"
        Me.BtnSolicitud.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox6)
        Me.GroupBox7.Controls.Add(Me.TextBox5)
        Me.GroupBox7.Controls.Add(Me.TextBox2)
        Me.GroupBox7.Controls.Add(Me.TxtTotal)
        Me.GroupBox7.Controls.Add(Me.TxtImpuesto)
        Me.GroupBox7.Controls.Add(Me.TxtNeto)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Location = New System.Drawing.Point(607, 218)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(206, 143)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'TxtTotal
        '
        Me.TxtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotal.Enabled = False
        Me.TxtTotal.Location = New System.Drawing.Point(10, 96)
        Me.TxtTotal.Multiline = True
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(187, 41)
        Me.TxtTotal.TabIndex = 70
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtImpuesto
        '
        Me.TxtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtImpuesto.Enabled = False
        Me.TxtImpuesto.Location = New System.Drawing.Point(10, 48)
        Me.TxtImpuesto.Multiline = True
        Me.TxtImpuesto.Name = "TxtImpuesto"
        Me.TxtImpuesto.Size = New System.Drawing.Size(178, 49)
        Me.TxtImpuesto.TabIndex = 68
        Me.TxtImpuesto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtNeto
        '
        Me.TxtNeto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNeto.Enabled = False
        Me.TxtNeto.Location = New System.Drawing.Point(8, 8)
        Me.TxtNeto.Multiline = True
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(188, 43)
        Me.TxtNeto.TabIndex = 66
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Enabled = False
        Me.TextBox6.Location = New System.Drawing.Point(10, 100)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(123, 33)
        Me.TextBox6.TabIndex = 69
        Me.TextBox6.Text = "Total                $"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(10, 58)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(134, 33)
        Me.TextBox5.TabIndex = 67
        Me.TextBox5.Text = "Impuesto          $"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(10, 16)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(131, 33)
        Me.TextBox2.TabIndex = 65
        Me.TextBox2.Text = "Total Neto        $"
        '
        'Grpetiqueta
        '
        Me.Grpetiqueta.Controls.Add(Me.ChkReetiqueta)
        Me.Grpetiqueta.Controls.Add(Me.ChkEtiqueta)
        Me.Grpetiqueta.Location = New System.Drawing.Point(12, 218)
        Me.Grpetiqueta.Name = "Grpetiqueta"
        Me.Grpetiqueta.Size = New System.Drawing.Size(557, 133)
        Me.Grpetiqueta.TabIndex = 2
        Me.Grpetiqueta.TabStop = False
        '
        'ChkReetiqueta
        '
        Me.ChkReetiqueta.AutoSize = True
        Me.ChkReetiqueta.Location = New System.Drawing.Point(282, 20)
        Me.ChkReetiqueta.Name = "ChkReetiqueta"
        Me.ChkReetiqueta.Size = New System.Drawing.Size(197, 17)
        Me.ChkReetiqueta.TabIndex = 1
        Me.ChkReetiqueta.Text = "Unificar lotes de producción"
        Me.ChkReetiqueta.UseVisualStyleBackColor = True
        '
        'ChkEtiqueta
        '
        Me.ChkEtiqueta.AutoSize = True
        Me.ChkEtiqueta.Location = New System.Drawing.Point(2, 20)
        Me.ChkEtiqueta.Name = "ChkEtiqueta"
        Me.ChkEtiqueta.Size = New System.Drawing.Size(183, 17)
        Me.ChkEtiqueta.TabIndex = 0
        Me.ChkEtiqueta.Text = "Etiquetas de Remitente"
        Me.ChkEtiqueta.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Location = New System.Drawing.Point(1, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(819, 40)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.BackgroundImage = My.Resources.Resources.BarraA
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Location = New System.Drawing.Point(5, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(187, 18)
        Me.Panel6.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pedido"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.TxtFechaVen)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Txtserie)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.TxtNoPedido)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(200, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(600, 29)
        Me.Panel3.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(2, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Folio"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(262, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(99, 1)
        Me.Panel7.TabIndex = 44
        '
        'TxtFechaVen
        '
        Me.TxtFechaVen.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TxtFechaVen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFechaVen.Enabled = False
        Me.TxtFechaVen.Location = New System.Drawing.Point(485, 4)
        Me.TxtFechaVen.Name = "TxtFechaVen"
        Me.TxtFechaVen.Size = New System.Drawing.Size(92, 22)
        Me.TxtFechaVen.TabIndex = 72
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(366, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(124, 1)
        Me.Panel4.TabIndex = 43
        '
        'Txtserie
        '
        Me.Txtserie.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txtserie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtserie.Enabled = False
        Me.Txtserie.Location = New System.Drawing.Point(290, 4)
        Me.Txtserie.Name = "Txtserie"
        Me.Txtserie.Size = New System.Drawing.Size(122, 22)
        Me.Txtserie.TabIndex = 28
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(353, 4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(13, 1)
        Me.Panel5.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(415, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Vencimiento"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button4.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(212, 5)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 20)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "F3"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TxtNoPedido
        '
        Me.TxtNoPedido.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TxtNoPedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNoPedido.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNoPedido.Location = New System.Drawing.Point(34, 4)
        Me.TxtNoPedido.Name = "TxtNoPedido"
        Me.TxtNoPedido.Size = New System.Drawing.Size(176, 22)
        Me.TxtNoPedido.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(255, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Serie"
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.CmbTipoDoc)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(1, 536)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(717, 19)
        Me.pnlMsg.TabIndex = 13
        '
        'CmbTipoDoc
        '
        Me.CmbTipoDoc.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTipoDoc.DisplayMember = "Cnombrec01"
        Me.CmbTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoDoc.FormattingEnabled = True
        Me.CmbTipoDoc.Location = New System.Drawing.Point(222, -3)
        Me.CmbTipoDoc.Name = "CmbTipoDoc"
        Me.CmbTipoDoc.Size = New System.Drawing.Size(174, 21)
        Me.CmbTipoDoc.TabIndex = 73
        Me.CmbTipoDoc.ValueMember = "Cidconce01"
        Me.CmbTipoDoc.Visible = False
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(164, -1)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(100, 20)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMensajes.TabIndex = 3
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(9, 2)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(155, 17)
        Me.LblInfo.TabIndex = 1
        Me.LblInfo.Text = "a"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.txtPwd)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.LblEdo)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(819, 26)
        Me.Panel1.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(660, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Acceso"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(705, 19)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(60, 1)
        Me.Panel14.TabIndex = 12
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPwd.Location = New System.Drawing.Point(705, 4)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(56, 14)
        Me.txtPwd.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(490, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Estado"
        '
        'LblEdo
        '
        Me.LblEdo.AutoSize = True
        Me.LblEdo.BackColor = System.Drawing.Color.Transparent
        Me.LblEdo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEdo.ForeColor = System.Drawing.Color.Red
        Me.LblEdo.Location = New System.Drawing.Point(530, 3)
        Me.LblEdo.Name = "LblEdo"
        Me.LblEdo.Size = New System.Drawing.Size(280, 18)
        Me.LblEdo.TabIndex = 8
        Me.LblEdo.Text = "Label11"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 18)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TstEmbarque, Me.tstLibera, Me.tstVerifica, Me.ToolStripSeparator1, Me.tstActualizar, Me.TstSalir, Me.ToolStripButton1, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(631, 21)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TstEmbarque
        '
        Me.TstEmbarque.Image = My.Resources.Resources.tranporte1
        Me.TstEmbarque.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TstEmbarque.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TstEmbarque.Name = "TstEmbarque"
        Me.TstEmbarque.Size = New System.Drawing.Size(109, 22)
        Me.TstEmbarque.Text = "Embarque"
        Me.TstEmbarque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TstEmbarque.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstLibera
        '
        Me.tstLibera.Image = My.Resources.Resources.liberar
        Me.tstLibera.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstLibera.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstLibera.Name = "tstLibera"
        Me.tstLibera.Size = New System.Drawing.Size(91, 17)
        Me.tstLibera.Text = "Producir"
        Me.tstLibera.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstVerifica
        '
        Me.tstVerifica.Image = My.Resources.Resources.credito
        Me.tstVerifica.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstVerifica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstVerifica.Name = "tstVerifica"
        Me.tstVerifica.Size = New System.Drawing.Size(123, 17)
        Me.tstVerifica.Text = "Verif. Crédito"
        Me.tstVerifica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstVerifica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(9, 22)
        '
        'tstActualizar
        '
        Me.tstActualizar.Image = My.Resources.Resources.actualizar2
        Me.tstActualizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstActualizar.Name = "tstActualizar"
        Me.tstActualizar.Size = New System.Drawing.Size(113, 17)
        Me.tstActualizar.Text = "Actualizar"
        Me.tstActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.print2
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(115, 19)
        Me.ToolStripButton1.Text = "Etiquetas"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TstSalir
        '
        Me.TstSalir.Image = My.Resources.Resources.salir
        Me.TstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TstSalir.Name = "TstSalir"
        Me.TstSalir.Size = New System.Drawing.Size(120, 19)
        Me.TstSalir.Text = "  Salir "
        Me.TstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'FrmVts01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 555)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmVts01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.DgvPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpMotivo.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Grpetiqueta.ResumeLayout(False)
        Me.Grpetiqueta.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
