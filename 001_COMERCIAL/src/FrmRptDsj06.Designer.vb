Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptDsj06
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
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.gbSemana = New System.Windows.Forms.GroupBox()
        Me.cbSemanaFin = New System.Windows.Forms.ComboBox()
        Me.cbSemanaIni = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkSemana = New System.Windows.Forms.CheckBox()
        Me.gb0 = New System.Windows.Forms.GroupBox()
        Me.DgvReporte = New System.Windows.Forms.DataGridView()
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
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.txtConceptoFinId = New System.Windows.Forms.TextBox()
        Me.txtConceptoIniId = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnConceptoFin = New System.Windows.Forms.Button()
        Me.btnConceptoIni = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtConceptoFin = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtConceptoIni = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chkConcepto = New System.Windows.Forms.CheckBox()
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
        Me.gb2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gb1.SuspendLayout()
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
        Me.PnlRango.Controls.Add(Me.gb2)
        Me.PnlRango.Controls.Add(Me.gb1)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(1, 83)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(1008, 436)
        Me.PnlRango.TabIndex = 10
        Me.PnlRango.Visible = False
        '
        'gbSemana
        '
        Me.gbSemana.Controls.Add(Me.cbSemanaFin)
        Me.gbSemana.Controls.Add(Me.cbSemanaIni)
        Me.gbSemana.Controls.Add(Me.Label1)
        Me.gbSemana.Controls.Add(Me.Label2)
        Me.gbSemana.Controls.Add(Me.Panel1)
        Me.gbSemana.Location = New System.Drawing.Point(220, 281)
        Me.gbSemana.Name = "gbSemana"
        Me.gbSemana.Size = New System.Drawing.Size(593, 69)
        Me.gbSemana.TabIndex = 70
        Me.gbSemana.TabStop = False
        '
        'cbSemanaFin
        '
        Me.cbSemanaFin.FormattingEnabled = True
        Me.cbSemanaFin.Location = New System.Drawing.Point(311, 36)
        Me.cbSemanaFin.Name = "cbSemanaFin"
        Me.cbSemanaFin.Size = New System.Drawing.Size(160, 21)
        Me.cbSemanaFin.TabIndex = 43
        '
        'cbSemanaIni
        '
        Me.cbSemanaIni.FormattingEnabled = True
        Me.cbSemanaIni.Location = New System.Drawing.Point(59, 36)
        Me.cbSemanaIni.Name = "cbSemanaIni"
        Me.cbSemanaIni.Size = New System.Drawing.Size(134, 21)
        Me.cbSemanaIni.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(232, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Semana final:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Semana inicial:"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.chkSemana)
        Me.Panel1.Location = New System.Drawing.Point(59, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(412, 19)
        Me.Panel1.TabIndex = 23
        '
        'chkSemana
        '
        Me.chkSemana.BackColor = System.Drawing.Color.Transparent
        Me.chkSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSemana.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkSemana.Location = New System.Drawing.Point(171, 3)
        Me.chkSemana.Name = "chkSemana"
        Me.chkSemana.Size = New System.Drawing.Size(174, 19)
        Me.chkSemana.TabIndex = 20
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
        Me.gb0.Location = New System.Drawing.Point(3, -10)
        Me.gb0.Name = "gb0"
        Me.gb0.Size = New System.Drawing.Size(997, 297)
        Me.gb0.TabIndex = 0
        Me.gb0.TabStop = False
        '
        'DgvReporte
        '
        Me.DgvReporte.AllowUserToAddRows = False
        Me.DgvReporte.AllowUserToDeleteRows = False
        Me.DgvReporte.AllowUserToResizeColumns = False
        Me.DgvReporte.AllowUserToResizeRows = False
        Me.DgvReporte.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvReporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvReporte.Location = New System.Drawing.Point(-875, 42)
        Me.DgvReporte.Name = "DgvReporte"
        Me.DgvReporte.RowHeadersVisible = False
        Me.DgvReporte.RowHeadersWidth = 15
        Me.DgvReporte.Size = New System.Drawing.Size(1841, 230)
        Me.DgvReporte.TabIndex = 44
        Me.DgvReporte.Visible = False
        '
        'txtFolioFinId
        '
        Me.txtFolioFinId.Location = New System.Drawing.Point(397, 32)
        Me.txtFolioFinId.Name = "txtFolioFinId"
        Me.txtFolioFinId.Size = New System.Drawing.Size(120, 20)
        Me.txtFolioFinId.TabIndex = 25
        Me.txtFolioFinId.Visible = False
        '
        'txtFolioIniId
        '
        Me.txtFolioIniId.Location = New System.Drawing.Point(229, 28)
        Me.txtFolioIniId.Name = "txtFolioIniId"
        Me.txtFolioIniId.Size = New System.Drawing.Size(103, 20)
        Me.txtFolioIniId.TabIndex = 11
        Me.txtFolioIniId.Visible = False
        '
        'btnFolioFin
        '
        Me.btnFolioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioFin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolioFin.Location = New System.Drawing.Point(548, 38)
        Me.btnFolioFin.Name = "btnFolioFin"
        Me.btnFolioFin.Size = New System.Drawing.Size(189, 18)
        Me.btnFolioFin.TabIndex = 20
        Me.btnFolioFin.Text = "F3"
        Me.btnFolioFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioFin.UseVisualStyleBackColor = False
        '
        'btnFolioIni
        '
        Me.btnFolioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolioIni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolioIni.Location = New System.Drawing.Point(89, 40)
        Me.btnFolioIni.Name = "btnFolioIni"
        Me.btnFolioIni.Size = New System.Drawing.Size(234, 17)
        Me.btnFolioIni.TabIndex = 10
        Me.btnFolioIni.Text = "F3"
        Me.btnFolioIni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolioIni.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(396, 39)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(538, 1)
        Me.Panel15.TabIndex = 18
        '
        'txtFolioFin
        '
        Me.txtFolioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioFin.Location = New System.Drawing.Point(402, 43)
        Me.txtFolioFin.Name = "txtFolioFin"
        Me.txtFolioFin.Size = New System.Drawing.Size(530, 13)
        Me.txtFolioFin.TabIndex = 13
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(73, 45)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(287, 1)
        Me.Panel16.TabIndex = 15
        '
        'txtFolioIni
        '
        Me.txtFolioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolioIni.Location = New System.Drawing.Point(79, 49)
        Me.txtFolioIni.Name = "txtFolioIni"
        Me.txtFolioIni.Size = New System.Drawing.Size(275, 13)
        Me.txtFolioIni.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(593, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Folio final:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Folio inicial:"
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel17.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Controls.Add(Me.chkOP)
        Me.Panel17.Location = New System.Drawing.Point(396, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(546, 26)
        Me.Panel17.TabIndex = 44
        '
        'chkOP
        '
        Me.chkOP.BackColor = System.Drawing.Color.Transparent
        Me.chkOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOP.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkOP.Location = New System.Drawing.Point(193, 5)
        Me.chkOP.Name = "chkOP"
        Me.chkOP.Size = New System.Drawing.Size(182, 17)
        Me.chkOP.TabIndex = 15
        Me.chkOP.Text = "Rango por folio OP"
        Me.chkOP.UseVisualStyleBackColor = False
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(78, 307)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(856, 17)
        Me.pnlMsg.TabIndex = 35
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(569, 4)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(17, 12)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMsg.TabIndex = 44
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(585, 2)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(11, 15)
        Me.LblInfo.TabIndex = 26
        Me.LblInfo.Text = "a"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.txtConceptoFinId)
        Me.gb3.Controls.Add(Me.txtConceptoIniId)
        Me.gb3.Controls.Add(Me.Label3)
        Me.gb3.Controls.Add(Me.btnConceptoFin)
        Me.gb3.Controls.Add(Me.btnConceptoIni)
        Me.gb3.Controls.Add(Me.Panel8)
        Me.gb3.Controls.Add(Me.txtConceptoFin)
        Me.gb3.Controls.Add(Me.Panel9)
        Me.gb3.Controls.Add(Me.txtConceptoIni)
        Me.gb3.Controls.Add(Me.Label5)
        Me.gb3.Controls.Add(Me.Label6)
        Me.gb3.Controls.Add(Me.Panel5)
        Me.gb3.Location = New System.Drawing.Point(-140, 66)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(1031, 74)
        Me.gb3.TabIndex = 7
        Me.gb3.TabStop = False
        '
        'txtConceptoFinId
        '
        Me.txtConceptoFinId.Location = New System.Drawing.Point(1400, 20)
        Me.txtConceptoFinId.Name = "txtConceptoFinId"
        Me.txtConceptoFinId.Size = New System.Drawing.Size(12, 20)
        Me.txtConceptoFinId.TabIndex = 24
        Me.txtConceptoFinId.Visible = False
        '
        'txtConceptoIniId
        '
        Me.txtConceptoIniId.Location = New System.Drawing.Point(63, 18)
        Me.txtConceptoIniId.Name = "txtConceptoIniId"
        Me.txtConceptoIniId.Size = New System.Drawing.Size(17, 20)
        Me.txtConceptoIniId.TabIndex = 11
        Me.txtConceptoIniId.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(-267, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Concepto final:"
        '
        'btnConceptoFin
        '
        Me.btnConceptoFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConceptoFin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConceptoFin.Location = New System.Drawing.Point(-204, 44)
        Me.btnConceptoFin.Name = "btnConceptoFin"
        Me.btnConceptoFin.Size = New System.Drawing.Size(1242, 16)
        Me.btnConceptoFin.TabIndex = 20
        Me.btnConceptoFin.Text = "F3"
        Me.btnConceptoFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConceptoFin.UseVisualStyleBackColor = True
        '
        'btnConceptoIni
        '
        Me.btnConceptoIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConceptoIni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConceptoIni.Location = New System.Drawing.Point(86, 45)
        Me.btnConceptoIni.Name = "btnConceptoIni"
        Me.btnConceptoIni.Size = New System.Drawing.Size(1075, 13)
        Me.btnConceptoIni.TabIndex = 10
        Me.btnConceptoIni.Text = "F3"
        Me.btnConceptoIni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConceptoIni.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(-269, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1224, 14)
        Me.Panel8.TabIndex = 18
        '
        'txtConceptoFin
        '
        Me.txtConceptoFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtConceptoFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConceptoFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConceptoFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConceptoFin.Location = New System.Drawing.Point(90, 22)
        Me.txtConceptoFin.Name = "txtConceptoFin"
        Me.txtConceptoFin.Size = New System.Drawing.Size(882, 19)
        Me.txtConceptoFin.TabIndex = 13
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(-274, 48)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1036, 17)
        Me.Panel9.TabIndex = 15
        '
        'txtConceptoIni
        '
        Me.txtConceptoIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtConceptoIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConceptoIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConceptoIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConceptoIni.Location = New System.Drawing.Point(-274, 18)
        Me.txtConceptoIni.Name = "txtConceptoIni"
        Me.txtConceptoIni.Size = New System.Drawing.Size(290, 13)
        Me.txtConceptoIni.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(408, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Actividad fin:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(417, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Concepto inicial:"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.chkConcepto)
        Me.Panel5.Location = New System.Drawing.Point(-274, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1034, 18)
        Me.Panel5.TabIndex = 45
        '
        'chkConcepto
        '
        Me.chkConcepto.BackColor = System.Drawing.Color.Transparent
        Me.chkConcepto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConcepto.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkConcepto.Location = New System.Drawing.Point(420, 1)
        Me.chkConcepto.Name = "chkConcepto"
        Me.chkConcepto.Size = New System.Drawing.Size(185, 17)
        Me.chkConcepto.TabIndex = 17
        Me.chkConcepto.Text = "Rango por concepto improductivo"
        Me.chkConcepto.UseVisualStyleBackColor = False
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
        Me.gb2.Location = New System.Drawing.Point(-273, 150)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(1293, 100)
        Me.gb2.TabIndex = 8
        Me.gb2.TabStop = False
        '
        'txtOperarioFinId
        '
        Me.txtOperarioFinId.Location = New System.Drawing.Point(111, 2)
        Me.txtOperarioFinId.Name = "txtOperarioFinId"
        Me.txtOperarioFinId.Size = New System.Drawing.Size(67, 20)
        Me.txtOperarioFinId.TabIndex = 27
        Me.txtOperarioFinId.Visible = False
        '
        'txtOperarioIniId
        '
        Me.txtOperarioIniId.Location = New System.Drawing.Point(103, 31)
        Me.txtOperarioIniId.Name = "txtOperarioIniId"
        Me.txtOperarioIniId.Size = New System.Drawing.Size(67, 20)
        Me.txtOperarioIniId.TabIndex = 26
        Me.txtOperarioIniId.Visible = False
        '
        'btnOperarioFin
        '
        Me.btnOperarioFin.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperarioFin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperarioFin.Location = New System.Drawing.Point(87, 21)
        Me.btnOperarioFin.Name = "btnOperarioFin"
        Me.btnOperarioFin.Size = New System.Drawing.Size(213, 14)
        Me.btnOperarioFin.TabIndex = 20
        Me.btnOperarioFin.Text = "F3"
        Me.btnOperarioFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperarioFin.UseVisualStyleBackColor = True
        '
        'btnOperarioIni
        '
        Me.btnOperarioIni.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperarioIni.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperarioIni.Location = New System.Drawing.Point(544, 57)
        Me.btnOperarioIni.Name = "btnOperarioIni"
        Me.btnOperarioIni.Size = New System.Drawing.Size(121, 17)
        Me.btnOperarioIni.TabIndex = 10
        Me.btnOperarioIni.Text = "F3"
        Me.btnOperarioIni.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperarioIni.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(85, 31)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(899, 1)
        Me.Panel7.TabIndex = 18
        '
        'txtOperarioFin
        '
        Me.txtOperarioFin.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperarioFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOperarioFin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperarioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperarioFin.Location = New System.Drawing.Point(91, 35)
        Me.txtOperarioFin.Name = "txtOperarioFin"
        Me.txtOperarioFin.Size = New System.Drawing.Size(881, 13)
        Me.txtOperarioFin.TabIndex = 13
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(-263, 9)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1233, 18)
        Me.Panel6.TabIndex = 18
        '
        'txtOperarioIni
        '
        Me.txtOperarioIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperarioIni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOperarioIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperarioIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperarioIni.Location = New System.Drawing.Point(-260, 13)
        Me.txtOperarioIni.Name = "txtOperarioIni"
        Me.txtOperarioIni.Size = New System.Drawing.Size(277, 13)
        Me.txtOperarioIni.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(-263, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 13)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Operario final:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(-262, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Operario inicial:"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.chkOperario)
        Me.Panel4.Location = New System.Drawing.Point(-273, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1292, 15)
        Me.Panel4.TabIndex = 1
        '
        'chkOperario
        '
        Me.chkOperario.BackColor = System.Drawing.Color.Transparent
        Me.chkOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOperario.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkOperario.Location = New System.Drawing.Point(229, 1)
        Me.chkOperario.Name = "chkOperario"
        Me.chkOperario.Size = New System.Drawing.Size(199, 17)
        Me.chkOperario.TabIndex = 16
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
        Me.gb1.Location = New System.Drawing.Point(-393, 251)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(393, 120)
        Me.gb1.TabIndex = 15
        Me.gb1.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(-413, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(71, 13)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Fecha final:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(6, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Fecha inicial:"
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFin.Location = New System.Drawing.Point(-409, 78)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(92, 20)
        Me.dtpFechaFin.TabIndex = 29
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaIni.Location = New System.Drawing.Point(-426, 42)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(90, 20)
        Me.dtpFechaIni.TabIndex = 21
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.chkFecha)
        Me.Panel3.Location = New System.Drawing.Point(-425, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(17, 20)
        Me.Panel3.TabIndex = 45
        '
        'chkFecha
        '
        Me.chkFecha.BackColor = System.Drawing.Color.Transparent
        Me.chkFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.chkFecha.Location = New System.Drawing.Point(-414, 5)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(407, 16)
        Me.chkFecha.TabIndex = 15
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
        Me.Panel13.Location = New System.Drawing.Point(0, 65)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1125, 44)
        Me.Panel13.TabIndex = 29
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblTitulo.Location = New System.Drawing.Point(438, 3)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(649, 31)
        Me.lblTitulo.TabIndex = 1
        Me.lblTitulo.Text = "Tiempos Improductivos."
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(90, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(176, 40)
        Me.ToolStrip6.TabIndex = 10
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(80, 18)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbCancelarMovEnl
        '
        Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
        Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(84, 33)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'FrmRptDsj06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 516)
        Me.Controls.Add(Me.PnlRango)
        Me.Name = "FrmRptDsj06"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmRptDsj06"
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
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Private WithEvents gb0 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents txtFolioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnFolioFin As System.Windows.Forms.Button
    Friend WithEvents btnFolioIni As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents chkOP As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Private WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtConceptoFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtConceptoIniId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnConceptoFin As System.Windows.Forms.Button
    Friend WithEvents btnConceptoIni As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtConceptoFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtConceptoIni As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkConcepto As System.Windows.Forms.CheckBox
    Private WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOperarioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtOperarioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnOperarioFin As System.Windows.Forms.Button
    Friend WithEvents btnOperarioIni As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtOperarioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtOperarioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkOperario As System.Windows.Forms.CheckBox
    Private WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents gbSemana As System.Windows.Forms.GroupBox
    Friend WithEvents cbSemanaFin As System.Windows.Forms.ComboBox
    Friend WithEvents cbSemanaIni As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkSemana As System.Windows.Forms.CheckBox
End Class
End Namespace
