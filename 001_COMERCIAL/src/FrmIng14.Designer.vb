Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng14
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIng14))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.LblInfo = New System.Windows.Forms.Label
        Me.Mensajes = New System.Windows.Forms.Label
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.bgwEstructura = New System.ComponentModel.BackgroundWorker
        Me.TreeGridView1 = New AdvancedDataGridView.TreeGridView
        Me.C1 = New AdvancedDataGridView.TreeGridColumn
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.C5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.stackPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.grb01 = New System.Windows.Forms.GroupBox
        Me.dgvSeccion = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.pic1 = New System.Windows.Forms.PictureBox
        Me.grb02 = New System.Windows.Forms.GroupBox
        Me.dgvProceso = New System.Windows.Forms.DataGridView
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.pic2 = New System.Windows.Forms.PictureBox
        Me.grb03 = New System.Windows.Forms.GroupBox
        Me.dgvMaquinas = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pic3 = New System.Windows.Forms.PictureBox
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.stackPanel1.SuspendLayout()
        Me.grb01.SuspendLayout()
        CType(Me.dgvSeccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb02.SuspendLayout()
        CType(Me.dgvProceso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb03.SuspendLayout()
        CType(Me.dgvMaquinas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(-1187, 27)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1783, 432)
        Me.pnlMsg.TabIndex = 14
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(363, 25)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(1, 16)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.Text = " "
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Location = New System.Drawing.Point(363, 9)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(0, 13)
        Me.Mensajes.TabIndex = 1
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(287, 6)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(70, 20)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMensajes.TabIndex = 0
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.ToolStrip1)
        Me.Panel6.Location = New System.Drawing.Point(1, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1008, 27)
        Me.Panel6.TabIndex = 15
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = True
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(28, 28)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstGrafico, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(633, 47)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.cargar
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(132, 41)
        Me.tstAnalizar.Text = "Analizar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstAnalizar.Visible = False
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.busca1
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(95, 41)
        Me.tstGrafico.Text = "Grafico"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstGrafico.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 41)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(106, 41)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'bgwEstructura
        '
        '
        'TreeGridView1
        '
        Me.TreeGridView1.AllowUserToAddRows = False
        Me.TreeGridView1.AllowUserToDeleteRows = False
        Me.TreeGridView1.AllowUserToResizeColumns = False
        Me.TreeGridView1.AllowUserToResizeRows = False
        Me.TreeGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.TreeGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.TreeGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TreeGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C1, Me.C2, Me.C3, Me.C4, Me.C5})
        Me.TreeGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.TreeGridView1.ImageList = Me.ImageList1
        Me.TreeGridView1.Location = New System.Drawing.Point(26, 515)
        Me.TreeGridView1.Name = "TreeGridView1"
        Me.TreeGridView1.RowHeadersVisible = False
        Me.TreeGridView1.RowHeadersWidth = 20
        Me.TreeGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToFirstHeader
        Me.TreeGridView1.Size = New System.Drawing.Size(944, 591)
        Me.TreeGridView1.TabIndex = 75
        '
        'C1
        '
        Me.C1.DefaultNodeImage = Nothing
        Me.C1.HeaderText = "Código"
        Me.C1.Name = "C1"
        Me.C1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C1.Width = 365
        '
        'C2
        '
        Me.C2.HeaderText = "Descripción"
        Me.C2.Name = "C2"
        Me.C2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C2.Width = 270
        '
        'C3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C3.DefaultCellStyle = DataGridViewCellStyle1
        Me.C3.HeaderText = "Factor"
        Me.C3.Name = "C3"
        Me.C3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C4
        '
        Me.C4.HeaderText = "Proceso"
        Me.C4.Name = "C4"
        Me.C4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'C5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C5.DefaultCellStyle = DataGridViewCellStyle2
        Me.C5.HeaderText = "R.H."
        Me.C5.Name = "C5"
        Me.C5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "jar.png")
        Me.ImageList1.Images.SetKeyName(1, "configuracion.png")
        Me.ImageList1.Images.SetKeyName(2, "VICE01D.ICO")
        Me.ImageList1.Images.SetKeyName(3, "SCREW00A.ICO")
        Me.ImageList1.Images.SetKeyName(4, "flask.png")
        Me.ImageList1.Images.SetKeyName(5, "COGS02C.ICO")
        Me.ImageList1.Images.SetKeyName(6, "box-label.png")
        Me.ImageList1.Images.SetKeyName(7, "Calc 1.ico")
        Me.ImageList1.Images.SetKeyName(8, "1262723459.png")
        Me.ImageList1.Images.SetKeyName(9, "industria.png")
        Me.ImageList1.Images.SetKeyName(10, "flask-empty.png")
        Me.ImageList1.Images.SetKeyName(11, "car-red.png")
        Me.ImageList1.Images.SetKeyName(12, "cog.png")
        Me.ImageList1.Images.SetKeyName(13, "kde6.png")
        Me.ImageList1.Images.SetKeyName(14, "Run.png")
        Me.ImageList1.Images.SetKeyName(15, "DRILL01C.ICO")
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(26, 481)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(942, 26)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sección"
        '
        'stackPanel1
        '
        Me.stackPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stackPanel1.AutoScroll = True
        Me.stackPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.stackPanel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.stackPanel1.Controls.Add(Me.grb01)
        Me.stackPanel1.Controls.Add(Me.grb02)
        Me.stackPanel1.Controls.Add(Me.grb03)
        Me.stackPanel1.Location = New System.Drawing.Point(518, 138)
        Me.stackPanel1.Name = "stackPanel1"
        Me.stackPanel1.Size = New System.Drawing.Size(452, 330)
        Me.stackPanel1.TabIndex = 76
        '
        'grb01
        '
        Me.grb01.Controls.Add(Me.dgvSeccion)
        Me.grb01.Controls.Add(Me.Panel2)
        Me.grb01.Location = New System.Drawing.Point(-7, 3)
        Me.grb01.Name = "grb01"
        Me.grb01.Size = New System.Drawing.Size(587, 95)
        Me.grb01.TabIndex = 0
        Me.grb01.TabStop = False
        '
        'dgvSeccion
        '
        Me.dgvSeccion.AllowUserToAddRows = False
        Me.dgvSeccion.AllowUserToDeleteRows = False
        Me.dgvSeccion.AllowUserToResizeColumns = False
        Me.dgvSeccion.AllowUserToResizeRows = False
        Me.dgvSeccion.BackgroundColor = System.Drawing.Color.White
        Me.dgvSeccion.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvSeccion.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSeccion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSeccion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeccion.ColumnHeadersVisible = False
        Me.dgvSeccion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.dgvSeccion.Location = New System.Drawing.Point(3, 17)
        Me.dgvSeccion.Name = "dgvSeccion"
        Me.dgvSeccion.ReadOnly = True
        Me.dgvSeccion.RowHeadersVisible = False
        Me.dgvSeccion.Size = New System.Drawing.Size(569, 39)
        Me.dgvSeccion.TabIndex = 61
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 22
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.pic1)
        Me.Panel2.Location = New System.Drawing.Point(-309, -25)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(6, 108)
        Me.Panel2.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-390, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Sección"
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.Transparent
        Me.pic1.Image = My.Resources.Resources.ExpanderDown
        Me.pic1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic1.Location = New System.Drawing.Point(23, 0)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(22, 20)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic1.TabIndex = 145
        Me.pic1.TabStop = False
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.dgvProceso)
        Me.grb02.Controls.Add(Me.Panel3)
        Me.grb02.Location = New System.Drawing.Point(3, 93)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(587, 61)
        Me.grb02.TabIndex = 0
        Me.grb02.TabStop = False
        '
        'dgvProceso
        '
        Me.dgvProceso.AllowUserToAddRows = False
        Me.dgvProceso.AllowUserToDeleteRows = False
        Me.dgvProceso.AllowUserToResizeColumns = False
        Me.dgvProceso.AllowUserToResizeRows = False
        Me.dgvProceso.BackgroundColor = System.Drawing.Color.White
        Me.dgvProceso.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvProceso.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProceso.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvProceso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProceso.ColumnHeadersVisible = False
        Me.dgvProceso.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.DataGridViewTextBoxColumn1})
        Me.dgvProceso.Location = New System.Drawing.Point(333, 46)
        Me.dgvProceso.Name = "dgvProceso"
        Me.dgvProceso.ReadOnly = True
        Me.dgvProceso.RowHeadersVisible = False
        Me.dgvProceso.Size = New System.Drawing.Size(243, 133)
        Me.dgvProceso.TabIndex = 61
        '
        'Column3
        '
        Me.Column3.HeaderText = ""
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 131
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = ""
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.pic2)
        Me.Panel3.Location = New System.Drawing.Point(11, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(572, 37)
        Me.Panel3.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-345, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Procesos"
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.Transparent
        Me.pic2.Image = My.Resources.Resources.ExpanderDown
        Me.pic2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic2.Location = New System.Drawing.Point(-432, 15)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(17, 22)
        Me.pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic2.TabIndex = 2
        Me.pic2.TabStop = False
        '
        'grb03
        '
        Me.grb03.Controls.Add(Me.dgvMaquinas)
        Me.grb03.Controls.Add(Me.Panel4)
        Me.grb03.Location = New System.Drawing.Point(3, 154)
        Me.grb03.Name = "grb03"
        Me.grb03.Size = New System.Drawing.Size(587, 236)
        Me.grb03.TabIndex = 1
        Me.grb03.TabStop = False
        '
        'dgvMaquinas
        '
        Me.dgvMaquinas.AllowUserToAddRows = False
        Me.dgvMaquinas.AllowUserToDeleteRows = False
        Me.dgvMaquinas.AllowUserToResizeColumns = False
        Me.dgvMaquinas.AllowUserToResizeRows = False
        Me.dgvMaquinas.BackgroundColor = System.Drawing.Color.White
        Me.dgvMaquinas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvMaquinas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMaquinas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvMaquinas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMaquinas.ColumnHeadersVisible = False
        Me.dgvMaquinas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        Me.dgvMaquinas.Location = New System.Drawing.Point(3, 34)
        Me.dgvMaquinas.Name = "dgvMaquinas"
        Me.dgvMaquinas.ReadOnly = True
        Me.dgvMaquinas.RowHeadersVisible = False
        Me.dgvMaquinas.Size = New System.Drawing.Size(529, 202)
        Me.dgvMaquinas.TabIndex = 61
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.HeaderText = ""
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.pic3)
        Me.Panel4.Location = New System.Drawing.Point(-7, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(394, 22)
        Me.Panel4.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(557, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Centros de Trabajo"
        '
        'pic3
        '
        Me.pic3.BackColor = System.Drawing.Color.Transparent
        Me.pic3.Image = My.Resources.Resources.ExpanderDown
        Me.pic3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pic3.Location = New System.Drawing.Point(-120, 0)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(17, 13)
        Me.pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic3.TabIndex = 2
        Me.pic3.TabStop = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.HeaderText = ""
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.HeaderText = ""
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'FrmIng14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 705)
        Me.Controls.Add(Me.stackPanel1)
        Me.Controls.Add(Me.TreeGridView1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmIng14"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "v"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.stackPanel1.ResumeLayout(False)
        Me.grb01.ResumeLayout(False)
        CType(Me.dgvSeccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb02.ResumeLayout(False)
        CType(Me.dgvProceso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grb03.ResumeLayout(False)
        CType(Me.dgvMaquinas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Public WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents bgwEstructura As System.ComponentModel.BackgroundWorker
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents TreeGridView1 As AdvancedDataGridView.TreeGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents stackPanel1 As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents grb01 As System.Windows.Forms.GroupBox
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents pic1 As System.Windows.Forms.PictureBox
    Private WithEvents grb02 As System.Windows.Forms.GroupBox
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents dgvSeccion As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents grb03 As System.Windows.Forms.GroupBox
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvProceso As System.Windows.Forms.DataGridView
    Friend WithEvents dgvMaquinas As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C1 As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents C2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
