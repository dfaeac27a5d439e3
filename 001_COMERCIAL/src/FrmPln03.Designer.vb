Namespace COMERCIAL
Partial Class FrmPln03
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPln03))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TstEmbarque = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gbOP = New System.Windows.Forms.GroupBox()
        Me.txtFolioFinId = New System.Windows.Forms.TextBox()
        Me.txtFolioIniId = New System.Windows.Forms.TextBox()
        Me.btnFolioFin = New System.Windows.Forms.Button()
        Me.btnFolioIni = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtFolioFin = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtFolioIni = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.NumUpDownFrec = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpMapa = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rdbGeneral = New System.Windows.Forms.RadioButton()
        Me.rdbDetalle = New System.Windows.Forms.RadioButton()
        Me.cmbProceso = New System.Windows.Forms.ComboBox()
        Me.CmbTurno = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.DgvMapa = New System.Windows.Forms.DataGridView()
        Me.clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vInef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.azw = New System.Windows.Forms.Label()
        Me.dgvFechas = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEliminar = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.c1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbOP.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumUpDownFrec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DgvMapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvFechas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PictureBox2)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(217, -1)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(350, 31)
        Me.pnlMsg.TabIndex = 14
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = My.Resources.Resources.loading
        Me.PictureBox2.Location = New System.Drawing.Point(5, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(59, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(59, 7)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(78, 13)
        Me.LblInfo.TabIndex = 0
        Me.LblInfo.Text = "asde"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(-1, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1596, 31)
        Me.Panel1.TabIndex = 15
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TstEmbarque, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(-1, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1597, 39)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 38
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TstEmbarque
        '
        Me.TstEmbarque.ForeColor = System.Drawing.Color.Black
        Me.TstEmbarque.Image = My.Resources.Resources.aceptar
        Me.TstEmbarque.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TstEmbarque.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TstEmbarque.Name = "TstEmbarque"
        Me.TstEmbarque.Size = New System.Drawing.Size(107, 36)
        Me.TstEmbarque.Text = "Aceptar"
        Me.TstEmbarque.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TstEmbarque.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.TstEmbarque.ToolTipText = "Aceptar"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.cancelar
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(110, 36)
        Me.ToolStripButton1.Text = "Eliminar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolStripButton1.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(85, 36)
        Me.tstSalir.Text = "  Salir "
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gbOP)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1596, 184)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        '
        'gbOP
        '
        Me.gbOP.Controls.Add(Me.txtFolioFinId)
        Me.gbOP.Controls.Add(Me.txtFolioIniId)
        Me.gbOP.Controls.Add(Me.btnFolioFin)
        Me.gbOP.Controls.Add(Me.btnFolioIni)
        Me.gbOP.Controls.Add(Me.txtFolioFin)
        Me.gbOP.Controls.Add(Me.Panel13)
        Me.gbOP.Controls.Add(Me.txtFolioIni)
        Me.gbOP.Controls.Add(Me.Panel14)
        Me.gbOP.Controls.Add(Me.Label14)
        Me.gbOP.Controls.Add(Me.Label15)
        Me.gbOP.Location = New System.Drawing.Point(853, 7)
        Me.gbOP.Name = "gbOP"
        Me.gbOP.Size = New System.Drawing.Size(375, 46)
        Me.gbOP.TabIndex = 0
        Me.gbOP.TabStop = False
        Me.gbOP.Text = "Órden de Producción"
        '
        'txtFolioFinId
        '
        Me.txtFolioFinId.Location = New System.Drawing.Point(506, 15)
        Me.txtFolioFinId.Name = "txtFolioFinId"
        Me.txtFolioFinId.Size = New System.Drawing.Size(76, 20)
        Me.txtFolioFinId.TabIndex = 78
        Me.txtFolioFinId.Visible = False
        '
        'txtFolioIniId
        '
        Me.txtFolioIniId.Location = New System.Drawing.Point(428, 15)
        Me.txtFolioIniId.Name = "txtFolioIniId"
        Me.txtFolioIniId.Size = New System.Drawing.Size(72, 20)
        Me.txtFolioIniId.TabIndex = 76
        Me.txtFolioIniId.Visible = False
        '
        'btnFolioFin
        '
        Me.btnFolioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioFin.Location = New System.Drawing.Point(331, 15)
        Me.btnFolioFin.Name = "btnFolioFin"
        Me.btnFolioFin.Size = New System.Drawing.Size(39, 18)
        Me.btnFolioFin.TabIndex = 73
        Me.btnFolioFin.Text = "F3"
        Me.btnFolioFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioFin.UseVisualStyleBackColor = True
        '
        'btnFolioIni
        '
        Me.btnFolioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioIni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioIni.Location = New System.Drawing.Point(108, 15)
        Me.btnFolioIni.Name = "btnFolioIni"
        Me.btnFolioIni.Size = New System.Drawing.Size(50, 18)
        Me.btnFolioIni.TabIndex = 72
        Me.btnFolioIni.Text = "F3"
        Me.btnFolioIni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioIni.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Location = New System.Drawing.Point(246, 12)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(84, 23)
        Me.Panel13.TabIndex = 75
        '
        'txtFolioFin
        '
        Me.txtFolioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFin.Location = New System.Drawing.Point(248, 17)
        Me.txtFolioFin.Name = "txtFolioFin"
        Me.txtFolioFin.Size = New System.Drawing.Size(79, 14)
        Me.txtFolioFin.TabIndex = 74
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Location = New System.Drawing.Point(29, 12)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(81, 23)
        Me.Panel14.TabIndex = 72
        '
        'txtFolioIni
        '
        Me.txtFolioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioIni.Location = New System.Drawing.Point(31, 17)
        Me.txtFolioIni.Name = "txtFolioIni"
        Me.txtFolioIni.Size = New System.Drawing.Size(75, 14)
        Me.txtFolioIni.TabIndex = 71
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(174, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 14)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Folio final:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(28, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 14)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Folio inicial:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.NumUpDownFrec)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.dtpMapa)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(751, -1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(97, 51)
        Me.GroupBox4.TabIndex = 37
        Me.GroupBox4.TabStop = False
        '
        'NumUpDownFrec
        '
        Me.NumUpDownFrec.Location = New System.Drawing.Point(13, 0)
        Me.NumUpDownFrec.Name = "NumUpDownFrec"
        Me.NumUpDownFrec.Size = New System.Drawing.Size(44, 20)
        Me.NumUpDownFrec.TabIndex = 4
        Me.NumUpDownFrec.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(55, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Revisar"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(58, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Min."
        '
        'dtpMapa
        '
        Me.dtpMapa.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpMapa.Location = New System.Drawing.Point(58, 0)
        Me.dtpMapa.Name = "dtpMapa"
        Me.dtpMapa.Size = New System.Drawing.Size(39, 20)
        Me.dtpMapa.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, -3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Fechas"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.rdbGeneral)
        Me.GroupBox3.Controls.Add(Me.rdbDetalle)
        Me.GroupBox3.Controls.Add(Me.cmbProceso)
        Me.GroupBox3.Controls.Add(Me.CmbTurno)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(252, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(502, 48)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filtro"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(334, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(167, 56)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Desplegar por"
        '
        'rdbGeneral
        '
        Me.rdbGeneral.AutoSize = True
        Me.rdbGeneral.Location = New System.Drawing.Point(422, 3)
        Me.rdbGeneral.Name = "rdbGeneral"
        Me.rdbGeneral.Size = New System.Drawing.Size(79, 17)
        Me.rdbGeneral.TabIndex = 4
        Me.rdbGeneral.Text = "Día"
        Me.rdbGeneral.UseVisualStyleBackColor = True
        '
        'rdbDetalle
        '
        Me.rdbDetalle.AutoSize = True
        Me.rdbDetalle.Checked = True
        Me.rdbDetalle.Location = New System.Drawing.Point(422, 19)
        Me.rdbDetalle.Name = "rdbDetalle"
        Me.rdbDetalle.Size = New System.Drawing.Size(71, 17)
        Me.rdbDetalle.TabIndex = 15
        Me.rdbDetalle.TabStop = True
        Me.rdbDetalle.Text = "Ciclo"
        Me.rdbDetalle.UseVisualStyleBackColor = True
        '
        'cmbProceso
        '
        Me.cmbProceso.BackColor = System.Drawing.SystemColors.Control
        Me.cmbProceso.DisplayMember = "Nombre"
        Me.cmbProceso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProceso.FormattingEnabled = True
        Me.cmbProceso.Location = New System.Drawing.Point(139, 15)
        Me.cmbProceso.Name = "cmbProceso"
        Me.cmbProceso.Size = New System.Drawing.Size(197, 21)
        Me.cmbProceso.TabIndex = 1
        Me.cmbProceso.ValueMember = "Clave"
        '
        'CmbTurno
        '
        Me.CmbTurno.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTurno.DisplayMember = "Nombregrup"
        Me.CmbTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTurno.FormattingEnabled = True
        Me.CmbTurno.Location = New System.Drawing.Point(86, 29)
        Me.CmbTurno.Name = "CmbTurno"
        Me.CmbTurno.Size = New System.Drawing.Size(250, 13)
        Me.CmbTurno.TabIndex = 10
        Me.CmbTurno.ValueMember = "idturno"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(35, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Procesos"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 30)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Jornada productiva"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel12)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Panel11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Panel10)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Location = New System.Drawing.Point(762, 59)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 110)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Indicadores"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(13, 27)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1, 10)
        Me.Panel12.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(65, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(212, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Días programados de Producción"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(13, 43)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(66, 14)
        Me.Panel11.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Línea de Ensamble"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Gold
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(13, 61)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(66, 14)
        Me.Panel10.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(65, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(212, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Días programados de Producción"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(13, 14)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(66, 14)
        Me.Panel6.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(65, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Retrasado"
        Me.Label6.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(13, 79)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(66, 13)
        Me.Panel2.TabIndex = 15
        Me.Panel2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(65, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Mantenimiento"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(13, 59)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(66, 14)
        Me.Panel5.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "No Laboral"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(13, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(66, 13)
        Me.Panel4.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(65, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Fin de semana"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(13, 27)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(66, 10)
        Me.Panel3.TabIndex = 7
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel9)
        Me.GroupBox5.Controls.Add(Me.DgvMapa)
        Me.GroupBox5.Controls.Add(Me.Panel8)
        Me.GroupBox5.Controls.Add(Me.dgvFechas)
        Me.GroupBox5.Controls.Add(Me.Panel7)
        Me.GroupBox5.Controls.Add(Me.HScrollBar1)
        Me.GroupBox5.Location = New System.Drawing.Point(-6, 259)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1610, 513)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(223, 76)
        Me.Panel9.TabIndex = 32
        '
        'DgvMapa
        '
        Me.DgvMapa.AllowUserToAddRows = False
        Me.DgvMapa.AllowUserToDeleteRows = False
        Me.DgvMapa.AllowUserToResizeColumns = False
        Me.DgvMapa.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.DgvMapa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvMapa.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvMapa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvMapa.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvMapa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvMapa.ColumnHeadersHeight = 44
        Me.DgvMapa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvMapa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clave, Me.descrip, Me.vInef})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMapa.DefaultCellStyle = DataGridViewCellStyle15
        Me.DgvMapa.Location = New System.Drawing.Point(0, 57)
        Me.DgvMapa.Name = "DgvMapa"
        Me.DgvMapa.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMapa.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DgvMapa.RowHeadersVisible = False
        Me.DgvMapa.RowHeadersWidth = 51
        Me.DgvMapa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvMapa.Size = New System.Drawing.Size(1528, 398)
        Me.DgvMapa.TabIndex = 14
        '
        'clave
        '
        Me.clave.DataPropertyName = "clave"
        Me.clave.Frozen = True
        Me.clave.HeaderText = "Ord Prod"
        Me.clave.Name = "clave"
        Me.clave.ReadOnly = True
        Me.clave.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clave.Width = 60
        '
        'descrip
        '
        Me.descrip.DataPropertyName = "Nombre"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.descrip.DefaultCellStyle = DataGridViewCellStyle17
        Me.descrip.Frozen = True
        Me.descrip.HeaderText = "Centros de Trabajo"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = True
        Me.descrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.descrip.Width = 300
        '
        'vInef
        '
        Me.vInef.DataPropertyName = "V_inef"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.vInef.DefaultCellStyle = DataGridViewCellStyle16
        Me.vInef.Frozen = True
        Me.vInef.HeaderText = "Operación"
        Me.vInef.Name = "vInef"
        Me.vInef.ReadOnly = True
        Me.vInef.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.vInef.Width = 130
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.azw)
        Me.Panel8.Location = New System.Drawing.Point(1319, 5)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(283, 33)
        Me.Panel8.TabIndex = 22
        '
        'azw
        '
        Me.azw.AutoSize = True
        Me.azw.BackColor = System.Drawing.Color.Transparent
        Me.azw.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.azw.ForeColor = System.Drawing.Color.SteelBlue
        Me.azw.Location = New System.Drawing.Point(6, 8)
        Me.azw.Name = "lblPestaña"
        Me.azw.Size = New System.Drawing.Size(275, 22)
        Me.azw.TabIndex = 1
        Me.azw.Text = "Mapeo de producción"
        '
        'dgvFechas
        '
        Me.dgvFechas.AllowUserToAddRows = False
        Me.dgvFechas.AllowUserToDeleteRows = False
        Me.dgvFechas.AllowUserToResizeColumns = False
        Me.dgvFechas.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgvFechas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFechas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFechas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFechas.ColumnHeadersHeight = 22
        Me.dgvFechas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvFechas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.c1, Me.c2, Me.c3})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFechas.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFechas.Location = New System.Drawing.Point(6, 38)
        Me.dgvFechas.MultiSelect = False
        Me.dgvFechas.Name = "dgvFechas"
        Me.dgvFechas.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFechas.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvFechas.RowHeadersVisible = False
        Me.dgvFechas.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvFechas.Size = New System.Drawing.Size(1532, 455)
        Me.dgvFechas.TabIndex = 19
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Button2)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.ForeColor = System.Drawing.SystemColors.Control
        Me.Panel7.Location = New System.Drawing.Point(1293, 493)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(315, 19)
        Me.Panel7.TabIndex = 21
        Me.Panel7.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(287, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 15)
        Me.Button2.TabIndex = 1
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(0, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(19, 15)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(4, 496)
        Me.HScrollBar1.Minimum = -5
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(1534, 15)
        Me.HScrollBar1.TabIndex = 20
        Me.HScrollBar1.Value = 1
        Me.HScrollBar1.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNuevo, Me.mnuEliminar})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(140, 59)
        '
        'mnuNuevo
        '
        Me.mnuNuevo.Image = My.Resources.Resources.insertar
        Me.mnuNuevo.Name = "mnuNuevo"
        Me.mnuNuevo.Size = New System.Drawing.Size(139, 28)
        Me.mnuNuevo.Text = "Agregar"
        '
        'mnuEliminar
        '
        Me.mnuEliminar.Image = My.Resources.Resources.eliminar
        Me.mnuEliminar.Name = "mnuEliminar"
        Me.mnuEliminar.Size = New System.Drawing.Size(139, 28)
        Me.mnuEliminar.Text = "Eliminar"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'c1
        '
        Me.c1.Frozen = True
        Me.c1.HeaderText = "P"
        Me.c1.Name = "c1"
        Me.c1.ReadOnly = True
        Me.c1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.c1.Width = 70
        '
        'c2
        '
        Me.c2.Frozen = True
        Me.c2.HeaderText = "M"
        Me.c2.Name = "c2"
        Me.c2.ReadOnly = True
        Me.c2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.c2.Width = 170
        '
        'c3
        '
        Me.c3.Frozen = True
        Me.c3.HeaderText = "M"
        Me.c3.Name = "c3"
        Me.c3.ReadOnly = True
        Me.c3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.c3.Width = 60
        '
        'FrmPln03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1598, 771)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmPln03"
        Me.Text = "FrmMapa"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.gbOP.ResumeLayout(False)
        Me.gbOP.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NumUpDownFrec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DgvMapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.dgvFechas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TstEmbarque As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rdbGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents azw As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
End Class
End Namespace
