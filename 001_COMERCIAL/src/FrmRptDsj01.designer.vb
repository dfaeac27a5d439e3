Namespace COMERCIAL
Partial Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.grb00 = New System.Windows.Forms.GroupBox()
        Me.DgvReporte = New System.Windows.Forms.DataGridView()
        Me.btnConcep = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtDesConcep = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtProcesoFinId = New System.Windows.Forms.TextBox()
        Me.txtProcesoIniId = New System.Windows.Forms.TextBox()
        Me.btnProcesoFin = New System.Windows.Forms.Button()
        Me.btnProcesoIni = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtProcesoFin = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtProcesoIni = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkProceso = New System.Windows.Forms.CheckBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.txtActividadFinId = New System.Windows.Forms.TextBox()
        Me.txtActividadIniId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnActividadFin = New System.Windows.Forms.Button()
        Me.btnActividadIni = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtActividadFin = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtActividadIni = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkActividad = New System.Windows.Forms.CheckBox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.txtOperarioFinId = New System.Windows.Forms.TextBox()
        Me.txtOperarioIniId = New System.Windows.Forms.TextBox()
        Me.btnOperarioFin = New System.Windows.Forms.Button()
        Me.btnOperarioIni = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtOperarioFin = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtOperarioIni = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkOperario = New System.Windows.Forms.CheckBox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaIni = New System.Windows.Forms.DateTimePicker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkFecha = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.gb0 = New System.Windows.Forms.GroupBox()
        Me.txtFolioFinId = New System.Windows.Forms.TextBox()
        Me.txtFolioIniId = New System.Windows.Forms.TextBox()
        Me.btnFolioFin = New System.Windows.Forms.Button()
        Me.btnFolioIni = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.txtFolioFin = New System.Windows.Forms.TextBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.txtFolioIni = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.chkOP = New System.Windows.Forms.CheckBox()
        Me.PnlRango.SuspendLayout()
        Me.grb00.SuspendLayout()
        CType(Me.DgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.gb0.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRango.Controls.Add(Me.gb0)
        Me.PnlRango.Controls.Add(Me.grb00)
        Me.PnlRango.Controls.Add(Me.pnlMsg)
        Me.PnlRango.Controls.Add(Me.GroupBox1)
        Me.PnlRango.Controls.Add(Me.gb3)
        Me.PnlRango.Controls.Add(Me.gb2)
        Me.PnlRango.Controls.Add(Me.gb1)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(-1, 1)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(1372, 695)
        Me.PnlRango.TabIndex = 0
        Me.PnlRango.Visible = False
        '
        'grb00
        '
        Me.grb00.Controls.Add(Me.DgvReporte)
        Me.grb00.Controls.Add(Me.btnConcep)
        Me.grb00.Controls.Add(Me.Panel12)
        Me.grb00.Controls.Add(Me.txtDesConcep)
        Me.grb00.Controls.Add(Me.Panel14)
        Me.grb00.Controls.Add(Me.Label9)
        Me.grb00.Controls.Add(Me.txtCodConcep)
        Me.grb00.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb00.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.grb00.Location = New System.Drawing.Point(3, 42)
        Me.grb00.Name = "grb00"
        Me.grb00.Size = New System.Drawing.Size(499, 591)
        Me.grb00.TabIndex = 7
        Me.grb00.TabStop = False
        Me.grb00.Text = "Conceptos"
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
        Me.DgvReporte.Location = New System.Drawing.Point(9, 70)
        Me.DgvReporte.Name = "DgvReporte"
        Me.DgvReporte.RowHeadersVisible = False
        Me.DgvReporte.RowHeadersWidth = 25
        Me.DgvReporte.Size = New System.Drawing.Size(482, 515)
        Me.DgvReporte.TabIndex = 10
        Me.DgvReporte.Visible = False
        '
        'btnConcep
        '
        Me.btnConcep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConcep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConcep.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConcep.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConcep.Location = New System.Drawing.Point(405, 39)
        Me.btnConcep.Name = "btnConcep"
        Me.btnConcep.Size = New System.Drawing.Size(86, 26)
        Me.btnConcep.TabIndex = 13
        Me.btnConcep.Text = "F3"
        Me.btnConcep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConcep.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(77, 16)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(414, 25)
        Me.Panel12.TabIndex = 6
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesConcep.Location = New System.Drawing.Point(213, 22)
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(278, 17)
        Me.txtDesConcep.TabIndex = 15
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(73, 43)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(330, 25)
        Me.Panel14.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(19, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Concepto:"
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodConcep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodConcep.Location = New System.Drawing.Point(80, 20)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(128, 15)
        Me.txtCodConcep.TabIndex = 11
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(76, 251)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(699, 67)
        Me.pnlMsg.TabIndex = 25
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(-3, 4)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(47, 52)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMsg.TabIndex = 54
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(44, 22)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(15, 17)
        Me.LblInfo.TabIndex = 25
        Me.LblInfo.Text = "a"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtProcesoFinId)
        Me.GroupBox1.Controls.Add(Me.txtProcesoIniId)
        Me.GroupBox1.Controls.Add(Me.btnProcesoFin)
        Me.GroupBox1.Controls.Add(Me.btnProcesoIni)
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.txtProcesoFin)
        Me.GroupBox1.Controls.Add(Me.Panel11)
        Me.GroupBox1.Controls.Add(Me.txtProcesoIni)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 460)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 151)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'txtProcesoFinId
        '
        Me.txtProcesoFinId.Location = New System.Drawing.Point(578, 29)
        Me.txtProcesoFinId.Name = "txtProcesoFinId"
        Me.txtProcesoFinId.Size = New System.Drawing.Size(9, 20)
        Me.txtProcesoFinId.TabIndex = 54
        Me.txtProcesoFinId.Visible = False
        '
        'txtProcesoIniId
        '
        Me.txtProcesoIniId.Location = New System.Drawing.Point(913, 26)
        Me.txtProcesoIniId.Name = "txtProcesoIniId"
        Me.txtProcesoIniId.Size = New System.Drawing.Size(8, 20)
        Me.txtProcesoIniId.TabIndex = 53
        Me.txtProcesoIniId.Visible = False
        '
        'btnProcesoFin
        '
        Me.btnProcesoFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProcesoFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesoFin.Location = New System.Drawing.Point(288, 114)
        Me.btnProcesoFin.Name = "btnProcesoFin"
        Me.btnProcesoFin.Size = New System.Drawing.Size(98, 26)
        Me.btnProcesoFin.TabIndex = 14
        Me.btnProcesoFin.Text = "F3"
        Me.btnProcesoFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProcesoFin.UseVisualStyleBackColor = True
        '
        'btnProcesoIni
        '
        Me.btnProcesoIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProcesoIni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesoIni.Location = New System.Drawing.Point(288, 29)
        Me.btnProcesoIni.Name = "btnProcesoIni"
        Me.btnProcesoIni.Size = New System.Drawing.Size(98, 26)
        Me.btnProcesoIni.TabIndex = 13
        Me.btnProcesoIni.Text = "F3"
        Me.btnProcesoIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProcesoIni.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(122, 87)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(264, 25)
        Me.Panel10.TabIndex = 7
        '
        'txtProcesoFin
        '
        Me.txtProcesoFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtProcesoFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProcesoFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProcesoFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcesoFin.Location = New System.Drawing.Point(137, 91)
        Me.txtProcesoFin.Name = "txtProcesoFin"
        Me.txtProcesoFin.Size = New System.Drawing.Size(126, 17)
        Me.txtProcesoFin.TabIndex = 11
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(119, 29)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(169, 25)
        Me.Panel11.TabIndex = 13
        '
        'txtProcesoIni
        '
        Me.txtProcesoIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtProcesoIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProcesoIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProcesoIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProcesoIni.Location = New System.Drawing.Point(911, 29)
        Me.txtProcesoIni.Name = "txtProcesoIni"
        Me.txtProcesoIni.Size = New System.Drawing.Size(137, 17)
        Me.txtProcesoIni.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(26, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Proceso fin:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(31, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Proceso final:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(782, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Proceso inicial:"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.chkProceso)
        Me.Panel2.Location = New System.Drawing.Point(130, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(138, 19)
        Me.Panel2.TabIndex = 2
        '
        'chkProceso
        '
        Me.chkProceso.BackColor = System.Drawing.Color.Transparent
        Me.chkProceso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProceso.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkProceso.Location = New System.Drawing.Point(7, 3)
        Me.chkProceso.Name = "chkProceso"
        Me.chkProceso.Size = New System.Drawing.Size(123, 15)
        Me.chkProceso.TabIndex = 0
        Me.chkProceso.Text = "Rango por proceso"
        Me.chkProceso.UseVisualStyleBackColor = False
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.txtActividadFinId)
        Me.gb3.Controls.Add(Me.txtActividadIniId)
        Me.gb3.Controls.Add(Me.Label3)
        Me.gb3.Controls.Add(Me.btnActividadFin)
        Me.gb3.Controls.Add(Me.btnActividadIni)
        Me.gb3.Controls.Add(Me.Panel8)
        Me.gb3.Controls.Add(Me.txtActividadFin)
        Me.gb3.Controls.Add(Me.Panel9)
        Me.gb3.Controls.Add(Me.txtActividadIni)
        Me.gb3.Controls.Add(Me.Label5)
        Me.gb3.Controls.Add(Me.Label6)
        Me.gb3.Controls.Add(Me.Panel5)
        Me.gb3.Location = New System.Drawing.Point(3, 302)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(384, 101)
        Me.gb3.TabIndex = 23
        Me.gb3.TabStop = False
        '
        'txtActividadFinId
        '
        Me.txtActividadFinId.Location = New System.Drawing.Point(609, 50)
        Me.txtActividadFinId.Name = "txtActividadFinId"
        Me.txtActividadFinId.Size = New System.Drawing.Size(8, 20)
        Me.txtActividadFinId.TabIndex = 55
        Me.txtActividadFinId.Visible = False
        '
        'txtActividadIniId
        '
        Me.txtActividadIniId.Location = New System.Drawing.Point(947, 54)
        Me.txtActividadIniId.Name = "txtActividadIniId"
        Me.txtActividadIniId.Size = New System.Drawing.Size(11, 20)
        Me.txtActividadIniId.TabIndex = 55
        Me.txtActividadIniId.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1083, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Actividad final:"
        '
        'btnActividadFin
        '
        Me.btnActividadFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnActividadFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActividadFin.Location = New System.Drawing.Point(284, 67)
        Me.btnActividadFin.Name = "btnActividadFin"
        Me.btnActividadFin.Size = New System.Drawing.Size(86, 26)
        Me.btnActividadFin.TabIndex = 15
        Me.btnActividadFin.Text = "F3"
        Me.btnActividadFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActividadFin.UseVisualStyleBackColor = True
        '
        'btnActividadIni
        '
        Me.btnActividadIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnActividadIni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActividadIni.Location = New System.Drawing.Point(285, 20)
        Me.btnActividadIni.Name = "btnActividadIni"
        Me.btnActividadIni.Size = New System.Drawing.Size(86, 26)
        Me.btnActividadIni.TabIndex = 19
        Me.btnActividadIni.Text = "F3"
        Me.btnActividadIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActividadIni.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(122, 69)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(157, 25)
        Me.Panel8.TabIndex = 12
        '
        'txtActividadFin
        '
        Me.txtActividadFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtActividadFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtActividadFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActividadFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActividadFin.Location = New System.Drawing.Point(1080, 75)
        Me.txtActividadFin.Name = "txtActividadFin"
        Me.txtActividadFin.Size = New System.Drawing.Size(283, 17)
        Me.txtActividadFin.TabIndex = 17
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(914, 49)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(450, 25)
        Me.Panel9.TabIndex = 9
        '
        'txtActividadIni
        '
        Me.txtActividadIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtActividadIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtActividadIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActividadIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActividadIni.Location = New System.Drawing.Point(912, 54)
        Me.txtActividadIni.Name = "txtActividadIni"
        Me.txtActividadIni.Size = New System.Drawing.Size(169, 13)
        Me.txtActividadIni.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(34, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Actividad fin:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(781, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Actividad inicial:"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.chkActividad)
        Me.Panel5.Location = New System.Drawing.Point(94, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(195, 19)
        Me.Panel5.TabIndex = 2
        '
        'chkActividad
        '
        Me.chkActividad.BackColor = System.Drawing.Color.Transparent
        Me.chkActividad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActividad.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkActividad.Location = New System.Drawing.Point(0, 2)
        Me.chkActividad.Name = "chkActividad"
        Me.chkActividad.Size = New System.Drawing.Size(189, 15)
        Me.chkActividad.TabIndex = 5
        Me.chkActividad.Text = "Rango por actividad"
        Me.chkActividad.UseVisualStyleBackColor = False
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.txtOperarioFinId)
        Me.gb2.Controls.Add(Me.txtOperarioIniId)
        Me.gb2.Controls.Add(Me.btnOperarioFin)
        Me.gb2.Controls.Add(Me.btnOperarioIni)
        Me.gb2.Controls.Add(Me.Panel7)
        Me.gb2.Controls.Add(Me.txtOperarioFin)
        Me.gb2.Controls.Add(Me.Panel6)
        Me.gb2.Controls.Add(Me.txtOperarioIni)
        Me.gb2.Controls.Add(Me.Label19)
        Me.gb2.Controls.Add(Me.Label13)
        Me.gb2.Controls.Add(Me.Panel4)
        Me.gb2.Location = New System.Drawing.Point(649, 160)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(194, 125)
        Me.gb2.TabIndex = 22
        Me.gb2.TabStop = False
        '
        'txtOperarioFinId
        '
        Me.txtOperarioFinId.Location = New System.Drawing.Point(856, 30)
        Me.txtOperarioFinId.Name = "txtOperarioFinId"
        Me.txtOperarioFinId.Size = New System.Drawing.Size(13, 20)
        Me.txtOperarioFinId.TabIndex = 53
        Me.txtOperarioFinId.Visible = False
        '
        'txtOperarioIniId
        '
        Me.txtOperarioIniId.Location = New System.Drawing.Point(465, -87)
        Me.txtOperarioIniId.Name = "txtOperarioIniId"
        Me.txtOperarioIniId.Size = New System.Drawing.Size(11, 20)
        Me.txtOperarioIniId.TabIndex = 52
        Me.txtOperarioIniId.Visible = False
        '
        'btnOperarioFin
        '
        Me.btnOperarioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperarioFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperarioFin.Location = New System.Drawing.Point(581, 192)
        Me.btnOperarioFin.Name = "btnOperarioFin"
        Me.btnOperarioFin.Size = New System.Drawing.Size(100, 26)
        Me.btnOperarioFin.TabIndex = 17
        Me.btnOperarioFin.Text = "F3"
        Me.btnOperarioFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperarioFin.UseVisualStyleBackColor = True
        '
        'btnOperarioIni
        '
        Me.btnOperarioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperarioIni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperarioIni.Location = New System.Drawing.Point(-85, 4)
        Me.btnOperarioIni.Name = "btnOperarioIni"
        Me.btnOperarioIni.Size = New System.Drawing.Size(94, 26)
        Me.btnOperarioIni.TabIndex = 11
        Me.btnOperarioIni.Text = "F3"
        Me.btnOperarioIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperarioIni.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(179, 85)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(113, 25)
        Me.Panel7.TabIndex = 13
        '
        'txtOperarioFin
        '
        Me.txtOperarioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperarioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOperarioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperarioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperarioFin.Location = New System.Drawing.Point(179, 90)
        Me.txtOperarioFin.Name = "txtOperarioFin"
        Me.txtOperarioFin.Size = New System.Drawing.Size(6, 17)
        Me.txtOperarioFin.TabIndex = 21
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(-329, -83)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(10, 25)
        Me.Panel6.TabIndex = 9
        '
        'txtOperarioIni
        '
        Me.txtOperarioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperarioIni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOperarioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperarioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperarioIni.Location = New System.Drawing.Point(19, 78)
        Me.txtOperarioIni.Name = "txtOperarioIni"
        Me.txtOperarioIni.Size = New System.Drawing.Size(191, 17)
        Me.txtOperarioIni.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(-363, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Operario final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Operario inicial:"
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.chkOperario)
        Me.Panel4.Location = New System.Drawing.Point(-328, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(907, 25)
        Me.Panel4.TabIndex = 2
        '
        'chkOperario
        '
        Me.chkOperario.BackColor = System.Drawing.Color.Transparent
        Me.chkOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOperario.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkOperario.Location = New System.Drawing.Point(5, 13)
        Me.chkOperario.Name = "chkOperario"
        Me.chkOperario.Size = New System.Drawing.Size(895, 10)
        Me.chkOperario.TabIndex = 54
        Me.chkOperario.Text = "Rango por operario"
        Me.chkOperario.UseVisualStyleBackColor = False
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.Label21)
        Me.gb1.Controls.Add(Me.Label20)
        Me.gb1.Controls.Add(Me.dtpFechaFin)
        Me.gb1.Controls.Add(Me.dtpFechaIni)
        Me.gb1.Controls.Add(Me.Panel3)
        Me.gb1.Location = New System.Drawing.Point(0, 160)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(316, 125)
        Me.gb1.TabIndex = 1
        Me.gb1.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(-363, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 13)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Fecha final:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(34, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 13)
        Me.Label20.TabIndex = 75
        Me.Label20.Text = "Fecha inicial:"
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFin.Location = New System.Drawing.Point(-276, 22)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(75, 20)
        Me.dtpFechaFin.TabIndex = 11
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIni.Location = New System.Drawing.Point(-276, 77)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(75, 20)
        Me.dtpFechaIni.TabIndex = 15
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.chkFecha)
        Me.Panel3.Location = New System.Drawing.Point(-335, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(907, 25)
        Me.Panel3.TabIndex = 1
        '
        'chkFecha
        '
        Me.chkFecha.BackColor = System.Drawing.Color.Transparent
        Me.chkFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFecha.Location = New System.Drawing.Point(-328, 4)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(895, 18)
        Me.chkFecha.TabIndex = 0
        Me.chkFecha.Text = "Rango por fecha"
        Me.chkFecha.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel13.Controls.Add(Me.lblTitulo)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(0, 1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(918, 19)
        Me.Panel13.TabIndex = 6
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblTitulo.Location = New System.Drawing.Point(61, 0)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(544, 19)
        Me.lblTitulo.TabIndex = 4
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.ToolStripSeparator2, Me.tsbCancelarMovEnl})
        Me.ToolStrip6.Location = New System.Drawing.Point(605, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.Size = New System.Drawing.Size(306, 26)
        Me.ToolStrip6.TabIndex = 3
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(98, 23)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(117, 23)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'gb0
        '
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
        Me.gb0.Location = New System.Drawing.Point(3, 91)
        Me.gb0.Name = "gb0"
        Me.gb0.Size = New System.Drawing.Size(337, 70)
        Me.gb0.TabIndex = 26
        Me.gb0.TabStop = False
        '
        'txtFolioFinId
        '
        Me.txtFolioFinId.Location = New System.Drawing.Point(-374, 30)
        Me.txtFolioFinId.Name = "txtFolioFinId"
        Me.txtFolioFinId.Size = New System.Drawing.Size(11, 20)
        Me.txtFolioFinId.TabIndex = 50
        Me.txtFolioFinId.Visible = False
        '
        'txtFolioIniId
        '
        Me.txtFolioIniId.Location = New System.Drawing.Point(465, 4)
        Me.txtFolioIniId.Name = "txtFolioIniId"
        Me.txtFolioIniId.Size = New System.Drawing.Size(11, 20)
        Me.txtFolioIniId.TabIndex = 48
        Me.txtFolioIniId.Visible = False
        '
        'btnFolioFin
        '
        Me.btnFolioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioFin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioFin.Location = New System.Drawing.Point(-475, 52)
        Me.btnFolioFin.Name = "btnFolioFin"
        Me.btnFolioFin.Size = New System.Drawing.Size(96, 23)
        Me.btnFolioFin.TabIndex = 55
        Me.btnFolioFin.Text = "F3"
        Me.btnFolioFin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolioFin.UseVisualStyleBackColor = True
        '
        'btnFolioIni
        '
        Me.btnFolioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioIni.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioIni.Location = New System.Drawing.Point(465, 0)
        Me.btnFolioIni.Name = "btnFolioIni"
        Me.btnFolioIni.Size = New System.Drawing.Size(97, 23)
        Me.btnFolioIni.TabIndex = 29
        Me.btnFolioIni.Text = "F3"
        Me.btnFolioIni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolioIni.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(97, 61)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(126, 24)
        Me.Panel15.TabIndex = 17
        '
        'txtFolioFin
        '
        Me.txtFolioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFin.Location = New System.Drawing.Point(102, 66)
        Me.txtFolioFin.Name = "txtFolioFin"
        Me.txtFolioFin.Size = New System.Drawing.Size(110, 17)
        Me.txtFolioFin.TabIndex = 13
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(97, 14)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(230, 25)
        Me.Panel16.TabIndex = 19
        '
        'txtFolioIni
        '
        Me.txtFolioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioIni.Location = New System.Drawing.Point(478, 18)
        Me.txtFolioIni.Name = "txtFolioIni"
        Me.txtFolioIni.Size = New System.Drawing.Size(-143, 13)
        Me.txtFolioIni.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(-311, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Folio final:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(7, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Folio inicial:"
        '
        'Panel17
        '
        Me.Panel17.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Controls.Add(Me.chkOP)
        Me.Panel17.Location = New System.Drawing.Point(-107, -166)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(388, 24)
        Me.Panel17.TabIndex = 2
        '
        'chkOP
        '
        Me.chkOP.BackColor = System.Drawing.Color.Transparent
        Me.chkOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkOP.Location = New System.Drawing.Point(0, 6)
        Me.chkOP.Name = "chkOP"
        Me.chkOP.Size = New System.Drawing.Size(391, 13)
        Me.chkOP.TabIndex = 0
        Me.chkOP.Text = "Rango por folio OP"
        Me.chkOP.UseVisualStyleBackColor = False
        '
        'FrmRptDsj01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1369, 694)
        Me.Controls.Add(Me.PnlRango)
        Me.Name = "FrmRptDsj01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PnlRango.ResumeLayout(False)
        Me.PnlRango.PerformLayout()
        Me.grb00.ResumeLayout(False)
        Me.grb00.PerformLayout()
        CType(Me.DgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.gb3.ResumeLayout(False)
        Me.gb3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.gb2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.gb0.ResumeLayout(False)
        Me.gb0.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
