Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen08))
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgvSeries.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvSeries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeries.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn31, Me.cSelec, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn35})
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgvSeries.DefaultCellStyle = DataGridViewCellStyle42
        Me.dgvSeries.Location = New System.Drawing.Point(5, 63)
        Me.dgvSeries.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvSeries.Name = "dgvSeries"
        Me.dgvSeries.RowHeadersVisible = False
        Me.dgvSeries.RowHeadersWidth = 5
        Me.dgvSeries.Size = New System.Drawing.Size(367, 316)
        Me.dgvSeries.TabIndex = 607
        '
        'DataGridViewTextBoxColumn31
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DataGridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn31.HeaderText = "Proceso"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn31.Width = 235
        '
        'cSelec
        '
        Me.cSelec.HeaderText = "Seleccion"
        Me.cSelec.Name = "cSelec"
        Me.cSelec.Visible = False
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "idCapa"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle44.NullValue = CType(resources.GetObject("DataGridViewCellStyle45.NullValue"), Object)
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn35.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'rdbEntTotal
        '
        Me.rdbEntTotal.AutoSize = True
        Me.rdbEntTotal.Location = New System.Drawing.Point(487, 90)
        Me.rdbEntTotal.Name = "rdbEntTotal"
        Me.rdbEntTotal.Size = New System.Drawing.Size(229, 17)
        Me.rdbEntTotal.TabIndex = 21
        Me.rdbEntTotal.TabStop = True
        Me.rdbEntTotal.Text = "Entregas con consumos totales"
        Me.rdbEntTotal.UseVisualStyleBackColor = True
        '
        'rdbAutomatico
        '
        Me.rdbAutomatico.Enabled = False
        Me.rdbAutomatico.Location = New System.Drawing.Point(265, 131)
        Me.rdbAutomatico.Name = "rdbAutomatico"
        Me.rdbAutomatico.Size = New System.Drawing.Size(368, 42)
        Me.rdbAutomatico.TabIndex = 4
        Me.rdbAutomatico.TabStop = True
        Me.rdbAutomatico.Text = "Registro automático de entradas y salidas de producto por proceso"
        Me.rdbAutomatico.UseVisualStyleBackColor = True
        Me.rdbAutomatico.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbOpc3)
        Me.GroupBox1.Controls.Add(Me.rdbOpc2)
        Me.GroupBox1.Controls.Add(Me.rdbOpc1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 130)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'rdbOpc3
        '
        Me.rdbOpc3.Location = New System.Drawing.Point(7, 15)
        Me.rdbOpc3.Name = "rdbOpc3"
        Me.rdbOpc3.Size = New System.Drawing.Size(198, 44)
        Me.rdbOpc3.TabIndex = 2
        Me.rdbOpc3.TabStop = True
        Me.rdbOpc3.Text = "Permitir consumos de productos de forma general"
        Me.rdbOpc3.UseVisualStyleBackColor = True
        '
        'rdbOpc2
        '
        Me.rdbOpc2.Location = New System.Drawing.Point(6, 80)
        Me.rdbOpc2.Name = "rdbOpc2"
        Me.rdbOpc2.Size = New System.Drawing.Size(167, 47)
        Me.rdbOpc2.TabIndex = 1
        Me.rdbOpc2.TabStop = True
        Me.rdbOpc2.Text = "Permitir consumos de productos que pertenezcan a la estructura y sustitución múlt" & _
            "iple"
        Me.rdbOpc2.UseVisualStyleBackColor = True
        '
        'rdbOpc1
        '
        Me.rdbOpc1.Location = New System.Drawing.Point(13, 14)
        Me.rdbOpc1.Name = "rdbOpc1"
        Me.rdbOpc1.Size = New System.Drawing.Size(200, 46)
        Me.rdbOpc1.TabIndex = 0
        Me.rdbOpc1.TabStop = True
        Me.rdbOpc1.Text = "Permitir consumos de productos que pertenezcan a la estructura y materia prima su" & _
            "stituta"
        Me.rdbOpc1.UseVisualStyleBackColor = True
        '
        'rdbManual
        '
        Me.rdbManual.AutoSize = True
        Me.rdbManual.Location = New System.Drawing.Point(234, 9)
        Me.rdbManual.Name = "rdbManual"
        Me.rdbManual.Size = New System.Drawing.Size(399, 17)
        Me.rdbManual.TabIndex = 3
        Me.rdbManual.TabStop = True
        Me.rdbManual.Text = "Registro manual de entradas y salidas de producto por proceso"
        Me.rdbManual.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Me.Panel32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel32.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel32.Controls.Add(Me.Label35)
        Me.Panel32.Controls.Add(Me.ptbOpc3)
        Me.Panel32.Location = New System.Drawing.Point(8, 0)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(674, 23)
        Me.Panel32.TabIndex = 171
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label35.Location = New System.Drawing.Point(21, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(154, 15)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Movimientos de almacén"
        '
        'ptbOpc3
        '
        Me.ptbOpc3.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc3.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc3.Location = New System.Drawing.Point(3, 3)
        Me.ptbOpc3.Name = "ptbOpc3"
        Me.ptbOpc3.Size = New System.Drawing.Size(13, 13)
        Me.ptbOpc3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc3.TabIndex = 0
        Me.ptbOpc3.TabStop = False
        '
        'grb04
        '
        Me.grb04.Controls.Add(Me.rdbSinPlaneacion)
        Me.grb04.Controls.Add(Me.rdbConPlaneacion)
        Me.grb04.Controls.Add(Me.Panel33)
        Me.grb04.Location = New System.Drawing.Point(582, 30)
        Me.grb04.Name = "grb04"
        Me.grb04.Size = New System.Drawing.Size(102, 36)
        Me.grb04.TabIndex = 3
        Me.grb04.TabStop = False
        '
        'rdbSinPlaneacion
        '
        Me.rdbSinPlaneacion.Location = New System.Drawing.Point(43, 54)
        Me.rdbSinPlaneacion.Name = "rdbSinPlaneacion"
        Me.rdbSinPlaneacion.Size = New System.Drawing.Size(255, 20)
        Me.rdbSinPlaneacion.TabIndex = 5
        Me.rdbSinPlaneacion.TabStop = True
        Me.rdbSinPlaneacion.Text = "No se requiere la Planeación de la producción"
        Me.rdbSinPlaneacion.UseVisualStyleBackColor = True
        '
        'rdbConPlaneacion
        '
        Me.rdbConPlaneacion.Location = New System.Drawing.Point(43, 86)
        Me.rdbConPlaneacion.Name = "rdbConPlaneacion"
        Me.rdbConPlaneacion.Size = New System.Drawing.Size(698, 20)
        Me.rdbConPlaneacion.TabIndex = 2
        Me.rdbConPlaneacion.TabStop = True
        Me.rdbConPlaneacion.Text = "Se requiere la Planeación de la producción, incluyendo recursos por proceso, oper" & _
            "ación y centro de trabajo"
        Me.rdbConPlaneacion.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Me.Panel33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel33.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel33.Controls.Add(Me.Label36)
        Me.Panel33.Controls.Add(Me.ptbOpc4)
        Me.Panel33.Location = New System.Drawing.Point(3, 15)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(1127, 20)
        Me.Panel33.TabIndex = 169
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label36.Location = New System.Drawing.Point(21, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(74, 15)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "Planeación"
        '
        'ptbOpc4
        '
        Me.ptbOpc4.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc4.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc4.Location = New System.Drawing.Point(3, 3)
        Me.ptbOpc4.Name = "ptbOpc4"
        Me.ptbOpc4.Size = New System.Drawing.Size(13, 13)
        Me.ptbOpc4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc4.TabIndex = 0
        Me.ptbOpc4.TabStop = False
        '
        'grb05
        '
        Me.grb05.Controls.Add(Me.Label73)
        Me.grb05.Controls.Add(Me.dgvValorClasif)
        Me.grb05.Controls.Add(Me.rdbClasif6)
        Me.grb05.Controls.Add(Me.rdbClasif5)
        Me.grb05.Controls.Add(Me.rdbClasif4)
        Me.grb05.Controls.Add(Me.rdbClasif3)
        Me.grb05.Controls.Add(Me.rdbClasif2)
        Me.grb05.Controls.Add(Me.rdbClasif1)
        Me.grb05.Controls.Add(Me.Panel51)
        Me.grb05.Controls.Add(Me.chkCierreCosto)
        Me.grb05.Controls.Add(Me.Panel34)
        Me.grb05.Location = New System.Drawing.Point(11, 236)
        Me.grb05.Name = "grb05"
        Me.grb05.Padding = New System.Windows.Forms.Padding(2)
        Me.grb05.Size = New System.Drawing.Size(683, 249)
        Me.grb05.TabIndex = 4
        Me.grb05.TabStop = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label73.Location = New System.Drawing.Point(459, 157)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(205, 15)
        Me.Label73.TabIndex = 5
        Me.Label73.Text = "Cálculo del costo por clasificación"
        Me.Label73.Visible = False
        '
        'dgvValorClasif
        '
        Me.dgvValorClasif.AllowUserToAddRows = False
        Me.dgvValorClasif.AllowUserToDeleteRows = False
        Me.dgvValorClasif.AllowUserToResizeColumns = False
        Me.dgvValorClasif.AllowUserToResizeRows = False
        Me.dgvValorClasif.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvValorClasif.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgvValorClasif.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.dgvValorClasif.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvValorClasif.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.cIdValorClas})
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvValorClasif.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgvValorClasif.Location = New System.Drawing.Point(459, 21)
        Me.dgvValorClasif.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvValorClasif.Name = "dgvValorClasif"
        Me.dgvValorClasif.RowHeadersVisible = False
        Me.dgvValorClasif.RowHeadersWidth = 7
        Me.dgvValorClasif.Size = New System.Drawing.Size(212, 136)
        Me.dgvValorClasif.TabIndex = 548
        Me.dgvValorClasif.Visible = False
        '
        'DataGridViewTextBoxColumn46
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle47
        Me.DataGridViewTextBoxColumn46.HeaderText = "Secuencia"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn46.Width = 47
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn48.HeaderText = "Valor Clasificación"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cIdValorClas
        '
        Me.cIdValorClas.HeaderText = "Valor Clasificacion"
        Me.cIdValorClas.Name = "cIdValorClas"
        Me.cIdValorClas.Visible = False
        '
        'rdbClasif6
        '
        Me.rdbClasif6.Location = New System.Drawing.Point(401, 197)
        Me.rdbClasif6.Name = "rdbClasif6"
        Me.rdbClasif6.Size = New System.Drawing.Size(303, 17)
        Me.rdbClasif6.TabIndex = 7
        Me.rdbClasif6.TabStop = True
        Me.rdbClasif6.Text = "Clasificación 6"
        Me.rdbClasif6.UseVisualStyleBackColor = True
        '
        'rdbClasif5
        '
        Me.rdbClasif5.Location = New System.Drawing.Point(401, 177)
        Me.rdbClasif5.Name = "rdbClasif5"
        Me.rdbClasif5.Size = New System.Drawing.Size(220, 17)
        Me.rdbClasif5.TabIndex = 6
        Me.rdbClasif5.TabStop = True
        Me.rdbClasif5.Text = "Clasificación 5"
        Me.rdbClasif5.UseVisualStyleBackColor = True
        '
        'rdbClasif4
        '
        Me.rdbClasif4.Location = New System.Drawing.Point(401, 157)
        Me.rdbClasif4.Name = "rdbClasif4"
        Me.rdbClasif4.Size = New System.Drawing.Size(52, 17)
        Me.rdbClasif4.TabIndex = 10
        Me.rdbClasif4.TabStop = True
        Me.rdbClasif4.Text = "Clasificación 4"
        Me.rdbClasif4.UseVisualStyleBackColor = True
        '
        'rdbClasif3
        '
        Me.rdbClasif3.Location = New System.Drawing.Point(401, 137)
        Me.rdbClasif3.Name = "rdbClasif3"
        Me.rdbClasif3.Size = New System.Drawing.Size(49, 17)
        Me.rdbClasif3.TabIndex = 9
        Me.rdbClasif3.TabStop = True
        Me.rdbClasif3.Text = "Clasificación 3"
        Me.rdbClasif3.UseVisualStyleBackColor = True
        '
        'rdbClasif2
        '
        Me.rdbClasif2.Location = New System.Drawing.Point(401, 116)
        Me.rdbClasif2.Name = "rdbClasif2"
        Me.rdbClasif2.Size = New System.Drawing.Size(252, 17)
        Me.rdbClasif2.TabIndex = 8
        Me.rdbClasif2.TabStop = True
        Me.rdbClasif2.Text = "Clasificación 2"
        Me.rdbClasif2.UseVisualStyleBackColor = True
        '
        'rdbClasif1
        '
        Me.rdbClasif1.Location = New System.Drawing.Point(401, 95)
        Me.rdbClasif1.Name = "rdbClasif1"
        Me.rdbClasif1.Size = New System.Drawing.Size(50, 17)
        Me.rdbClasif1.TabIndex = 3
        Me.rdbClasif1.TabStop = True
        Me.rdbClasif1.Text = "Clasificación 1"
        Me.rdbClasif1.UseVisualStyleBackColor = True
        '
        'Panel51
        '
        Me.Panel51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel51.Location = New System.Drawing.Point(34, 18)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(619, 209)
        Me.Panel51.TabIndex = 548
        Me.Panel51.Visible = False
        '
        'chkCierreCosto
        '
        Me.chkCierreCosto.AutoSize = True
        Me.chkCierreCosto.Location = New System.Drawing.Point(15, 45)
        Me.chkCierreCosto.Name = "chkCierreCosto"
        Me.chkCierreCosto.Size = New System.Drawing.Size(262, 17)
        Me.chkCierreCosto.TabIndex = 2
        Me.chkCierreCosto.Text = "Cierre de orden de producción por recosteo"
        Me.chkCierreCosto.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel34.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel34.Controls.Add(Me.Label37)
        Me.Panel34.Controls.Add(Me.ptbOpc5)
        Me.Panel34.Location = New System.Drawing.Point(5, 2)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(673, 14)
        Me.Panel34.TabIndex = 170
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label37.Location = New System.Drawing.Point(21, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Costos"
        '
        'ptbOpc5
        '
        Me.ptbOpc5.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc5.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc5.Location = New System.Drawing.Point(3, 3)
        Me.ptbOpc5.Name = "ptbOpc5"
        Me.ptbOpc5.Size = New System.Drawing.Size(13, 13)
        Me.ptbOpc5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc5.TabIndex = 0
        Me.ptbOpc5.TabStop = False
        '
        'grb06
        '
        Me.grb06.Controls.Add(Me.chkAnexo20)
        Me.grb06.Controls.Add(Me.Panel37)
        Me.grb06.Location = New System.Drawing.Point(11, 166)
        Me.grb06.Margin = New System.Windows.Forms.Padding(3)
        Me.grb06.Name = "grb06"
        Me.grb06.Size = New System.Drawing.Size(687, 67)
        Me.grb06.TabIndex = 5
        Me.grb06.TabStop = False
        '
        'chkAnexo20
        '
        Me.chkAnexo20.AutoSize = True
        Me.chkAnexo20.Location = New System.Drawing.Point(460, 32)
        Me.chkAnexo20.Name = "chkAnexo20"
        Me.chkAnexo20.Size = New System.Drawing.Size(62, 17)
        Me.chkAnexo20.TabIndex = 1
        Me.chkAnexo20.Text = "Anexo 20"
        Me.chkAnexo20.UseVisualStyleBackColor = True
        '
        'Panel37
        '
        Me.Panel37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel37.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel37.Controls.Add(Me.Label40)
        Me.Panel37.Controls.Add(Me.ptbOpc6)
        Me.Panel37.Location = New System.Drawing.Point(5, 0)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(676, 16)
        Me.Panel37.TabIndex = 172
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label40.Location = New System.Drawing.Point(21, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 15)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Validar anexo 20"
        '
        'ptbOpc6
        '
        Me.ptbOpc6.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc6.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc6.Location = New System.Drawing.Point(3, 1)
        Me.ptbOpc6.Name = "ptbOpc6"
        Me.ptbOpc6.Size = New System.Drawing.Size(13, 13)
        Me.ptbOpc6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc6.TabIndex = 0
        Me.ptbOpc6.TabStop = False
        '
        'grb07
        '
        Me.grb07.Controls.Add(Me.Label71)
        Me.grb07.Controls.Add(Me.Panel50)
        Me.grb07.Controls.Add(Me.txtPorcentaje)
        Me.grb07.Controls.Add(Me.Label72)
        Me.grb07.Controls.Add(Me.Label70)
        Me.grb07.Controls.Add(Me.Label68)
        Me.grb07.Controls.Add(Me.Panel48)
        Me.grb07.Controls.Add(Me.txtDiaExpira)
        Me.grb07.Controls.Add(Me.Label69)
        Me.grb07.Controls.Add(Me.Label52)
        Me.grb07.Controls.Add(Me.Label53)
        Me.grb07.Controls.Add(Me.Label54)
        Me.grb07.Controls.Add(Me.Label55)
        Me.grb07.Controls.Add(Me.Label56)
        Me.grb07.Controls.Add(Me.Label57)
        Me.grb07.Controls.Add(Me.Label58)
        Me.grb07.Controls.Add(Me.txtComidaJue)
        Me.grb07.Controls.Add(Me.txtComidaDom)
        Me.grb07.Controls.Add(Me.txtComidaMir)
        Me.grb07.Controls.Add(Me.txtComidaSab)
        Me.grb07.Controls.Add(Me.txtComidaMar)
        Me.grb07.Controls.Add(Me.txtComidaVir)
        Me.grb07.Controls.Add(Me.txtComidaLun)
        Me.grb07.Controls.Add(Me.Label59)
        Me.grb07.Controls.Add(Me.Label51)
        Me.grb07.Controls.Add(Me.Label50)
        Me.grb07.Controls.Add(Me.Label49)
        Me.grb07.Controls.Add(Me.Label48)
        Me.grb07.Controls.Add(Me.Label47)
        Me.grb07.Controls.Add(Me.Label46)
        Me.grb07.Controls.Add(Me.Label45)
        Me.grb07.Controls.Add(Me.txtJornadaJue)
        Me.grb07.Controls.Add(Me.txtJornadaDom)
        Me.grb07.Controls.Add(Me.txtJornadaMir)
        Me.grb07.Controls.Add(Me.txtJornadaSab)
        Me.grb07.Controls.Add(Me.txtJornadaMar)
        Me.grb07.Controls.Add(Me.txtJornadaVir)
        Me.grb07.Controls.Add(Me.txtJornadaLun)
        Me.grb07.Controls.Add(Me.Label44)
        Me.grb07.Controls.Add(Me.Label43)
        Me.grb07.Controls.Add(Me.Panel39)
        Me.grb07.Controls.Add(Me.TxtUltFolCupones)
        Me.grb07.Controls.Add(Me.Label42)
        Me.grb07.Controls.Add(Me.Panel40)
        Me.grb07.Controls.Add(Me.TxtFolCupones)
        Me.grb07.Controls.Add(Me.Label41)
        Me.grb07.Controls.Add(Me.Panel38)
        Me.grb07.Location = New System.Drawing.Point(7, 8)
        Me.grb07.Margin = New System.Windows.Forms.Padding(3)
        Me.grb07.Name = "grb07"
        Me.grb07.Size = New System.Drawing.Size(687, 423)
        Me.grb07.TabIndex = 0
        Me.grb07.TabStop = False
        Me.grb07.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label71.Location = New System.Drawing.Point(1, 34)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(13, 13)
        Me.Label71.TabIndex = 540
        Me.Label71.Text = "Incremento en muestras"
        '
        'Panel50
        '
        Me.Panel50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel50.Location = New System.Drawing.Point(468, 27)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(74, 19)
        Me.Panel50.TabIndex = 539
        '
        'txtPorcentaje
        '
        Me.txtPorcentaje.BackColor = System.Drawing.SystemColors.Control
        Me.txtPorcentaje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPorcentaje.Location = New System.Drawing.Point(468, 27)
        Me.txtPorcentaje.Name = "txtPorcentaje"
        Me.txtPorcentaje.Size = New System.Drawing.Size(73, 15)
        Me.txtPorcentaje.TabIndex = 0
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(472, 10)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(63, 13)
        Me.Label72.TabIndex = 538
        Me.Label72.Text = "Porcentaje"
        '
        'Label70
        '
        Me.Label70.ForeColor = System.Drawing.Color.Red
        Me.Label70.Location = New System.Drawing.Point(272, 9)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(163, 30)
        Me.Label70.TabIndex = 537
        Me.Label70.Text = "99 ->> No aplica días de expiración"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label68.Location = New System.Drawing.Point(16, 412)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(240, 15)
        Me.Label68.TabIndex = 536
        Me.Label68.Text = "Total de días para la expiración de cupnes"
        '
        'Panel48
        '
        Me.Panel48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel48.Location = New System.Drawing.Point(536, 409)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(74, 19)
        Me.Panel48.TabIndex = 535
        '
        'txtDiaExpira
        '
        Me.txtDiaExpira.BackColor = System.Drawing.SystemColors.Control
        Me.txtDiaExpira.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDiaExpira.Location = New System.Drawing.Point(539, 411)
        Me.txtDiaExpira.Name = "txtDiaExpira"
        Me.txtDiaExpira.Size = New System.Drawing.Size(67, 15)
        Me.txtDiaExpira.TabIndex = 14
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(506, 413)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(27, 13)
        Me.Label69.TabIndex = 534
        Me.Label69.Text = "Dias:"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(383, 381)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 21)
        Me.Label52.TabIndex = 18
        Me.Label52.Text = "Domingo"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(629, 325)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(47, 19)
        Me.Label53.TabIndex = 17
        Me.Label53.Text = "Sábado"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(526, 325)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 19)
        Me.Label54.TabIndex = 16
        Me.Label54.Text = "Viernes"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(409, 325)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(54, 19)
        Me.Label55.TabIndex = 15
        Me.Label55.Text = "Jueves"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(288, 325)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(86, 19)
        Me.Label56.TabIndex = 14
        Me.Label56.Text = "Miécoles"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(177, 325)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(60, 19)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "Martes"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(79, 325)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(42, 19)
        Me.Label58.TabIndex = 12
        Me.Label58.Text = "Lunes"
        '
        'txtComidaJue
        '
        Me.txtComidaJue.Location = New System.Drawing.Point(409, 348)
        Me.txtComidaJue.Name = "txtComidaJue"
        Me.txtComidaJue.Size = New System.Drawing.Size(80, 20)
        Me.txtComidaJue.TabIndex = 10
        Me.txtComidaJue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtComidaDom
        '
        Me.txtComidaDom.Location = New System.Drawing.Point(383, 378)
        Me.txtComidaDom.Name = "txtComidaDom"
        Me.txtComidaDom.Size = New System.Drawing.Size(81, 22)
        Me.txtComidaDom.TabIndex = 9
        Me.txtComidaDom.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtComidaMir
        '
        Me.txtComidaMir.Location = New System.Drawing.Point(295, 347)
        Me.txtComidaMir.Name = "txtComidaMir"
        Me.txtComidaMir.Size = New System.Drawing.Size(73, 20)
        Me.txtComidaMir.TabIndex = 8
        Me.txtComidaMir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtComidaSab
        '
        Me.txtComidaSab.Location = New System.Drawing.Point(629, 345)
        Me.txtComidaSab.Name = "txtComidaSab"
        Me.txtComidaSab.Size = New System.Drawing.Size(49, 24)
        Me.txtComidaSab.TabIndex = 7
        Me.txtComidaSab.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtComidaMar
        '
        Me.txtComidaMar.Location = New System.Drawing.Point(178, 346)
        Me.txtComidaMar.Name = "txtComidaMar"
        Me.txtComidaMar.Size = New System.Drawing.Size(102, 21)
        Me.txtComidaMar.TabIndex = 6
        Me.txtComidaMar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtComidaVir
        '
        Me.txtComidaVir.Location = New System.Drawing.Point(526, 346)
        Me.txtComidaVir.Name = "txtComidaVir"
        Me.txtComidaVir.Size = New System.Drawing.Size(67, 22)
        Me.txtComidaVir.TabIndex = 5
        Me.txtComidaVir.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtComidaLun
        '
        Me.txtComidaLun.Location = New System.Drawing.Point(2, 345)
        Me.txtComidaLun.Name = "txtComidaLun"
        Me.txtComidaLun.Size = New System.Drawing.Size(120, 23)
        Me.txtComidaLun.TabIndex = 4
        Me.txtComidaLun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label59.Location = New System.Drawing.Point(11, 307)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(176, 15)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "Minutos de Comida por semana"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(383, 289)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(83, 18)
        Me.Label51.TabIndex = 11
        Me.Label51.Text = "Domingo"
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(629, 209)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(49, 19)
        Me.Label50.TabIndex = 10
        Me.Label50.Text = "Sábado"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(526, 208)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(55, 19)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "Viernes"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(409, 209)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(54, 21)
        Me.Label48.TabIndex = 8
        Me.Label48.Text = "Jueves"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(291, 208)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(81, 19)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "Miécoles"
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(177, 208)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 18)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "Martes"
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(85, 208)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(42, 18)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "Lunes"
        '
        'txtJornadaJue
        '
        Me.txtJornadaJue.Location = New System.Drawing.Point(409, 228)
        Me.txtJornadaJue.Name = "txtJornadaJue"
        Me.txtJornadaJue.Size = New System.Drawing.Size(79, 25)
        Me.txtJornadaJue.TabIndex = 3
        Me.txtJornadaJue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJornadaDom
        '
        Me.txtJornadaDom.Location = New System.Drawing.Point(383, 304)
        Me.txtJornadaDom.Name = "txtJornadaDom"
        Me.txtJornadaDom.Size = New System.Drawing.Size(80, 22)
        Me.txtJornadaDom.TabIndex = 2
        Me.txtJornadaDom.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtJornadaMir
        '
        Me.txtJornadaMir.Location = New System.Drawing.Point(295, 228)
        Me.txtJornadaMir.Name = "txtJornadaMir"
        Me.txtJornadaMir.Size = New System.Drawing.Size(75, 20)
        Me.txtJornadaMir.TabIndex = 1
        Me.txtJornadaMir.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJornadaSab
        '
        Me.txtJornadaSab.Location = New System.Drawing.Point(629, 226)
        Me.txtJornadaSab.Name = "txtJornadaSab"
        Me.txtJornadaSab.Size = New System.Drawing.Size(49, 24)
        Me.txtJornadaSab.TabIndex = 4
        Me.txtJornadaSab.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJornadaMar
        '
        Me.txtJornadaMar.Location = New System.Drawing.Point(172, 227)
        Me.txtJornadaMar.Name = "txtJornadaMar"
        Me.txtJornadaMar.Size = New System.Drawing.Size(104, 21)
        Me.txtJornadaMar.TabIndex = 0
        Me.txtJornadaMar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    End Sub
End Class
End Namespace
