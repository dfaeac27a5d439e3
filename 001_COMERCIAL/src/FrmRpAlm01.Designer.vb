Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRpAlm01
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.pnlMsg = New System.Windows.Forms.Panel()
    Me.picMensajes = New System.Windows.Forms.PictureBox()
    Me.lblMensajes = New System.Windows.Forms.Label()
    Me.pnlMenu = New System.Windows.Forms.Panel()
    Me.tstMenu = New System.Windows.Forms.ToolStrip()
    Me.tstSustituir = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
    Me.tstSalir = New System.Windows.Forms.ToolStripButton()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Panel5 = New System.Windows.Forms.Panel()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.Panel6 = New System.Windows.Forms.Panel()
    Me.txtmaximo = New System.Windows.Forms.TextBox()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.Panel7 = New System.Windows.Forms.Panel()
    Me.txtminimo = New System.Windows.Forms.TextBox()
    Me.Panel8 = New System.Windows.Forms.Panel()
    Me.Panel9 = New System.Windows.Forms.Panel()
    Me.Panel12 = New System.Windows.Forms.Panel()
    Me.txtnoma = New System.Windows.Forms.TextBox()
    Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
    Me.dgvProductos = New System.Windows.Forms.DataGridView()
    Me.cidprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ccodigop01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cnombrep01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Existencias = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cexisten01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cexisten02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cidalmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.ccodigoa01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.cnombrea01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.dgvUsuarios = New System.Windows.Forms.DataGridView()
    Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.para_to = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.para_cc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.para_bcc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.iduser = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Panel10 = New System.Windows.Forms.Panel()
    Me.lblcodigoa = New System.Windows.Forms.Label()
    Me.Panel11 = New System.Windows.Forms.Panel()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.pnlMsg.SuspendLayout()
    CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlMenu.SuspendLayout()
    Me.tstMenu.SuspendLayout()
    Me.Panel5.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.Panel8.SuspendLayout()
    Me.Panel9.SuspendLayout()
    CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel10.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlMsg
    '
    Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
    Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
    Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.pnlMsg.Controls.Add(Me.picMensajes)
    Me.pnlMsg.Controls.Add(Me.lblMensajes)
    Me.pnlMsg.Location = New System.Drawing.Point(-2, 511)
    Me.pnlMsg.Name = "pnlMsg"
    Me.pnlMsg.Size = New System.Drawing.Size(1124, 31)
    Me.pnlMsg.TabIndex = 13
    '
    'picMensajes
    '
    Me.picMensajes.BackColor = System.Drawing.Color.Transparent
    Me.picMensajes.Image = My.Resources.Resources.Info
    Me.picMensajes.Location = New System.Drawing.Point(7, 3)
    Me.picMensajes.Name = "picMensajes"
    Me.picMensajes.Size = New System.Drawing.Size(26, 26)
    Me.picMensajes.TabIndex = 49
    Me.picMensajes.TabStop = False
    '
    'lblMensajes
    '
    Me.lblMensajes.AutoSize = True
    Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
    Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(147, Byte), Integer))
    Me.lblMensajes.Location = New System.Drawing.Point(39, 9)
    Me.lblMensajes.Name = "lblMensajes"
    Me.lblMensajes.Size = New System.Drawing.Size(10, 16)
    Me.lblMensajes.TabIndex = 48
    Me.lblMensajes.Text = "a"
    '
    'pnlMenu
    '
    Me.pnlMenu.AutoSize = True
    Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
    Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.pnlMenu.Controls.Add(Me.tstMenu)
    Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
    Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
    Me.pnlMenu.Name = "pnlMenu"
    Me.pnlMenu.Size = New System.Drawing.Size(1122, 44)
    Me.pnlMenu.TabIndex = 22
    '
    'tstMenu
    '
    Me.tstMenu.BackColor = System.Drawing.Color.Transparent
    Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.tstMenu.Dock = System.Windows.Forms.DockStyle.Right
    Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.tstMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
    Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstSustituir, Me.ToolStripSeparator6, Me.tstSalir})
    Me.tstMenu.Location = New System.Drawing.Point(949, 0)
    Me.tstMenu.Name = "tstMenu"
    Me.tstMenu.Size = New System.Drawing.Size(173, 44)
    Me.tstMenu.TabIndex = 17
    Me.tstMenu.TabStop = True
    Me.tstMenu.Text = "ToolStrip1"
    '
    'tstSustituir
    '
    Me.tstSustituir.AutoToolTip = False
    Me.tstSustituir.Image = My.Resources.Resources.expExcel
    Me.tstSustituir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.tstSustituir.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tstSustituir.Name = "tstSustituir"
    Me.tstSustituir.Size = New System.Drawing.Size(74, 41)
    Me.tstSustituir.Text = "Exportar"
    Me.tstSustituir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.tstSustituir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'ToolStripSeparator6
    '
    Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
    Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 44)
    '
    'tstSalir
    '
    Me.tstSalir.AutoToolTip = False
    Me.tstSalir.Image = My.Resources.Resources.salir
    Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tstSalir.Name = "tstSalir"
    Me.tstSalir.Size = New System.Drawing.Size(89, 41)
    Me.tstSalir.Text = "Salir"
    Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(13, 16)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(200, 13)
    Me.Label1.TabIndex = 6
    Me.Label1.Text = "Productos  con Maximos y Minimos"
    '
    'Panel5
    '
    Me.Panel5.BackgroundImage = My.Resources.Resources.BarraA
    Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel5.Controls.Add(Me.Label1)
    Me.Panel5.Location = New System.Drawing.Point(181, 40)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(760, 28)
    Me.Panel5.TabIndex = 23
    '
    'Panel1
    '
    Me.Panel1.BackgroundImage = My.Resources.Resources.BarraA
    Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Location = New System.Drawing.Point(19, 444)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(168, 21)
    Me.Panel1.TabIndex = 36
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Location = New System.Drawing.Point(-89, 445)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(143, 13)
    Me.Label4.TabIndex = 111
    Me.Label4.Text = "Existencias Minimas"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(31, 20)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(113, 13)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "Existencias Maximas"
    '
    'Panel2
    '
    Me.Panel2.BackgroundImage = My.Resources.Resources.BarraA
    Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel2.Controls.Add(Me.Label4)
    Me.Panel2.Location = New System.Drawing.Point(633, 81)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(300, 26)
    Me.Panel2.TabIndex = 112
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(-126, 15)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(50, 13)
    Me.Label3.TabIndex = 114
    Me.Label3.Text = "Usuarios"
    '
    'Panel3
    '
    Me.Panel3.BackColor = System.Drawing.Color.White
    Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel3.Controls.Add(Me.Panel6)
    Me.Panel3.Controls.Add(Me.txtmaximo)
    Me.Panel3.Location = New System.Drawing.Point(770, 152)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(160, 18)
    Me.Panel3.TabIndex = 116
    '
    'Panel6
    '
    Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel6.Location = New System.Drawing.Point(215, -11)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(-447, 1)
    Me.Panel6.TabIndex = 0
    '
    'txtmaximo
    '
    Me.txtmaximo.BackColor = System.Drawing.SystemColors.ControlLightLight
    Me.txtmaximo.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtmaximo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtmaximo.Location = New System.Drawing.Point(232, -44)
    Me.txtmaximo.Name = "txtmaximo"
    Me.txtmaximo.Size = New System.Drawing.Size(79, 14)
    Me.txtmaximo.TabIndex = 2
    Me.txtmaximo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.Color.White
    Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel4.Controls.Add(Me.Panel7)
    Me.Panel4.Controls.Add(Me.txtminimo)
    Me.Panel4.Location = New System.Drawing.Point(770, 111)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(160, 18)
    Me.Panel4.TabIndex = 117
    '
    'Panel7
    '
    Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel7.Location = New System.Drawing.Point(2, 22)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Size = New System.Drawing.Size(33, 21)
    Me.Panel7.TabIndex = 115
    '
    'txtminimo
    '
    Me.txtminimo.BackColor = System.Drawing.SystemColors.ControlLightLight
    Me.txtminimo.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtminimo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtminimo.Location = New System.Drawing.Point(-44, -11)
    Me.txtminimo.Name = "txtminimo"
    Me.txtminimo.Size = New System.Drawing.Size(88, 14)
    Me.txtminimo.TabIndex = 2
    Me.txtminimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Panel8
    '
    Me.Panel8.BackgroundImage = My.Resources.Resources.BarraA
    Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel8.Controls.Add(Me.Label3)
    Me.Panel8.Location = New System.Drawing.Point(59, 117)
    Me.Panel8.Name = "Panel8"
    Me.Panel8.Size = New System.Drawing.Size(178, 20)
    Me.Panel8.TabIndex = 118
    '
    'Panel9
    '
    Me.Panel9.BackColor = System.Drawing.Color.White
    Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel9.Controls.Add(Me.Panel12)
    Me.Panel9.Controls.Add(Me.txtnoma)
    Me.Panel9.Location = New System.Drawing.Point(291, 324)
    Me.Panel9.Name = "Panel9"
    Me.Panel9.Size = New System.Drawing.Size(816, 20)
    Me.Panel9.TabIndex = 119
    '
    'Panel12
    '
    Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel12.Location = New System.Drawing.Point(198, 195)
    Me.Panel12.Name = "Panel12"
    Me.Panel12.Size = New System.Drawing.Size(20, 18)
    Me.Panel12.TabIndex = 0
    '
    'txtnoma
    '
    Me.txtnoma.BackColor = System.Drawing.SystemColors.ControlLightLight
    Me.txtnoma.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtnoma.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtnoma.Location = New System.Drawing.Point(286, 1)
    Me.txtnoma.Name = "txtnoma"
    Me.txtnoma.Size = New System.Drawing.Size(1, 14)
    Me.txtnoma.TabIndex = 2
    '
    'dgvProductos
    '
    Me.dgvProductos.AllowUserToAddRows = False
    Me.dgvProductos.AllowUserToDeleteRows = False
    Me.dgvProductos.AllowUserToResizeColumns = False
    Me.dgvProductos.AllowUserToResizeRows = False
    Me.dgvProductos.BackgroundColor = System.Drawing.Color.White
    Me.dgvProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cidprodu01, Me.ccodigop01, Me.cnombrep01, Me.Existencias, Me.cexisten01, Me.cexisten02, Me.cidalmacen, Me.ccodigoa01, Me.cnombrea01})
    Me.dgvProductos.Location = New System.Drawing.Point(22, 67)
    Me.dgvProductos.Name = "dgvProductos"
    Me.dgvProductos.ReadOnly = True
    Me.dgvProductos.RowHeadersVisible = False
    Me.dgvProductos.Size = New System.Drawing.Size(1085, 371)
    Me.dgvProductos.TabIndex = 120
    '
    'cidprodu01
    '
    Me.cidprodu01.DataPropertyName = "cidprodu01"
    Me.cidprodu01.HeaderText = "cidprodu01"
    Me.cidprodu01.Name = "cidprodu01"
    Me.cidprodu01.ReadOnly = True
    Me.cidprodu01.Visible = False
    '
    'ccodigop01
    '
    Me.ccodigop01.DataPropertyName = "codigo"
    Me.ccodigop01.HeaderText = "CODIGO"
    Me.ccodigop01.Name = "ccodigop01"
    Me.ccodigop01.ReadOnly = True
    Me.ccodigop01.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'cnombrep01
    '
    Me.cnombrep01.DataPropertyName = "nombre"
    Me.cnombrep01.HeaderText = "NOMBRE"
    Me.cnombrep01.Name = "cnombrep01"
    Me.cnombrep01.ReadOnly = True
    Me.cnombrep01.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.cnombrep01.Width = 365
    '
    'Existencias
    '
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle6.Format = "N3"
    DataGridViewCellStyle6.NullValue = "0"
    Me.Existencias.DefaultCellStyle = DataGridViewCellStyle6
    Me.Existencias.HeaderText = "EXISTENCIAS"
    Me.Existencias.Name = "Existencias"
    Me.Existencias.ReadOnly = True
    Me.Existencias.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Existencias.Width = 120
    '
    'cexisten01
    '
    Me.cexisten01.DataPropertyName = "cexisten01"
    Me.cexisten01.HeaderText = "cexisten01"
    Me.cexisten01.Name = "cexisten01"
    Me.cexisten01.ReadOnly = True
    Me.cexisten01.Visible = False
    '
    'cexisten02
    '
    Me.cexisten02.DataPropertyName = "cexisten02"
    Me.cexisten02.HeaderText = "cexisten02"
    Me.cexisten02.Name = "cexisten02"
    Me.cexisten02.ReadOnly = True
    Me.cexisten02.Visible = False
    '
    'cidalmacen
    '
    Me.cidalmacen.DataPropertyName = "cidalmacen"
    Me.cidalmacen.HeaderText = "cidalmacen"
    Me.cidalmacen.Name = "cidalmacen"
    Me.cidalmacen.ReadOnly = True
    Me.cidalmacen.Visible = False
    '
    'ccodigoa01
    '
    Me.ccodigoa01.DataPropertyName = "ccodigoa01"
    Me.ccodigoa01.HeaderText = "ccodigoa01"
    Me.ccodigoa01.Name = "ccodigoa01"
    Me.ccodigoa01.ReadOnly = True
    Me.ccodigoa01.Visible = False
    '
    'cnombrea01
    '
    Me.cnombrea01.DataPropertyName = "cnombrea01"
    Me.cnombrea01.HeaderText = "cnombrea01"
    Me.cnombrea01.Name = "cnombrea01"
    Me.cnombrea01.ReadOnly = True
    Me.cnombrea01.Visible = False
    '
    'dgvUsuarios
    '
    Me.dgvUsuarios.AllowUserToAddRows = False
    Me.dgvUsuarios.AllowUserToDeleteRows = False
    Me.dgvUsuarios.BackgroundColor = System.Drawing.Color.White
    Me.dgvUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvUsuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.email, Me.para_to, Me.para_cc, Me.para_bcc, Me.iduser})
    Me.dgvUsuarios.Location = New System.Drawing.Point(291, 366)
    Me.dgvUsuarios.Name = "dgvUsuarios"
    Me.dgvUsuarios.ReadOnly = True
    Me.dgvUsuarios.RowHeadersVisible = False
    Me.dgvUsuarios.Size = New System.Drawing.Size(816, 72)
    Me.dgvUsuarios.TabIndex = 121
    '
    'nombre
    '
    Me.nombre.DataPropertyName = "nombre"
    Me.nombre.HeaderText = "USUARIOS"
    Me.nombre.Name = "nombre"
    Me.nombre.ReadOnly = True
    Me.nombre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'email
    '
    Me.email.DataPropertyName = "email"
    Me.email.HeaderText = "EMAIL"
    Me.email.Name = "email"
    Me.email.ReadOnly = True
    Me.email.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.email.Width = 150
    '
    'para_to
    '
    Me.para_to.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.para_to.HeaderText = "PARA"
    Me.para_to.Name = "para_to"
    Me.para_to.ReadOnly = True
    Me.para_to.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.para_to.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.para_to.Width = 40
    '
    'para_cc
    '
    Me.para_cc.HeaderText = "CC"
    Me.para_cc.Name = "para_cc"
    Me.para_cc.ReadOnly = True
    Me.para_cc.Width = 30
    '
    'para_bcc
    '
    Me.para_bcc.HeaderText = "CCO"
    Me.para_bcc.Name = "para_bcc"
    Me.para_bcc.ReadOnly = True
    Me.para_bcc.Width = 35
    '
    'iduser
    '
    Me.iduser.DataPropertyName = "iduser"
    Me.iduser.HeaderText = "iduser"
    Me.iduser.Name = "iduser"
    Me.iduser.ReadOnly = True
    Me.iduser.Visible = False
    '
    'Panel10
    '
    Me.Panel10.BackgroundImage = My.Resources.Resources.BarraA
    Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel10.Controls.Add(Me.lblcodigoa)
    Me.Panel10.Controls.Add(Me.Panel11)
    Me.Panel10.Controls.Add(Me.Label5)
    Me.Panel10.Location = New System.Drawing.Point(293, 152)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Size = New System.Drawing.Size(471, 19)
    Me.Panel10.TabIndex = 123
    '
    'lblcodigoa
    '
    Me.lblcodigoa.AutoSize = True
    Me.lblcodigoa.BackColor = System.Drawing.Color.Transparent
    Me.lblcodigoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblcodigoa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(182, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(20, Byte), Integer))
    Me.lblcodigoa.Location = New System.Drawing.Point(154, -7)
    Me.lblcodigoa.Name = "lblcodigoa"
    Me.lblcodigoa.Size = New System.Drawing.Size(8, 11)
    Me.lblcodigoa.TabIndex = 127
    Me.lblcodigoa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'Panel11
    '
    Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel11.Location = New System.Drawing.Point(88, 27)
    Me.Panel11.Name = "Panel11"
    Me.Panel11.Size = New System.Drawing.Size(29, 21)
    Me.Panel11.TabIndex = 120
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.Location = New System.Drawing.Point(154, 38)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(38, 13)
    Me.Label5.TabIndex = 0
    Me.Label5.Text = "Almacen"
    '
    'FrmRpAlm01
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1122, 545)
    Me.Controls.Add(Me.Panel10)
    Me.Controls.Add(Me.dgvUsuarios)
    Me.Controls.Add(Me.dgvProductos)
    Me.Controls.Add(Me.Panel9)
    Me.Controls.Add(Me.Panel8)
    Me.Controls.Add(Me.Panel4)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Panel5)
    Me.Controls.Add(Me.pnlMenu)
    Me.Controls.Add(Me.pnlMsg)
    Me.Name = "FrmRpAlm01"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Productos con Maximos y Minimos"
    Me.pnlMsg.ResumeLayout(False)
    Me.pnlMsg.PerformLayout()
    CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnlMenu.ResumeLayout(False)
    Me.pnlMenu.PerformLayout()
    Me.tstMenu.ResumeLayout(False)
    Me.tstMenu.PerformLayout()
    Me.Panel5.ResumeLayout(False)
    Me.Panel5.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    Me.Panel4.ResumeLayout(False)
    Me.Panel4.PerformLayout()
    Me.Panel8.ResumeLayout(False)
    Me.Panel8.PerformLayout()
    Me.Panel9.ResumeLayout(False)
    Me.Panel9.PerformLayout()
    CType(Me.dgvProductos, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel10.ResumeLayout(False)
    Me.Panel10.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents pnlMenu As System.Windows.Forms.Panel
  Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
  Friend WithEvents tstSustituir As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
  Friend WithEvents pnlMsg As System.Windows.Forms.Panel
  Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
  Friend WithEvents lblMensajes As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Panel5 As System.Windows.Forms.Panel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents Panel6 As System.Windows.Forms.Panel
  Friend WithEvents txtmaximo As System.Windows.Forms.TextBox
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents Panel7 As System.Windows.Forms.Panel
  Friend WithEvents txtminimo As System.Windows.Forms.TextBox
  Friend WithEvents Panel8 As System.Windows.Forms.Panel
  Friend WithEvents Panel9 As System.Windows.Forms.Panel
  Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
  Friend WithEvents dgvProductos As System.Windows.Forms.DataGridView
  Friend WithEvents dgvUsuarios As System.Windows.Forms.DataGridView
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Panel10 As System.Windows.Forms.Panel
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Panel11 As System.Windows.Forms.Panel
  Friend WithEvents cidprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ccodigop01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cnombrep01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Existencias As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cexisten01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cexisten02 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cidalmacen As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ccodigoa01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cnombrea01 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Panel12 As System.Windows.Forms.Panel
  Friend WithEvents txtnoma As System.Windows.Forms.TextBox
  Friend WithEvents lblcodigoa As System.Windows.Forms.Label
  Friend WithEvents nombre As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents email As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents para_to As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents para_cc As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents para_bcc As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents iduser As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
