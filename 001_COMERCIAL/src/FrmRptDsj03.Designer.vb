Namespace COMERCIAL
Partial Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlRango = New System.Windows.Forms.Panel()
        Me.grb03 = New System.Windows.Forms.GroupBox()
        Me.btnProc2 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtDesProc2 = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodProc2 = New System.Windows.Forms.TextBox()
        Me.btnProc1 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtDesProc1 = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCodProc1 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.rdbCostoMovimiento = New System.Windows.Forms.RadioButton()
        Me.rdbUltimoCosto = New System.Windows.Forms.RadioButton()
        Me.rdbPromedio = New System.Windows.Forms.RadioButton()
        Me.rdbCostoSistema = New System.Windows.Forms.RadioButton()
        Me.rdbEstandar = New System.Windows.Forms.RadioButton()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grb01 = New System.Windows.Forms.GroupBox()
        Me.btnOper2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtDesOper2 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCodOpe2 = New System.Windows.Forms.TextBox()
        Me.btnOper1 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtDesOper1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodOpe1 = New System.Windows.Forms.TextBox()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpFechaF = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaI = New System.Windows.Forms.DateTimePicker()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.chkDetalle = New System.Windows.Forms.CheckBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.dgvReporte = New System.Windows.Forms.DataGridView()
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C06 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C07 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C08 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C09 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvReporteResumen = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlRango.SuspendLayout()
        Me.grb03.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.grb01.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.grb02.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReporteResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlRango
        '
        Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlRango.Controls.Add(Me.grb03)
        Me.PnlRango.Controls.Add(Me.grb01)
        Me.PnlRango.Controls.Add(Me.grb02)
        Me.PnlRango.Controls.Add(Me.Panel13)
        Me.PnlRango.Location = New System.Drawing.Point(1, 3)
        Me.PnlRango.Name = "PnlRango"
        Me.PnlRango.Size = New System.Drawing.Size(756, 277)
        Me.PnlRango.TabIndex = 1
        '
        'grb03
        '
        Me.grb03.Controls.Add(Me.btnProc2)
        Me.grb03.Controls.Add(Me.Panel5)
        Me.grb03.Controls.Add(Me.txtDesProc2)
        Me.grb03.Controls.Add(Me.Panel6)
        Me.grb03.Controls.Add(Me.Label6)
        Me.grb03.Controls.Add(Me.txtCodProc2)
        Me.grb03.Controls.Add(Me.btnProc1)
        Me.grb03.Controls.Add(Me.Panel7)
        Me.grb03.Controls.Add(Me.txtDesProc1)
        Me.grb03.Controls.Add(Me.Panel8)
        Me.grb03.Controls.Add(Me.Label7)
        Me.grb03.Controls.Add(Me.txtCodProc1)
        Me.grb03.Controls.Add(Me.RadioButton1)
        Me.grb03.Controls.Add(Me.rdbCostoMovimiento)
        Me.grb03.Controls.Add(Me.rdbUltimoCosto)
        Me.grb03.Controls.Add(Me.rdbPromedio)
        Me.grb03.Controls.Add(Me.rdbCostoSistema)
        Me.grb03.Controls.Add(Me.rdbEstandar)
        Me.grb03.Controls.Add(Me.Panel32)
        Me.grb03.Location = New System.Drawing.Point(-1, 87)
        Me.grb03.Name = "grb03"
        Me.grb03.Size = New System.Drawing.Size(749, 139)
        Me.grb03.TabIndex = 15
        Me.grb03.TabStop = False
        '
        'btnProc2
        '
        Me.btnProc2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProc2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProc2.Location = New System.Drawing.Point(358, 16)
        Me.btnProc2.Name = "btnProc2"
        Me.btnProc2.Size = New System.Drawing.Size(15, 45)
        Me.btnProc2.TabIndex = 23
        Me.btnProc2.Text = " F3"
        Me.btnProc2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProc2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(1456, 310)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1, 1)
        Me.Panel5.TabIndex = 36
        '
        'txtDesProc2
        '
        Me.txtDesProc2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesProc2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesProc2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesProc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesProc2.Location = New System.Drawing.Point(569, 46)
        Me.txtDesProc2.Name = "txtDesProc2"
        Me.txtDesProc2.Size = New System.Drawing.Size(175, 15)
        Me.txtDesProc2.TabIndex = 22
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(378, 44)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(366, 20)
        Me.Panel6.TabIndex = 37
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(378, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Fin"
        '
        'txtCodProc2
        '
        Me.txtCodProc2.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodProc2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProc2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodProc2.Location = New System.Drawing.Point(379, 18)
        Me.txtCodProc2.Name = "txtCodProc2"
        Me.txtCodProc2.Size = New System.Drawing.Size(174, 14)
        Me.txtCodProc2.TabIndex = 21
        '
        'btnProc1
        '
        Me.btnProc1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProc1.Location = New System.Drawing.Point(1055, 17)
        Me.btnProc1.Name = "btnProc1"
        Me.btnProc1.Size = New System.Drawing.Size(15, 45)
        Me.btnProc1.TabIndex = 24
        Me.btnProc1.Text = " F3"
        Me.btnProc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProc1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(704, 318)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(393, 20)
        Me.Panel7.TabIndex = 38
        '
        'txtDesProc1
        '
        Me.txtDesProc1.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesProc1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesProc1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesProc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesProc1.Location = New System.Drawing.Point(745, 318)
        Me.txtDesProc1.Name = "txtDesProc1"
        Me.txtDesProc1.Size = New System.Drawing.Size(302, 15)
        Me.txtDesProc1.TabIndex = 33
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(1104, 293)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(349, 1)
        Me.Panel8.TabIndex = 39
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(1103, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Inicio"
        '
        'txtCodProc1
        '
        Me.txtCodProc1.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodProc1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProc1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodProc1.Location = New System.Drawing.Point(705, 297)
        Me.txtCodProc1.Name = "txtCodProc1"
        Me.txtCodProc1.Size = New System.Drawing.Size(391, 14)
        Me.txtCodProc1.TabIndex = 32
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(1080, 257)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(85, 17)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.Text = "Minutos"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'rdbCostoMovimiento
        '
        Me.rdbCostoMovimiento.AutoSize = True
        Me.rdbCostoMovimiento.Checked = True
        Me.rdbCostoMovimiento.Location = New System.Drawing.Point(793, 282)
        Me.rdbCostoMovimiento.Name = "rdbCostoMovimiento"
        Me.rdbCostoMovimiento.Size = New System.Drawing.Size(87, 17)
        Me.rdbCostoMovimiento.TabIndex = 25
        Me.rdbCostoMovimiento.TabStop = True
        Me.rdbCostoMovimiento.Text = "Valores"
        Me.rdbCostoMovimiento.UseVisualStyleBackColor = True
        '
        'rdbUltimoCosto
        '
        Me.rdbUltimoCosto.AutoSize = True
        Me.rdbUltimoCosto.Location = New System.Drawing.Point(1166, 312)
        Me.rdbUltimoCosto.Name = "rdbUltimoCosto"
        Me.rdbUltimoCosto.Size = New System.Drawing.Size(56, 17)
        Me.rdbUltimoCosto.TabIndex = 29
        Me.rdbUltimoCosto.Text = "Ticket"
        Me.rdbUltimoCosto.UseVisualStyleBackColor = True
        '
        'rdbPromedio
        '
        Me.rdbPromedio.AutoSize = True
        Me.rdbPromedio.Location = New System.Drawing.Point(1369, 227)
        Me.rdbPromedio.Name = "rdbPromedio"
        Me.rdbPromedio.Size = New System.Drawing.Size(77, 17)
        Me.rdbPromedio.TabIndex = 27
        Me.rdbPromedio.Text = "Operación"
        Me.rdbPromedio.UseVisualStyleBackColor = True
        '
        'rdbCostoSistema
        '
        Me.rdbCostoSistema.AutoSize = True
        Me.rdbCostoSistema.Location = New System.Drawing.Point(1240, 262)
        Me.rdbCostoSistema.Name = "rdbCostoSistema"
        Me.rdbCostoSistema.Size = New System.Drawing.Size(77, 17)
        Me.rdbCostoSistema.TabIndex = 34
        Me.rdbCostoSistema.Text = "Unidades"
        Me.rdbCostoSistema.UseVisualStyleBackColor = True
        '
        'rdbEstandar
        '
        Me.rdbEstandar.AutoSize = True
        Me.rdbEstandar.Location = New System.Drawing.Point(1263, 294)
        Me.rdbEstandar.Name = "rdbEstandar"
        Me.rdbEstandar.Size = New System.Drawing.Size(70, 17)
        Me.rdbEstandar.TabIndex = 30
        Me.rdbEstandar.Text = "Empleado"
        Me.rdbEstandar.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel32.Controls.Add(Me.CheckBox2)
        Me.Panel32.Controls.Add(Me.Label8)
        Me.Panel32.Controls.Add(Me.Label1)
        Me.Panel32.Location = New System.Drawing.Point(485, 0)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(226, 24)
        Me.Panel32.TabIndex = 28
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.CheckBox2.Location = New System.Drawing.Point(1108, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(110, 21)
        Me.CheckBox2.TabIndex = 19
        Me.CheckBox2.Text = "Rango por Proceso"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label8.Location = New System.Drawing.Point(437, -5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(579, 19)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Rango por Proceso"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label1.Location = New System.Drawing.Point(1050, -6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 19)
        Me.Label1.TabIndex = 20
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grb01
        '
        Me.grb01.Controls.Add(Me.btnOper2)
        Me.grb01.Controls.Add(Me.Panel1)
        Me.grb01.Controls.Add(Me.txtDesOper2)
        Me.grb01.Controls.Add(Me.Panel2)
        Me.grb01.Controls.Add(Me.Label5)
        Me.grb01.Controls.Add(Me.txtCodOpe2)
        Me.grb01.Controls.Add(Me.btnOper1)
        Me.grb01.Controls.Add(Me.Panel4)
        Me.grb01.Controls.Add(Me.txtDesOper1)
        Me.grb01.Controls.Add(Me.Panel3)
        Me.grb01.Controls.Add(Me.Label3)
        Me.grb01.Controls.Add(Me.txtCodOpe1)
        Me.grb01.Controls.Add(Me.Panel30)
        Me.grb01.Location = New System.Drawing.Point(2830, 47)
        Me.grb01.Name = "grb01"
        Me.grb01.Size = New System.Drawing.Size(-1349, 54)
        Me.grb01.TabIndex = 17
        Me.grb01.TabStop = False
        '
        'btnOper2
        '
        Me.btnOper2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOper2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOper2.Location = New System.Drawing.Point(2615, 3)
        Me.btnOper2.Name = "btnOper2"
        Me.btnOper2.Size = New System.Drawing.Size(15, 45)
        Me.btnOper2.TabIndex = 40
        Me.btnOper2.Text = " F3"
        Me.btnOper2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOper2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(2828, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(509, 43)
        Me.Panel1.TabIndex = 67
        '
        'txtDesOper2
        '
        Me.txtDesOper2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesOper2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesOper2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesOper2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesOper2.Location = New System.Drawing.Point(991, 34)
        Me.txtDesOper2.Name = "txtDesOper2"
        Me.txtDesOper2.Size = New System.Drawing.Size(353, 15)
        Me.txtDesOper2.TabIndex = 58
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(11, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 1)
        Me.Panel2.TabIndex = 68
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6797, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Fin"
        '
        'txtCodOpe2
        '
        Me.txtCodOpe2.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodOpe2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodOpe2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodOpe2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodOpe2.Location = New System.Drawing.Point(906, 5)
        Me.txtCodOpe2.Name = "txtCodOpe2"
        Me.txtCodOpe2.Size = New System.Drawing.Size(435, 14)
        Me.txtCodOpe2.TabIndex = 57
        '
        'btnOper1
        '
        Me.btnOper1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOper1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOper1.Location = New System.Drawing.Point(2615, 3)
        Me.btnOper1.Name = "btnOper1"
        Me.btnOper1.Size = New System.Drawing.Size(15, 45)
        Me.btnOper1.TabIndex = 59
        Me.btnOper1.Text = " F3"
        Me.btnOper1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOper1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(172, 21)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(934, 43)
        Me.Panel4.TabIndex = 70
        '
        'txtDesOper1
        '
        Me.txtDesOper1.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesOper1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesOper1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesOper1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesOper1.Location = New System.Drawing.Point(105, 21)
        Me.txtDesOper1.Name = "txtDesOper1"
        Me.txtDesOper1.Size = New System.Drawing.Size(435, 15)
        Me.txtDesOper1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(39, 46)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(451, 20)
        Me.Panel3.TabIndex = 69
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Inicio"
        '
        'txtCodOpe1
        '
        Me.txtCodOpe1.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodOpe1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodOpe1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodOpe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodOpe1.Location = New System.Drawing.Point(5, 50)
        Me.txtCodOpe1.Name = "txtCodOpe1"
        Me.txtCodOpe1.Size = New System.Drawing.Size(479, 15)
        Me.txtCodOpe1.TabIndex = 56
        '
        'Panel30
        '
        Me.Panel30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel30.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel30.Controls.Add(Me.CheckBox1)
        Me.Panel30.Location = New System.Drawing.Point(4969, 0)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(-15, 568)
        Me.Panel30.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.CheckBox1.Location = New System.Drawing.Point(39, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(747, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Rango por Operario"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.Label21)
        Me.grb02.Controls.Add(Me.Label20)
        Me.grb02.Controls.Add(Me.dtpFechaF)
        Me.grb02.Controls.Add(Me.dtpFechaI)
        Me.grb02.Controls.Add(Me.Panel31)
        Me.grb02.Location = New System.Drawing.Point(1, 21)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(688, 60)
        Me.grb02.TabIndex = 14
        Me.grb02.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(473, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "Fin"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(103, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Inicio"
        '
        'dtpFechaF
        '
        Me.dtpFechaF.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpFechaF.Location = New System.Drawing.Point(553, 5)
        Me.dtpFechaF.Name = "dtpFechaF"
        Me.dtpFechaF.Size = New System.Drawing.Size(97, 20)
        Me.dtpFechaF.TabIndex = 67
        '
        'dtpFechaI
        '
        Me.dtpFechaI.Format = System.Windows.Forms.DateTimePickerFormat.[Custom]
        Me.dtpFechaI.Location = New System.Drawing.Point(144, 2)
        Me.dtpFechaI.Name = "dtpFechaI"
        Me.dtpFechaI.Size = New System.Drawing.Size(99, 20)
        Me.dtpFechaI.TabIndex = 65
        '
        'Panel31
        '
        Me.Panel31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel31.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel31.Controls.Add(Me.Label4)
        Me.Panel31.Location = New System.Drawing.Point(-63, -18)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(817, 22)
        Me.Panel31.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label4.Location = New System.Drawing.Point(13, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(784, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Rango por Fecha"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.chkDetalle)
        Me.Panel13.Controls.Add(Me.lblTitulo)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(1, 6)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(749, 66)
        Me.Panel13.TabIndex = 0
        '
        'chkDetalle
        '
        Me.chkDetalle.AutoSize = True
        Me.chkDetalle.BackColor = System.Drawing.Color.Transparent
        Me.chkDetalle.Checked = True
        Me.chkDetalle.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDetalle.Location = New System.Drawing.Point(2, 37)
        Me.chkDetalle.Name = "chkDetalle"
        Me.chkDetalle.Size = New System.Drawing.Size(67, 17)
        Me.chkDetalle.TabIndex = 53
        Me.chkDetalle.Text = "Detallado"
        Me.chkDetalle.UseVisualStyleBackColor = False
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblTitulo.Location = New System.Drawing.Point(161, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(429, 17)
        Me.lblTitulo.TabIndex = 50
        Me.lblTitulo.Text = "Reporte de Nómina Diaria"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 6)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.Size = New System.Drawing.Size(790, 49)
        Me.ToolStrip6.TabIndex = 12
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(46, 46)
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
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(48, 46)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 49)
        '
        'dgvReporte
        '
        Me.dgvReporte.AllowUserToAddRows = False
        Me.dgvReporte.AllowUserToDeleteRows = False
        Me.dgvReporte.AllowUserToResizeColumns = False
        Me.dgvReporte.AllowUserToResizeRows = False
        Me.dgvReporte.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvReporte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvReporte.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReporte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.C06, Me.C07, Me.C08, Me.C09, Me.C10, Me.C11, Me.C12, Me.C13, Me.C14, Me.C15, Me.C16, Me.C17, Me.C18, Me.C19, Me.C20, Me.C21})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReporte.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvReporte.Location = New System.Drawing.Point(1090, 641)
        Me.dgvReporte.Name = "dgvReporte"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReporte.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvReporte.RowHeadersVisible = False
        Me.dgvReporte.RowHeadersWidth = 82
        Me.dgvReporte.Size = New System.Drawing.Size(10344, 275)
        Me.dgvReporte.TabIndex = 39
        '
        'C01
        '
        Me.C01.DataPropertyName = "codigMC"
        Me.C01.HeaderText = "Codigo"
        Me.C01.Name = "C01"
        Me.C01.Width = 70
        '
        'C02
        '
        Me.C02.DataPropertyName = "nombrMC"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C02.DefaultCellStyle = DataGridViewCellStyle4
        Me.C02.HeaderText = "Operario"
        Me.C02.Name = "C02"
        Me.C02.ReadOnly = True
        Me.C02.Width = 320
        '
        'C03
        '
        Me.C03.HeaderText = "Código"
        Me.C03.Name = "C03"
        '
        'C04
        '
        Me.C04.HeaderText = "Actividad"
        Me.C04.Name = "C04"
        '
        'C05
        '
        Me.C05.HeaderText = "Tickets"
        Me.C05.Name = "C05"
        '
        'C06
        '
        Me.C06.HeaderText = "SAM"
        Me.C06.Name = "C06"
        '
        'C07
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C07.DefaultCellStyle = DataGridViewCellStyle5
        Me.C07.HeaderText = "LUNES"
        Me.C07.Name = "C07"
        '
        'C08
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C08.DefaultCellStyle = DataGridViewCellStyle6
        Me.C08.HeaderText = "MARTES"
        Me.C08.Name = "C08"
        '
        'C09
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C09.DefaultCellStyle = DataGridViewCellStyle7
        Me.C09.HeaderText = "MIERCOLES"
        Me.C09.Name = "C09"
        '
        'C10
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C10.DefaultCellStyle = DataGridViewCellStyle8
        Me.C10.HeaderText = "JUEVES"
        Me.C10.Name = "C10"
        '
        'C11
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C11.DefaultCellStyle = DataGridViewCellStyle9
        Me.C11.HeaderText = "VIERNES"
        Me.C11.Name = "C11"
        '
        'C12
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C12.DefaultCellStyle = DataGridViewCellStyle10
        Me.C12.HeaderText = "SABADO"
        Me.C12.Name = "C12"
        '
        'C13
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C13.DefaultCellStyle = DataGridViewCellStyle11
        Me.C13.HeaderText = "DOMINGO"
        Me.C13.Name = "C13"
        '
        'C14
        '
        Me.C14.HeaderText = "TOTAL"
        Me.C14.Name = "C14"
        '
        'C15
        '
        Me.C15.HeaderText = "PIEZAS"
        Me.C15.Name = "C15"
        '
        'C16
        '
        Me.C16.HeaderText = "VPP"
        Me.C16.Name = "C16"
        Me.C16.Visible = False
        '
        'C17
        '
        Me.C17.HeaderText = "VPM"
        Me.C17.Name = "C17"
        '
        'C18
        '
        Me.C18.HeaderText = "TOTAL IMP"
        Me.C18.Name = "C18"
        '
        'C19
        '
        Me.C19.HeaderText = "C19"
        Me.C19.Name = "C19"
        Me.C19.Visible = False
        '
        'C20
        '
        Me.C20.HeaderText = "Serie Documento"
        Me.C20.Name = "C20"
        Me.C20.Visible = False
        '
        'C21
        '
        Me.C21.HeaderText = "Observaciones"
        Me.C21.Name = "C21"
        Me.C21.Visible = False
        '
        'dgvReporteResumen
        '
        Me.dgvReporteResumen.AllowUserToAddRows = False
        Me.dgvReporteResumen.AllowUserToDeleteRows = False
        Me.dgvReporteResumen.AllowUserToResizeColumns = False
        Me.dgvReporteResumen.AllowUserToResizeRows = False
        Me.dgvReporteResumen.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvReporteResumen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvReporteResumen.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReporteResumen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvReporteResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReporteResumen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReporteResumen.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvReporteResumen.Location = New System.Drawing.Point(2547, 616)
        Me.dgvReporteResumen.Name = "dgvReporteResumen"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReporteResumen.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvReporteResumen.RowHeadersVisible = False
        Me.dgvReporteResumen.RowHeadersWidth = 83
        Me.dgvReporteResumen.Size = New System.Drawing.Size(9199, 193)
        Me.dgvReporteResumen.TabIndex = 61
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codigMC"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nombrMC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn2.HeaderText = "Operario"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 320
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Actividad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tickets"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "SAM"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn7.HeaderText = "LUNES"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn8.HeaderText = "MARTES"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn9.HeaderText = "MIERCOLES"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn10.HeaderText = "JUEVES"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn11.HeaderText = "VIERNES"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn12.HeaderText = "SABADO"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn13.HeaderText = "DOMINGO"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "TOTAL"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "PIEZAS"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "VPP"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "VPM"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "TOTAL IMP"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "C19"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Serie Documento"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Observaciones"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'FrmRptDsj03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(12120, 858)
        Me.Controls.Add(Me.dgvReporteResumen)
        Me.Controls.Add(Me.dgvReporte)
        Me.Controls.Add(Me.PnlRango)
        Me.Name = "FrmRptDsj03"
        Me.Text = "FrmRptDsj03"
        Me.PnlRango.ResumeLayout(False)
        Me.PnlRango.PerformLayout()
        Me.grb03.ResumeLayout(False)
        Me.grb03.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.grb01.ResumeLayout(False)
        Me.grb01.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReporteResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
