Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmApt01))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtPassCal.Size = New System.Drawing.Size(150, 20)
        Me.txtPassCal.TabIndex = 2
        Me.txtPassCal.UseSystemPasswordChar = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(70, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Contraseña"
        '
        'Panel15
        '
        Me.Panel15.AutoSize = True
        Me.Panel15.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel15.Controls.Add(Me.btnCancela)
        Me.Panel15.Controls.Add(Me.Label10)
        Me.Panel15.Controls.Add(Me.ToolStrip3)
        Me.Panel15.Location = New System.Drawing.Point(452, 1)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(239, 57)
        Me.Panel15.TabIndex = 115
        '
        'btnCancela
        '
        Me.btnCancela.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancela.Image = My.Resources.Resources.cross
        Me.btnCancela.Location = New System.Drawing.Point(148, 33)
        Me.btnCancela.Name = "btnCancela"
        Me.btnCancela.Size = New System.Drawing.Size(72, 21)
        Me.btnCancela.TabIndex = 17
        Me.btnCancela.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label10.Location = New System.Drawing.Point(2, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 17)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Autorización"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarCalidad})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(88, 25)
        Me.ToolStrip3.TabIndex = 16
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'tsbAceptarCalidad
        '
        Me.tsbAceptarCalidad.Image = My.Resources.Resources.si
        Me.tsbAceptarCalidad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarCalidad.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarCalidad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarCalidad.Name = "tsbAceptarCalidad"
        Me.tsbAceptarCalidad.Size = New System.Drawing.Size(76, 22)
        Me.tsbAceptarCalidad.Text = "Aceptar"
        Me.tsbAceptarCalidad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAceptarCalidad.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'pnlAdmon
        '
        Me.pnlAdmon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAdmon.Controls.Add(Me.cmbAlmAdmon)
        Me.pnlAdmon.Controls.Add(Me.Label17)
        Me.pnlAdmon.Controls.Add(Me.Label16)
        Me.pnlAdmon.Controls.Add(Me.txtAdminLote)
        Me.pnlAdmon.Controls.Add(Me.Label15)
        Me.pnlAdmon.Controls.Add(Me.txtAdmincant)
        Me.pnlAdmon.Controls.Add(Me.Label13)
        Me.pnlAdmon.Controls.Add(Me.Panel16)
        Me.pnlAdmon.Location = New System.Drawing.Point(463, 458)
        Me.pnlAdmon.Name = "pnlAdmon"
        Me.pnlAdmon.Size = New System.Drawing.Size(239, 196)
        Me.pnlAdmon.TabIndex = 116
        Me.pnlAdmon.Visible = False
        '
        'cmbAlmAdmon
        '
        Me.cmbAlmAdmon.DisplayMember = "Cnombrea01"
        Me.cmbAlmAdmon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlmAdmon.FormattingEnabled = True
        Me.cmbAlmAdmon.Location = New System.Drawing.Point(54, 92)
        Me.cmbAlmAdmon.Name = "cmbAlmAdmon"
        Me.cmbAlmAdmon.Size = New System.Drawing.Size(178, 21)
        Me.cmbAlmAdmon.TabIndex = 19
        Me.cmbAlmAdmon.ValueMember = "Ccodigoa01"
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label17.Location = New System.Drawing.Point(-1, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(241, 15)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Nota: Este movimiento no genera entradas en AdminPaq solo es  la comprobación al m" & _
    "ovimiento administrativo"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Almacén"
        '
        'txtAdminLote
        '
        Me.txtAdminLote.BackColor = System.Drawing.SystemColors.Control
        Me.txtAdminLote.Enabled = False
        Me.txtAdminLote.Location = New System.Drawing.Point(84, 14)
        Me.txtAdminLote.Name = "txtAdminLote"
        Me.txtAdminLote.Size = New System.Drawing.Size(148, 20)
        Me.txtAdminLote.TabIndex = 20
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 13)
        Me.Label15.TabIndex = 118
        Me.Label15.Text = "Lote Administrativo"
        '
        'txtAdmincant
        '
        Me.txtAdmincant.BackColor = System.Drawing.SystemColors.Control
        Me.txtAdmincant.Location = New System.Drawing.Point(-1, 32)
        Me.txtAdmincant.Name = "txtAdmincant"
        Me.txtAdmincant.Size = New System.Drawing.Size(180, 20)
        Me.txtAdmincant.TabIndex = 19
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(70, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 13)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = "Cantidad"
        '
        'Panel16
        '
        Me.Panel16.AutoSize = True
        Me.Panel16.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Controls.Add(Me.btnAdmon)
        Me.Panel16.Controls.Add(Me.Label14)
        Me.Panel16.Controls.Add(Me.ToolStrip4)
        Me.Panel16.Location = New System.Drawing.Point(0, 58)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(241, 25)
        Me.Panel16.TabIndex = 116
        '
        'btnAdmon
        '
        Me.btnAdmon.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdmon.Image = My.Resources.Resources.si
        Me.btnAdmon.Location = New System.Drawing.Point(165, 0)
        Me.btnAdmon.Name = "btnAdmon"
        Me.btnAdmon.Size = New System.Drawing.Size(72, 21)
        Me.btnAdmon.TabIndex = 18
        Me.btnAdmon.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label14.Location = New System.Drawing.Point(4, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(165, 17)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Entradas Administrativa"
        '
        'ToolStrip4
        '
        Me.ToolStrip4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip4.Size = New System.Drawing.Size(20, 25)
        Me.ToolStrip4.TabIndex = 16
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'pnlMovCapas
        '
        Me.pnlMovCapas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMovCapas.Controls.Add(Me.Panel20)
        Me.pnlMovCapas.Controls.Add(Me.GroupBox4)
        Me.pnlMovCapas.Location = New System.Drawing.Point(276, 103)
        Me.pnlMovCapas.Name = "pnlMovCapas"
        Me.pnlMovCapas.Size = New System.Drawing.Size(653, 331)
        Me.pnlMovCapas.TabIndex = 117
        Me.pnlMovCapas.Visible = False
        '
        'Panel20
        '
        Me.Panel20.AutoSize = True
        Me.Panel20.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.Controls.Add(Me.ToolStrip5)
        Me.Panel20.Controls.Add(Me.lblCapa)
        Me.Panel20.Location = New System.Drawing.Point(0, 0)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(651, 25)
        Me.Panel20.TabIndex = 117
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripSeparator5, Me.ToolStripButton5})
        Me.ToolStrip5.Location = New System.Drawing.Point(285, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip5.Size = New System.Drawing.Size(60, 25)
        Me.ToolStrip5.TabIndex = 22
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.si
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton1.Text = "Aceptar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.cross
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton4.Text = "Cancelar"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 5)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripButton5.Text = "  Salir"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolStripButton5.Visible = False
        '
        'lblCapa
        '
        Me.lblCapa.BackColor = System.Drawing.Color.Transparent
        Me.lblCapa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapa.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCapa.Location = New System.Drawing.Point(4, 3)
        Me.lblCapa.Name = "lblCapa"
        Me.lblCapa.Size = New System.Drawing.Size(119, 19)
        Me.lblCapa.TabIndex = 2
        Me.lblCapa.Text = "Asignación de Lotes"
        Me.lblCapa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dgvCapas)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(645, 305)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'dgvCapas
        '
        Me.dgvCapas.AllowUserToAddRows = False
        Me.dgvCapas.AllowUserToDeleteRows = False
        Me.dgvCapas.AllowUserToResizeColumns = False
        Me.dgvCapas.AllowUserToResizeRows = False
        Me.dgvCapas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCapas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCapas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgvCapas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.cLoteProd, Me.cLoteComer, Me.C02, Me.C03, Me.C04, Me.C05})
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCapas.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgvCapas.Location = New System.Drawing.Point(-1, 6)
        Me.dgvCapas.Name = "dgvCapas"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCapas.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dgvCapas.RowHeadersVisible = False
        Me.dgvCapas.RowHeadersWidth = 90
        Me.dgvCapas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvCapas.Size = New System.Drawing.Size(645, 301)
        Me.dgvCapas.TabIndex = 20
        '
        'C01
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C01.DefaultCellStyle = DataGridViewCellStyle34
        Me.C01.Frozen = True
        Me.C01.HeaderText = "Lote Operativo"
        Me.C01.Name = "C01"
        Me.C01.ReadOnly = True
        Me.C01.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C01.Width = 120
        '
        'cLoteProd
        '
        Me.cLoteProd.Frozen = True
        Me.cLoteProd.HeaderText = "Lote Productivo"
        Me.cLoteProd.Name = "cLoteProd"
        Me.cLoteProd.Width = 110
        '
        'cLoteComer
        '
        Me.cLoteComer.Frozen = True
        Me.cLoteComer.HeaderText = "Lote Comercial"
        Me.cLoteComer.Name = "cLoteComer"
        Me.cLoteComer.Width = 120
        '
        'C02
        '
        Me.C02.Frozen = True
        Me.C02.HeaderText = "F. Fabricación"
        Me.C02.Name = "C02"
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C02.Width = 90
        '
        'C03
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.C03.DefaultCellStyle = DataGridViewCellStyle35
        Me.C03.Frozen = True
        Me.C03.HeaderText = "F. Caducidad"
        Me.C03.Name = "C03"
        Me.C03.Width = 90
        '
        'C04
        '
        Me.C04.Frozen = True
        Me.C04.HeaderText = "Almacén"
        Me.C04.Name = "C04"
        Me.C04.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C04.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.C04.Width = 120
        '
        'C05
        '
        Me.C05.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C05.DefaultCellStyle = DataGridViewCellStyle36
        Me.C05.HeaderText = "Cantidad"
        Me.C05.Name = "C05"
        '
        'pnlSeries
        '
        Me.pnlSeries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeries.Controls.Add(Me.Panel22)
        Me.pnlSeries.Controls.Add(Me.GroupBox1)
        Me.pnlSeries.Location = New System.Drawing.Point(573, 200)
        Me.pnlSeries.Name = "pnlSeries"
        Me.pnlSeries.Size = New System.Drawing.Size(339, 406)
        Me.pnlSeries.TabIndex = 19
        Me.pnlSeries.Visible = False
        '
        'Panel22
        '
        Me.Panel22.AutoSize = True
        Me.Panel22.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel22.Controls.Add(Me.Label22)
        Me.Panel22.Controls.Add(Me.ToolStrip1)
        Me.Panel22.Location = New System.Drawing.Point(0, 0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(337, 25)
        Me.Panel22.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label22.Location = New System.Drawing.Point(0, -1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(193, 32)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Asignación de series"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripButton8, Me.ToolStripButton7, Me.ToolStripButton10})
        Me.ToolStrip1.Location = New System.Drawing.Point(159, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(159, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources.si
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton6.Text = "Aceptar"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripButton8.Text = " Gen Masiva"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.cross
        Me.ToolStripButton7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton7.Text = "Cancelar"
        Me.ToolStripButton7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(38, 20)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlGenMasi)
        Me.GroupBox1.Controls.Add(Me.dgvSeries)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(313, 379)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'pnlGenMasi
        '
        Me.pnlGenMasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlGenMasi.Controls.Add(Me.Panel23)
        Me.pnlGenMasi.Controls.Add(Me.GroupBox2)
        Me.pnlGenMasi.Location = New System.Drawing.Point(24, 24)
        Me.pnlGenMasi.Name = "pnlGenMasi"
        Me.pnlGenMasi.Size = New System.Drawing.Size(281, 143)
        Me.pnlGenMasi.TabIndex = 21
        Me.pnlGenMasi.Visible = False
        '
        'Panel23
        '
        Me.Panel23.AutoSize = True
        Me.Panel23.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel23.Controls.Add(Me.Label25)
        Me.Panel23.Controls.Add(Me.ToolStrip7)
        Me.Panel23.Location = New System.Drawing.Point(0, 1)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(279, 27)
        Me.Panel23.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label25.Location = New System.Drawing.Point(41, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(194, 19)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Generación masiva de series"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip7
        '
        Me.ToolStrip7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton9, Me.ToolStripButton11})
        Me.ToolStrip7.Location = New System.Drawing.Point(-3, 2)
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip7.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip7.Size = New System.Drawing.Size(166, 25)
        Me.ToolStrip7.TabIndex = 7
        Me.ToolStrip7.Text = "ToolStrip7"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = My.Resources.Resources.si
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton9.Text = "Aceptar"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = My.Resources.Resources.cross
        Me.ToolStripButton11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton11.Text = "Cancelar"
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSerieIni)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtCanSerie)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 107)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        '
        'txtSerieIni
        '
        Me.txtSerieIni.BackColor = System.Drawing.SystemColors.Control
        Me.txtSerieIni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerieIni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerieIni.Location = New System.Drawing.Point(68, 28)
        Me.txtSerieIni.MaxLength = 60
        Me.txtSerieIni.Name = "txtSerieIni"
        Me.txtSerieIni.Size = New System.Drawing.Size(199, 23)
        Me.txtSerieIni.TabIndex = 22
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 32)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 13)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Serie inicial"
        '
        'txtCanSerie
        '
        Me.txtCanSerie.BackColor = System.Drawing.SystemColors.Control
        Me.txtCanSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCanSerie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCanSerie.Location = New System.Drawing.Point(67, 2)
        Me.txtCanSerie.MaxLength = 6
        Me.txtCanSerie.Name = "txtCanSerie"
        Me.txtCanSerie.Size = New System.Drawing.Size(125, 23)
        Me.txtCanSerie.TabIndex = 24
        Me.txtCanSerie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Cantidad"
        '
        'dgvSeries
        '
        Me.dgvSeries.AllowUserToDeleteRows = False
        Me.dgvSeries.AllowUserToResizeColumns = False
        Me.dgvSeries.AllowUserToResizeRows = False
        Me.dgvSeries.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvSeries.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSeries.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.dgvSeries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSeries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn44})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSeries.DefaultCellStyle = DataGridViewCellStyle38
        Me.dgvSeries.Location = New System.Drawing.Point(-1, 26)
        Me.dgvSeries.Name = "dgvSeries"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSeries.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvSeries.RowHeadersVisible = False
        Me.dgvSeries.RowHeadersWidth = 50
        Me.dgvSeries.Size = New System.Drawing.Size(311, 351)
        Me.dgvSeries.TabIndex = 19
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn44.HeaderText = "Series"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn44.Visible = False
        '
        'pnlSubProd
        '
        Me.pnlSubProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSubProd.Controls.Add(Me.Panel24)
        Me.pnlSubProd.Controls.Add(Me.GroupBox5)
        Me.pnlSubProd.Location = New System.Drawing.Point(420, 310)
        Me.pnlSubProd.Name = "pnlSubProd"
        Me.pnlSubProd.Size = New System.Drawing.Size(402, 210)
        Me.pnlSubProd.TabIndex = 190
        Me.pnlSubProd.Visible = False
        '
        'Panel24
        '
        Me.Panel24.AutoSize = True
        Me.Panel24.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel24.Controls.Add(Me.Label26)
        Me.Panel24.Controls.Add(Me.ToolStrip8)
        Me.Panel24.Location = New System.Drawing.Point(0, 0)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(400, 25)
        Me.Panel24.TabIndex = 15
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label26.Location = New System.Drawing.Point(19, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(163, 22)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Subproductos"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip8
        '
        Me.ToolStrip8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip8.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton12, Me.ToolStripButton15})
        Me.ToolStrip8.Location = New System.Drawing.Point(0, -1)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip8.Size = New System.Drawing.Size(160, 25)
        Me.ToolStrip8.TabIndex = 1
        Me.ToolStrip8.Text = "ToolStrip8"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = My.Resources.Resources.si
        Me.ToolStripButton12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripButton12.Text = "Aceptar"
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = My.Resources.Resources.cross
        Me.ToolStripButton15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton15.Text = "Cancelar"
        Me.ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dgvSubProd)
        Me.GroupBox5.Location = New System.Drawing.Point(-1, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(401, 183)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        '
        'dgvSubProd
        '
        Me.dgvSubProd.AllowUserToAddRows = False
        Me.dgvSubProd.AllowUserToDeleteRows = False
        Me.dgvSubProd.AllowUserToResizeColumns = False
        Me.dgvSubProd.AllowUserToResizeRows = False
        Me.dgvSubProd.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvSubProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSubProd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvSubProd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSubProd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cSubCod, Me.cSubProd, Me.cSubCos, Me.cSubCant, Me.cSubSel, Me.cIdSel})
    End Sub

End Class
End Namespace
