Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGen08))
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.grb11)
        Me.FlowLayoutPanel1.Controls.Add(Me.grb12)
        Me.FlowLayoutPanel1.Enabled = False
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 717)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(849, 113)
        Me.FlowLayoutPanel1.TabIndex = 1696
        '
        'grb08
        '
        Me.grb08.Controls.Add(Me.dgvPedidos)
        Me.grb08.Controls.Add(Me.Panel45)
        Me.grb08.Location = New System.Drawing.Point(369, 50)
        Me.grb08.Name = "grb08"
        Me.grb08.Size = New System.Drawing.Size(864, 176)
        Me.grb08.TabIndex = 0
        Me.grb08.TabStop = False
        '
        'dgvPedidos
        '
        Me.dgvPedidos.AllowUserToAddRows = False
        Me.dgvPedidos.AllowUserToDeleteRows = False
        Me.dgvPedidos.AllowUserToResizeColumns = False
        Me.dgvPedidos.AllowUserToResizeRows = False
        Me.dgvPedidos.BackgroundColor = System.Drawing.Color.White
        Me.dgvPedidos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPedidos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dgvPedidos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPedidos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.cSel, Me.cIdent})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPedidos.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgvPedidos.Location = New System.Drawing.Point(4, 51)
        Me.dgvPedidos.Margin = New System.Windows.Forms.Padding(2)
        Me.dgvPedidos.MultiSelect = False
        Me.dgvPedidos.Name = "dgvPedidos"
        Me.dgvPedidos.ReadOnly = True
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPedidos.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgvPedidos.RowHeadersVisible = False
        Me.dgvPedidos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPedidos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPedidos.Size = New System.Drawing.Size(856, 121)
        Me.dgvPedidos.StandardTab = True
        Me.dgvPedidos.TabIndex = 475
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn28.Width = 127
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn29.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Width = 300
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn30.HeaderText = "Sel."
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cSel
        '
        Me.cSel.HeaderText = "Sel"
        Me.cSel.Name = "cSel"
        Me.cSel.ReadOnly = True
        Me.cSel.Visible = False
        '
        'cIdent
        '
        Me.cIdent.HeaderText = "Ident"
        Me.cIdent.Name = "cIdent"
        Me.cIdent.ReadOnly = True
        Me.cIdent.Visible = False
        '
        'Panel45
        '
        Me.Panel45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel45.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel45.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel45.Controls.Add(Me.Label63)
        Me.Panel45.Controls.Add(Me.ptbOpc8)
        Me.Panel45.Location = New System.Drawing.Point(3, 2)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(856, 46)
        Me.Panel45.TabIndex = 476
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label63.Location = New System.Drawing.Point(26, 13)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(236, 17)
        Me.Label63.TabIndex = 1481
        Me.Label63.Text = "Conceptos de Pedidos"
        '
        'ptbOpc8
        '
        Me.ptbOpc8.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc8.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc8.Location = New System.Drawing.Point(7, 14)
        Me.ptbOpc8.Name = "ptbOpc8"
        Me.ptbOpc8.Size = New System.Drawing.Size(13, 17)
        Me.ptbOpc8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc8.TabIndex = 2
        Me.ptbOpc8.TabStop = False
        '
        'grb09
        '
        Me.grb09.Controls.Add(Me.dgvEntregas)
        Me.grb09.Controls.Add(Me.Panel46)
        Me.grb09.Location = New System.Drawing.Point(369, 226)
        Me.grb09.Name = "grb09"
        Me.grb09.Size = New System.Drawing.Size(864, 318)
        Me.grb09.TabIndex = 0
        Me.grb09.TabStop = False
        '
        'dgvEntregas
        '
        Me.dgvEntregas.AllowUserToAddRows = False
        Me.dgvEntregas.AllowUserToDeleteRows = False
        Me.dgvEntregas.AllowUserToResizeColumns = False
        Me.dgvEntregas.AllowUserToResizeRows = False
        Me.dgvEntregas.BackgroundColor = System.Drawing.Color.White
        Me.dgvEntregas.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEntregas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.dgvEntregas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntregas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33, Me.DataGridViewImageColumn1, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn37})
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEntregas.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgvEntregas.Location = New System.Drawing.Point(1, 51)
        Me.dgvEntregas.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEntregas.MultiSelect = False
        Me.dgvEntregas.Name = "dgvEntregas"
        Me.dgvEntregas.ReadOnly = True
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEntregas.RowHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgvEntregas.RowHeadersVisible = False
        Me.dgvEntregas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEntregas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEntregas.Size = New System.Drawing.Size(856, 263)
        Me.dgvEntregas.StandardTab = True
        Me.dgvEntregas.TabIndex = 475
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn32.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn32.Width = 112
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn33.Width = 364
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewImageColumn1.HeaderText = "Sel."
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Sel"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Ident"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'Panel46
        '
        Me.Panel46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel46.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel46.Controls.Add(Me.Label64)
        Me.Panel46.Controls.Add(Me.ptbOpc9)
        Me.Panel46.Location = New System.Drawing.Point(3, 0)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(856, 46)
        Me.Panel46.TabIndex = 477
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label64.Location = New System.Drawing.Point(26, 3)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(244, 17)
        Me.Label64.TabIndex = 1483
        Me.Label64.Text = "Conceptos de Entradas"
        '
        'ptbOpc9
        '
        Me.ptbOpc9.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc9.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc9.Location = New System.Drawing.Point(7, 1)
        Me.ptbOpc9.Name = "ptbOpc9"
        Me.ptbOpc9.Size = New System.Drawing.Size(13, 17)
        Me.ptbOpc9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc9.TabIndex = 2
        Me.ptbOpc9.TabStop = False
        '
        'grb10
        '
        Me.grb10.Controls.Add(Me.dgvConsumos)
        Me.grb10.Controls.Add(Me.Panel49)
        Me.grb10.Location = New System.Drawing.Point(37, 226)
        Me.grb10.Name = "grb10"
        Me.grb10.Size = New System.Drawing.Size(330, 318)
        Me.grb10.TabIndex = 1
        Me.grb10.TabStop = False
        '
        'dgvConsumos
        '
        Me.dgvConsumos.AllowUserToAddRows = False
        Me.dgvConsumos.AllowUserToDeleteRows = False
        Me.dgvConsumos.AllowUserToResizeColumns = False
        Me.dgvConsumos.AllowUserToResizeRows = False
        Me.dgvConsumos.BackgroundColor = System.Drawing.Color.White
        Me.dgvConsumos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsumos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvConsumos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConsumos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewImageColumn2, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41})
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConsumos.DefaultCellStyle = DataGridViewCellStyle40
        Me.dgvConsumos.Location = New System.Drawing.Point(4, 51)
        Me.dgvConsumos.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvConsumos.MultiSelect = False
        Me.dgvConsumos.Name = "dgvConsumos"
        Me.dgvConsumos.ReadOnly = True
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsumos.RowHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvConsumos.RowHeadersVisible = False
        Me.dgvConsumos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvConsumos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConsumos.Size = New System.Drawing.Size(320, 263)
        Me.dgvConsumos.StandardTab = True
        Me.dgvConsumos.TabIndex = 475
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn38.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn38.Width = 125
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn39.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn39.Width = 177
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewImageColumn2.HeaderText = "Sel."
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Sel"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Visible = False
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Ident"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Visible = False
        '
        'Panel49
        '
        Me.Panel49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel49.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel49.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel49.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel49.Controls.Add(Me.Label66)
        Me.Panel49.Controls.Add(Me.ptbOpc10)
        Me.Panel49.Location = New System.Drawing.Point(7, 0)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(320, 46)
        Me.Panel49.TabIndex = 1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label66.Location = New System.Drawing.Point(8, 3)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(175, 17)
        Me.Label66.TabIndex = 1482
        Me.Label66.Text = "Conceptos de Salidas"
        '
        'ptbOpc10
        '
        Me.ptbOpc10.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc10.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc10.Location = New System.Drawing.Point(300, 0)
        Me.ptbOpc10.Name = "ptbOpc10"
        Me.ptbOpc10.Size = New System.Drawing.Size(13, 17)
        Me.ptbOpc10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc10.TabIndex = 1010
        Me.ptbOpc10.TabStop = False
        '
        'grb11
        '
        Me.grb11.Controls.Add(Me.dgvDevoluciones)
        Me.grb11.Controls.Add(Me.Panel47)
        Me.grb11.Location = New System.Drawing.Point(4, 4)
        Me.grb11.Name = "grb11"
        Me.grb11.Size = New System.Drawing.Size(841, 107)
        Me.grb11.TabIndex = 2774
        Me.grb11.TabStop = False
        '
        'dgvDevoluciones
        '
        Me.dgvDevoluciones.AllowUserToAddRows = False
        Me.dgvDevoluciones.AllowUserToDeleteRows = False
        Me.dgvDevoluciones.AllowUserToResizeColumns = False
        Me.dgvDevoluciones.AllowUserToResizeRows = False
        Me.dgvDevoluciones.BackgroundColor = System.Drawing.Color.White
        Me.dgvDevoluciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDevoluciones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.dgvDevoluciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDevoluciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewImageColumn3, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDevoluciones.DefaultCellStyle = DataGridViewCellStyle43
        Me.dgvDevoluciones.Location = New System.Drawing.Point(1, 51)
        Me.dgvDevoluciones.Margin = New System.Windows.Forms.Padding(1)
        Me.dgvDevoluciones.MultiSelect = False
        Me.dgvDevoluciones.Name = "dgvDevoluciones"
        Me.dgvDevoluciones.ReadOnly = True
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDevoluciones.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.dgvDevoluciones.RowHeadersVisible = False
        Me.dgvDevoluciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDevoluciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDevoluciones.Size = New System.Drawing.Size(833, 51)
        Me.dgvDevoluciones.StandardTab = True
        Me.dgvDevoluciones.TabIndex = 476
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn42.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn42.Width = 137
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn43.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 436
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewImageColumn3.HeaderText = "Sel."
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.HeaderText = "Sel"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Visible = False
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.HeaderText = "Ident"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.Visible = False
        '
        'Panel47
        '
        Me.Panel47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel47.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel47.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel47.Controls.Add(Me.Label65)
        Me.Panel47.Controls.Add(Me.ptbOpc11)
        Me.Panel47.Location = New System.Drawing.Point(2, 0)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(836, 19)
        Me.Panel47.TabIndex = 477
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label65.Location = New System.Drawing.Point(49, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(290, 17)
        Me.Label65.TabIndex = 1483
        Me.Label65.Text = "Conceptos de Devoluciones (Entradas)"
        '
        'ptbOpc11
        '
        Me.ptbOpc11.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc11.Image = My.Resources.Resources.ExpanderDown
        Me.ptbOpc11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc11.Location = New System.Drawing.Point(30, 1)
        Me.ptbOpc11.Name = "ptbOpc11"
        Me.ptbOpc11.Size = New System.Drawing.Size(13, 17)
        Me.ptbOpc11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ptbOpc11.TabIndex = 1010
        Me.ptbOpc11.TabStop = False
        '
        'grb12
        '
        Me.grb12.Controls.Add(Me.Label88)
        Me.grb12.Controls.Add(Me.Panel64)
        Me.grb12.Controls.Add(Me.Panel67)
        Me.grb12.Controls.Add(Me.Panel61)
        Me.grb12.Controls.Add(Me.Panel60)
        Me.grb12.Controls.Add(Me.Panel59)
        Me.grb12.Location = New System.Drawing.Point(3, 117)
        Me.grb12.Name = "grb12"
        Me.grb12.Size = New System.Drawing.Size(842, 560)
        Me.grb12.TabIndex = 369
        Me.grb12.TabStop = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.DarkRed
        Me.Label88.Location = New System.Drawing.Point(10, 385)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(271, 13)
        Me.Label88.TabIndex = 1724
        Me.Label88.Text = "Concepto y almacén  asumido para los movimientos en automático"
        '
        'Panel64
        '
        Me.Panel64.BackColor = System.Drawing.Color.White
        Me.Panel64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel64.Controls.Add(Me.Label84)
        Me.Panel64.Controls.Add(Me.Panel68)
        Me.Panel64.Controls.Add(Me.txtDesAlmSal)
        Me.Panel64.Controls.Add(Me.Panel69)
        Me.Panel64.Controls.Add(Me.Button7)
        Me.Panel64.Controls.Add(Me.txtCodAlmSal)
        Me.Panel64.Controls.Add(Me.Label85)
        Me.Panel64.Controls.Add(Me.Label81)
        Me.Panel64.Controls.Add(Me.Panel65)
        Me.Panel64.Controls.Add(Me.txtDesConcepSal)
        Me.Panel64.Controls.Add(Me.Panel66)
        Me.Panel64.Controls.Add(Me.Button6)
        Me.Panel64.Controls.Add(Me.txtCodConcepSal)
        Me.Panel64.Controls.Add(Me.Label82)
        Me.Panel64.Location = New System.Drawing.Point(0, 404)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(836, 147)
        Me.Panel64.TabIndex = 1376
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label84.Location = New System.Drawing.Point(270, 60)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 13)
        Me.Label84.TabIndex = 169
        Me.Label84.Text = "Descripción"
        '
        'Panel68
        '
        Me.Panel68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel68.Location = New System.Drawing.Point(340, 55)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(480, 20)
        Me.Panel68.TabIndex = 458
        '
        'txtDesAlmSal
        '
        Me.txtDesAlmSal.BackColor = System.Drawing.Color.White
        Me.txtDesAlmSal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesAlmSal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesAlmSal.Location = New System.Drawing.Point(342, 58)
        Me.txtDesAlmSal.Name = "txtDesAlmSal"
        Me.txtDesAlmSal.Size = New System.Drawing.Size(476, 13)
        Me.txtDesAlmSal.TabIndex = 1808
        '
        'Panel69
        '
        Me.Panel69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel69.Location = New System.Drawing.Point(90, 55)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(110, 20)
        Me.Panel69.TabIndex = 1438
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(204, 53)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 24)
        Me.Button7.TabIndex = 458
        Me.Button7.Text = "F3"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'txtCodAlmSal
        '
        Me.txtCodAlmSal.BackColor = System.Drawing.Color.White
        Me.txtCodAlmSal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodAlmSal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodAlmSal.Location = New System.Drawing.Point(92, 58)
        Me.txtCodAlmSal.Name = "txtCodAlmSal"
        Me.txtCodAlmSal.Size = New System.Drawing.Size(106, 13)
        Me.txtCodAlmSal.TabIndex = 1710
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label85.Location = New System.Drawing.Point(8, 60)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(48, 13)
        Me.Label85.TabIndex = 1721
        Me.Label85.Text = "Almacén"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label81.Location = New System.Drawing.Point(270, 17)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(63, 13)
        Me.Label81.TabIndex = 1724
        Me.Label81.Text = "Descripción"
        '
        'Panel65
        '
        Me.Panel65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel65.Location = New System.Drawing.Point(340, 12)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(480, 20)
        Me.Panel65.TabIndex = 1830
        '
        'txtDesConcepSal
        '
        Me.txtDesConcepSal.BackColor = System.Drawing.Color.White
        Me.txtDesConcepSal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesConcepSal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcepSal.Location = New System.Drawing.Point(342, 15)
        Me.txtDesConcepSal.Name = "txtDesConcepSal"
        Me.txtDesConcepSal.Size = New System.Drawing.Size(476, 13)
        Me.txtDesConcepSal.TabIndex = 1841
        '
        'Panel66
        '
        Me.Panel66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel66.Location = New System.Drawing.Point(90, 12)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(110, 20)
        Me.Panel66.TabIndex = 1833
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(204, 10)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 24)
        Me.Button6.TabIndex = 471
        Me.Button6.Text = "F3"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'txtCodConcepSal
        '
        Me.txtCodConcepSal.BackColor = System.Drawing.Color.White
        Me.txtCodConcepSal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcepSal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodConcepSal.Location = New System.Drawing.Point(92, 15)
        Me.txtCodConcepSal.Name = "txtCodConcepSal"
        Me.txtCodConcepSal.Size = New System.Drawing.Size(106, 13)
        Me.txtCodConcepSal.TabIndex = 1762
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label82.Location = New System.Drawing.Point(8, 17)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(53, 13)
        Me.Label82.TabIndex = 1766
        Me.Label82.Text = "Concepto"
        '
        'Panel67
        '
        Me.Panel67.BackgroundImage = CType(resources.GetObject("Panel67.BackgroundImage"), System.Drawing.Image)
        Me.Panel67.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel67.Controls.Add(Me.Label83)
        Me.Panel67.Location = New System.Drawing.Point(23, 143)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(800, 30)
        Me.Panel67.TabIndex = 1803
        Me.Panel67.UseWaitCursor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
End Namespace
