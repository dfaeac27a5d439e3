Namespace COMERCIAL
Partial Public Class FrmRpCos01

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRpCos01))
Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
Me.PnlRango = New System.Windows.Forms.Panel
Me.btnConcep = New System.Windows.Forms.Button
Me.grb00 = New System.Windows.Forms.GroupBox
Me.Panel4 = New System.Windows.Forms.Panel
Me.txtDesConcep = New System.Windows.Forms.TextBox
Me.Panel3 = New System.Windows.Forms.Panel
Me.Label3 = New System.Windows.Forms.Label
Me.txtCodConcep = New System.Windows.Forms.TextBox
Me.grb01 = New System.Windows.Forms.GroupBox
Me.Label18 = New System.Windows.Forms.Label
Me.cmbFolioFin = New System.Windows.Forms.ComboBox
Me.Label19 = New System.Windows.Forms.Label
Me.cmbFolioInicio = New System.Windows.Forms.ComboBox
Me.Label7 = New System.Windows.Forms.Label
Me.Label13 = New System.Windows.Forms.Label
Me.Panel30 = New System.Windows.Forms.Panel
Me.rdbFolio = New System.Windows.Forms.RadioButton
Me.grb02 = New System.Windows.Forms.GroupBox
Me.Label21 = New System.Windows.Forms.Label
Me.Label20 = New System.Windows.Forms.Label
Me.dtpFechaF = New System.Windows.Forms.DateTimePicker
Me.dtpFechaI = New System.Windows.Forms.DateTimePicker
Me.Panel31 = New System.Windows.Forms.Panel
Me.rdbFecha = New System.Windows.Forms.RadioButton
Me.grb03 = New System.Windows.Forms.GroupBox
Me.rdbCostoMovimiento = New System.Windows.Forms.RadioButton
Me.rdbUltimoCosto = New System.Windows.Forms.RadioButton
Me.rdbPromedio = New System.Windows.Forms.RadioButton
Me.rdbCostoSistema = New System.Windows.Forms.RadioButton
Me.rdbEstandar = New System.Windows.Forms.RadioButton
Me.Panel32 = New System.Windows.Forms.Panel
Me.Label1 = New System.Windows.Forms.Label
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me.dgvReporte = New System.Windows.Forms.DataGridView
Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C06 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C07 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C08 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C09 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C12 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C13 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C14 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C15 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C16 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C17 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C18 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C19 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C20 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C21 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.C22 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.dgvDestino = New System.Windows.Forms.DataGridView
Me.dgvFuente = New System.Windows.Forms.DataGridView
Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.tipoDoc = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Ident = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.btnRegresaTodo = New System.Windows.Forms.Button
Me.btnRegresaUno = New System.Windows.Forms.Button
Me.btnAgregaTodo = New System.Windows.Forms.Button
Me.btnAgregaUno = New System.Windows.Forms.Button
Me.Panel1 = New System.Windows.Forms.Panel
Me.rdbLibre = New System.Windows.Forms.RadioButton
Me.Panel13 = New System.Windows.Forms.Panel
Me.chkDetallado = New System.Windows.Forms.CheckBox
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
Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.tipoDoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.Ident1 = New System.Windows.Forms.DataGridViewTextBoxColumn
Me.PnlRango.SuspendLayout()
Me.grb00.SuspendLayout()
Me.grb01.SuspendLayout()
Me.Panel30.SuspendLayout()
Me.grb02.SuspendLayout()
Me.Panel31.SuspendLayout()
Me.grb03.SuspendLayout()
Me.Panel32.SuspendLayout()
Me.GroupBox1.SuspendLayout()
CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Panel1.SuspendLayout()
Me.Panel13.SuspendLayout()
Me.ToolStrip6.SuspendLayout()
Me.SuspendLayout()
Me.PnlRango.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.PnlRango.Controls.Add(Me.btnConcep)
Me.PnlRango.Controls.Add(Me.grb00)
Me.PnlRango.Controls.Add(Me.grb01)
Me.PnlRango.Controls.Add(Me.grb02)
Me.PnlRango.Controls.Add(Me.grb03)
Me.PnlRango.Controls.Add(Me.GroupBox1)
Me.PnlRango.Controls.Add(Me.Panel13)
Me.PnlRango.Location = New System.Drawing.Point(-15, 1)
Me.PnlRango.Name = "PnlRango"
Me.PnlRango.Size = New System.Drawing.Size(1417, 661)
Me.PnlRango.TabIndex = 99
Me.PnlRango.Visible = False
Me.btnConcep.Image = My.Resources.Resources.magnifier_zoom_actual_equal
Me.btnConcep.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnConcep.Location = New System.Drawing.Point(1243, 218)
Me.btnConcep.Name = "btnConcep"
Me.btnConcep.Size = New System.Drawing.Size(112, 27)
Me.btnConcep.TabIndex = 671
Me.btnConcep.Text = "F3"
Me.btnConcep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnConcep.UseVisualStyleBackColor = True
Me.grb00.Controls.Add(Me.Panel4)
Me.grb00.Controls.Add(Me.txtDesConcep)
Me.grb00.Controls.Add(Me.Panel3)
Me.grb00.Controls.Add(Me.Label3)
Me.grb00.Controls.Add(Me.txtCodConcep)
Me.grb00.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.grb00.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.grb00.Location = New System.Drawing.Point(664, 89)
Me.grb00.Name = "grb00"
Me.grb00.Size = New System.Drawing.Size(691, 156)
Me.grb00.TabIndex = 4
Me.grb00.TabStop = False
Me.grb00.Text = "Conceptos"
Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel4.Location = New System.Drawing.Point(9, 118)
Me.Panel4.Name = "Panel4"
Me.Panel4.Size = New System.Drawing.Size(673, 1)
Me.Panel4.TabIndex = 4
Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtDesConcep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtDesConcep.Location = New System.Drawing.Point(128, 125)
Me.txtDesConcep.Name = "txtDesConcep"
Me.txtDesConcep.Size = New System.Drawing.Size(555, 13)
Me.txtDesConcep.TabIndex = 3
Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel3.Location = New System.Drawing.Point(8, 97)
Me.Panel3.Name = "Panel3"
Me.Panel3.Size = New System.Drawing.Size(799, 21)
Me.Panel3.TabIndex = 3
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(63, 100)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(62, 13)
Me.Label3.TabIndex = 243
Me.Label3.Text = "Concepto"
Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtCodConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtCodConcep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtCodConcep.Location = New System.Drawing.Point(195, 97)
Me.txtCodConcep.Name = "txtCodConcep"
Me.txtCodConcep.Size = New System.Drawing.Size(531, 14)
Me.txtCodConcep.TabIndex = 2
Me.grb01.Controls.Add(Me.Label18)
Me.grb01.Controls.Add(Me.cmbFolioFin)
Me.grb01.Controls.Add(Me.Label19)
Me.grb01.Controls.Add(Me.cmbFolioInicio)
Me.grb01.Controls.Add(Me.Label7)
Me.grb01.Controls.Add(Me.Label13)
Me.grb01.Controls.Add(Me.Panel30)
Me.grb01.Location = New System.Drawing.Point(8, 89)
Me.grb01.Name = "grb01"
Me.grb01.Size = New System.Drawing.Size(653, 75)
Me.grb01.TabIndex = 0
Me.grb01.TabStop = False
Me.Label18.AutoSize = True
Me.Label18.BackColor = System.Drawing.Color.Transparent
Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label18.Location = New System.Drawing.Point(85, 15)
Me.Label18.Name = "Label18"
Me.Label18.Size = New System.Drawing.Size(69, 13)
Me.Label18.TabIndex = 229
Me.Label18.Text = "Ord. de Prod"
Me.cmbFolioFin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
Me.cmbFolioFin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
Me.cmbFolioFin.DisplayMember = "folio"
Me.cmbFolioFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbFolioFin.FormattingEnabled = True
Me.cmbFolioFin.Location = New System.Drawing.Point(228, 13)
Me.cmbFolioFin.Name = "cmbFolioFin"
Me.cmbFolioFin.Size = New System.Drawing.Size(414, 21)
Me.cmbFolioFin.TabIndex = 11
Me.Label19.AutoSize = True
Me.Label19.BackColor = System.Drawing.Color.Transparent
Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label19.Location = New System.Drawing.Point(184, 17)
Me.Label19.Name = "Label19"
Me.Label19.Size = New System.Drawing.Size(38, 13)
Me.Label19.TabIndex = 228
Me.Label19.Text = "Hasta:"
Me.cmbFolioInicio.DisplayMember = "folio"
Me.cmbFolioInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbFolioInicio.FormattingEnabled = True
Me.cmbFolioInicio.Location = New System.Drawing.Point(228, 48)
Me.cmbFolioInicio.Name = "cmbFolioInicio"
Me.cmbFolioInicio.Size = New System.Drawing.Size(414, 21)
Me.cmbFolioInicio.TabIndex = 12
Me.cmbFolioInicio.ValueMember = "ident"
Me.Label7.AutoSize = True
Me.Label7.BackColor = System.Drawing.Color.Transparent
Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(31, 49)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(123, 13)
Me.Label7.TabIndex = 224
Me.Label7.Text = "Ord. de Prod."
Me.Label13.AutoSize = True
Me.Label13.BackColor = System.Drawing.Color.Transparent
Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label13.Location = New System.Drawing.Point(182, 50)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(40, 13)
Me.Label13.TabIndex = 99
Me.Label13.Text = "Desde:"
Me.Panel30.Anchor = System.Windows.Forms.AnchorStyles.Top
Me.Panel30.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel30.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel30.Controls.Add(Me.rdbFolio)
Me.Panel30.Location = New System.Drawing.Point(14, 0)
Me.Panel30.Name = "Panel30"
Me.Panel30.Size = New System.Drawing.Size(149, 53)
Me.Panel30.TabIndex = 0
Me.rdbFolio.BackColor = System.Drawing.Color.Transparent
Me.rdbFolio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbFolio.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbFolio.Location = New System.Drawing.Point(11, 1)
Me.rdbFolio.Name = "rdbFolio"
Me.rdbFolio.Size = New System.Drawing.Size(130, 24)
Me.rdbFolio.TabIndex = 1
Me.rdbFolio.TabStop = True
Me.rdbFolio.Text = "Rango de folios"
Me.rdbFolio.UseVisualStyleBackColor = False
Me.grb02.Controls.Add(Me.Label21)
Me.grb02.Controls.Add(Me.Label20)
Me.grb02.Controls.Add(Me.dtpFechaF)
Me.grb02.Controls.Add(Me.dtpFechaI)
Me.grb02.Controls.Add(Me.Panel31)
Me.grb02.Location = New System.Drawing.Point(664, 8)
Me.grb02.Name = "grb02"
Me.grb02.Size = New System.Drawing.Size(580, 76)
Me.grb02.TabIndex = 2
Me.grb02.TabStop = False
Me.Label21.AutoSize = True
Me.Label21.BackColor = System.Drawing.Color.Transparent
Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label21.Location = New System.Drawing.Point(307, 43)
Me.Label21.Name = "Label21"
Me.Label21.Size = New System.Drawing.Size(54, 13)
Me.Label21.TabIndex = 230
Me.Label21.Text = "Fecha Fin"
Me.Label20.AutoSize = True
Me.Label20.BackColor = System.Drawing.Color.Transparent
Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label20.Location = New System.Drawing.Point(163, 43)
Me.Label20.Name = "Label20"
Me.Label20.Size = New System.Drawing.Size(65, 13)
Me.Label20.TabIndex = 99
Me.Label20.Text = "Fecha Inicio"
Me.dtpFechaF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtpFechaF.Location = New System.Drawing.Point(375, 39)
Me.dtpFechaF.Name = "dtpFechaF"
Me.dtpFechaF.Size = New System.Drawing.Size(92, 20)
Me.dtpFechaF.TabIndex = 14
Me.dtpFechaI.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
Me.dtpFechaI.Location = New System.Drawing.Point(228, 42)
Me.dtpFechaI.Name = "dtpFechaI"
Me.dtpFechaI.Size = New System.Drawing.Size(74, 20)
Me.dtpFechaI.TabIndex = 13
Me.Panel31.Anchor = System.Windows.Forms.AnchorStyles.Top
Me.Panel31.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel31.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel31.Controls.Add(Me.rdbFecha)
Me.Panel31.Location = New System.Drawing.Point(14, 0)
Me.Panel31.Name = "Panel31"
Me.Panel31.Size = New System.Drawing.Size(149, 53)
Me.Panel31.TabIndex = 120
Me.rdbFecha.BackColor = System.Drawing.Color.Transparent
Me.rdbFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbFecha.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbFecha.Location = New System.Drawing.Point(11, 14)
Me.rdbFecha.Name = "rdbFecha"
Me.rdbFecha.Size = New System.Drawing.Size(130, 24)
Me.rdbFecha.TabIndex = 10
Me.rdbFecha.TabStop = True
Me.rdbFecha.Text = "Rango por Fecha"
Me.rdbFecha.UseVisualStyleBackColor = True
Me.grb03.Controls.Add(Me.rdbCostoMovimiento)
Me.grb03.Controls.Add(Me.rdbUltimoCosto)
Me.grb03.Controls.Add(Me.rdbPromedio)
Me.grb03.Controls.Add(Me.rdbCostoSistema)
Me.grb03.Controls.Add(Me.rdbEstandar)
Me.grb03.Controls.Add(Me.Panel32)
Me.grb03.Location = New System.Drawing.Point(8, 167)
Me.grb03.Name = "grb03"
Me.grb03.Size = New System.Drawing.Size(653, 100)
Me.grb03.TabIndex = 1
Me.grb03.TabStop = False
Me.rdbCostoMovimiento.AutoSize = True
Me.rdbCostoMovimiento.Checked = True
Me.rdbCostoMovimiento.Location = New System.Drawing.Point(8, 13)
Me.rdbCostoMovimiento.Name = "rdbCostoMovimiento"
Me.rdbCostoMovimiento.Size = New System.Drawing.Size(140, 17)
Me.rdbCostoMovimiento.TabIndex = 5
Me.rdbCostoMovimiento.TabStop = True
Me.rdbCostoMovimiento.Text = "Costo por movimiento"
Me.rdbCostoMovimiento.UseVisualStyleBackColor = True
Me.rdbUltimoCosto.AutoSize = True
Me.rdbUltimoCosto.Location = New System.Drawing.Point(164, 53)
Me.rdbUltimoCosto.Name = "rdbUltimoCosto"
Me.rdbUltimoCosto.Size = New System.Drawing.Size(85, 17)
Me.rdbUltimoCosto.TabIndex = 8
Me.rdbUltimoCosto.Text = "Último costo"
Me.rdbUltimoCosto.UseVisualStyleBackColor = True
Me.rdbPromedio.AutoSize = True
Me.rdbPromedio.Location = New System.Drawing.Point(319, 38)
Me.rdbPromedio.Name = "rdbPromedio"
Me.rdbPromedio.Size = New System.Drawing.Size(72, 17)
Me.rdbPromedio.TabIndex = 7
Me.rdbPromedio.Text = "Promedio"
Me.rdbPromedio.UseVisualStyleBackColor = True
Me.rdbCostoSistema.AutoSize = True
Me.rdbCostoSistema.Location = New System.Drawing.Point(164, 37)
Me.rdbCostoSistema.Name = "rdbCostoSistema"
Me.rdbCostoSistema.Size = New System.Drawing.Size(156, 17)
Me.rdbCostoSistema.TabIndex = 6
Me.rdbCostoSistema.Text = "Costo configurado por el sistema"
Me.rdbCostoSistema.UseVisualStyleBackColor = True
Me.rdbEstandar.AutoSize = True
Me.rdbEstandar.Location = New System.Drawing.Point(12, 54)
Me.rdbEstandar.Name = "rdbEstandar"
Me.rdbEstandar.Size = New System.Drawing.Size(66, 17)
Me.rdbEstandar.TabIndex = 9
Me.rdbEstandar.Text = "Estándar"
Me.rdbEstandar.UseVisualStyleBackColor = True
Me.Panel32.Anchor = System.Windows.Forms.AnchorStyles.Top
Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel32.Controls.Add(Me.Label1)
Me.Panel32.Location = New System.Drawing.Point(99, 0)
Me.Panel32.Name = "Panel32"
Me.Panel32.Size = New System.Drawing.Size(545, 26)
Me.Panel32.TabIndex = 1
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.Label1.Location = New System.Drawing.Point(107, 3)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(306, 23)
Me.Label1.TabIndex = 10
Me.Label1.Text = "Tipo de costo"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.GroupBox1.Controls.Add(Me.dgvReporte)
Me.GroupBox1.Controls.Add(Me.dgvDestino)
Me.GroupBox1.Controls.Add(Me.dgvFuente)
Me.GroupBox1.Controls.Add(Me.btnRegresaTodo)
Me.GroupBox1.Controls.Add(Me.btnRegresaUno)
Me.GroupBox1.Controls.Add(Me.btnAgregaTodo)
Me.GroupBox1.Controls.Add(Me.btnAgregaUno)
Me.GroupBox1.Controls.Add(Me.Panel1)
Me.GroupBox1.Location = New System.Drawing.Point(-1, 174)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(686, 417)
Me.GroupBox1.TabIndex = 18
Me.GroupBox1.TabStop = False
Me.dgvReporte.AllowUserToAddRows = False
Me.dgvReporte.AllowUserToDeleteRows = False
Me.dgvReporte.AllowUserToResizeColumns = False
Me.dgvReporte.AllowUserToResizeRows = False
Me.dgvReporte.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvReporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.dgvReporte.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvReporte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
Me.dgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvReporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.C06, Me.C07, Me.C08, Me.C09, Me.C10, Me.C11, Me.C12, Me.C13, Me.C14, Me.C15, Me.C16, Me.C17, Me.C18, Me.C19, Me.C20, Me.C21, Me.C22})
DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvReporte.DefaultCellStyle = DataGridViewCellStyle2
Me.dgvReporte.Location = New System.Drawing.Point(293, 15)
Me.dgvReporte.Name = "dgvReporte"
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvReporte.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
Me.dgvReporte.RowHeadersVisible = False
Me.dgvReporte.RowHeadersWidth = 5
Me.dgvReporte.Size = New System.Drawing.Size(155, 123)
Me.dgvReporte.TabIndex = 666
Me.dgvReporte.Visible = False
Me.C01.DataPropertyName = "codigMC"
Me.C01.HeaderText = "Codigo"
Me.C01.Name = "C01"
Me.C01.Width = 150
Me.C02.DataPropertyName = "nombrMC"
DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
Me.C02.DefaultCellStyle = DataGridViewCellStyle4
Me.C02.HeaderText = "Producto"
Me.C02.Name = "C02"
Me.C02.ReadOnly = True
Me.C02.Width = 187
Me.C03.HeaderText = "Fecha"
Me.C03.Name = "C03"
Me.C04.HeaderText = "Documento"
Me.C04.Name = "C04"
Me.C05.HeaderText = "Proceso"
Me.C05.Name = "C05"
Me.C05.Visible = False
Me.C06.HeaderText = "Nombre P"
Me.C06.Name = "C06"
Me.C07.HeaderText = "Maquina"
Me.C07.Name = "C07"
Me.C08.HeaderText = "Nombre M"
Me.C08.Name = "C08"
Me.C09.HeaderText = "Cantidad"
Me.C09.Name = "C09"
Me.C10.HeaderText = "Unidad"
Me.C10.Name = "C10"
Me.C11.HeaderText = "Costo"
Me.C11.Name = "C11"
Me.C12.HeaderText = "total"
Me.C12.Name = "C12"
Me.C13.HeaderText = "C13"
Me.C13.Name = "C13"
Me.C14.HeaderText = "C14"
Me.C14.Name = "C14"
Me.C14.Visible = False
Me.C15.HeaderText = "C15"
Me.C15.Name = "C15"
Me.C15.Visible = False
Me.C16.HeaderText = "C16"
Me.C16.Name = "C16"
Me.C17.HeaderText = "C17"
Me.C17.Name = "C17"
Me.C18.HeaderText = "C18"
Me.C18.Name = "C18"
Me.C19.HeaderText = "C19"
Me.C19.Name = "C19"
Me.C20.HeaderText = "Serie Documento"
Me.C20.Name = "C20"
Me.C20.Visible = False
Me.C21.HeaderText = "Observaciones"
Me.C21.Name = "C21"
Me.C21.Visible = False
Me.C22.HeaderText = "Parcialidad de Planeación"
Me.C22.Name = "C22"
Me.dgvDestino.AllowUserToAddRows = False
Me.dgvDestino.AllowUserToDeleteRows = False
Me.dgvDestino.AllowUserToResizeColumns = False
Me.dgvDestino.AllowUserToResizeRows = False
Me.dgvDestino.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvDestino.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.dgvDestino.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvDestino.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
Me.dgvDestino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvDestino.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.tipoDoc1, Me.Ident1})
DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvDestino.DefaultCellStyle = DataGridViewCellStyle6
Me.dgvDestino.Location = New System.Drawing.Point(466, 138)
Me.dgvDestino.Name = "dgvDestino"
Me.dgvDestino.ReadOnly = True
DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvDestino.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
Me.dgvDestino.RowHeadersVisible = False
Me.dgvDestino.RowHeadersWidth = 5
Me.dgvDestino.Size = New System.Drawing.Size(212, 273)
Me.dgvDestino.TabIndex = 133
Me.dgvFuente.AllowUserToAddRows = False
Me.dgvFuente.AllowUserToDeleteRows = False
Me.dgvFuente.AllowUserToResizeColumns = False
Me.dgvFuente.AllowUserToResizeRows = False
Me.dgvFuente.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvFuente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.dgvFuente.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvFuente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
Me.dgvFuente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvFuente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.tipoDoc, Me.Ident})
DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvFuente.DefaultCellStyle = DataGridViewCellStyle9
Me.dgvFuente.Location = New System.Drawing.Point(12, 134)
Me.dgvFuente.Name = "dgvFuente"
Me.dgvFuente.ReadOnly = True
DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvFuente.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
Me.dgvFuente.RowHeadersVisible = False
Me.dgvFuente.RowHeadersWidth = 5
Me.dgvFuente.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.dgvFuente.Size = New System.Drawing.Size(264, 277)
Me.dgvFuente.TabIndex = 132
Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
Me.DataGridViewTextBoxColumn10.DataPropertyName = "folio"
Me.DataGridViewTextBoxColumn10.HeaderText = "Fuente"
Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
Me.DataGridViewTextBoxColumn10.ReadOnly = True
Me.DataGridViewTextBoxColumn11.DataPropertyName = "orden"
DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle11
Me.DataGridViewTextBoxColumn11.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
Me.DataGridViewTextBoxColumn11.ReadOnly = True
Me.DataGridViewTextBoxColumn11.Visible = False
Me.DataGridViewTextBoxColumn11.Width = 96
Me.tipoDoc.DataPropertyName = "tipodoc"
Me.tipoDoc.HeaderText = "Tipo Doc"
Me.tipoDoc.Name = "tipoDoc"
Me.tipoDoc.ReadOnly = True
Me.tipoDoc.Visible = False
Me.Ident.DataPropertyName = "ident"
Me.Ident.HeaderText = "Ident"
Me.Ident.Name = "Ident"
Me.Ident.ReadOnly = True
Me.Ident.Visible = False
Me.btnRegresaTodo.Image = CType(resources.GetObject("btnRegresaTodo.Image"), System.Drawing.Image)
Me.btnRegresaTodo.Location = New System.Drawing.Point(283, 235)
Me.btnRegresaTodo.Name = "btnRegresaTodo"
Me.btnRegresaTodo.Size = New System.Drawing.Size(172, 45)
Me.btnRegresaTodo.TabIndex = 136
Me.btnRegresaTodo.UseVisualStyleBackColor = True
Me.btnRegresaUno.Image = CType(resources.GetObject("btnRegresaUno.Image"), System.Drawing.Image)
Me.btnRegresaUno.Location = New System.Drawing.Point(293, 192)
Me.btnRegresaUno.Name = "btnRegresaUno"
Me.btnRegresaUno.Size = New System.Drawing.Size(152, 40)
Me.btnRegresaUno.TabIndex = 135
Me.btnRegresaUno.UseVisualStyleBackColor = True
Me.btnAgregaTodo.Image = CType(resources.GetObject("btnAgregaTodo.Image"), System.Drawing.Image)
Me.btnAgregaTodo.Location = New System.Drawing.Point(293, 69)
Me.btnAgregaTodo.Name = "btnAgregaTodo"
Me.btnAgregaTodo.Size = New System.Drawing.Size(170, 45)
Me.btnAgregaTodo.TabIndex = 137
Me.btnAgregaTodo.UseVisualStyleBackColor = True
Me.btnAgregaUno.Image = CType(resources.GetObject("btnAgregaUno.Image"), System.Drawing.Image)
Me.btnAgregaUno.Location = New System.Drawing.Point(294, 26)
Me.btnAgregaUno.Name = "btnAgregaUno"
Me.btnAgregaUno.Size = New System.Drawing.Size(151, 37)
Me.btnAgregaUno.TabIndex = 134
Me.btnAgregaUno.UseVisualStyleBackColor = True
Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel1.Controls.Add(Me.rdbLibre)
Me.Panel1.Location = New System.Drawing.Point(8, 0)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(669, 85)
Me.Panel1.TabIndex = 1
Me.rdbLibre.BackColor = System.Drawing.Color.Transparent
Me.rdbLibre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.rdbLibre.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.rdbLibre.Location = New System.Drawing.Point(9, -1)
Me.rdbLibre.Name = "rdbLibre"
Me.rdbLibre.Size = New System.Drawing.Size(650, 31)
Me.rdbLibre.TabIndex = 119
Me.rdbLibre.TabStop = True
Me.rdbLibre.Text = "Selección libre"
Me.rdbLibre.UseVisualStyleBackColor = True
Me.Panel13.AutoSize = True
Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel13.Controls.Add(Me.chkDetallado)
Me.Panel13.Controls.Add(Me.lblTitulo)
Me.Panel13.Controls.Add(Me.ToolStrip6)
Me.Panel13.Location = New System.Drawing.Point(8, 6)
Me.Panel13.Name = "Panel13"
Me.Panel13.Size = New System.Drawing.Size(1352, 29)
Me.Panel13.TabIndex = 191
Me.chkDetallado.AutoSize = True
Me.chkDetallado.BackColor = System.Drawing.Color.Transparent
Me.chkDetallado.Location = New System.Drawing.Point(400, 23)
Me.chkDetallado.Name = "chkDetallado"
Me.chkDetallado.Size = New System.Drawing.Size(75, 17)
Me.chkDetallado.TabIndex = 2
Me.chkDetallado.Text = "Detallado"
Me.chkDetallado.UseVisualStyleBackColor = False
Me.chkDetallado.Visible = False
Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTitulo.ForeColor = System.Drawing.Color.DarkGoldenrod
Me.lblTitulo.Location = New System.Drawing.Point(272, 3)
Me.lblTitulo.Name = "lblTitulo"
Me.lblTitulo.Size = New System.Drawing.Size(491, 29)
Me.lblTitulo.TabIndex = 1
Me.lblTitulo.Text = "Movimientos por consumo"
Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
Me.ToolStrip6.BackgroundImage = My.Resources.Resources.degradado2
Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2})
Me.ToolStrip6.Location = New System.Drawing.Point(5, 28)
Me.ToolStrip6.Name = "ToolStrip6"
Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
Me.ToolStrip6.Size = New System.Drawing.Size(1340, 29)
Me.ToolStrip6.TabIndex = 250
Me.ToolStrip6.Text = "ToolStrip6"
Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(83, 26)
Me.tsbAceptarMovEnl.Text = "Aceptar"
Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.tsbCancelarMovEnl.Image = My.Resources.Resources.cross
Me.tsbCancelarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tsbCancelarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.tsbCancelarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tsbCancelarMovEnl.Name = "tsbCancelarMovEnl"
Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(93, 26)
Me.tsbCancelarMovEnl.Text = "Cancelar"
Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
Me.DataGridViewTextBoxColumn1.DataPropertyName = "codigMC"
Me.DataGridViewTextBoxColumn1.HeaderText = "Destino"
Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
Me.DataGridViewTextBoxColumn2.DataPropertyName = "nombrMC"
DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle12
Me.DataGridViewTextBoxColumn2.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
Me.DataGridViewTextBoxColumn2.Visible = False
Me.DataGridViewTextBoxColumn2.Width = 187
Me.DataGridViewTextBoxColumn3.HeaderText = "Tipo Doc"
Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
Me.DataGridViewTextBoxColumn3.Visible = False
Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
Me.DataGridViewTextBoxColumn4.DataPropertyName = "codigMC"
Me.DataGridViewTextBoxColumn4.HeaderText = "Fuente"
Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
Me.DataGridViewTextBoxColumn5.DataPropertyName = "nombrMC"
DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle13
Me.DataGridViewTextBoxColumn5.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
Me.DataGridViewTextBoxColumn5.Visible = False
Me.DataGridViewTextBoxColumn5.Width = 200
Me.DataGridViewTextBoxColumn6.HeaderText = "Tipo Doc"
Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
Me.DataGridViewTextBoxColumn6.Visible = False
Me.DataGridViewTextBoxColumn7.DataPropertyName = "codigMC"
Me.DataGridViewTextBoxColumn7.HeaderText = "Codigo"
Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
Me.DataGridViewTextBoxColumn7.Width = 150
Me.DataGridViewTextBoxColumn8.DataPropertyName = "nombrMC"
DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle14
Me.DataGridViewTextBoxColumn8.HeaderText = "Producto"
Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
Me.DataGridViewTextBoxColumn8.ReadOnly = True
Me.DataGridViewTextBoxColumn8.Width = 212
Me.DataGridViewTextBoxColumn9.HeaderText = "Fecha"
Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
Me.DataGridViewTextBoxColumn14.HeaderText = "Nombre M"
Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
Me.DataGridViewTextBoxColumn15.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
Me.DataGridViewTextBoxColumn16.HeaderText = "Unidad"
Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
Me.DataGridViewTextBoxColumn17.HeaderText = "Costo"
Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
Me.DataGridViewTextBoxColumn18.HeaderText = "total"
Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
Me.DataGridViewTextBoxColumn19.HeaderText = "C13"
Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
Me.DataGridViewTextBoxColumn20.HeaderText = "C14"
Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
Me.DataGridViewTextBoxColumn20.Visible = False
Me.DataGridViewTextBoxColumn21.HeaderText = "C15"
Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
Me.DataGridViewTextBoxColumn21.Visible = False
Me.DataGridViewTextBoxColumn22.HeaderText = "C16"
Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
Me.DataGridViewTextBoxColumn23.HeaderText = "C17"
Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
Me.DataGridViewTextBoxColumn24.HeaderText = "C18"
Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
Me.DataGridViewTextBoxColumn12.DataPropertyName = "folio"
Me.DataGridViewTextBoxColumn12.HeaderText = "Destino"
Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
Me.DataGridViewTextBoxColumn12.ReadOnly = True
Me.DataGridViewTextBoxColumn13.DataPropertyName = "orden"
DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle15
Me.DataGridViewTextBoxColumn13.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
Me.DataGridViewTextBoxColumn13.ReadOnly = True
Me.DataGridViewTextBoxColumn13.Visible = False
Me.DataGridViewTextBoxColumn13.Width = 124
Me.tipoDoc1.DataPropertyName = "tipodoc"
Me.tipoDoc1.HeaderText = "Tipo Doc"
Me.tipoDoc1.Name = "tipoDoc1"
Me.tipoDoc1.ReadOnly = True
Me.tipoDoc1.Visible = False
Me.Ident1.DataPropertyName = "ident"
Me.Ident1.HeaderText = "Ident"
Me.Ident1.Name = "Ident1"
Me.Ident1.ReadOnly = True
Me.Ident1.Visible = False
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(1384, 576)
Me.Controls.Add(Me.PnlRango)
Me.Name = "FrmRpCos01"
Me.Text = "FrmRpCos01"
Me.PnlRango.ResumeLayout(False)
Me.PnlRango.PerformLayout()
Me.grb00.ResumeLayout(False)
Me.grb00.PerformLayout()
Me.grb01.ResumeLayout(False)
Me.grb01.PerformLayout()
Me.Panel30.ResumeLayout(False)
Me.grb02.ResumeLayout(False)
Me.grb02.PerformLayout()
Me.Panel31.ResumeLayout(False)
Me.grb03.ResumeLayout(False)
Me.grb03.PerformLayout()
Me.Panel32.ResumeLayout(False)
Me.GroupBox1.ResumeLayout(False)
CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.dgvDestino, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.dgvFuente, System.ComponentModel.ISupportInitialize).EndInit()
Me.Panel1.ResumeLayout(False)
Me.Panel13.ResumeLayout(False)
Me.Panel13.PerformLayout()
Me.ToolStrip6.ResumeLayout(False)
Me.ToolStrip6.PerformLayout()
Me.ResumeLayout(False)

    End Sub


End Class
End Namespace
