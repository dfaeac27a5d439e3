Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCos03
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tstFormula = New System.Windows.Forms.ToolStripButton()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbActiva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.pnlBuscaProd = New System.Windows.Forms.Panel()
        Me.grbMO = New System.Windows.Forms.GroupBox()
        Me.cmbProcesos = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbPer = New System.Windows.Forms.RadioButton()
        Me.rdbMaq = New System.Windows.Forms.RadioButton()
        Me.cmbunidad = New System.Windows.Forms.ComboBox()
        Me.DgvCostos = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtMonto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNombreP = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigoP = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PnlActiva = New System.Windows.Forms.Panel()
        Me.dgvActiva = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cActivar = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMenu.SuspendLayout()
        Me.tsMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBuscaProd.SuspendLayout()
        Me.grbMO.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvCostos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlActiva.SuspendLayout()
        CType(Me.dgvActiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.tsMenu)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 2)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1191, 41)
        Me.pnlMenu.TabIndex = 0
        '
        'tsMenu
        '
        Me.tsMenu.AutoSize = False
        Me.tsMenu.BackColor = System.Drawing.Color.Transparent
        Me.tsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstFormula, Me.tstAnalizar, Me.tstGrafico, Me.ToolStripButton2, Me.tsbActiva, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButton1})
        Me.tsMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tsMenu.Location = New System.Drawing.Point(0, 1)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.Size = New System.Drawing.Size(561, 40)
        Me.tsMenu.TabIndex = 0
        Me.tsMenu.TabStop = True
        Me.tsMenu.Text = "ToolStrip1"
        '
        'tstFormula
        '
        Me.tstFormula.BackColor = System.Drawing.Color.Transparent
        Me.tstFormula.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstFormula.Image = My.Resources.Resources.nuevo1
        Me.tstFormula.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstFormula.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstFormula.Name = "tstFormula"
        Me.tstFormula.Size = New System.Drawing.Size(85, 36)
        Me.tstFormula.Text = "Nuevo"
        Me.tstFormula.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstFormula.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.guardar1
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(89, 36)
        Me.tstAnalizar.Text = "Guardar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.eliminar2
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(82, 36)
        Me.tstGrafico.Text = "Eliminar"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.Can_Pedido
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(59, 36)
        Me.ToolStripButton2.Text = "Baja"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbActiva
        '
        Me.tsbActiva.BackColor = System.Drawing.Color.Transparent
        Me.tsbActiva.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tsbActiva.Image = My.Resources.Resources.ACTIVAR
        Me.tsbActiva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbActiva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActiva.Name = "tsbActiva"
        Me.tsbActiva.Size = New System.Drawing.Size(79, 36)
        Me.tsbActiva.Text = "Activar"
        Me.tsbActiva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbActiva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ToolStripButton3.Image = My.Resources.Resources.botonManoO
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(85, 36)
        Me.ToolStripButton3.Text = "M.O. Direc."
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton3.ToolTipText = "Mano de Obra Directa"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ToolStripButton1.Image = My.Resources.Resources.salir
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(57, 36)
        Me.ToolStripButton1.Text = "Salir"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(570, 2)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(84, 36)
        Me.pnlMsg.TabIndex = 1
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Location = New System.Drawing.Point(32, 17)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 13)
        Me.LblInfo.TabIndex = 8
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(-2, 14)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(30, 21)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMensajes.TabIndex = 41
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.grbMO)
        Me.pnlBuscaProd.Controls.Add(Me.GroupBox1)
        Me.pnlBuscaProd.Controls.Add(Me.cmbunidad)
        Me.pnlBuscaProd.Controls.Add(Me.DgvCostos)
        Me.pnlBuscaProd.Controls.Add(Me.Label2)
        Me.pnlBuscaProd.Controls.Add(Me.Panel1)
        Me.pnlBuscaProd.Controls.Add(Me.txtMonto)
        Me.pnlBuscaProd.Controls.Add(Me.Label4)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreP)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(-1, 38)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(1189, 832)
        Me.pnlBuscaProd.TabIndex = 19
        '
        'grbMO
        '
        Me.grbMO.Controls.Add(Me.cmbProcesos)
        Me.grbMO.Controls.Add(Me.Label1)
        Me.grbMO.Location = New System.Drawing.Point(330, 58)
        Me.grbMO.Name = "grbMO"
        Me.grbMO.Size = New System.Drawing.Size(618, 97)
        Me.grbMO.TabIndex = 49
        Me.grbMO.TabStop = False
        Me.grbMO.Visible = False
        '
        'cmbProcesos
        '
        Me.cmbProcesos.BackColor = System.Drawing.SystemColors.Control
        Me.cmbProcesos.DisplayMember = "nombre"
        Me.cmbProcesos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProcesos.FormattingEnabled = True
        Me.cmbProcesos.ItemHeight = 13
        Me.cmbProcesos.Location = New System.Drawing.Point(145, 37)
        Me.cmbProcesos.Name = "cmbProcesos"
        Me.cmbProcesos.Size = New System.Drawing.Size(161, 21)
        Me.cmbProcesos.TabIndex = 38
        Me.cmbProcesos.ValueMember = "Clave"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(55, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Proceso"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbPer)
        Me.GroupBox1.Controls.Add(Me.rdbMaq)
        Me.GroupBox1.Location = New System.Drawing.Point(330, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(281, 51)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        '
        'rdbPer
        '
        Me.rdbPer.AutoSize = True
        Me.rdbPer.Location = New System.Drawing.Point(179, 14)
        Me.rdbPer.Name = "rdbPer"
        Me.rdbPer.Size = New System.Drawing.Size(71, 17)
        Me.rdbPer.TabIndex = 1
        Me.rdbPer.Text = "Personal"
        Me.rdbPer.UseVisualStyleBackColor = True
        '
        'rdbMaq
        '
        Me.rdbMaq.AutoSize = True
        Me.rdbMaq.Checked = True
        Me.rdbMaq.Location = New System.Drawing.Point(38, 15)
        Me.rdbMaq.Name = "rdbMaq"
        Me.rdbMaq.Size = New System.Drawing.Size(70, 17)
        Me.rdbMaq.TabIndex = 1
        Me.rdbMaq.TabStop = True
        Me.rdbMaq.Text = "Máquina"
        Me.rdbMaq.UseVisualStyleBackColor = True
        '
        'cmbunidad
        '
        Me.cmbunidad.BackColor = System.Drawing.SystemColors.Control
        Me.cmbunidad.DisplayMember = "nombre"
        Me.cmbunidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbunidad.FormattingEnabled = True
        Me.cmbunidad.ItemHeight = 13
        Me.cmbunidad.Location = New System.Drawing.Point(650, 30)
        Me.cmbunidad.Name = "cmbunidad"
        Me.cmbunidad.Size = New System.Drawing.Size(127, 21)
        Me.cmbunidad.TabIndex = 44
        Me.cmbunidad.ValueMember = "Idunidad"
        '
        'DgvCostos
        '
        Me.DgvCostos.AllowUserToAddRows = False
        Me.DgvCostos.AllowUserToDeleteRows = False
        Me.DgvCostos.AllowUserToResizeColumns = False
        Me.DgvCostos.AllowUserToResizeRows = False
        Me.DgvCostos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvCostos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvCostos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvCostos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.cNombre, Me.Column3, Me.cTipo})
        Me.DgvCostos.Location = New System.Drawing.Point(10, 160)
        Me.DgvCostos.Name = "DgvCostos"
        Me.DgvCostos.ReadOnly = True
        Me.DgvCostos.RowHeadersVisible = False
        Me.DgvCostos.RowHeadersWidth = 20
        Me.DgvCostos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvCostos.Size = New System.Drawing.Size(1170, 447)
        Me.DgvCostos.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "codcosto"
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "nomcosto"
        Me.Column2.HeaderText = "Descripción"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 400
        '
        'cNombre
        '
        Me.cNombre.DataPropertyName = "Nombre"
        Me.cNombre.HeaderText = "Medida"
        Me.cNombre.Name = "cNombre"
        Me.cNombre.ReadOnly = True
        Me.cNombre.Width = 150
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Column3.DataPropertyName = "montocosto"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column3.HeaderText = "Cantidad"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'cTipo
        '
        Me.cTipo.DataPropertyName = "tipo"
        Me.cTipo.HeaderText = "Tipo"
        Me.cTipo.Name = "cTipo"
        Me.cTipo.ReadOnly = True
        Me.cTipo.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(650, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Unidad de Medida"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(-1058, -455)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(191, 23)
        Me.Panel1.TabIndex = 50
        '
        'txtMonto
        '
        Me.txtMonto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMonto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMonto.Location = New System.Drawing.Point(110, 63)
        Me.txtMonto.Name = "txtMonto"
        Me.txtMonto.Size = New System.Drawing.Size(187, 20)
        Me.txtMonto.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Monto"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(-305, -480)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(193, 1)
        Me.Panel4.TabIndex = 51
        '
        'txtNombreP
        '
        Me.txtNombreP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreP.Location = New System.Drawing.Point(110, 37)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.Size = New System.Drawing.Size(191, 19)
        Me.txtNombreP.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(-572, -468)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(193, 21)
        Me.Panel5.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(12, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Descripción"
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(110, 11)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(191, 20)
        Me.txtCodigoP.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(12, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Código"
        '
        'PnlActiva
        '
        Me.PnlActiva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlActiva.Controls.Add(Me.dgvActiva)
        Me.PnlActiva.Controls.Add(Me.Panel13)
        Me.PnlActiva.Location = New System.Drawing.Point(0, 11)
        Me.PnlActiva.Name = "PnlActiva"
        Me.PnlActiva.Size = New System.Drawing.Size(1291, 593)
        Me.PnlActiva.TabIndex = 20
        Me.PnlActiva.Visible = False
        '
        'dgvActiva
        '
        Me.dgvActiva.AllowUserToAddRows = False
        Me.dgvActiva.AllowUserToDeleteRows = False
        Me.dgvActiva.AllowUserToResizeColumns = False
        Me.dgvActiva.AllowUserToResizeRows = False
        Me.dgvActiva.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvActiva.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvActiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.cActivar, Me.DataGridViewTextBoxColumn10})
        Me.dgvActiva.Location = New System.Drawing.Point(39, 124)
        Me.dgvActiva.Name = "dgvActiva"
        Me.dgvActiva.RowHeadersVisible = False
        Me.dgvActiva.RowHeadersWidth = 18
        Me.dgvActiva.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvActiva.Size = New System.Drawing.Size(1201, 414)
        Me.dgvActiva.TabIndex = 19
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "codcosto"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "nomcosto"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 500
        '
        'cActivar
        '
        Me.cActivar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cActivar.HeaderText = "Activar"
        Me.cActivar.Name = "cActivar"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "tipo"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Controls.Add(Me.Label47)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(0, 7)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1200, 103)
        Me.Panel13.TabIndex = 43
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label47.Location = New System.Drawing.Point(171, 50)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(672, 20)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Activar Indirectos"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptar, Me.tsbCancelar, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.Size = New System.Drawing.Size(781, 64)
        Me.ToolStrip6.TabIndex = 39
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptar
        '
        Me.tsbAceptar.Image = My.Resources.Resources.si
        Me.tsbAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbAceptar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptar.Name = "tsbAceptar"
        Me.tsbAceptar.Size = New System.Drawing.Size(153, 61)
        Me.tsbAceptar.Text = "Aceptar"
        Me.tsbAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.cross
        Me.tsbCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(162, 61)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 64)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "codcosto"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nomcosto"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 320
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nombre"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Medida"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "montocosto"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "tipo"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "tipo"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'FrmCos03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1188, 868)
        Me.Controls.Add(Me.PnlActiva)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Name = "FrmCos03"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos03"
        Me.pnlMenu.ResumeLayout(False)
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        Me.grbMO.ResumeLayout(False)
        Me.grbMO.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DgvCostos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlActiva.ResumeLayout(False)
        Me.PnlActiva.PerformLayout()
        CType(Me.dgvActiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstFormula As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMonto As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DgvCostos As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbunidad As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbPer As System.Windows.Forms.RadioButton
    Friend WithEvents rdbMaq As System.Windows.Forms.RadioButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents grbMO As System.Windows.Forms.GroupBox
    Friend WithEvents cmbProcesos As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tsbActiva As System.Windows.Forms.ToolStripButton
    Friend WithEvents PnlActiva As System.Windows.Forms.Panel
    Friend WithEvents dgvActiva As System.Windows.Forms.DataGridView
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cActivar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
