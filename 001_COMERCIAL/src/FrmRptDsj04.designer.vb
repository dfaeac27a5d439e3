Namespace COMERCIAL
Partial Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PnlRango = New System.Windows.Forms.Panel
        Me.gbSemana = New System.Windows.Forms.GroupBox
        Me.cbSemanaFin = New System.Windows.Forms.ComboBox
        Me.cbSemanaIni = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkSemana = New System.Windows.Forms.CheckBox
        Me.gb0 = New System.Windows.Forms.GroupBox
        Me.DgvReporte = New System.Windows.Forms.DataGridView
        Me.txtFolioFinId = New System.Windows.Forms.TextBox
        Me.txtFolioIniId = New System.Windows.Forms.TextBox
        Me.btnFolioFin = New System.Windows.Forms.Button
        Me.btnFolioIni = New System.Windows.Forms.Button
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtFolioFin = New System.Windows.Forms.TextBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.txtFolioIni = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.chkOP = New System.Windows.Forms.CheckBox
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.PicMsg = New System.Windows.Forms.PictureBox
        Me.LblInfo = New System.Windows.Forms.Label
        Me.gb3 = New System.Windows.Forms.GroupBox
        Me.txtTipoFinId = New System.Windows.Forms.TextBox
        Me.txtTipoIniId = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTipoFin = New System.Windows.Forms.Button
        Me.btnTipoIni = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtTipoFin = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtTipoIni = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.chkTipo = New System.Windows.Forms.CheckBox
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.txtUsuarioFinId = New System.Windows.Forms.TextBox
        Me.txtUsuarioIniId = New System.Windows.Forms.TextBox
        Me.btnUsuarioFin = New System.Windows.Forms.Button
        Me.btnUsuarioIni = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtUsuarioFin = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtUsuarioIni = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkUsuario = New System.Windows.Forms.CheckBox
        Me.gb2 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker
        Me.dtpFechaIni = New System.Windows.Forms.DateTimePicker
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkFecha = New System.Windows.Forms.CheckBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.lblTitulo = New System.Windows.Forms.Label
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PnlRango.SuspendLayout()
        Me.gbSemana.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gb0.SuspendLayout()
        CType(Me.DgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gb1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRango.Controls.Add(Me.gbSemana)
        Me.PnlRango.Controls.Add(Me.gb0)
        Me.PnlRango.Controls.Add(Me.pnlMsg)
        Me.PnlRango.Controls.Add(Me.gb3)
        Me.PnlRango.Controls.Add(Me.gb1)
        Me.PnlRango.Controls.Add(Me.gb2)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(-421, 3)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(0, 0)
        Me.PnlRango.TabIndex = 20
        Me.PnlRango.Visible = False
        '
        'gbSemana
        '
        Me.gbSemana.Controls.Add(Me.cbSemanaFin)
        Me.gbSemana.Controls.Add(Me.cbSemanaIni)
        Me.gbSemana.Controls.Add(Me.Label1)
        Me.gbSemana.Controls.Add(Me.Label2)
        Me.gbSemana.Controls.Add(Me.Panel1)
        Me.gbSemana.Location = New System.Drawing.Point(207, 188)
        Me.gbSemana.Name = "gbSemana"
        Me.gbSemana.Size = New System.Drawing.Size(0, 0)
        Me.gbSemana.TabIndex = 21
        Me.gbSemana.TabStop = False
        '
        'cbSemanaFin
        '
        Me.cbSemanaFin.FormattingEnabled = True
        Me.cbSemanaFin.Location = New System.Drawing.Point(93, -8)
        Me.cbSemanaFin.Name = "cbSemanaFin"
        Me.cbSemanaFin.Size = New System.Drawing.Size(0, 0)
        Me.cbSemanaFin.TabIndex = 9
        '
        'cbSemanaIni
        '
        Me.cbSemanaIni.FormattingEnabled = True
        Me.cbSemanaIni.Location = New System.Drawing.Point(93, 3)
        Me.cbSemanaIni.Name = "cbSemanaIni"
        Me.cbSemanaIni.Size = New System.Drawing.Size(0, 0)
        Me.cbSemanaIni.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 0)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Semana final:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 0)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Semana inicial:"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.chkSemana)
        Me.Panel1.Location = New System.Drawing.Point(-4, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 0)
        Me.Panel1.TabIndex = 313
        '
        'chkSemana
        '
        Me.chkSemana.BackColor = System.Drawing.Color.Transparent
        Me.chkSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSemana.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkSemana.Location = New System.Drawing.Point(220, 3)
        Me.chkSemana.Name = "chkSemana"
        Me.chkSemana.Size = New System.Drawing.Size(0, 0)
        Me.chkSemana.TabIndex = 32
        Me.chkSemana.Text = "Rango por semana"
        Me.chkSemana.UseVisualStyleBackColor = False
        '
        'gb0
        '
        Me.gb0.Controls.Add(Me.DgvReporte)
        Me.gb0.Controls.Add(Me.txtFolioFinId)
        Me.gb0.Controls.Add(Me.txtFolioIniId)
        Me.gb0.Controls.Add(Me.btnFolioFin)
        Me.gb0.Controls.Add(Me.btnFolioIni)
        Me.gb0.Controls.Add(Me.Panel15)
        Me.gb0.Controls.Add(Me.txtFolioFin)
        Me.gb0.Controls.Add(Me.Panel16)
        Me.gb0.Controls.Add(Me.txtFolioIni)
        Me.gb0.Controls.Add(Me.Label10)
        Me.gb0.Controls.Add(Me.Label11)
        Me.gb0.Controls.Add(Me.Panel17)
        Me.gb0.Location = New System.Drawing.Point(-1371, -1295)
        Me.gb0.Name = "gb0"
        Me.gb0.Size = New System.Drawing.Size(0, 0)
        Me.gb0.TabIndex = 6
        Me.gb0.TabStop = False
        '
        'DgvReporte
        '
        Me.DgvReporte.AllowUserToAddRows = False
        Me.DgvReporte.AllowUserToDeleteRows = False
        Me.DgvReporte.AllowUserToResizeColumns = False
        Me.DgvReporte.AllowUserToResizeRows = False
        Me.DgvReporte.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvReporte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvReporte.Location = New System.Drawing.Point(-1698, 54)
        Me.DgvReporte.Name = "DgvReporte"
        Me.DgvReporte.RowHeadersVisible = False
        Me.DgvReporte.RowHeadersWidth = 25
        Me.DgvReporte.Size = New System.Drawing.Size(0, 0)
        Me.DgvReporte.TabIndex = 2
        Me.DgvReporte.Visible = False
        '
        'txtFolioFinId
        '
        Me.txtFolioFinId.Location = New System.Drawing.Point(-1194, 286)
        Me.txtFolioFinId.Name = "txtFolioFinId"
        Me.txtFolioFinId.Size = New System.Drawing.Size(0, 0)
        Me.txtFolioFinId.TabIndex = 3
        Me.txtFolioFinId.Visible = False
        '
        'txtFolioIniId
        '
        Me.txtFolioIniId.Location = New System.Drawing.Point(1534, -323)
        Me.txtFolioIniId.Name = "txtFolioIniId"
        Me.txtFolioIniId.Size = New System.Drawing.Size(0, 0)
        Me.txtFolioIniId.TabIndex = 0
        Me.txtFolioIniId.Visible = False
        '
        'btnFolioFin
        '
        Me.btnFolioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioFin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFolioFin.Location = New System.Drawing.Point(1545, 309)
        Me.btnFolioFin.Name = "btnFolioFin"
        Me.btnFolioFin.Size = New System.Drawing.Size(0, 0)
        Me.btnFolioFin.TabIndex = 25
        Me.btnFolioFin.Text = "F3"
        Me.btnFolioFin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFolioFin.UseVisualStyleBackColor = True
        '
        'btnFolioIni
        '
        Me.btnFolioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioIni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFolioIni.Location = New System.Drawing.Point(1372, -946)
        Me.btnFolioIni.Name = "btnFolioIni"
        Me.btnFolioIni.Size = New System.Drawing.Size(0, 0)
        Me.btnFolioIni.TabIndex = 17
        Me.btnFolioIni.Text = "F3"
        Me.btnFolioIni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFolioIni.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(-1210, 280)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(0, 0)
        Me.Panel15.TabIndex = 9
        '
        'txtFolioFin
        '
        Me.txtFolioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFin.Location = New System.Drawing.Point(-606, 307)
        Me.txtFolioFin.Name = "txtFolioFin"
        Me.txtFolioFin.Size = New System.Drawing.Size(0, 0)
        Me.txtFolioFin.TabIndex = 24
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(1378, -1834)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(0, 0)
        Me.Panel16.TabIndex = 12
        '
        'txtFolioIni
        '
        Me.txtFolioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioIni.Location = New System.Drawing.Point(798, -1794)
        Me.txtFolioIni.Name = "txtFolioIni"
        Me.txtFolioIni.Size = New System.Drawing.Size(0, 0)
        Me.txtFolioIni.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(525, -1839)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 0)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Folio final:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(1140, -1830)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 0)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Folio inicial:"
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Controls.Add(Me.chkOP)
        Me.Panel17.Location = New System.Drawing.Point(-902, -1168)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(0, 0)
        Me.Panel17.TabIndex = 24
        '
        'chkOP
        '
        Me.chkOP.BackColor = System.Drawing.Color.Transparent
        Me.chkOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkOP.Location = New System.Drawing.Point(-1086, 6)
        Me.chkOP.Name = "chkOP"
        Me.chkOP.Size = New System.Drawing.Size(0, 0)
        Me.chkOP.TabIndex = 27
        Me.chkOP.Text = "Rango por folio OP"
        Me.chkOP.UseVisualStyleBackColor = False
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(1140, -1788)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(0, 0)
        Me.pnlMsg.TabIndex = 313
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(3, 3)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(0, 0)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicMsg.TabIndex = 333
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(17, 9)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 0)
        Me.LblInfo.TabIndex = 332
        Me.LblInfo.Text = "a"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.txtTipoFinId)
        Me.gb3.Controls.Add(Me.txtTipoIniId)
        Me.gb3.Controls.Add(Me.Label3)
        Me.gb3.Controls.Add(Me.btnTipoFin)
        Me.gb3.Controls.Add(Me.btnTipoIni)
        Me.gb3.Controls.Add(Me.Panel8)
        Me.gb3.Controls.Add(Me.txtTipoFin)
        Me.gb3.Controls.Add(Me.Panel9)
        Me.gb3.Controls.Add(Me.txtTipoIni)
        Me.gb3.Controls.Add(Me.Label5)
        Me.gb3.Controls.Add(Me.Label6)
        Me.gb3.Controls.Add(Me.Panel5)
        Me.gb3.Location = New System.Drawing.Point(-1070, -397)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(0, 0)
        Me.gb3.TabIndex = 313
        Me.gb3.TabStop = False
        '
        'txtTipoFinId
        '
        Me.txtTipoFinId.Location = New System.Drawing.Point(-1231, -378)
        Me.txtTipoFinId.Name = "txtTipoFinId"
        Me.txtTipoFinId.Size = New System.Drawing.Size(0, 0)
        Me.txtTipoFinId.TabIndex = 43
        Me.txtTipoFinId.Visible = False
        '
        'txtTipoIniId
        '
        Me.txtTipoIniId.Location = New System.Drawing.Point(1400, -363)
        Me.txtTipoIniId.Name = "txtTipoIniId"
        Me.txtTipoIniId.Size = New System.Drawing.Size(0, 0)
        Me.txtTipoIniId.TabIndex = 40
        Me.txtTipoIniId.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1394, -338)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 0)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Tipo final:"
        '
        'btnTipoFin
        '
        Me.btnTipoFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnTipoFin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTipoFin.Location = New System.Drawing.Point(1070, -6)
        Me.btnTipoFin.Name = "btnTipoFin"
        Me.btnTipoFin.Size = New System.Drawing.Size(0, 0)
        Me.btnTipoFin.TabIndex = 18
        Me.btnTipoFin.Text = "F3"
        Me.btnTipoFin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTipoFin.UseVisualStyleBackColor = True
        '
        'btnTipoIni
        '
        Me.btnTipoIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnTipoIni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTipoIni.Location = New System.Drawing.Point(798, 659)
        Me.btnTipoIni.Name = "btnTipoIni"
        Me.btnTipoIni.Size = New System.Drawing.Size(0, 0)
        Me.btnTipoIni.TabIndex = 44
        Me.btnTipoIni.Text = "F3"
        Me.btnTipoIni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTipoIni.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(1530, -448)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(0, 0)
        Me.Panel8.TabIndex = 28
        '
        'txtTipoFin
        '
        Me.txtTipoFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipoFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipoFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoFin.Location = New System.Drawing.Point(2009, 1030)
        Me.txtTipoFin.Name = "txtTipoFin"
        Me.txtTipoFin.Size = New System.Drawing.Size(0, 0)
        Me.txtTipoFin.TabIndex = 42
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-1599, -311)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(0, 0)
        Me.Panel9.TabIndex = 9
        '
        'txtTipoIni
        '
        Me.txtTipoIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipoIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipoIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTipoIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoIni.Location = New System.Drawing.Point(-1195, -345)
        Me.txtTipoIni.Name = "txtTipoIni"
        Me.txtTipoIni.Size = New System.Drawing.Size(0, 0)
        Me.txtTipoIni.TabIndex = 46
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(-1019, -338)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 0)
        Me.Label5.TabIndex = 343
        Me.Label5.Text = "Actividad fin:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(342, -335)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 0)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Tipo inicial:"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.chkTipo)
        Me.Panel5.Location = New System.Drawing.Point(-2103, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(0, 0)
        Me.Panel5.TabIndex = 343
        '
        'chkTipo
        '
        Me.chkTipo.BackColor = System.Drawing.Color.Transparent
        Me.chkTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTipo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkTipo.Location = New System.Drawing.Point(525, 6)
        Me.chkTipo.Name = "chkTipo"
        Me.chkTipo.Size = New System.Drawing.Size(0, 0)
        Me.chkTipo.TabIndex = 31
        Me.chkTipo.Text = "Rango por tipo de cupón"
        Me.chkTipo.UseVisualStyleBackColor = False
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.txtUsuarioFinId)
        Me.gb1.Controls.Add(Me.txtUsuarioIniId)
        Me.gb1.Controls.Add(Me.btnUsuarioFin)
        Me.gb1.Controls.Add(Me.btnUsuarioIni)
        Me.gb1.Controls.Add(Me.Panel7)
        Me.gb1.Controls.Add(Me.txtUsuarioFin)
        Me.gb1.Controls.Add(Me.Panel6)
        Me.gb1.Controls.Add(Me.txtUsuarioIni)
        Me.gb1.Controls.Add(Me.Label19)
        Me.gb1.Controls.Add(Me.Label13)
        Me.gb1.Controls.Add(Me.Panel4)
        Me.gb1.Location = New System.Drawing.Point(-903, -1140)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(0, 0)
        Me.gb1.TabIndex = 5
        Me.gb1.TabStop = False
        '
        'txtUsuarioFinId
        '
        Me.txtUsuarioFinId.Location = New System.Drawing.Point(-1248, -1272)
        Me.txtUsuarioFinId.Name = "txtUsuarioFinId"
        Me.txtUsuarioFinId.Size = New System.Drawing.Size(0, 0)
        Me.txtUsuarioFinId.TabIndex = 27
        Me.txtUsuarioFinId.Visible = False
        '
        'txtUsuarioIniId
        '
        Me.txtUsuarioIniId.Location = New System.Drawing.Point(1400, -1248)
        Me.txtUsuarioIniId.Name = "txtUsuarioIniId"
        Me.txtUsuarioIniId.Size = New System.Drawing.Size(0, 0)
        Me.txtUsuarioIniId.TabIndex = 25
        Me.txtUsuarioIniId.Visible = False
        '
        'btnUsuarioFin
        '
        Me.btnUsuarioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnUsuarioFin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUsuarioFin.Location = New System.Drawing.Point(1132, -635)
        Me.btnUsuarioFin.Name = "btnUsuarioFin"
        Me.btnUsuarioFin.Size = New System.Drawing.Size(0, 0)
        Me.btnUsuarioFin.TabIndex = 33
        Me.btnUsuarioFin.Text = "F3"
        Me.btnUsuarioFin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUsuarioFin.UseVisualStyleBackColor = True
        '
        'btnUsuarioIni
        '
        Me.btnUsuarioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnUsuarioIni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUsuarioIni.Location = New System.Drawing.Point(235, -1228)
        Me.btnUsuarioIni.Name = "btnUsuarioIni"
        Me.btnUsuarioIni.Size = New System.Drawing.Size(0, 0)
        Me.btnUsuarioIni.TabIndex = 10
        Me.btnUsuarioIni.Text = "F3"
        Me.btnUsuarioIni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUsuarioIni.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(-1178, -1135)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(0, 0)
        Me.Panel7.TabIndex = 313
        '
        'txtUsuarioFin
        '
        Me.txtUsuarioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtUsuarioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUsuarioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuarioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioFin.Location = New System.Drawing.Point(1198, -1191)
        Me.txtUsuarioFin.Name = "txtUsuarioFin"
        Me.txtUsuarioFin.Size = New System.Drawing.Size(0, 0)
        Me.txtUsuarioFin.TabIndex = 26
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(235, -1177)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(0, 0)
        Me.Panel6.TabIndex = 3
        '
        'txtUsuarioIni
        '
        Me.txtUsuarioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtUsuarioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUsuarioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuarioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuarioIni.Location = New System.Drawing.Point(242, -1167)
        Me.txtUsuarioIni.Name = "txtUsuarioIni"
        Me.txtUsuarioIni.Size = New System.Drawing.Size(0, 0)
        Me.txtUsuarioIni.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(344, -1161)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 0)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Usuario final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(-1860, -1220)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 0)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Usuario inicial:"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.chkUsuario)
        Me.Panel4.Location = New System.Drawing.Point(-1178, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(0, 0)
        Me.Panel4.TabIndex = 24
        '
        'chkUsuario
        '
        Me.chkUsuario.BackColor = System.Drawing.Color.Transparent
        Me.chkUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsuario.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkUsuario.Location = New System.Drawing.Point(-905, 335)
        Me.chkUsuario.Name = "chkUsuario"
        Me.chkUsuario.Size = New System.Drawing.Size(0, 0)
        Me.chkUsuario.TabIndex = 30
        Me.chkUsuario.Text = "Rango por usuario"
        Me.chkUsuario.UseVisualStyleBackColor = False
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.Label21)
        Me.gb2.Controls.Add(Me.Label20)
        Me.gb2.Controls.Add(Me.dtpFechaFin)
        Me.gb2.Controls.Add(Me.dtpFechaIni)
        Me.gb2.Controls.Add(Me.Panel3)
        Me.gb2.Location = New System.Drawing.Point(-606, -18)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(0, 0)
        Me.gb2.TabIndex = 10
        Me.gb2.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(-584, 335)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 0)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Fecha final:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(-692, 267)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(0, 0)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Fecha inicial:"
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFin.Location = New System.Drawing.Point(-1215, 4)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(0, 0)
        Me.dtpFechaFin.TabIndex = 29
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIni.Location = New System.Drawing.Point(-1009, -65)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(0, 0)
        Me.dtpFechaIni.TabIndex = 273
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.chkFecha)
        Me.Panel3.Location = New System.Drawing.Point(334, 335)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(0, 0)
        Me.Panel3.TabIndex = 313
        '
        'chkFecha
        '
        Me.chkFecha.BackColor = System.Drawing.Color.Transparent
        Me.chkFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFecha.Location = New System.Drawing.Point(334, 161)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(0, 0)
        Me.chkFecha.TabIndex = 32
        Me.chkFecha.Text = "Rango por fecha"
        Me.chkFecha.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.lblTitulo)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(-468, -1841)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(0, 0)
        Me.Panel13.TabIndex = 330
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblTitulo.Location = New System.Drawing.Point(-271, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(0, 0)
        Me.lblTitulo.TabIndex = 51
        Me.lblTitulo.Text = "Bitácora de cupones."
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(1399, 374)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.Size = New System.Drawing.Size(0, 0)
        Me.ToolStrip6.TabIndex = 36
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(0, 0)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(0, 0)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(0, 0)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 385
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn2.HeaderText = "Folio OP"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Proceso"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Operación"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ticket"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Concepto"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tipo cupón"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'FrmRptDsj04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1158, -609)
        Me.Controls.Add(Me.PnlRango)
        Me.Name = "FrmRptDsj04"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.PnlRango.ResumeLayout(False)
        Me.PnlRango.PerformLayout()
        Me.gbSemana.ResumeLayout(False)
        Me.gbSemana.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.gb0.ResumeLayout(False)
        Me.gb0.PerformLayout()
        CType(Me.DgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb3.ResumeLayout(False)
        Me.gb3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.gb2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
