Namespace COMERCIAL
Partial Class FrmEmb01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmb01))
Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Me.TbCEmb = New System.Windows.Forms.TabControl()
Me.TabPage1 = New System.Windows.Forms.TabPage()
Me.grb03 = New System.Windows.Forms.GroupBox()
Me.Panel2 = New System.Windows.Forms.Panel()
Me.Label23 = New System.Windows.Forms.Label()
Me.Panel4 = New System.Windows.Forms.Panel()
Me.Label4 = New System.Windows.Forms.Label()
Me.DgvDetalle = New System.Windows.Forms.DataGridView()
Me.grb02 = New System.Windows.Forms.GroupBox()
Me.PictureBox1 = New System.Windows.Forms.PictureBox()
Me.Panel8 = New System.Windows.Forms.Panel()
Me.Label9 = New System.Windows.Forms.Label()
Me.Panel11 = New System.Windows.Forms.Panel()
Me.txtBusca = New System.Windows.Forms.TextBox()
Me.dgvDocumento = New System.Windows.Forms.DataGridView()
Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.tipodocto = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.cSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Label13 = New System.Windows.Forms.Label()
Me.grb05 = New System.Windows.Forms.GroupBox()
Me.Panel12 = New System.Windows.Forms.Panel()
Me.txtFormaEmp = New System.Windows.Forms.TextBox()
Me.Label8 = New System.Windows.Forms.Label()
Me.txtObserv = New System.Windows.Forms.TextBox()
Me.Panel7 = New System.Windows.Forms.Panel()
Me.txtCantidad = New System.Windows.Forms.TextBox()
Me.Label5 = New System.Windows.Forms.Label()
Me.Panel5 = New System.Windows.Forms.Panel()
Me.txtPiezaEmp = New System.Windows.Forms.TextBox()
Me.Label6 = New System.Windows.Forms.Label()
Me.Label7 = New System.Windows.Forms.Label()
Me.grb04 = New System.Windows.Forms.GroupBox()
Me.dgvLote = New System.Windows.Forms.DataGridView()
Me.TabPage2 = New System.Windows.Forms.TabPage()
Me.TextBox6 = New System.Windows.Forms.TextBox()
Me.chkMaquila = New System.Windows.Forms.CheckBox()
Me.Panel27 = New System.Windows.Forms.Panel()
Me.Label29 = New System.Windows.Forms.Label()
Me.Panel26 = New System.Windows.Forms.Panel()
Me.Label28 = New System.Windows.Forms.Label()
Me.GroupBox2 = New System.Windows.Forms.GroupBox()
Me.Panel23 = New System.Windows.Forms.Panel()
Me.txtFormEmp2 = New System.Windows.Forms.TextBox()
Me.Label24 = New System.Windows.Forms.Label()
Me.txtObserv2 = New System.Windows.Forms.TextBox()
Me.Panel24 = New System.Windows.Forms.Panel()
Me.txtCantidad2 = New System.Windows.Forms.TextBox()
Me.Label25 = New System.Windows.Forms.Label()
Me.Panel25 = New System.Windows.Forms.Panel()
Me.txtPzaEmp2 = New System.Windows.Forms.TextBox()
Me.Label26 = New System.Windows.Forms.Label()
Me.Label27 = New System.Windows.Forms.Label()
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
Me.dgvLote2 = New System.Windows.Forms.DataGridView()
Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Panel19 = New System.Windows.Forms.Panel()
Me.Label19 = New System.Windows.Forms.Label()
Me.Panel20 = New System.Windows.Forms.Panel()
Me.txtDesProd = New System.Windows.Forms.TextBox()
Me.Panel21 = New System.Windows.Forms.Panel()
Me.btnBuscar2 = New System.Windows.Forms.Button()
Me.txtProducto = New System.Windows.Forms.TextBox()
Me.Label20 = New System.Windows.Forms.Label()
Me.Panel13 = New System.Windows.Forms.Panel()
Me.Label17 = New System.Windows.Forms.Label()
Me.Panel15 = New System.Windows.Forms.Panel()
Me.txtDesCli = New System.Windows.Forms.TextBox()
Me.Panel18 = New System.Windows.Forms.Panel()
Me.btnBuscar1 = New System.Windows.Forms.Button()
Me.txtCliente = New System.Windows.Forms.TextBox()
Me.Label18 = New System.Windows.Forms.Label()
Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
Me.txtEstatus = New System.Windows.Forms.TextBox()
Me.grb01 = New System.Windows.Forms.GroupBox()
Me.Label32 = New System.Windows.Forms.Label()
Me.cmbFolio = New System.Windows.Forms.ComboBox()
Me.btnVerEmbarques = New System.Windows.Forms.Button()
Me.Panel14 = New System.Windows.Forms.Panel()
Me.Label31 = New System.Windows.Forms.Label()
Me.Label14 = New System.Windows.Forms.Label()
Me.Label16 = New System.Windows.Forms.Label()
Me.Panel16 = New System.Windows.Forms.Panel()
Me.txtNomUni = New System.Windows.Forms.TextBox()
Me.Panel17 = New System.Windows.Forms.Panel()
Me.btnBusca = New System.Windows.Forms.Button()
Me.TxtCodUni = New System.Windows.Forms.TextBox()
Me.Label21 = New System.Windows.Forms.Label()
Me.dtpEmbarques = New System.Windows.Forms.DateTimePicker()
Me.Label2 = New System.Windows.Forms.Label()
Me.Panel3 = New System.Windows.Forms.Panel()
Me.txtFolio = New System.Windows.Forms.TextBox()
Me.Label1 = New System.Windows.Forms.Label()
Me.Panel9 = New System.Windows.Forms.Panel()
Me.TxtElabora = New System.Windows.Forms.TextBox()
Me.Label3 = New System.Windows.Forms.Label()
Me.grb06 = New System.Windows.Forms.GroupBox()
Me.Label22 = New System.Windows.Forms.Label()
Me.Panel10 = New System.Windows.Forms.Panel()
Me.Label12 = New System.Windows.Forms.Label()
Me.Label15 = New System.Windows.Forms.Label()
Me.dgvEmbarques = New System.Windows.Forms.DataGridView()
Me.folio = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column28 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.txtInstruccion = New System.Windows.Forms.TextBox()
Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
Me.Label30 = New System.Windows.Forms.Label()
Me.pnlMsg = New System.Windows.Forms.Panel()
Me.picMsg = New System.Windows.Forms.PictureBox()
Me.LblInfo = New System.Windows.Forms.Label()
Me.Panel1 = New System.Windows.Forms.Panel()
Me.CmbMotivo = New System.Windows.Forms.ComboBox()
Me.Label11 = New System.Windows.Forms.Label()
Me.Label10 = New System.Windows.Forms.Label()
Me.Panel6 = New System.Windows.Forms.Panel()
Me.txtPwd = New System.Windows.Forms.TextBox()
Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
Me.tstAgregar = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
Me.tstNuevo = New System.Windows.Forms.ToolStripButton()
Me.tstaceptar = New System.Windows.Forms.ToolStripButton()
Me.tstMover = New System.Windows.Forms.ToolStripSplitButton()
Me.moverUnidad = New System.Windows.Forms.ToolStripMenuItem()
Me.moverFolioExistente = New System.Windows.Forms.ToolStripMenuItem()
Me.moverFolioNuevo = New System.Windows.Forms.ToolStripMenuItem()
Me.tstElimina = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
Me.tstImprimir = New System.Windows.Forms.ToolStripSplitButton()
Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.ImprimirTodoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.tstActualizar = New System.Windows.Forms.ToolStripButton()
Me.tstLiberar = New System.Windows.Forms.ToolStripButton()
Me.TstSalir = New System.Windows.Forms.ToolStripButton()
Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
Me.tstSuspencion = New System.Windows.Forms.ToolStripButton()
Me.Label33 = New System.Windows.Forms.Label()
Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
Me.TbCEmb.SuspendLayout()
Me.TabPage1.SuspendLayout()
Me.grb03.SuspendLayout()
Me.Panel2.SuspendLayout()
Me.Panel4.SuspendLayout()
CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
Me.grb02.SuspendLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Panel8.SuspendLayout()
CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
Me.grb05.SuspendLayout()
Me.grb04.SuspendLayout()
CType(Me.dgvLote, System.ComponentModel.ISupportInitialize).BeginInit()
Me.TabPage2.SuspendLayout()
Me.Panel27.SuspendLayout()
Me.Panel26.SuspendLayout()
Me.GroupBox2.SuspendLayout()
Me.GroupBox1.SuspendLayout()
CType(Me.dgvLote2, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Panel19.SuspendLayout()
Me.Panel13.SuspendLayout()
Me.grb01.SuspendLayout()
Me.Panel14.SuspendLayout()
Me.grb06.SuspendLayout()
Me.Panel10.SuspendLayout()
CType(Me.dgvEmbarques, System.ComponentModel.ISupportInitialize).BeginInit()
Me.pnlMsg.SuspendLayout()
CType(Me.picMsg, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Panel1.SuspendLayout()
Me.ToolStrip1.SuspendLayout()
Me.SuspendLayout()
'
'TbCEmb
'
Me.TbCEmb.Controls.Add(Me.TabPage1)
Me.TbCEmb.Controls.Add(Me.TabPage2)
Me.TbCEmb.ImageList = Me.ImageList1
Me.TbCEmb.Location = New System.Drawing.Point(2, 70)
Me.TbCEmb.Name = "TbCEmb"
Me.TbCEmb.SelectedIndex = 0
Me.TbCEmb.Size = New System.Drawing.Size(976, 480)
Me.TbCEmb.TabIndex = 4
'
'TabPage1
'
Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
Me.TabPage1.Controls.Add(Me.grb03)
Me.TabPage1.Controls.Add(Me.grb02)
Me.TabPage1.Controls.Add(Me.Label13)
Me.TabPage1.Controls.Add(Me.grb05)
Me.TabPage1.Controls.Add(Me.grb04)
Me.TabPage1.ImageKey = "Docs-icon.png"
Me.TabPage1.Location = New System.Drawing.Point(4, 26)
Me.TabPage1.Name = "TabPage1"
Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
Me.TabPage1.Size = New System.Drawing.Size(968, 450)
Me.TabPage1.TabIndex = 0
Me.TabPage1.Text = "Embarques con pedido"
'
'grb03
'
Me.grb03.Controls.Add(Me.Panel2)
Me.grb03.Controls.Add(Me.Panel4)
Me.grb03.Controls.Add(Me.DgvDetalle)
Me.grb03.Location = New System.Drawing.Point(421, 74)
Me.grb03.Name = "grb03"
Me.grb03.Size = New System.Drawing.Size(544, 190)
Me.grb03.TabIndex = 86
Me.grb03.TabStop = False
'
'Panel2
'
Me.Panel2.Controls.Add(Me.Label23)
Me.Panel2.Location = New System.Drawing.Point(13, 150)
Me.Panel2.Name = "Panel2"
Me.Panel2.Size = New System.Drawing.Size(520, 30)
Me.Panel2.TabIndex = 4
'
'Label23
'
Me.Label23.AutoSize = True
Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label23.ForeColor = System.Drawing.Color.OrangeRed
Me.Label23.Location = New System.Drawing.Point(135, 5)
Me.Label23.Name = "Label23"
Me.Label23.Size = New System.Drawing.Size(281, 15)
Me.Label23.TabIndex = 4
'
'Panel4
'
Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
Me.Panel4.Controls.Add(Me.Label4)
Me.Panel4.Location = New System.Drawing.Point(36, 5)
Me.Panel4.Name = "Panel4"
Me.Panel4.Size = New System.Drawing.Size(471, 32)
Me.Panel4.TabIndex = 3
'
'Label4
'
Me.Label4.AutoSize = True
Me.Label4.BackColor = System.Drawing.Color.Transparent
Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
Me.Label4.Location = New System.Drawing.Point(76, 15)
Me.Label4.Name = "Label4"
Me.Label4.Size = New System.Drawing.Size(140, 15)
Me.Label4.TabIndex = 12
Me.Label4.Text = "Productos a Embarcar"
'
'DgvDetalle
'
Me.DgvDetalle.AllowUserToAddRows = False
Me.DgvDetalle.AllowUserToDeleteRows = False
Me.DgvDetalle.AllowUserToResizeColumns = False
Me.DgvDetalle.AllowUserToResizeRows = False
Me.DgvDetalle.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.DgvDetalle.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.DgvDetalle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
Me.DgvDetalle.ColumnHeadersHeight = 20
Me.DgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
Me.DgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column29, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column3, Me.Column6, Me.Column4, Me.Column5, Me.Column15, Me.Column19, Me.Column30})
DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.DgvDetalle.DefaultCellStyle = DataGridViewCellStyle11
Me.DgvDetalle.Location = New System.Drawing.Point(12, 38)
Me.DgvDetalle.Name = "DgvDetalle"
Me.DgvDetalle.ReadOnly = True
DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.DgvDetalle.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
Me.DgvDetalle.RowHeadersVisible = False
Me.DgvDetalle.RowHeadersWidth = 25
Me.DgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.DgvDetalle.Size = New System.Drawing.Size(520, 110)
Me.DgvDetalle.TabIndex = 0
'
'grb02
'
Me.grb02.Controls.Add(Me.PictureBox1)
Me.grb02.Controls.Add(Me.Panel8)
Me.grb02.Controls.Add(Me.txtBusca)
Me.grb02.Controls.Add(Me.Panel11)
Me.grb02.Controls.Add(Me.dgvDocumento)
Me.grb02.Location = New System.Drawing.Point(9, 74)
Me.grb02.Name = "grb02"
Me.grb02.Size = New System.Drawing.Size(411, 190)
Me.grb02.TabIndex = 85
Me.grb02.TabStop = False
'
'PictureBox1
'
Me.PictureBox1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
Me.PictureBox1.Location = New System.Drawing.Point(350, 20)
Me.PictureBox1.Name = "PictureBox1"
Me.PictureBox1.Size = New System.Drawing.Size(43, 13)
Me.PictureBox1.TabIndex = 84
Me.PictureBox1.TabStop = False
'
'Panel8
'
Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
Me.Panel8.Controls.Add(Me.Label9)
Me.Panel8.Location = New System.Drawing.Point(63, 6)
Me.Panel8.Name = "Panel8"
Me.Panel8.Size = New System.Drawing.Size(285, 30)
Me.Panel8.TabIndex = 81
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.Color.Transparent
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
Me.Label9.Location = New System.Drawing.Point(65, 15)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(149, 15)
Me.Label9.TabIndex = 12
Me.Label9.Text = "Pedidos Pendientes"
'
'Panel11
'
Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel11.Location = New System.Drawing.Point(11, 40)
Me.Panel11.Name = "Panel11"
Me.Panel11.Size = New System.Drawing.Size(373, 20)
Me.Panel11.TabIndex = 83
'
'txtBusca
'
Me.txtBusca.BackColor = System.Drawing.SystemColors.Control
Me.txtBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtBusca.Location = New System.Drawing.Point(12, 40)
Me.txtBusca.Name = "txtBusca"
Me.txtBusca.Size = New System.Drawing.Size(371, 15)
Me.txtBusca.TabIndex = 2
'
'dgvDocumento
'
Me.dgvDocumento.AllowUserToAddRows = False
Me.dgvDocumento.AllowUserToDeleteRows = False
Me.dgvDocumento.AllowUserToResizeColumns = False
Me.dgvDocumento.AllowUserToResizeRows = False
Me.dgvDocumento.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvDocumento.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvDocumento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
Me.dgvDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvDocumento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column14, Me.Column16, Me.Column17, Me.tipodocto, Me.cSerie})
DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvDocumento.DefaultCellStyle = DataGridViewCellStyle42
Me.dgvDocumento.Location = New System.Drawing.Point(11, 64)
Me.dgvDocumento.Name = "dgvDocumento"
Me.dgvDocumento.ReadOnly = True
DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvDocumento.RowHeadersDefaultCellStyle = DataGridViewCellStyle43
Me.dgvDocumento.RowHeadersVisible = False
Me.dgvDocumento.RowHeadersWidth = 35
Me.dgvDocumento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.dgvDocumento.Size = New System.Drawing.Size(393, 120)
Me.dgvDocumento.TabIndex = 5
'
'Column1
'
Me.Column1.DataPropertyName = "cfolio"
Me.Column1.HeaderText = "Pedido"
Me.Column1.Name = "Column1"
Me.Column1.ReadOnly = True
Me.Column1.Width = 85
'
'Column2
'
Me.Column2.DataPropertyName = "Crazonso01"
Me.Column2.HeaderText = "Cliente"
Me.Column2.Name = "Column2"
Me.Column2.ReadOnly = True
Me.Column2.Width = 220
'
'Column14
'
Me.Column14.DataPropertyName = "Ciddocum01"
Me.Column14.HeaderText = "Column14"
Me.Column14.Name = "Column14"
Me.Column14.ReadOnly = True
Me.Column14.Visible = False
'
'Column16
'
Me.Column16.DataPropertyName = "Ctextoex01"
Me.Column16.HeaderText = "pedidoCli"
Me.Column16.Name = "Column16"
Me.Column16.ReadOnly = True
Me.Column16.Visible = False
'
'Column17
'
Me.Column17.DataPropertyName = "Cidclien01"
Me.Column17.HeaderText = "idclient"
Me.Column17.Name = "Column17"
Me.Column17.ReadOnly = True
Me.Column17.Visible = False
'
'tipodocto
'
Me.tipodocto.DataPropertyName = "tipodocto"
Me.tipodocto.HeaderText = "Tipo Docto"
Me.tipodocto.Name = "tipodocto"
Me.tipodocto.ReadOnly = True
Me.tipodocto.Visible = False
'
'cSerie
'
Me.cSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
Me.cSerie.DataPropertyName = "cseriedo01"
Me.cSerie.HeaderText = "Serie"
Me.cSerie.Name = "cSerie"
Me.cSerie.ReadOnly = True
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.Location = New System.Drawing.Point(424, 28)
Me.Label13.Name = "Label13"
Me.Label13.Size = New System.Drawing.Size(124, 13)
Me.Label13.TabIndex = 79
Me.Label13.Text = "Hoja de Instrucciones"
'
'grb05
'
Me.grb05.Controls.Add(Me.txtFormaEmp)
Me.grb05.Controls.Add(Me.Panel12)
Me.grb05.Controls.Add(Me.Label8)
Me.grb05.Controls.Add(Me.txtObserv)
Me.grb05.Controls.Add(Me.txtCantidad)
Me.grb05.Controls.Add(Me.Panel7)
Me.grb05.Controls.Add(Me.Label5)
Me.grb05.Controls.Add(Me.txtPiezaEmp)
Me.grb05.Controls.Add(Me.Panel5)
Me.grb05.Controls.Add(Me.Label6)
Me.grb05.Controls.Add(Me.Label7)
Me.grb05.Location = New System.Drawing.Point(3, 268)
Me.grb05.Name = "grb05"
Me.grb05.Size = New System.Drawing.Size(962, 178)
Me.grb05.TabIndex = 87
Me.grb05.TabStop = False
'
'Panel12
'
Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel12.Location = New System.Drawing.Point(260, 40)
Me.Panel12.Name = "Panel12"
Me.Panel12.Size = New System.Drawing.Size(605, 22)
Me.Panel12.TabIndex = 19
'
'txtFormaEmp
'
Me.txtFormaEmp.BackColor = System.Drawing.SystemColors.Control
Me.txtFormaEmp.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtFormaEmp.Enabled = False
Me.txtFormaEmp.Location = New System.Drawing.Point(266, 43)
Me.txtFormaEmp.Name = "txtFormaEmp"
Me.txtFormaEmp.Size = New System.Drawing.Size(598, 15)
Me.txtFormaEmp.TabIndex = 18
Me.txtFormaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.BackColor = System.Drawing.SystemColors.Control
Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label8.Location = New System.Drawing.Point(160, 127)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(0, 13)
Me.Label8.TabIndex = 16
Me.Label8.Text = "Observaciones"
'
'txtObserv
'
Me.txtObserv.Location = New System.Drawing.Point(260, 124)
Me.txtObserv.Multiline = True
Me.txtObserv.Name = "txtObserv"
Me.txtObserv.Size = New System.Drawing.Size(600, 49)
Me.txtObserv.TabIndex = 15
'
'Panel7
'
Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel7.Location = New System.Drawing.Point(128, 91)
Me.Panel7.Name = "Panel7"
Me.Panel7.Size = New System.Drawing.Size(147, 23)
Me.Panel7.TabIndex = 14
'
'txtCantidad
'
Me.txtCantidad.BackColor = System.Drawing.SystemColors.Control
Me.txtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtCantidad.Location = New System.Drawing.Point(133, 94)
Me.txtCantidad.Name = "txtCantidad"
Me.txtCantidad.Size = New System.Drawing.Size(140, 15)
Me.txtCantidad.TabIndex = 13
'
'Label5
'
Me.Label5.AutoSize = True
Me.Label5.BackColor = System.Drawing.SystemColors.Control
Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label5.Location = New System.Drawing.Point(39, 95)
Me.Label5.Name = "Label5"
Me.Label5.Size = New System.Drawing.Size(60, 13)
Me.Label5.TabIndex = 12
Me.Label5.Text = "Cantidad"
'
'Panel5
'
Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel5.Location = New System.Drawing.Point(128, 12)
Me.Panel5.Name = "Panel5"
Me.Panel5.Size = New System.Drawing.Size(737, 21)
Me.Panel5.TabIndex = 11
'
'txtPiezaEmp
'
Me.txtPiezaEmp.BackColor = System.Drawing.SystemColors.Control
Me.txtPiezaEmp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtPiezaEmp.Enabled = False
Me.txtPiezaEmp.Location = New System.Drawing.Point(133, 15)
Me.txtPiezaEmp.Name = "txtPiezaEmp"
Me.txtPiezaEmp.Size = New System.Drawing.Size(720, 17)
Me.txtPiezaEmp.TabIndex = 1
Me.txtPiezaEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label6
'
Me.Label6.AutoSize = True
Me.Label6.BackColor = System.Drawing.SystemColors.Control
Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label6.Location = New System.Drawing.Point(24, 16)
Me.Label6.Name = "Label6"
Me.Label6.Size = New System.Drawing.Size(99, 13)
Me.Label6.TabIndex = 8
Me.Label6.Text = "Piezas por Empaque"
'
'Label7
'
Me.Label7.AutoSize = True
Me.Label7.BackColor = System.Drawing.SystemColors.Control
Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label7.Location = New System.Drawing.Point(12, 48)
Me.Label7.Name = "Label7"
Me.Label7.Size = New System.Drawing.Size(111, 13)
Me.Label7.TabIndex = 7
Me.Label7.Text = "Forma de Empaque"
'
'grb04
'
Me.grb04.Controls.Add(Me.dgvLote)
Me.grb04.Location = New System.Drawing.Point(425, 45)
Me.grb04.Name = "grb04"
Me.grb04.Size = New System.Drawing.Size(540, 26)
Me.grb04.TabIndex = 80
Me.grb04.TabStop = False
'
'dgvLote
'
Me.dgvLote.AllowUserToAddRows = False
Me.dgvLote.AllowUserToDeleteRows = False
Me.dgvLote.AllowUserToResizeColumns = False
Me.dgvLote.AllowUserToResizeRows = False
Me.dgvLote.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvLote.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvLote.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
Me.dgvLote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvLote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.Column32})
DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvLote.DefaultCellStyle = DataGridViewCellStyle58
Me.dgvLote.Location = New System.Drawing.Point(18, 9)
Me.dgvLote.Name = "dgvLote"
Me.dgvLote.ReadOnly = True
DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvLote.RowHeadersDefaultCellStyle = DataGridViewCellStyle59
Me.dgvLote.RowHeadersVisible = False
Me.dgvLote.RowHeadersWidth = 51
Me.dgvLote.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.dgvLote.Size = New System.Drawing.Size(519, 16)
Me.dgvLote.TabIndex = 14
'
'TabPage2
'
Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
Me.TabPage2.Controls.Add(Me.TextBox6)
Me.TabPage2.Controls.Add(Me.chkMaquila)
Me.TabPage2.Controls.Add(Me.Panel27)
Me.TabPage2.Controls.Add(Me.Panel26)
Me.TabPage2.Controls.Add(Me.GroupBox2)
Me.TabPage2.Controls.Add(Me.GroupBox1)
Me.TabPage2.Controls.Add(Me.Panel19)
Me.TabPage2.Controls.Add(Me.Panel13)
Me.TabPage2.ImageIndex = 1
Me.TabPage2.Location = New System.Drawing.Point(4, 26)
Me.TabPage2.Name = "TabPage2"
Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
Me.TabPage2.Size = New System.Drawing.Size(968, 450)
Me.TabPage2.TabIndex = 1
Me.TabPage2.Text = "Embarques sin pedido"
'
'TextBox6
'
Me.TextBox6.Location = New System.Drawing.Point(110, 53)
Me.TextBox6.Name = "TextBox6"
Me.TextBox6.Size = New System.Drawing.Size(248, 20)
Me.TextBox6.TabIndex = 47
Me.TextBox6.Visible = False
'
'chkMaquila
'
Me.chkMaquila.AutoSize = True
Me.chkMaquila.Location = New System.Drawing.Point(783, 143)
Me.chkMaquila.Name = "chkMaquila"
Me.chkMaquila.Size = New System.Drawing.Size(145, 17)
Me.chkMaquila.TabIndex = 21
Me.chkMaquila.Text = "Embarque a maquila"
Me.chkMaquila.UseVisualStyleBackColor = True
'
'Panel27
'
Me.Panel27.BackColor = System.Drawing.SystemColors.MenuHighlight
Me.Panel27.BackgroundImage = My.Resources.Resources.BarraA
Me.Panel27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel27.Controls.Add(Me.Label29)
Me.Panel27.ForeColor = System.Drawing.Color.DarkBlue
Me.Panel27.Location = New System.Drawing.Point(16, 121)
Me.Panel27.Name = "Panel27"
Me.Panel27.Size = New System.Drawing.Size(296, 21)
Me.Panel27.TabIndex = 23
'
'Label29
'
Me.Label29.AutoSize = True
Me.Label29.BackColor = System.Drawing.Color.Transparent
Me.Label29.ForeColor = System.Drawing.Color.DarkBlue
Me.Label29.Location = New System.Drawing.Point(12, 4)
Me.Label29.Name = "Label29"
Me.Label29.Size = New System.Drawing.Size(51, 13)
Me.Label29.TabIndex = 12
Me.Label29.Text = "Productos"
'
'Panel26
'
Me.Panel26.BackColor = System.Drawing.SystemColors.MenuHighlight
Me.Panel26.BackgroundImage = My.Resources.Resources.BarraA
Me.Panel26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel26.Controls.Add(Me.Label28)
Me.Panel26.Location = New System.Drawing.Point(342, 120)
Me.Panel26.Name = "Panel26"
Me.Panel26.Size = New System.Drawing.Size(603, 22)
Me.Panel26.TabIndex = 22
'
'Label28
'
Me.Label28.AutoSize = True
Me.Label28.BackColor = System.Drawing.Color.Transparent
Me.Label28.ForeColor = System.Drawing.Color.DarkBlue
Me.Label28.Location = New System.Drawing.Point(6, 3)
Me.Label28.Name = "Label28"
Me.Label28.Size = New System.Drawing.Size(38, 13)
Me.Label28.TabIndex = 7
Me.Label28.Text = "Clientes"
'
'GroupBox2
'
Me.GroupBox2.Controls.Add(Me.txtFormEmp2)
Me.GroupBox2.Controls.Add(Me.Panel23)
Me.GroupBox2.Controls.Add(Me.Label24)
Me.GroupBox2.Controls.Add(Me.txtObserv2)
Me.GroupBox2.Controls.Add(Me.txtCantidad2)
Me.GroupBox2.Controls.Add(Me.Panel24)
Me.GroupBox2.Controls.Add(Me.Label25)
Me.GroupBox2.Controls.Add(Me.txtPzaEmp2)
Me.GroupBox2.Controls.Add(Me.Panel25)
Me.GroupBox2.Controls.Add(Me.Label26)
Me.GroupBox2.Controls.Add(Me.Label27)
Me.GroupBox2.Location = New System.Drawing.Point(10, 337)
Me.GroupBox2.Name = "GroupBox2"
Me.GroupBox2.Size = New System.Drawing.Size(941, 109)
Me.GroupBox2.TabIndex = 26
Me.GroupBox2.TabStop = False
'
'Panel23
'
Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel23.Location = New System.Drawing.Point(153, 12)
Me.Panel23.Name = "Panel23"
Me.Panel23.Size = New System.Drawing.Size(780, 21)
Me.Panel23.TabIndex = 20
'
'txtFormEmp2
'
Me.txtFormEmp2.BackColor = System.Drawing.SystemColors.Control
Me.txtFormEmp2.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtFormEmp2.Enabled = False
Me.txtFormEmp2.Location = New System.Drawing.Point(158, 17)
Me.txtFormEmp2.Name = "txtFormEmp2"
Me.txtFormEmp2.Size = New System.Drawing.Size(770, 15)
Me.txtFormEmp2.TabIndex = 18
Me.txtFormEmp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label24
'
Me.Label24.AutoSize = True
Me.Label24.BackColor = System.Drawing.SystemColors.Control
Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label24.Location = New System.Drawing.Point(7, 64)
Me.Label24.Name = "Label24"
Me.Label24.Size = New System.Drawing.Size(88, 13)
Me.Label24.TabIndex = 16
Me.Label24.Text = "Observaciones"
'
'txtObserv2
'
Me.txtObserv2.Location = New System.Drawing.Point(158, 60)
Me.txtObserv2.Multiline = True
Me.txtObserv2.Name = "txtObserv2"
Me.txtObserv2.Size = New System.Drawing.Size(728, 45)
Me.txtObserv2.TabIndex = 15
'
'Panel24
'
Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel24.Location = New System.Drawing.Point(535, 35)
Me.Panel24.Name = "Panel24"
Me.Panel24.Size = New System.Drawing.Size(152, 21)
Me.Panel24.TabIndex = 14
'
'txtCantidad2
'
Me.txtCantidad2.BackColor = System.Drawing.SystemColors.Control
Me.txtCantidad2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtCantidad2.Location = New System.Drawing.Point(540, 38)
Me.txtCantidad2.Name = "txtCantidad2"
Me.txtCantidad2.Size = New System.Drawing.Size(142, 15)
Me.txtCantidad2.TabIndex = 13
'
'Label25
'
Me.Label25.AutoSize = True
Me.Label25.BackColor = System.Drawing.SystemColors.Control
Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label25.Location = New System.Drawing.Point(480, 40)
Me.Label25.Name = "Label25"
Me.Label25.Size = New System.Drawing.Size(60, 13)
Me.Label25.TabIndex = 12
Me.Label25.Text = "Cantidad"
'
'Panel25
'
Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel25.Location = New System.Drawing.Point(153, 35)
Me.Panel25.Name = "Panel25"
Me.Panel25.Size = New System.Drawing.Size(310, 21)
Me.Panel25.TabIndex = 11
'
'txtPzaEmp2
'
Me.txtPzaEmp2.BackColor = System.Drawing.SystemColors.Control
Me.txtPzaEmp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtPzaEmp2.Enabled = False
Me.txtPzaEmp2.Location = New System.Drawing.Point(158, 38)
Me.txtPzaEmp2.Name = "txtPzaEmp2"
Me.txtPzaEmp2.Size = New System.Drawing.Size(300, 17)
Me.txtPzaEmp2.TabIndex = 1
Me.txtPzaEmp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Label26
'
Me.Label26.AutoSize = True
Me.Label26.BackColor = System.Drawing.SystemColors.Control
Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label26.Location = New System.Drawing.Point(7, 40)
Me.Label26.Name = "Label26"
Me.Label26.Size = New System.Drawing.Size(99, 13)
Me.Label26.TabIndex = 8
Me.Label26.Text = "Piezas por Empaque"
'
'Label27
'
Me.Label27.AutoSize = True
Me.Label27.BackColor = System.Drawing.SystemColors.Control
Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label27.Location = New System.Drawing.Point(7, 19)
Me.Label27.Name = "Label27"
Me.Label27.Size = New System.Drawing.Size(111, 13)
Me.Label27.TabIndex = 7
Me.Label27.Text = "Forma de Empaque"
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.dgvLote2)
Me.GroupBox1.Location = New System.Drawing.Point(9, 156)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(947, 175)
Me.GroupBox1.TabIndex = 25
Me.GroupBox1.TabStop = False
'
'dgvLote2
'
Me.dgvLote2.AllowUserToAddRows = False
Me.dgvLote2.AllowUserToDeleteRows = False
Me.dgvLote2.AllowUserToResizeColumns = False
Me.dgvLote2.AllowUserToResizeRows = False
Me.dgvLote2.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvLote2.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvLote2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle60
Me.dgvLote2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
Me.dgvLote2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle79.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle79.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle79.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle79.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle79.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvLote2.DefaultCellStyle = DataGridViewCellStyle79
Me.dgvLote2.Location = New System.Drawing.Point(35, 12)
Me.dgvLote2.Name = "dgvLote2"
Me.dgvLote2.ReadOnly = True
DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvLote2.RowHeadersDefaultCellStyle = DataGridViewCellStyle80
Me.dgvLote2.RowHeadersVisible = False
Me.dgvLote2.RowHeadersWidth = 25
Me.dgvLote2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.dgvLote2.Size = New System.Drawing.Size(866, 140)
Me.dgvLote2.TabIndex = 28
'
'DataGridViewTextBoxColumn12
'
Me.DataGridViewTextBoxColumn12.DataPropertyName = "Cunidades"
DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
DataGridViewCellStyle81.Format = "N3"
DataGridViewCellStyle81.NullValue = Nothing
Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle81
Me.DataGridViewTextBoxColumn12.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
Me.DataGridViewTextBoxColumn12.ReadOnly = True
Me.DataGridViewTextBoxColumn12.Width = 77
'
'DataGridViewTextBoxColumn13
'
Me.DataGridViewTextBoxColumn13.DataPropertyName = "Lote"
Me.DataGridViewTextBoxColumn13.HeaderText = "Lote"
Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
Me.DataGridViewTextBoxColumn13.ReadOnly = True
Me.DataGridViewTextBoxColumn13.Width = 180
'
'DataGridViewCheckBoxColumn1
'
Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Disponible"
Me.DataGridViewCheckBoxColumn1.HeaderText = "Disp."
Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
Me.DataGridViewCheckBoxColumn1.ReadOnly = True
Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
Me.DataGridViewCheckBoxColumn1.Width = 55
'
'DataGridViewTextBoxColumn14
'
Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
Me.DataGridViewTextBoxColumn14.DataPropertyName = "Cnombrea01"
Me.DataGridViewTextBoxColumn14.HeaderText = "Almacén"
Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
Me.DataGridViewTextBoxColumn14.ReadOnly = True
Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
'
'DataGridViewTextBoxColumn15
'
Me.DataGridViewTextBoxColumn15.DataPropertyName = "cidalmacen"
Me.DataGridViewTextBoxColumn15.HeaderText = "idAlamcen"
Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
Me.DataGridViewTextBoxColumn15.ReadOnly = True
Me.DataGridViewTextBoxColumn15.Visible = False
'
'Panel19
'
Me.Panel19.BackColor = System.Drawing.SystemColors.Control
Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel19.Controls.Add(Me.Label19)
Me.Panel19.Controls.Add(Me.Panel20)
Me.Panel19.Controls.Add(Me.txtDesProd)
Me.Panel19.Controls.Add(Me.Panel21)
Me.Panel19.Controls.Add(Me.btnBuscar2)
Me.Panel19.Controls.Add(Me.txtProducto)
Me.Panel19.Controls.Add(Me.Label20)
Me.Panel19.Location = New System.Drawing.Point(25, 2)
Me.Panel19.Name = "Panel19"
Me.Panel19.Size = New System.Drawing.Size(924, 58)
Me.Panel19.TabIndex = 24
'
'Label19
'
Me.Label19.AutoSize = True
Me.Label19.BackColor = System.Drawing.SystemColors.Control
Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label19.Location = New System.Drawing.Point(19, 8)
Me.Label19.Name = "Label19"
Me.Label19.Size = New System.Drawing.Size(42, 13)
Me.Label19.TabIndex = 17
Me.Label19.Text = "Código"
'
'Panel20
'
Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel20.Location = New System.Drawing.Point(107, 110)
Me.Panel20.Name = "Panel20"
Me.Panel20.Size = New System.Drawing.Size(207, 22)
Me.Panel20.TabIndex = 3
'
'txtDesProd
'
Me.txtDesProd.BackColor = System.Drawing.SystemColors.Control
Me.txtDesProd.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtDesProd.Enabled = False
Me.txtDesProd.Location = New System.Drawing.Point(111, 38)
Me.txtDesProd.Name = "txtDesProd"
Me.txtDesProd.Size = New System.Drawing.Size(736, 15)
Me.txtDesProd.TabIndex = 21
'
'Panel21
'
Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel21.Location = New System.Drawing.Point(366, 110)
Me.Panel21.Name = "Panel21"
Me.Panel21.Size = New System.Drawing.Size(83, 23)
Me.Panel21.TabIndex = 6
'
'btnBuscar2
'
Me.btnBuscar2.BackColor = System.Drawing.SystemColors.ControlLight
Me.btnBuscar2.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.btnBuscar2.ForeColor = System.Drawing.SystemColors.WindowText
Me.btnBuscar2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
Me.btnBuscar2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnBuscar2.Location = New System.Drawing.Point(368, 10)
Me.btnBuscar2.Name = "btnBuscar2"
Me.btnBuscar2.Size = New System.Drawing.Size(79, 18)
Me.btnBuscar2.TabIndex = 5
Me.btnBuscar2.Text = "F3"
Me.btnBuscar2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnBuscar2.UseVisualStyleBackColor = False
'
'txtProducto
'
Me.txtProducto.BackColor = System.Drawing.SystemColors.Control
Me.txtProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtProducto.Location = New System.Drawing.Point(111, 14)
Me.txtProducto.Name = "txtProducto"
Me.txtProducto.Size = New System.Drawing.Size(222, 15)
Me.txtProducto.TabIndex = 4
'
'Label20
'
Me.Label20.AutoSize = True
Me.Label20.BackColor = System.Drawing.SystemColors.Control
Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label20.Location = New System.Drawing.Point(19, 40)
Me.Label20.Name = "Label20"
Me.Label20.Size = New System.Drawing.Size(63, 13)
Me.Label20.TabIndex = 20
Me.Label20.Text = "Descripción"
'
'Panel13
'
Me.Panel13.BackColor = System.Drawing.SystemColors.Control
Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel13.Controls.Add(Me.Label17)
Me.Panel13.Controls.Add(Me.Panel15)
Me.Panel13.Controls.Add(Me.txtDesCli)
Me.Panel13.Controls.Add(Me.Panel18)
Me.Panel13.Controls.Add(Me.btnBuscar1)
Me.Panel13.Controls.Add(Me.txtCliente)
Me.Panel13.Controls.Add(Me.Label18)
Me.Panel13.Location = New System.Drawing.Point(24, 62)
Me.Panel13.Name = "Panel13"
Me.Panel13.Size = New System.Drawing.Size(925, 58)
Me.Panel13.TabIndex = 19
'
'Label17
'
Me.Label17.AutoSize = True
Me.Label17.BackColor = System.Drawing.SystemColors.Control
Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label17.Location = New System.Drawing.Point(29, 18)
Me.Label17.Name = "Label17"
Me.Label17.Size = New System.Drawing.Size(42, 13)
Me.Label17.TabIndex = 17
Me.Label17.Text = "Código"
'
'Panel15
'
Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel15.Location = New System.Drawing.Point(113, 110)
Me.Panel15.Name = "Panel15"
Me.Panel15.Size = New System.Drawing.Size(207, 22)
Me.Panel15.TabIndex = 3
'
'txtDesCli
'
Me.txtDesCli.BackColor = System.Drawing.SystemColors.Control
Me.txtDesCli.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtDesCli.Enabled = False
Me.txtDesCli.Location = New System.Drawing.Point(117, 38)
Me.txtDesCli.Name = "txtDesCli"
Me.txtDesCli.Size = New System.Drawing.Size(736, 15)
Me.txtDesCli.TabIndex = 21
'
'Panel18
'
Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel18.Location = New System.Drawing.Point(372, 110)
Me.Panel18.Name = "Panel18"
Me.Panel18.Size = New System.Drawing.Size(83, 23)
Me.Panel18.TabIndex = 6
'
'btnBuscar1
'
Me.btnBuscar1.BackColor = System.Drawing.SystemColors.ControlLight
Me.btnBuscar1.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.btnBuscar1.ForeColor = System.Drawing.SystemColors.WindowText
Me.btnBuscar1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
Me.btnBuscar1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnBuscar1.Location = New System.Drawing.Point(374, 17)
Me.btnBuscar1.Name = "btnBuscar1"
Me.btnBuscar1.Size = New System.Drawing.Size(79, 18)
Me.btnBuscar1.TabIndex = 5
Me.btnBuscar1.Text = "F3"
Me.btnBuscar1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnBuscar1.UseVisualStyleBackColor = False
'
'txtCliente
'
Me.txtCliente.BackColor = System.Drawing.SystemColors.Control
Me.txtCliente.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtCliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.txtCliente.Location = New System.Drawing.Point(117, 15)
Me.txtCliente.Name = "txtCliente"
Me.txtCliente.Size = New System.Drawing.Size(247, 15)
Me.txtCliente.TabIndex = 4
'
'Label18
'
Me.Label18.AutoSize = True
Me.Label18.BackColor = System.Drawing.SystemColors.Control
Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label18.Location = New System.Drawing.Point(29, 40)
Me.Label18.Name = "Label18"
Me.Label18.Size = New System.Drawing.Size(63, 13)
Me.Label18.TabIndex = 20
Me.Label18.Text = "Descripción"
'
'ImageList1
'
Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
Me.ImageList1.Images.SetKeyName(0, "empty-icon.png")
Me.ImageList1.Images.SetKeyName(1, "Docs-icon.png")
'
'txtEstatus
'
Me.txtEstatus.Enabled = False
Me.txtEstatus.Location = New System.Drawing.Point(614, 23)
Me.txtEstatus.Name = "txtEstatus"
Me.txtEstatus.Size = New System.Drawing.Size(49, 20)
Me.txtEstatus.TabIndex = 23
Me.txtEstatus.Visible = False
'
'grb01
'
Me.grb01.Controls.Add(Me.Label32)
Me.grb01.Controls.Add(Me.cmbFolio)
Me.grb01.Controls.Add(Me.txtEstatus)
Me.grb01.Controls.Add(Me.btnVerEmbarques)
Me.grb01.Controls.Add(Me.Panel14)
Me.grb01.Controls.Add(Me.dtpEmbarques)
Me.grb01.Controls.Add(Me.Label2)
Me.grb01.Controls.Add(Me.txtFolio)
Me.grb01.Controls.Add(Me.Panel3)
Me.grb01.Controls.Add(Me.Label1)
Me.grb01.Controls.Add(Me.TxtElabora)
Me.grb01.Controls.Add(Me.Panel9)
Me.grb01.Controls.Add(Me.Label3)
Me.grb01.Location = New System.Drawing.Point(2, 550)
Me.grb01.Name = "grb01"
Me.grb01.Size = New System.Drawing.Size(1166, 100)
Me.grb01.TabIndex = 18
Me.grb01.TabStop = False
'
'Label32
'
Me.Label32.BackColor = System.Drawing.SystemColors.Control
Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label32.ForeColor = System.Drawing.Color.Red
Me.Label32.Location = New System.Drawing.Point(0, 11)
Me.Label32.Name = "Label32"
Me.Label32.Size = New System.Drawing.Size(20, 14)
Me.Label32.TabIndex = 79
Me.Label32.Text = "* "
Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'cmbFolio
'
Me.cmbFolio.BackColor = System.Drawing.SystemColors.Control
Me.cmbFolio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbFolio.FormattingEnabled = True
Me.cmbFolio.Location = New System.Drawing.Point(431, 14)
Me.cmbFolio.Name = "cmbFolio"
Me.cmbFolio.Size = New System.Drawing.Size(68, 21)
Me.cmbFolio.TabIndex = 62
Me.cmbFolio.Visible = False
'
'btnVerEmbarques
'
Me.btnVerEmbarques.Image = My.Resources.Resources.tranporte1
Me.btnVerEmbarques.Location = New System.Drawing.Point(725, 8)
Me.btnVerEmbarques.Name = "btnVerEmbarques"
Me.btnVerEmbarques.Size = New System.Drawing.Size(31, 19)
Me.btnVerEmbarques.TabIndex = 14
Me.btnVerEmbarques.UseVisualStyleBackColor = True
'
'Panel14
'
Me.Panel14.BackColor = System.Drawing.SystemColors.Control
Me.Panel14.Controls.Add(Me.Label31)
Me.Panel14.Controls.Add(Me.Label14)
Me.Panel14.Controls.Add(Me.Label16)
Me.Panel14.Controls.Add(Me.txtNomUni)
Me.Panel14.Controls.Add(Me.Panel16)
Me.Panel14.Controls.Add(Me.btnBusca)
Me.Panel14.Controls.Add(Me.Panel17)
Me.Panel14.Controls.Add(Me.TxtCodUni)
Me.Panel14.Controls.Add(Me.Label21)
Me.Panel14.Location = New System.Drawing.Point(531, 37)
Me.Panel14.Name = "Panel14"
Me.Panel14.Size = New System.Drawing.Size(631, 60)
Me.Panel14.TabIndex = 16
'
'Label31
'
Me.Label31.BackColor = System.Drawing.SystemColors.Control
Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label31.ForeColor = System.Drawing.Color.Red
Me.Label31.Location = New System.Drawing.Point(0, 17)
Me.Label31.Name = "Label31"
Me.Label31.Size = New System.Drawing.Size(20, 15)
Me.Label31.TabIndex = 81
Me.Label31.Text = "* "
Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label14
'
Me.Label14.BackColor = System.Drawing.SystemColors.Control
Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label14.ForeColor = System.Drawing.Color.Red
Me.Label14.Location = New System.Drawing.Point(0, 42)
Me.Label14.Name = "Label14"
Me.Label14.Size = New System.Drawing.Size(20, 14)
Me.Label14.TabIndex = 79
Me.Label14.Text = "* "
Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
'
'Label16
'
Me.Label16.AutoSize = True
Me.Label16.BackColor = System.Drawing.SystemColors.Control
Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label16.Location = New System.Drawing.Point(18, 42)
Me.Label16.Name = "Label16"
Me.Label16.Size = New System.Drawing.Size(42, 13)
Me.Label16.TabIndex = 17
Me.Label16.Text = "Unidad"
'
'Panel16
'
Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel16.Location = New System.Drawing.Point(93, 12)
Me.Panel16.Name = "Panel16"
Me.Panel16.Size = New System.Drawing.Size(401, 20)
Me.Panel16.TabIndex = 4
'
'txtNomUni
'
Me.txtNomUni.BackColor = System.Drawing.SystemColors.Control
Me.txtNomUni.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtNomUni.Enabled = False
Me.txtNomUni.Location = New System.Drawing.Point(96, 16)
Me.txtNomUni.Name = "txtNomUni"
Me.txtNomUni.Size = New System.Drawing.Size(396, 15)
Me.txtNomUni.TabIndex = 25
'
'Panel17
'
Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel17.Location = New System.Drawing.Point(221, 43)
Me.Panel17.Name = "Panel17"
Me.Panel17.Size = New System.Drawing.Size(84, 7)
Me.Panel17.TabIndex = 6
'
'btnBusca
'
Me.btnBusca.BackColor = System.Drawing.SystemColors.ControlLight
Me.btnBusca.FlatAppearance.BorderColor = System.Drawing.Color.White
Me.btnBusca.ForeColor = System.Drawing.SystemColors.WindowText
Me.btnBusca.Image = My.Resources.Resources.magnifier_zoom_actual_equal
Me.btnBusca.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.btnBusca.Location = New System.Drawing.Point(223, 39)
Me.btnBusca.Name = "btnBusca"
Me.btnBusca.Size = New System.Drawing.Size(79, 18)
Me.btnBusca.TabIndex = 5
Me.btnBusca.Text = "F3"
Me.btnBusca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.btnBusca.UseVisualStyleBackColor = False
'
'TxtCodUni
'
Me.TxtCodUni.BackColor = System.Drawing.SystemColors.Control
Me.TxtCodUni.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.TxtCodUni.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
Me.TxtCodUni.Location = New System.Drawing.Point(91, 42)
Me.TxtCodUni.Name = "TxtCodUni"
Me.TxtCodUni.Size = New System.Drawing.Size(110, 15)
Me.TxtCodUni.TabIndex = 4
'
'Label21
'
Me.Label21.AutoSize = True
Me.Label21.BackColor = System.Drawing.SystemColors.Control
Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label21.Location = New System.Drawing.Point(18, 17)
Me.Label21.Name = "Label21"
Me.Label21.Size = New System.Drawing.Size(63, 13)
Me.Label21.TabIndex = 20
Me.Label21.Text = "Descripción"
'
'dtpEmbarques
'
Me.dtpEmbarques.Location = New System.Drawing.Point(177, 6)
Me.dtpEmbarques.Name = "dtpEmbarques"
Me.dtpEmbarques.Size = New System.Drawing.Size(200, 21)
Me.dtpEmbarques.TabIndex = 13
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label2.Location = New System.Drawing.Point(116, 11)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(37, 13)
Me.Label2.TabIndex = 10
Me.Label2.Text = "Fecha"
'
'Panel3
'
Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel3.Location = New System.Drawing.Point(47, 7)
Me.Panel3.Name = "Panel3"
Me.Panel3.Size = New System.Drawing.Size(58, 15)
Me.Panel3.TabIndex = 8
'
'txtFolio
'
Me.txtFolio.BackColor = System.Drawing.SystemColors.Control
Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtFolio.Enabled = False
Me.txtFolio.Location = New System.Drawing.Point(52, 10)
Me.txtFolio.Name = "txtFolio"
Me.txtFolio.Size = New System.Drawing.Size(51, 13)
Me.txtFolio.TabIndex = 1
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label1.Location = New System.Drawing.Point(20, 11)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(31, 13)
Me.Label1.TabIndex = 7
Me.Label1.Text = "Folio"
'
'Panel9
'
Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel9.Location = New System.Drawing.Point(430, 7)
Me.Panel9.Name = "Panel9"
Me.Panel9.Size = New System.Drawing.Size(182, 16)
Me.Panel9.TabIndex = 6
'
'TxtElabora
'
Me.TxtElabora.BackColor = System.Drawing.SystemColors.Control
Me.TxtElabora.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.TxtElabora.Location = New System.Drawing.Point(433, 10)
Me.TxtElabora.Name = "TxtElabora"
Me.TxtElabora.Size = New System.Drawing.Size(156, 14)
Me.TxtElabora.TabIndex = 15
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label3.Location = New System.Drawing.Point(385, 11)
Me.Label3.Name = "Label3"
Me.Label3.Size = New System.Drawing.Size(39, 13)
Me.Label3.TabIndex = 13
Me.Label3.Text = "Elaboró"
'
'grb06
'
Me.grb06.Controls.Add(Me.Label22)
Me.grb06.Controls.Add(Me.Panel10)
Me.grb06.Controls.Add(Me.Label15)
Me.grb06.Controls.Add(Me.dgvEmbarques)
Me.grb06.Location = New System.Drawing.Point(2, 650)
Me.grb06.Name = "grb06"
Me.grb06.Size = New System.Drawing.Size(945, 410)
Me.grb06.TabIndex = 51
Me.grb06.TabStop = False
'
'Label22
'
Me.Label22.AutoSize = True
Me.Label22.ForeColor = System.Drawing.Color.Blue
Me.Label22.Location = New System.Drawing.Point(669, 20)
Me.Label22.Name = "Label22"
Me.Label22.Size = New System.Drawing.Size(115, 15)
Me.Label22.TabIndex = 18
Me.Label22.Text = "Insert. agregar"
Me.Label22.Visible = False
'
'Panel10
'
Me.Panel10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
Me.Panel10.BackgroundImage = CType(resources.GetObject("Panel10.BackgroundImage"), System.Drawing.Image)
Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
Me.Panel10.Controls.Add(Me.Label12)
Me.Panel10.Location = New System.Drawing.Point(14, 10)
Me.Panel10.Name = "Panel10"
Me.Panel10.Size = New System.Drawing.Size(892, 20)
Me.Panel10.TabIndex = 22
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.BackColor = System.Drawing.Color.Transparent
Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label12.ForeColor = System.Drawing.Color.SteelBlue
Me.Label12.Location = New System.Drawing.Point(395, 5)
Me.Label12.Name = "Label12"
Me.Label12.Size = New System.Drawing.Size(115, 15)
Me.Label12.TabIndex = 3
Me.Label12.Text = "Hoja de Embarque"
'
'Label15
'
Me.Label15.AutoSize = True
Me.Label15.ForeColor = System.Drawing.Color.Red
Me.Label15.Location = New System.Drawing.Point(99, 4)
Me.Label15.Name = "Label15"
Me.Label15.Size = New System.Drawing.Size(289, 15)
Me.Label15.TabIndex = 18
Me.Label15.Text = "Supr. o Doble Click elimina registro"
'
'dgvEmbarques
'
Me.dgvEmbarques.AllowUserToAddRows = False
Me.dgvEmbarques.AllowUserToDeleteRows = False
Me.dgvEmbarques.AllowUserToResizeColumns = False
Me.dgvEmbarques.AllowUserToResizeRows = False
Me.dgvEmbarques.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
Me.dgvEmbarques.BorderStyle = System.Windows.Forms.BorderStyle.None
DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvEmbarques.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle82
Me.dgvEmbarques.ColumnHeadersHeight = 21
Me.dgvEmbarques.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
Me.dgvEmbarques.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.folio, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.Column8, Me.Column7, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column18, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column31, Me.Column33})
DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle83.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle83.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle83.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle83.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle83.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.dgvEmbarques.DefaultCellStyle = DataGridViewCellStyle83
Me.dgvEmbarques.Location = New System.Drawing.Point(19, 31)
Me.dgvEmbarques.Name = "dgvEmbarques"
Me.dgvEmbarques.ReadOnly = True
DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle84.BackColor = System.Drawing.SystemColors.Control
DataGridViewCellStyle84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
Me.dgvEmbarques.RowHeadersDefaultCellStyle = DataGridViewCellStyle84
Me.dgvEmbarques.RowHeadersVisible = False
Me.dgvEmbarques.RowHeadersWidth = 40
Me.dgvEmbarques.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
Me.dgvEmbarques.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.dgvEmbarques.Size = New System.Drawing.Size(916, 372)
Me.dgvEmbarques.TabIndex = 13
'
'folio
'
Me.folio.HeaderText = "Folio"
Me.folio.Name = "folio"
Me.folio.ReadOnly = True
Me.folio.Width = 50
'
'DataGridViewTextBoxColumn4
'
Me.DataGridViewTextBoxColumn4.HeaderText = "Pedido"
Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
Me.DataGridViewTextBoxColumn4.ReadOnly = True
Me.DataGridViewTextBoxColumn4.Width = 80
'
'DataGridViewTextBoxColumn5
'
Me.DataGridViewTextBoxColumn5.HeaderText = "Lote"
Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
Me.DataGridViewTextBoxColumn5.ReadOnly = True
Me.DataGridViewTextBoxColumn5.Width = 72
'
'DataGridViewTextBoxColumn6
'
Me.DataGridViewTextBoxColumn6.HeaderText = "Ped. Cliente"
Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
Me.DataGridViewTextBoxColumn6.ReadOnly = True
Me.DataGridViewTextBoxColumn6.Width = 107
'
'DataGridViewTextBoxColumn7
'
Me.DataGridViewTextBoxColumn7.HeaderText = "Cliente"
Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
Me.DataGridViewTextBoxColumn7.ReadOnly = True
Me.DataGridViewTextBoxColumn7.Width = 70
'
'Column8
'
Me.Column8.HeaderText = "Clave"
Me.Column8.Name = "Column8"
Me.Column8.ReadOnly = True
Me.Column8.Width = 100
'
'Column7
'
Me.Column7.HeaderText = "Producto"
Me.Column7.Name = "Column7"
Me.Column7.ReadOnly = True
Me.Column7.Width = 167
'
'Column9
'
Me.Column9.HeaderText = "Forma Emp."
Me.Column9.Name = "Column9"
Me.Column9.ReadOnly = True
Me.Column9.Width = 89
'
'Column10
'
Me.Column10.HeaderText = "Pzas x Emp."
Me.Column10.Name = "Column10"
Me.Column10.ReadOnly = True
Me.Column10.Width = 83
'
'Column11
'
DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
Me.Column11.DefaultCellStyle = DataGridViewCellStyle108
Me.Column11.HeaderText = "Cantidad"
Me.Column11.Name = "Column11"
Me.Column11.ReadOnly = True
'
'Column12
'
Me.Column12.HeaderText = "Maq."
Me.Column12.Name = "Column12"
Me.Column12.ReadOnly = True
Me.Column12.Width = 35
'
'Column13
'
Me.Column13.HeaderText = "Observaciones"
Me.Column13.Name = "Column13"
Me.Column13.ReadOnly = True
'
'Column18
'
Me.Column18.HeaderText = "idCli"
Me.Column18.Name = "Column18"
Me.Column18.ReadOnly = True
Me.Column18.Visible = False
'
'Column20
'
Me.Column20.HeaderText = "idProd"
Me.Column20.Name = "Column20"
Me.Column20.ReadOnly = True
Me.Column20.Visible = False
'
'Column21
'
Me.Column21.HeaderText = "movOrigen"
Me.Column21.Name = "Column21"
Me.Column21.ReadOnly = True
Me.Column21.Visible = False
'
'Column22
'
Me.Column22.HeaderText = "tipoEmb"
Me.Column22.Name = "Column22"
Me.Column22.ReadOnly = True
Me.Column22.Visible = False
'
'Column23
'
Me.Column23.HeaderText = "Partida"
Me.Column23.Name = "Column23"
Me.Column23.ReadOnly = True
'
'Column24
'
Me.Column24.HeaderText = "Smaquila"
Me.Column24.Name = "Column24"
Me.Column24.ReadOnly = True
Me.Column24.Visible = False
'
'Column25
'
Me.Column25.HeaderText = "cFechaE"
Me.Column25.Name = "Column25"
Me.Column25.ReadOnly = True
Me.Column25.Visible = False
'
'Column26
'
Me.Column26.HeaderText = "tipo"
Me.Column26.Name = "Column26"
Me.Column26.ReadOnly = True
'
'Column27
'
Me.Column27.HeaderText = "idmov"
Me.Column27.Name = "Column27"
Me.Column27.ReadOnly = True
Me.Column27.Visible = False
'
'Column28
'
Me.Column28.HeaderText = "Mover"
Me.Column28.Name = "Column28"
Me.Column28.ReadOnly = True
Me.Column28.Width = 35
'
'Column31
'
Me.Column31.HeaderText = "idLogPedido"
Me.Column31.Name = "Column31"
Me.Column31.ReadOnly = True
Me.Column31.Visible = False
'
'Column33
'
Me.Column33.HeaderText = "idAlamcen"
Me.Column33.Name = "Column33"
Me.Column33.ReadOnly = True
Me.Column33.Visible = False
'
'txtInstruccion
'
Me.txtInstruccion.Location = New System.Drawing.Point(935, 14)
Me.txtInstruccion.Multiline = True
Me.txtInstruccion.Name = "txtInstruccion"
Me.txtInstruccion.Size = New System.Drawing.Size(230, 50)
Me.txtInstruccion.TabIndex = 54
'
'Label30
'
Me.Label30.AutoSize = True
Me.Label30.Location = New System.Drawing.Point(935, 0)
Me.Label30.Name = "Label30"
Me.Label30.Size = New System.Drawing.Size(69, 13)
Me.Label30.TabIndex = 52
Me.Label30.Text = "Instrucciones"
'
'pnlMsg
'
Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.pnlMsg.Controls.Add(Me.picMsg)
Me.pnlMsg.Controls.Add(Me.LblInfo)
Me.pnlMsg.Location = New System.Drawing.Point(469, 120)
Me.pnlMsg.Name = "pnlMsg"
Me.pnlMsg.Size = New System.Drawing.Size(144, 11)
Me.pnlMsg.TabIndex = 20
'
'picMsg
'
Me.picMsg.BackColor = System.Drawing.Color.Transparent
Me.picMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
Me.picMsg.Image = My.Resources.Resources.loading
Me.picMsg.Location = New System.Drawing.Point(0, 0)
Me.picMsg.Name = "picMsg"
Me.picMsg.Size = New System.Drawing.Size(40, 11)
Me.picMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
Me.picMsg.TabIndex = 0
Me.picMsg.TabStop = False
'
'LblInfo
'
Me.LblInfo.AutoSize = True
Me.LblInfo.BackColor = System.Drawing.Color.Transparent
Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
Me.LblInfo.Location = New System.Drawing.Point(38, 2)
Me.LblInfo.Name = "LblInfo"
Me.LblInfo.Size = New System.Drawing.Size(99, 21)
Me.LblInfo.TabIndex = 2
Me.LblInfo.Text = "asde"
'
'Panel1
'
Me.Panel1.AutoSize = True
Me.Panel1.BackgroundImage = My.Resources.Resources.BarraM
Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.Panel1.Controls.Add(Me.CmbMotivo)
Me.Panel1.Controls.Add(Me.Label11)
Me.Panel1.Controls.Add(Me.Label10)
Me.Panel1.Controls.Add(Me.txtPwd)
Me.Panel1.Controls.Add(Me.Panel6)
Me.Panel1.Controls.Add(Me.ToolStrip1)
Me.Panel1.Location = New System.Drawing.Point(290, 0)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(640, 64)
Me.Panel1.TabIndex = 21
'
'CmbMotivo
'
Me.CmbMotivo.BackColor = System.Drawing.SystemColors.Control
Me.CmbMotivo.DisplayMember = "Descrip"
Me.CmbMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.CmbMotivo.FormattingEnabled = True
Me.CmbMotivo.Location = New System.Drawing.Point(238, 39)
Me.CmbMotivo.Name = "CmbMotivo"
Me.CmbMotivo.Size = New System.Drawing.Size(207, 21)
Me.CmbMotivo.TabIndex = 24
Me.CmbMotivo.ValueMember = "Ident"
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.BackColor = System.Drawing.Color.Transparent
Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label11.ForeColor = System.Drawing.Color.Blue
Me.Label11.Location = New System.Drawing.Point(450, 42)
Me.Label11.Name = "Label11"
Me.Label11.Size = New System.Drawing.Size(119, 13)
Me.Label11.TabIndex = 23
Me.Label11.Text = "Motivos de suspensión"
'
'Label10
'
Me.Label10.AutoSize = True
Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label10.ForeColor = System.Drawing.Color.Blue
Me.Label10.Location = New System.Drawing.Point(43, 42)
Me.Label10.Name = "Label10"
Me.Label10.Size = New System.Drawing.Size(48, 13)
Me.Label10.TabIndex = 22
Me.Label10.Text = "Acceso"
'
'Panel6
'
Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel6.Location = New System.Drawing.Point(95, 38)
Me.Panel6.Name = "Panel6"
Me.Panel6.Size = New System.Drawing.Size(133, 21)
Me.Panel6.TabIndex = 21
'
'txtPwd
'
Me.txtPwd.BackColor = System.Drawing.Color.WhiteSmoke
Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.txtPwd.Location = New System.Drawing.Point(98, 42)
Me.txtPwd.Name = "txtPwd"
Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
Me.txtPwd.Size = New System.Drawing.Size(128, 13)
Me.txtPwd.TabIndex = 1
'
'ToolStrip1
'
Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(27, 29)
Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAgregar, Me.ToolStripSeparator1, Me.tstNuevo, Me.tstaceptar, Me.tstMover, Me.tstElimina, Me.ToolStripSeparator2, Me.tstImprimir, Me.tstActualizar, Me.tstLiberar, Me.TstSalir, Me.ToolStripSeparator3, Me.tstSuspencion})
Me.ToolStrip1.Location = New System.Drawing.Point(348, 2)
Me.ToolStrip1.Name = "ToolStrip1"
Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
Me.ToolStrip1.Size = New System.Drawing.Size(204, 34)
Me.ToolStrip1.TabIndex = 10
Me.ToolStrip1.Text = "ToolStrip1"
'
'tstAgregar
'
Me.tstAgregar.Image = My.Resources.Resources.insertar
Me.tstAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstAgregar.Name = "tstAgregar"
Me.tstAgregar.Size = New System.Drawing.Size(78, 26)
Me.tstAgregar.Text = "Agregar "
Me.tstAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'ToolStripSeparator1
'
Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
'
'tstNuevo
'
Me.tstNuevo.Image = My.Resources.Resources.nuevo1
Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstNuevo.Name = "tstNuevo"
Me.tstNuevo.Size = New System.Drawing.Size(47, 26)
Me.tstNuevo.Text = "Nuevo"
Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'tstaceptar
'
Me.tstaceptar.Image = My.Resources.Resources.guardar1
Me.tstaceptar.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstaceptar.Name = "tstaceptar"
Me.tstaceptar.Size = New System.Drawing.Size(58, 26)
Me.tstaceptar.Text = "Guardar"
Me.tstaceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstaceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'tstMover
'
Me.tstMover.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.moverUnidad, Me.moverFolioExistente, Me.moverFolioNuevo})
Me.tstMover.Image = My.Resources.Resources.folio
Me.tstMover.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstMover.Name = "tstMover"
Me.tstMover.Size = New System.Drawing.Size(81, 26)
Me.tstMover.Text = "Mov. Folio"
Me.tstMover.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
Me.tstMover.Visible = False
'
'moverUnidad
'
Me.moverUnidad.Name = "moverUnidad"
Me.moverUnidad.Size = New System.Drawing.Size(254, 22)
Me.moverUnidad.Text = "Mover unidad"
'
'moverFolioExistente
'
Me.moverFolioExistente.Name = "moverFolioExistente"
Me.moverFolioExistente.Size = New System.Drawing.Size(254, 22)
Me.moverFolioExistente.Text = "Mover a un folio ya existente"
'
'moverFolioNuevo
'
Me.moverFolioNuevo.Name = "moverFolioNuevo"
Me.moverFolioNuevo.Size = New System.Drawing.Size(254, 22)
Me.moverFolioNuevo.Text = "Mover a un folio nuevo"
'
'tstElimina
'
Me.tstElimina.Image = My.Resources.Resources.eliminar2
Me.tstElimina.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstElimina.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstElimina.Name = "tstElimina"
Me.tstElimina.Size = New System.Drawing.Size(71, 26)
Me.tstElimina.Text = "Eliminar"
Me.tstElimina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstElimina.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
'
'ToolStripSeparator2
'
Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
'
'tstImprimir
'
Me.tstImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripMenuItem, Me.ImprimirTodoToolStripMenuItem})
Me.tstImprimir.Image = My.Resources.Resources.print2
Me.tstImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstImprimir.Name = "tstImprimir"
Me.tstImprimir.Size = New System.Drawing.Size(55, 26)
Me.tstImprimir.Text = "Imprimir"
Me.tstImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'ImprimirToolStripMenuItem
'
Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
Me.ImprimirToolStripMenuItem.Text = "Imprimir"
'
'ImprimirTodoToolStripMenuItem
'
Me.ImprimirTodoToolStripMenuItem.Name = "ImprimirTodoToolStripMenuItem"
Me.ImprimirTodoToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
Me.ImprimirTodoToolStripMenuItem.Text = "Imprimir todo"
Me.ImprimirTodoToolStripMenuItem.Visible = False
'
'tstActualizar
'
Me.tstActualizar.Image = My.Resources.Resources.actualizar2
Me.tstActualizar.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstActualizar.Name = "tstActualizar"
Me.tstActualizar.Size = New System.Drawing.Size(69, 26)
Me.tstActualizar.Text = "Actualizar"
Me.tstActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
Me.tstActualizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'tstLiberar
'
Me.tstLiberar.Image = My.Resources.Resources.liberar2
Me.tstLiberar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tstLiberar.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstLiberar.Name = "tstLiberar"
Me.tstLiberar.Size = New System.Drawing.Size(53, 26)
Me.tstLiberar.Text = "Liberar"
Me.tstLiberar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.tstLiberar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'TstSalir
'
Me.TstSalir.Image = My.Resources.Resources.salir
Me.TstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
Me.TstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
Me.TstSalir.Name = "TstSalir"
Me.TstSalir.Size = New System.Drawing.Size(55, 26)
Me.TstSalir.Text = "  Salir "
Me.TstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.TstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
'
'ToolStripSeparator3
'
Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 29)
'
'tstSuspencion
'
Me.tstSuspencion.Image = My.Resources.Resources.suspendido
Me.tstSuspencion.ImageTransparentColor = System.Drawing.Color.Magenta
Me.tstSuspencion.Name = "tstSuspencion"
Me.tstSuspencion.Size = New System.Drawing.Size(82, 26)
Me.tstSuspencion.Text = "Suspensión"
Me.tstSuspencion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
'
'Label33
'
Me.Label33.BackColor = System.Drawing.SystemColors.Control
Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label33.ForeColor = System.Drawing.Color.Red
Me.Label33.Location = New System.Drawing.Point(29, 40)
Me.Label33.Name = "Label33"
Me.Label33.Size = New System.Drawing.Size(250, 21)
Me.Label33.TabIndex = 52
Me.Label33.Text = "Datos obligatorios"
Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'DataGridViewTextBoxColumn8
'
Me.DataGridViewTextBoxColumn8.DataPropertyName = "Cunidades"
DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
DataGridViewCellStyle109.Format = "N3"
DataGridViewCellStyle109.NullValue = Nothing
Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle109
Me.DataGridViewTextBoxColumn8.HeaderText = "Cantidad"
Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
Me.DataGridViewTextBoxColumn8.ReadOnly = True
Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridViewTextBoxColumn8.Width = 90
'
'DataGridViewTextBoxColumn9
'
Me.DataGridViewTextBoxColumn9.DataPropertyName = "Lote"
Me.DataGridViewTextBoxColumn9.HeaderText = "Lote"
Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
Me.DataGridViewTextBoxColumn9.ReadOnly = True
Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridViewTextBoxColumn9.Width = 99
'
'DataGridViewTextBoxColumn10
'
Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
Me.DataGridViewTextBoxColumn10.DataPropertyName = "Disponible"
Me.DataGridViewTextBoxColumn10.HeaderText = "Disp."
Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
Me.DataGridViewTextBoxColumn10.ReadOnly = True
Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
'
'DataGridViewTextBoxColumn11
'
Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
Me.DataGridViewTextBoxColumn11.DataPropertyName = "Cnombrea01"
Me.DataGridViewTextBoxColumn11.HeaderText = "Almacén"
Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
Me.DataGridViewTextBoxColumn11.ReadOnly = True
Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
Me.DataGridViewTextBoxColumn11.Visible = False
'
'Column32
'
Me.Column32.DataPropertyName = "cidalmacen"
Me.Column32.HeaderText = "idAlamcen"
Me.Column32.Name = "Column32"
Me.Column32.ReadOnly = True
Me.Column32.Visible = False
'
'Column29
'
Me.Column29.HeaderText = ".."
Me.Column29.Name = "Column29"
Me.Column29.ReadOnly = True
Me.Column29.Width = 45
'
'DataGridViewTextBoxColumn1
'
Me.DataGridViewTextBoxColumn1.HeaderText = "Orden"
Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
Me.DataGridViewTextBoxColumn1.ReadOnly = True
Me.DataGridViewTextBoxColumn1.Width = 62
'
'DataGridViewTextBoxColumn2
'
Me.DataGridViewTextBoxColumn2.HeaderText = "Código"
Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
Me.DataGridViewTextBoxColumn2.ReadOnly = True
Me.DataGridViewTextBoxColumn2.Width = 110
'
'Column3
'
Me.Column3.HeaderText = "Nombre"
Me.Column3.Name = "Column3"
Me.Column3.ReadOnly = True
Me.Column3.Width = 105
'
'Column6
'
Me.Column6.HeaderText = "U.Pedidas"
Me.Column6.Name = "Column6"
Me.Column6.ReadOnly = True
Me.Column6.Width = 93
'
'Column4
'
Me.Column4.HeaderText = "U. Pendient."
Me.Column4.Name = "Column4"
Me.Column4.ReadOnly = True
Me.Column4.Width = 81
'
'Column5
'
Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
Me.Column5.HeaderText = "Fecha_E"
Me.Column5.Name = "Column5"
Me.Column5.ReadOnly = True
'
'Column15
'
Me.Column15.HeaderText = "idmov"
Me.Column15.Name = "Column15"
Me.Column15.ReadOnly = True
Me.Column15.Visible = False
'
'Column19
'
Me.Column19.HeaderText = "idprod"
Me.Column19.Name = "Column19"
Me.Column19.ReadOnly = True
Me.Column19.Visible = False
'
'Column30
'
Me.Column30.HeaderText = "iddocto"
Me.Column30.Name = "Column30"
Me.Column30.ReadOnly = True
Me.Column30.Visible = False
'
'FrmEmb01
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(1170, 1068)
Me.Controls.Add(Me.Label33)
Me.Controls.Add(Me.Panel1)
Me.Controls.Add(Me.Label30)
Me.Controls.Add(Me.txtInstruccion)
Me.Controls.Add(Me.pnlMsg)
Me.Controls.Add(Me.TbCEmb)
Me.Controls.Add(Me.grb01)
Me.Controls.Add(Me.grb06)
Me.Name = "FrmEmb01"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "FrmEmb01"
Me.TbCEmb.ResumeLayout(False)
Me.TabPage1.ResumeLayout(False)
Me.TabPage1.PerformLayout()
Me.grb03.ResumeLayout(False)
Me.Panel2.ResumeLayout(False)
Me.Panel2.PerformLayout()
Me.Panel4.ResumeLayout(False)
Me.Panel4.PerformLayout()
CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
Me.grb02.ResumeLayout(False)
Me.grb02.PerformLayout()
CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
Me.Panel8.ResumeLayout(False)
Me.Panel8.PerformLayout()
CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).EndInit()
Me.grb05.ResumeLayout(False)
Me.grb05.PerformLayout()
Me.grb04.ResumeLayout(False)
CType(Me.dgvLote, System.ComponentModel.ISupportInitialize).EndInit()
Me.TabPage2.ResumeLayout(False)
Me.TabPage2.PerformLayout()
Me.Panel27.ResumeLayout(False)
Me.Panel27.PerformLayout()
Me.Panel26.ResumeLayout(False)
Me.Panel26.PerformLayout()
Me.GroupBox2.ResumeLayout(False)
Me.GroupBox2.PerformLayout()
Me.GroupBox1.ResumeLayout(False)
CType(Me.dgvLote2, System.ComponentModel.ISupportInitialize).EndInit()
Me.Panel19.ResumeLayout(False)
Me.Panel19.PerformLayout()
Me.Panel13.ResumeLayout(False)
Me.Panel13.PerformLayout()
Me.grb01.ResumeLayout(False)
Me.grb01.PerformLayout()
Me.Panel14.ResumeLayout(False)
Me.Panel14.PerformLayout()
Me.grb06.ResumeLayout(False)
Me.grb06.PerformLayout()
Me.Panel10.ResumeLayout(False)
Me.Panel10.PerformLayout()
CType(Me.dgvEmbarques, System.ComponentModel.ISupportInitialize).EndInit()
Me.pnlMsg.ResumeLayout(False)
Me.pnlMsg.PerformLayout()
CType(Me.picMsg, System.ComponentModel.ISupportInitialize).EndInit()
Me.Panel1.ResumeLayout(False)
Me.Panel1.PerformLayout()
Me.ToolStrip1.ResumeLayout(False)
Me.ToolStrip1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
End Class
End Namespace
