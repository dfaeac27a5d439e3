Namespace COMERCIAL
Partial Public Class frmCos09
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCos09))
Me.pnlMsg = New System.Windows.Forms.Panel
Me.PicMsg = New System.Windows.Forms.PictureBox
Me.LblInfo = New System.Windows.Forms.Label
Me.pnlMenu = New System.Windows.Forms.Panel
Me.tsMenu = New System.Windows.Forms.ToolStrip
Me.tsbCerrar = New System.Windows.Forms.ToolStripButton
Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
Me.tsbSalir = New System.Windows.Forms.ToolStripButton
Me.grbproceso = New System.Windows.Forms.GroupBox
Me.grb03 = New System.Windows.Forms.GroupBox
Me.btnRegresaTodo = New System.Windows.Forms.Button
Me.btnRegresaUno = New System.Windows.Forms.Button
Me.btnAgregaTodo = New System.Windows.Forms.Button
Me.btnAgregaUno = New System.Windows.Forms.Button
Me.lsbDestino = New System.Windows.Forms.ListBox
Me.lsbFuente = New System.Windows.Forms.ListBox
Me.Panel32 = New System.Windows.Forms.Panel
Me.rdbLibre = New System.Windows.Forms.RadioButton
Me.grb02 = New System.Windows.Forms.GroupBox
Me.Label21 = New System.Windows.Forms.Label
Me.Label20 = New System.Windows.Forms.Label
Me.dtpFechaF = New System.Windows.Forms.DateTimePicker
Me.dtpFechaI = New System.Windows.Forms.DateTimePicker
Me.Panel31 = New System.Windows.Forms.Panel
Me.rdbFecha = New System.Windows.Forms.RadioButton
Me.grb01 = New System.Windows.Forms.GroupBox
Me.Label18 = New System.Windows.Forms.Label
Me.cmbFolioFin = New System.Windows.Forms.ComboBox
Me.Label19 = New System.Windows.Forms.Label
Me.cmbFolioInicio = New System.Windows.Forms.ComboBox
Me.Label7 = New System.Windows.Forms.Label
Me.Label13 = New System.Windows.Forms.Label
Me.Panel30 = New System.Windows.Forms.Panel
Me.rdbFolio = New System.Windows.Forms.RadioButton
Me.pnlProceso = New System.Windows.Forms.Panel
Me.Panel47 = New System.Windows.Forms.Panel
Me.Label76 = New System.Windows.Forms.Label
Me.GroupBox4 = New System.Windows.Forms.GroupBox
Me.lblTotal = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.lblContador = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.pgbProceso2 = New System.Windows.Forms.ProgressBar
Me.pgbProceso1 = New System.Windows.Forms.ProgressBar
Me.pnlAbrir = New System.Windows.Forms.Panel
Me.Panel2 = New System.Windows.Forms.Panel
Me.Label2 = New System.Windows.Forms.Label
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me.Button2 = New System.Windows.Forms.Button
Me.Button1 = New System.Windows.Forms.Button
Me.Label4 = New System.Windows.Forms.Label
Me.cmbAbrir2 = New System.Windows.Forms.ComboBox
Me.Label5 = New System.Windows.Forms.Label
Me.cmbAbrir1 = New System.Windows.Forms.ComboBox
Me.Label6 = New System.Windows.Forms.Label
Me.Label8 = New System.Windows.Forms.Label
Me.Panel1 = New System.Windows.Forms.Panel
Me.Label9 = New System.Windows.Forms.Label
Me.rdbMov = New System.Windows.Forms.RadioButton
Me.rdbReal = New System.Windows.Forms.RadioButton
Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
Me.Panel3 = New System.Windows.Forms.Panel
Me.btnTerminar = New System.Windows.Forms.Button
Me.btnCerrar = New System.Windows.Forms.Button
Me.btnActivar = New System.Windows.Forms.Button
Me.Button3 = New System.Windows.Forms.Button
Me.pnlMsg.SuspendLayout()
CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pnlMenu.SuspendLayout()
Me.tsMenu.SuspendLayout()
Me.grbproceso.SuspendLayout()
Me.grb03.SuspendLayout()
Me.Panel32.SuspendLayout()
Me.grb02.SuspendLayout()
Me.Panel31.SuspendLayout()
Me.grb01.SuspendLayout()
Me.Panel30.SuspendLayout()
Me.pnlProceso.SuspendLayout()
Me.Panel47.SuspendLayout()
Me.GroupBox4.SuspendLayout()
Me.pnlAbrir.SuspendLayout()
Me.Panel2.SuspendLayout()
Me.GroupBox1.SuspendLayout()
Me.Panel1.SuspendLayout()
Me.Panel3.SuspendLayout()
Me.SuspendLayout()
'
'pnlMsg
'
Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
Me.pnlMsg.Controls.Add(Me.PicMsg)
Me.pnlMsg.Controls.Add(Me.LblInfo)
Me.pnlMsg.Location = New System.Drawing.Point(-11, 542)
Me.pnlMsg.Name = "pnlMsg"
Me.pnlMsg.Size = New System.Drawing.Size(1279, 33)
Me.pnlMsg.TabIndex = 19
'
'PicMsg
'
Me.PicMsg.BackColor = System.Drawing.Color.Transparent
Me.PicMsg.Image = My.Resources.Resources.Info
Me.PicMsg.Location = New System.Drawing.Point(18, 7)
Me.PicMsg.Name = "PicMsg"
Me.PicMsg.Size = New System.Drawing.Size(16, 17)
Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.PicMsg.TabIndex = 8
Me.PicMsg.TabStop = False
'
'LblInfo
'
Me.LblInfo.AutoSize = True
Me.LblInfo.BackColor = System.Drawing.Color.Transparent
Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
Me.LblInfo.Location = New System.Drawing.Point(40, 7)
Me.LblInfo.Name = "LblInfo"
Me.LblInfo.Size = New System.Drawing.Size(9, 17)
Me.LblInfo.TabIndex = 7
Me.LblInfo.Text = "a"
'
'pnlMenu
'
Me.pnlMenu.AutoSize = True
Me.pnlMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.pnlMenu.Controls.Add(Me.tsMenu)
Me.pnlMenu.Location = New System.Drawing.Point(528, 2)
Me.pnlMenu.Name = "pnlMenu"
Me.pnlMenu.Size = New System.Drawing.Size(157, 31)
Me.pnlMenu.TabIndex = 17
'
'tsMenu
'
Me.tsMenu.BackColor = System.Drawing.SystemColors.ButtonHighlight
Me.tsMenu.BackgroundImage = My.Resources.Resources.BarraM
Me.tsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
Me.tsMenu.Dock = System.Windows.Forms.DockStyle.Left
Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.tsMenu.ImageScalingSize = New System.Drawing.Size(28, 28)
Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.tsbCerrar, Me.ToolStripButton1, Me.tsbSalir})
Me.tsMenu.Location = New System.Drawing.Point(0, 0)
Me.tsMenu.Name = "tsMenu"
Me.tsMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
Me.tsMenu.Size = New System.Drawing.Size(156, 30)
Me.tsMenu.TabIndex = 3
Me.tsMenu.Text = "ToolStrip1"
'
'tsbCerrar
'
Me.tsbCerrar.Image = My.Resources.Resources.cerrar
Me.tsbCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tsbCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tsbCerrar.Name = "tsbCerrar"
Me.tsbCerrar.RightToLeftAutoMirrorImage = True
Me.tsbCerrar.Size = New System.Drawing.Size(105, 27)
Me.tsbCerrar.Text = "Cerrar O.P."
Me.tsbCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tsbCerrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
'
'ToolStripButton1
'
Me.ToolStripButton1.Image = My.Resources.Resources.liberar2
Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton1.Name = "ToolStripButton1"
Me.ToolStripButton1.Size = New System.Drawing.Size(69, 27)
Me.ToolStripButton1.Text = "Abrir O.P"
Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
'
'tsbSalir
'
Me.tsbSalir.Image = My.Resources.Resources.salir
Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tsbSalir.Name = "tsbSalir"
Me.tsbSalir.Size = New System.Drawing.Size(47, 27)
Me.tsbSalir.Text = "  Salir "
Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
'
'grbproceso
'
Me.grbproceso.Controls.Add(Me.grb03)
Me.grbproceso.Controls.Add(Me.grb02)
Me.grbproceso.Controls.Add(Me.grb01)
Me.grbproceso.Location = New System.Drawing.Point(5, 45)
Me.grbproceso.Name = "grbproceso"
Me.grbproceso.Size = New System.Drawing.Size(1272, 490)
Me.grbproceso.TabIndex = 12
Me.grbproceso.TabStop = False
'
'grb03
'
Me.grb03.Controls.Add(Me.btnRegresaTodo)
Me.grb03.Controls.Add(Me.btnRegresaUno)
Me.grb03.Controls.Add(Me.btnAgregaTodo)
Me.grb03.Controls.Add(Me.btnAgregaUno)
Me.grb03.Controls.Add(Me.lsbDestino)
Me.grb03.Controls.Add(Me.lsbFuente)
Me.grb03.Controls.Add(Me.Panel32)
Me.grb03.Location = New System.Drawing.Point(5, 156)
Me.grb03.Name = "grb03"
Me.grb03.Size = New System.Drawing.Size(1256, 331)
Me.grb03.TabIndex = 13
Me.grb03.TabStop = False
'
'btnRegresaTodo
'
Me.btnRegresaTodo.Image = CType(resources.GetObject("btnRegresaTodo.Image"), System.Drawing.Image)
Me.btnRegresaTodo.Location = New System.Drawing.Point(548, 212)
Me.btnRegresaTodo.Name = "btnRegresaTodo"
Me.btnRegresaTodo.Size = New System.Drawing.Size(168, 41)
Me.btnRegresaTodo.TabIndex = 19
Me.btnRegresaTodo.UseVisualStyleBackColor = True
'
'btnRegresaUno
'
Me.btnRegresaUno.Image = CType(resources.GetObject("btnRegresaUno.Image"), System.Drawing.Image)
Me.btnRegresaUno.Location = New System.Drawing.Point(548, 147)
Me.btnRegresaUno.Name = "btnRegresaUno"
Me.btnRegresaUno.Size = New System.Drawing.Size(168, 47)
Me.btnRegresaUno.TabIndex = 18
Me.btnRegresaUno.UseVisualStyleBackColor = True
'
'btnAgregaTodo
'
Me.btnAgregaTodo.Image = CType(resources.GetObject("btnAgregaTodo.Image"), System.Drawing.Image)
Me.btnAgregaTodo.Location = New System.Drawing.Point(548, 47)
Me.btnAgregaTodo.Name = "btnAgregaTodo"
Me.btnAgregaTodo.Size = New System.Drawing.Size(168, 52)
Me.btnAgregaTodo.TabIndex = 17
Me.btnAgregaTodo.UseVisualStyleBackColor = True
'
'btnAgregaUno
'
Me.btnAgregaUno.Image = CType(resources.GetObject("btnAgregaUno.Image"), System.Drawing.Image)
Me.btnAgregaUno.Location = New System.Drawing.Point(548, 81)
Me.btnAgregaUno.Name = "btnAgregaUno"
Me.btnAgregaUno.Size = New System.Drawing.Size(168, 47)
Me.btnAgregaUno.TabIndex = 16
Me.btnAgregaUno.UseVisualStyleBackColor = True
'
'lsbDestino
'
Me.lsbDestino.FormattingEnabled = True
Me.lsbDestino.Location = New System.Drawing.Point(728, 14)
Me.lsbDestino.Name = "lsbDestino"
Me.lsbDestino.Size = New System.Drawing.Size(512, 309)
Me.lsbDestino.TabIndex = 7
'
'lsbFuente
'
Me.lsbFuente.FormattingEnabled = True
Me.lsbFuente.Location = New System.Drawing.Point(12, 14)
Me.lsbFuente.Name = "lsbFuente"
Me.lsbFuente.Size = New System.Drawing.Size(512, 309)
Me.lsbFuente.TabIndex = 6
'
'Panel32
'
Me.Panel32.Anchor = System.Windows.Forms.AnchorStyles.None
Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel32.Controls.Add(Me.rdbLibre)
Me.Panel32.Location = New System.Drawing.Point(373, 298)
Me.Panel32.Name = "Panel32"
Me.Panel32.Size = New System.Drawing.Size(510, 29)
Me.Panel32.TabIndex = 3
'
'rdbLibre
'
Me.rdbLibre.BackColor = System.Drawing.Color.Transparent
Me.rdbLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbLibre.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbLibre.Location = New System.Drawing.Point(6, 5)
Me.rdbLibre.Name = "rdbLibre"
Me.rdbLibre.Size = New System.Drawing.Size(498, 20)
Me.rdbLibre.TabIndex = 0
Me.rdbLibre.TabStop = True
Me.rdbLibre.Text = "Selección libre"
Me.rdbLibre.UseVisualStyleBackColor = False
'
'grb02
'
Me.grb02.Controls.Add(Me.Label21)
Me.grb02.Controls.Add(Me.Label20)
Me.grb02.Controls.Add(Me.dtpFechaF)
Me.grb02.Controls.Add(Me.dtpFechaI)
Me.grb02.Controls.Add(Me.Panel31)
Me.grb02.Location = New System.Drawing.Point(167, 59)
Me.grb02.Name = "grb02"
Me.grb02.Size = New System.Drawing.Size(938, 91)
Me.grb02.TabIndex = 12
Me.grb02.TabStop = False
'
'Label21
'
Me.Label21.AutoSize = True
Me.Label21.BackColor = System.Drawing.Color.Transparent
Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label21.Location = New System.Drawing.Point(560, 26)
Me.Label21.Name = "Label21"
Me.Label21.Size = New System.Drawing.Size(56, 14)
Me.Label21.TabIndex = 76
Me.Label21.Text = "Fecha Fin"
'
'Label20
'
Me.Label20.AutoSize = True
Me.Label20.BackColor = System.Drawing.Color.Transparent
Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label20.Location = New System.Drawing.Point(237, 26)
Me.Label20.Name = "Label20"
Me.Label20.Size = New System.Drawing.Size(69, 14)
Me.Label20.TabIndex = 75
Me.Label20.Text = "Fecha Inicio"
'
'dtpFechaF
'
Me.dtpFechaF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtpFechaF.Location = New System.Drawing.Point(631, 20)
Me.dtpFechaF.Name = "dtpFechaF"
Me.dtpFechaF.Size = New System.Drawing.Size(153, 23)
Me.dtpFechaF.TabIndex = 74
'
'dtpFechaI
'
Me.dtpFechaI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtpFechaI.Location = New System.Drawing.Point(310, 20)
Me.dtpFechaI.Name = "dtpFechaI"
Me.dtpFechaI.Size = New System.Drawing.Size(153, 23)
Me.dtpFechaI.TabIndex = 73
'
'Panel31
'
Me.Panel31.Anchor = System.Windows.Forms.AnchorStyles.None
Me.Panel31.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel31.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel31.Controls.Add(Me.rdbFecha)
Me.Panel31.Location = New System.Drawing.Point(218, 0)
Me.Panel31.Name = "Panel31"
Me.Panel31.Size = New System.Drawing.Size(510, 29)
Me.Panel31.TabIndex = 2
'
'rdbFecha
'
Me.rdbFecha.BackColor = System.Drawing.Color.Transparent
Me.rdbFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbFecha.Location = New System.Drawing.Point(6, 5)
Me.rdbFecha.Name = "rdbFecha"
Me.rdbFecha.Size = New System.Drawing.Size(498, 20)
Me.rdbFecha.TabIndex = 0
Me.rdbFecha.TabStop = True
Me.rdbFecha.Text = "Rango por Fecha"
Me.rdbFecha.UseVisualStyleBackColor = False
'
'grb01
'
Me.grb01.Controls.Add(Me.Label18)
Me.grb01.Controls.Add(Me.cmbFolioFin)
Me.grb01.Controls.Add(Me.Label19)
Me.grb01.Controls.Add(Me.cmbFolioInicio)
Me.grb01.Controls.Add(Me.Label7)
Me.grb01.Controls.Add(Me.Label13)
Me.grb01.Controls.Add(Me.Panel30)
Me.grb01.Location = New System.Drawing.Point(167, 1)
Me.grb01.Name = "grb01"
Me.grb01.Size = New System.Drawing.Size(938, 57)
Me.grb01.TabIndex = 11
Me.grb01.TabStop = False
'
'Label18
'
Me.Label18.AutoSize = True
Me.Label18.BackColor = System.Drawing.Color.Transparent
Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label18.Location = New System.Drawing.Point(-452, 11)
Me.Label18.Name = "Label18"
Me.Label18.Size = New System.Drawing.Size(73, 14)
Me.Label18.TabIndex = 65
Me.Label18.Text = "Ord. de Prod"
'
'cmbFolioFin
'
Me.cmbFolioFin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
Me.cmbFolioFin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
Me.cmbFolioFin.DisplayMember = "folio"
Me.cmbFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbFolioFin.FormattingEnabled = True
Me.cmbFolioFin.Location = New System.Drawing.Point(27, 7)
Me.cmbFolioFin.Name = "cmbFolioFin"
Me.cmbFolioFin.Size = New System.Drawing.Size(308, 23)
Me.cmbFolioFin.TabIndex = 72
'
'Label19
'
Me.Label19.AutoSize = True
Me.Label19.BackColor = System.Drawing.Color.Transparent
Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label19.Location = New System.Drawing.Point(341, 12)
Me.Label19.Name = "Label19"
Me.Label19.Size = New System.Drawing.Size(42, 14)
Me.Label19.TabIndex = 71
Me.Label19.Text = "Hasta:"
'
'cmbFolioInicio
'
Me.cmbFolioInicio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
Me.cmbFolioInicio.DisplayMember = "folio"
Me.cmbFolioInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbFolioInicio.FormattingEnabled = True
Me.cmbFolioInicio.Location = New System.Drawing.Point(479, 9)
Me.cmbFolioInicio.Name = "cmbFolioInicio"
Me.cmbFolioInicio.Size = New System.Drawing.Size(188, 23)
Me.cmbFolioInicio.TabIndex = 70
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.BackColor = System.Drawing.Color.Transparent
Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(1380, 35)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(73, 14)
Me.Label7.TabIndex = 65
Me.Label7.Text = "Ord. de Prod."
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.BackColor = System.Drawing.Color.Transparent
Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label13.Location = New System.Drawing.Point(781, 239)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(45, 14)
Me.Label13.TabIndex = 61
Me.Label13.Text = "Desde:"
'
'Panel30
'
Me.Panel30.Anchor = System.Windows.Forms.AnchorStyles.None
Me.Panel30.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel30.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel30.Controls.Add(Me.rdbFolio)
Me.Panel30.Location = New System.Drawing.Point(-1058, 5)
Me.Panel30.Name = "Panel30"
Me.Panel30.Size = New System.Drawing.Size(510, 29)
Me.Panel30.TabIndex = 1
'
'rdbFolio
'
Me.rdbFolio.BackColor = System.Drawing.Color.Transparent
Me.rdbFolio.Checked = True
Me.rdbFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbFolio.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbFolio.Location = New System.Drawing.Point(6, 5)
Me.rdbFolio.Name = "rdbFolio"
Me.rdbFolio.Size = New System.Drawing.Size(498, 20)
Me.rdbFolio.TabIndex = 1
Me.rdbFolio.TabStop = True
Me.rdbFolio.Text = "Rango de folios"
Me.rdbFolio.UseVisualStyleBackColor = False
'
'pnlProceso
'
Me.pnlProceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.pnlProceso.Controls.Add(Me.Panel47)
Me.pnlProceso.Controls.Add(Me.GroupBox4)
Me.pnlProceso.Location = New System.Drawing.Point(594, 211)
Me.pnlProceso.Name = "pnlProceso"
Me.pnlProceso.Size = New System.Drawing.Size(70, 13)
Me.pnlProceso.TabIndex = 17
Me.pnlProceso.Visible = False
'
'Panel47
'
Me.Panel47.AutoSize = True
Me.Panel47.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel47.Controls.Add(Me.Label76)
Me.Panel47.Location = New System.Drawing.Point(-2, -5)
Me.Panel47.Name = "Panel47"
Me.Panel47.Size = New System.Drawing.Size(73, 32)
Me.Panel47.TabIndex = 16
'
'Label76
'
Me.Label76.AutoSize = True
Me.Label76.BackColor = System.Drawing.Color.Transparent
Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label76.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.Label76.Location = New System.Drawing.Point(5, 8)
Me.Label76.Name = "Label76"
Me.Label76.Size = New System.Drawing.Size(224, 20)
Me.Label76.TabIndex = 2
Me.Label76.Text = "Proceso de Recosteo"
'
'GroupBox4
'
Me.GroupBox4.Controls.Add(Me.lblTotal)
Me.GroupBox4.Controls.Add(Me.Label3)
Me.GroupBox4.Controls.Add(Me.lblContador)
Me.GroupBox4.Controls.Add(Me.Label1)
Me.GroupBox4.Controls.Add(Me.pgbProceso2)
Me.GroupBox4.Controls.Add(Me.pgbProceso1)
Me.GroupBox4.Location = New System.Drawing.Point(-30, 14)
Me.GroupBox4.Name = "GroupBox4"
Me.GroupBox4.Size = New System.Drawing.Size(533, 67)
Me.GroupBox4.TabIndex = 7
Me.GroupBox4.TabStop = False
'
'lblTotal
'
Me.lblTotal.AutoSize = True
Me.lblTotal.BackColor = System.Drawing.Color.Transparent
Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTotal.ForeColor = System.Drawing.Color.Maroon
Me.lblTotal.Location = New System.Drawing.Point(87, 21)
Me.lblTotal.Name = "lblTotal"
Me.lblTotal.Size = New System.Drawing.Size(37, 17)
Me.lblTotal.TabIndex = 10
Me.lblTotal.Text = "99"
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
Me.Label3.Location = New System.Drawing.Point(369, 34)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(22, 17)
Me.Label3.TabIndex = 3
Me.Label3.Text = "De"
'
'lblContador
'
Me.lblContador.AutoSize = True
Me.lblContador.BackColor = System.Drawing.Color.Transparent
Me.lblContador.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblContador.ForeColor = System.Drawing.Color.Maroon
Me.lblContador.Location = New System.Drawing.Point(30, 53)
Me.lblContador.Name = "lblContador"
Me.lblContador.Size = New System.Drawing.Size(20, 17)
Me.lblContador.TabIndex = 2
Me.lblContador.Text = "01"
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
Me.Label1.Location = New System.Drawing.Point(36, 9)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(49, 17)
Me.Label1.TabIndex = 1
Me.Label1.Text = "Orden"
'
'pgbProceso2
'
Me.pgbProceso2.Location = New System.Drawing.Point(35, 15)
Me.pgbProceso2.Name = "pgbProceso2"
Me.pgbProceso2.Size = New System.Drawing.Size(468, 23)
Me.pgbProceso2.TabIndex = 6
'
'pgbProceso1
'
Me.pgbProceso1.Location = New System.Drawing.Point(22, 41)
Me.pgbProceso1.Name = "pgbProceso1"
Me.pgbProceso1.Size = New System.Drawing.Size(495, 21)
Me.pgbProceso1.TabIndex = 6
'
'pnlAbrir
'
Me.pnlAbrir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.pnlAbrir.Controls.Add(Me.Panel2)
Me.pnlAbrir.Controls.Add(Me.GroupBox1)
Me.pnlAbrir.Location = New System.Drawing.Point(-852, 115)
Me.pnlAbrir.Name = "pnlAbrir"
Me.pnlAbrir.Size = New System.Drawing.Size(668, 142)
Me.pnlAbrir.TabIndex = 20
Me.pnlAbrir.Visible = False
'
'Panel2
'
Me.Panel2.AutoSize = True
Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel2.Controls.Add(Me.Label2)
Me.Panel2.Location = New System.Drawing.Point(366, 0)
Me.Panel2.Name = "Panel2"
Me.Panel2.Size = New System.Drawing.Size(301, 31)
Me.Panel2.TabIndex = 16
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.Label2.Location = New System.Drawing.Point(5, 8)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(287, 20)
Me.Label2.TabIndex = 0
Me.Label2.Text = "Abrir Ordenes de Producción"
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.Button2)
Me.GroupBox1.Controls.Add(Me.Button1)
Me.GroupBox1.Controls.Add(Me.Label4)
Me.GroupBox1.Controls.Add(Me.cmbAbrir2)
Me.GroupBox1.Controls.Add(Me.Label5)
Me.GroupBox1.Controls.Add(Me.cmbAbrir1)
Me.GroupBox1.Controls.Add(Me.Label6)
Me.GroupBox1.Controls.Add(Me.Label8)
Me.GroupBox1.Location = New System.Drawing.Point(5, 43)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(656, 96)
Me.GroupBox1.TabIndex = 13
Me.GroupBox1.TabStop = False
'
'Button2
'
Me.Button2.Image = My.Resources.Resources.cross
Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.Button2.Location = New System.Drawing.Point(129, 61)
Me.Button2.Name = "Button2"
Me.Button2.Size = New System.Drawing.Size(113, 31)
Me.Button2.TabIndex = 19
Me.Button2.Text = "Cancelar"
Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.Button2.UseVisualStyleBackColor = True
'
'Button1
'
Me.Button1.Image = My.Resources.Resources.si
Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.Button1.Location = New System.Drawing.Point(6, 61)
Me.Button1.Name = "Button1"
Me.Button1.Size = New System.Drawing.Size(117, 31)
Me.Button1.TabIndex = 18
Me.Button1.Text = "Aceptar"
Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.Button1.UseVisualStyleBackColor = True
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.BackColor = System.Drawing.Color.Transparent
Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(259, 10)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(73, 14)
Me.Label4.TabIndex = 60
Me.Label4.Text = "Ord. de Prod"
'
'cmbAbrir2
'
Me.cmbAbrir2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
Me.cmbAbrir2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
Me.cmbAbrir2.DisplayMember = "folio"
Me.cmbAbrir2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbAbrir2.FormattingEnabled = True
Me.cmbAbrir2.Location = New System.Drawing.Point(586, 8)
Me.cmbAbrir2.Name = "cmbAbrir2"
Me.cmbAbrir2.Size = New System.Drawing.Size(67, 23)
Me.cmbAbrir2.TabIndex = 54
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.BackColor = System.Drawing.Color.Transparent
Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(524, 14)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(43, 14)
Me.Label5.TabIndex = 74
Me.Label5.Text = "Hasta:"
'
'cmbAbrir1
'
Me.cmbAbrir1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
Me.cmbAbrir1.DisplayMember = "folio"
Me.cmbAbrir1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbAbrir1.FormattingEnabled = True
Me.cmbAbrir1.Location = New System.Drawing.Point(338, 10)
Me.cmbAbrir1.Name = "cmbAbrir1"
Me.cmbAbrir1.Size = New System.Drawing.Size(184, 23)
Me.cmbAbrir1.TabIndex = 52
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.BackColor = System.Drawing.Color.Transparent
Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label6.Location = New System.Drawing.Point(1304, 57)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(73, 14)
Me.Label6.TabIndex = 65
Me.Label6.Text = "Ord. de Prod."
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.BackColor = System.Drawing.Color.Transparent
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label8.Location = New System.Drawing.Point(1382, 195)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(45, 14)
Me.Label8.TabIndex = 45
Me.Label8.Text = "Desde:"
'
'Panel1
'
Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel1.Controls.Add(Me.Label9)
Me.Panel1.Controls.Add(Me.rdbMov)
Me.Panel1.Controls.Add(Me.rdbReal)
Me.Panel1.Location = New System.Drawing.Point(-586, 446)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(691, 31)
Me.Panel1.TabIndex = 18
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.Color.Transparent
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.ForeColor = System.Drawing.Color.Navy
Me.Label9.Location = New System.Drawing.Point(9, 9)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(92, 15)
Me.Label9.TabIndex = 3
Me.Label9.Text = "Tipo de cierre"
'
'rdbMov
'
Me.rdbMov.BackColor = System.Drawing.Color.Transparent
Me.rdbMov.Checked = True
Me.rdbMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbMov.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbMov.Location = New System.Drawing.Point(104, 6)
Me.rdbMov.Name = "rdbMov"
Me.rdbMov.Size = New System.Drawing.Size(191, 20)
Me.rdbMov.TabIndex = 20
Me.rdbMov.TabStop = True
Me.rdbMov.Text = "Por movimiento"
Me.rdbMov.UseVisualStyleBackColor = False
'
'rdbReal
'
Me.rdbReal.BackColor = System.Drawing.Color.Transparent
Me.rdbReal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbReal.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbReal.Location = New System.Drawing.Point(511, 6)
Me.rdbReal.Name = "rdbReal"
Me.rdbReal.Size = New System.Drawing.Size(167, 20)
Me.rdbReal.TabIndex = 19
Me.rdbReal.Text = "Actual"
Me.rdbReal.UseVisualStyleBackColor = False
'
'ToolStripButton2
'
Me.ToolStripButton2.Image = My.Resources.Resources.cerrar
Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
Me.ToolStripButton2.Name = "ToolStripButton2"
Me.ToolStripButton2.Size = New System.Drawing.Size(80, 27)
Me.ToolStripButton2.Text = "Terminar O.P"
Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.ToolStripButton2.ToolTipText = "Terminar O.P sin realizar cálculo de costo"
'
'Panel3
'
Me.Panel3.BackgroundImage = My.Resources.Resources.BarraM
Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel3.Controls.Add(Me.Button3)
Me.Panel3.Controls.Add(Me.btnActivar)
Me.Panel3.Controls.Add(Me.btnCerrar)
Me.Panel3.Controls.Add(Me.btnTerminar)
Me.Panel3.Location = New System.Drawing.Point(81, 302)
Me.Panel3.Name = "Panel3"
Me.Panel3.Size = New System.Drawing.Size(1086, 34)
Me.Panel3.TabIndex = 1
'
'btnTerminar
'
Me.btnTerminar.BackColor = System.Drawing.Color.Transparent
Me.btnTerminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnTerminar.Image = My.Resources.Resources.cerrar
Me.btnTerminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnTerminar.Location = New System.Drawing.Point(229, 2)
Me.btnTerminar.Name = "btnTerminar"
Me.btnTerminar.Size = New System.Drawing.Size(113, 30)
Me.btnTerminar.TabIndex = 18
Me.btnTerminar.Text = "Terminar"
Me.btnTerminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnTerminar.UseVisualStyleBackColor = False
'
'btnCerrar
'
Me.btnCerrar.BackColor = System.Drawing.Color.Transparent
Me.btnCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnCerrar.Image = My.Resources.Resources.cerrar
Me.btnCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnCerrar.Location = New System.Drawing.Point(117, 3)
Me.btnCerrar.Name = "btnCerrar"
Me.btnCerrar.Size = New System.Drawing.Size(107, 28)
Me.btnCerrar.TabIndex = 17
Me.btnCerrar.Text = "Cerrar"
Me.btnCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnCerrar.UseVisualStyleBackColor = False
'
'btnActivar
'
Me.btnActivar.BackColor = System.Drawing.Color.Transparent
Me.btnActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.btnActivar.Image = My.Resources.Resources.liberar2
Me.btnActivar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnActivar.Location = New System.Drawing.Point(573, 2)
Me.btnActivar.Name = "btnActivar"
Me.btnActivar.Size = New System.Drawing.Size(121, 26)
Me.btnActivar.TabIndex = 18
Me.btnActivar.Text = "Activar"
Me.btnActivar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnActivar.UseVisualStyleBackColor = False
'
'Button3
'
Me.Button3.BackColor = System.Drawing.Color.Transparent
Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.Button3.Image = My.Resources.Resources.salir
Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.Button3.Location = New System.Drawing.Point(790, 2)
Me.Button3.Name = "Button3"
Me.Button3.Size = New System.Drawing.Size(87, 30)
Me.Button3.TabIndex = 19
Me.Button3.Text = "Salir"
Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.Button3.UseVisualStyleBackColor = False
'
'frmCos09
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(1263, 569)
Me.Controls.Add(Me.Panel3)
Me.Controls.Add(Me.Panel1)
Me.Controls.Add(Me.pnlAbrir)
Me.Controls.Add(Me.pnlProceso)
Me.Controls.Add(Me.pnlMsg)
Me.Controls.Add(Me.grbproceso)
Me.Controls.Add(Me.pnlMenu)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmCos09"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Form2"
Me.pnlMsg.ResumeLayout(False)
Me.pnlMsg.PerformLayout()
CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
Me.pnlMenu.ResumeLayout(False)
Me.pnlMenu.PerformLayout()
Me.tsMenu.ResumeLayout(False)
Me.tsMenu.PerformLayout()
Me.grbproceso.ResumeLayout(False)
Me.grb03.ResumeLayout(False)
Me.Panel32.ResumeLayout(False)
Me.grb02.ResumeLayout(False)
Me.grb02.PerformLayout()
Me.Panel31.ResumeLayout(False)
Me.grb01.ResumeLayout(False)
Me.grb01.PerformLayout()
Me.Panel30.ResumeLayout(False)
Me.pnlProceso.ResumeLayout(False)
Me.pnlProceso.PerformLayout()
Me.Panel47.ResumeLayout(False)
Me.Panel47.PerformLayout()
Me.GroupBox4.ResumeLayout(False)
Me.GroupBox4.PerformLayout()
Me.pnlAbrir.ResumeLayout(False)
Me.pnlAbrir.PerformLayout()
Me.Panel2.ResumeLayout(False)
Me.Panel2.PerformLayout()
Me.GroupBox1.ResumeLayout(False)
Me.GroupBox1.PerformLayout()
Me.Panel1.ResumeLayout(False)
Me.Panel1.PerformLayout()
Me.Panel3.ResumeLayout(False)
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub

#End Region

End Class
End Namespace
