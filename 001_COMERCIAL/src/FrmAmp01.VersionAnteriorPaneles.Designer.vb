Namespace COMERCIAL
Partial Class FrmAmp01
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAmp01))
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Column9.ReadOnly = True
        Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column9.Width = 50
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Column10.DefaultCellStyle = DataGridViewCellStyle8
        Column10.HeaderText = "Requerido"
        Column10.Name = "Column10"
        Column10.ReadOnly = True
        Column10.Width = 75
        Column11.HeaderText = "Unid"
        Column11.Name = "Column11"
        Column11.ReadOnly = True
        Column11.Width = 50
        CcmbAlm.DisplayStyleForCurrentCellOnly = True
        CcmbAlm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        CcmbAlm.HeaderText = "Almacén"
        CcmbAlm.Name = "CcmbAlm"
        CcmbAlm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        CcmbAlm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        CcmbAlm.Width = 133
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Column13.DefaultCellStyle = DataGridViewCellStyle13
        Column13.HeaderText = "Existencias"
        Column13.Name = "Column13"
        Column13.ReadOnly = True
        Column13.Width = 95
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Column14.DefaultCellStyle = DataGridViewCellStyle14
        Column14.HeaderText = "Sugerido"
        Column14.Name = "Column14"
        Column14.Width = 75
        Column15.HeaderText = "Ident Ext."
        Column15.Name = "Column15"
        Column15.Visible = False
        Column15.Width = 75
        Column16.HeaderText = "IdProd"
        Column16.Name = "Column16"
        Column16.ReadOnly = True
        Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Column16.Visible = False
        Column17.HeaderText = "idUniAlm"
        Column17.Name = "Column17"
        Column17.ReadOnly = True
        Column17.Visible = False
        CcodHijo.HeaderText = "Hijo"
        CcodHijo.Name = "CcodHijo"
        CcodHijo.Visible = False
        sustituto.HeaderText = "sustitoto"
        sustituto.Name = "sustituto"
        sustituto.Visible = False
        cReserv.HeaderText = "Reservado"
        cReserv.Name = "cReserv"
        cReserv.Visible = False
        cObserv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        cObserv.HeaderText = "Observaciones"
        cObserv.Name = "cObserv"
        Me.grbDetalle.Controls.Add(Me.lblInsumo)
        Me.grbDetalle.Controls.Add(Me.pnlInsumo)
        Me.grbDetalle.Controls.Add(Me.btnAgregar)
        Me.grbDetalle.Controls.Add(Me.dgvCopia)
        Me.grbDetalle.Controls.Add(Me.Panel4)
        Me.grbDetalle.Controls.Add(Me.DgvEntradas)
        Me.grbDetalle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grbDetalle.Location = New System.Drawing.Point(3, 440)
        Me.grbDetalle.Name = "grbDetalle"
        Me.grbDetalle.Size = New System.Drawing.Size(791, 360)
        Me.grbDetalle.TabIndex = 108
        Me.grbDetalle.TabStop = False
        '
        'lblInsumo
        '
        Me.lblInsumo.AutoSize = True
        Me.lblInsumo.Location = New System.Drawing.Point(447, 560)
        Me.lblInsumo.Name = "lblInsumo"
        Me.lblInsumo.Size = New System.Drawing.Size(35, 13)
        Me.lblInsumo.TabIndex = 113
        Me.lblInsumo.Text = "Insumo agregado"
        Me.lblInsumo.Visible = False
        '
        'pnlInsumo
        '
        Me.pnlInsumo.BackColor = System.Drawing.Color.Thistle
        Me.pnlInsumo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInsumo.Location = New System.Drawing.Point(435, 548)
        Me.pnlInsumo.Name = "pnlInsumo"
        Me.pnlInsumo.Size = New System.Drawing.Size(100, 50)
        Me.pnlInsumo.TabIndex = 112
        Me.pnlInsumo.Visible = False
        '
        'btnAgregar
        '
        Me.btnAgregar.Image = My.Resources.Resources.agregar
        Me.btnAgregar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAgregar.Location = New System.Drawing.Point(3, 548)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(316, 50)
        Me.btnAgregar.TabIndex = 111
        Me.btnAgregar.Text = "Agregar insumos a la O.P."
        Me.btnAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAgregar.UseVisualStyleBackColor = False
        Me.btnAgregar.Visible = False
        '
        'dgvCopia
        '
        Me.dgvCopia.AllowUserToAddRows = False
        Me.dgvCopia.AllowUserToDeleteRows = True
        Me.dgvCopia.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCopia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCopia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCopia.Location = New System.Drawing.Point(333, 499)
        Me.dgvCopia.Name = "dgvCopia"
        Me.dgvCopia.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCopia.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvCopia.RowHeadersVisible = False
        Me.dgvCopia.RowHeadersWidth = 70
        Me.dgvCopia.Size = New System.Drawing.Size(455, 95)
        Me.dgvCopia.TabIndex = 110
        Me.dgvCopia.Visible = False
        '
        'Panel4
        '
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(3, 131)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(785, 23)
        Me.Panel4.TabIndex = 106
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(333, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Detalles de Documento"
        '
        'DgvEntradas
        '
        Me.DgvEntradas.AllowUserToAddRows = False
        Me.DgvEntradas.AllowUserToDeleteRows = False
        Me.DgvEntradas.AllowUserToResizeColumns = False
        Me.DgvEntradas.AllowUserToResizeRows = False
        Me.DgvEntradas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvEntradas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEntradas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DgvEntradas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.descrip, Me.cant, Me.Column4, Me.Column5, Me.Column6, Me.Column18, Me.almacen, Me.Column23, Me.ctipo, Me.cseries, Me.cReserv2, Me.cObserv1})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvEntradas.DefaultCellStyle = DataGridViewCellStyle9
        Me.DgvEntradas.Location = New System.Drawing.Point(3, 14)
        Me.DgvEntradas.Name = "DgvEntradas"
        Me.DgvEntradas.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvEntradas.RowHeadersVisible = False
        Me.DgvEntradas.RowHeadersWidth = 30
        Me.DgvEntradas.Size = New System.Drawing.Size(785, 115)
        Me.DgvEntradas.TabIndex = 110
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.ProgressBar1)
        Me.pnlMsg.Controls.Add(Me.picMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(53, 269)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(691, 22)
        Me.pnlMsg.TabIndex = 110
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ProgressBar1.Location = New System.Drawing.Point(787, 277)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(392, 14)
        Me.ProgressBar1.TabIndex = 111
        Me.ProgressBar1.Visible = False
        '
        'picMsg
        '
        Me.picMsg.BackColor = System.Drawing.Color.Transparent
        Me.picMsg.Image = My.Resources.Resources.Info
        Me.picMsg.Location = New System.Drawing.Point(3, 4)
        Me.picMsg.Name = "picMsg"
        Me.picMsg.Size = New System.Drawing.Size(25, 15)
        Me.picMsg.TabIndex = 109
        Me.picMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblInfo.Location = New System.Drawing.Point(30, 3)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(10, 17)
        Me.LblInfo.TabIndex = 108
        Me.LblInfo.Text = "a"
        '
        'PnlAgregaMp
        '
        Me.PnlAgregaMp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlAgregaMp.Controls.Add(Me.Panel2)
        Me.PnlAgregaMp.Controls.Add(Me.GroupBox3)
        Me.PnlAgregaMp.Location = New System.Drawing.Point(19, 2)
        Me.PnlAgregaMp.Name = "PnlAgregaMp"
        Me.PnlAgregaMp.Size = New System.Drawing.Size(763, 130)
        Me.PnlAgregaMp.TabIndex = 105
        Me.PnlAgregaMp.Visible = False
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.ToolStrip6)
        Me.Panel2.Location = New System.Drawing.Point(2, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(757, 23)
        Me.Panel2.TabIndex = 591
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label47.Location = New System.Drawing.Point(256, 2)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(243, 20)
        Me.Label47.TabIndex = 504
        Me.Label47.Text = "Agregar Materia Prima a la Orden de Producción"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl, Me.tsbCancelarMovEnl, Me.ToolStripSeparator2, Me.ToolStripButton13})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(761, 25)
        Me.ToolStrip6.TabIndex = 118
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(93, 22)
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
        Me.tsbCancelarMovEnl.Size = New System.Drawing.Size(104, 22)
        Me.tsbCancelarMovEnl.Text = "Cancelar"
        Me.tsbCancelarMovEnl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.SizeToFit
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton13.Text = "  Salir "
        Me.ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton13.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtMpDescrip)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtMpCant)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cmbAlmMp)
        Me.GroupBox3.Controls.Add(Me.txtMpExis)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtDesMp)
        Me.GroupBox3.Controls.Add(Me.btnMp)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtCodMp)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 29)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(757, 99)
        Me.GroupBox3.TabIndex = 103
        Me.GroupBox3.TabStop = False
        '
        'txtMpDescrip
        '
        Me.txtMpDescrip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpDescrip.Enabled = False
        Me.txtMpDescrip.Location = New System.Drawing.Point(372, 13)
        Me.txtMpDescrip.Name = "txtMpDescrip"
        Me.txtMpDescrip.Size = New System.Drawing.Size(366, 20)
        Me.txtMpDescrip.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 490
        Me.Label8.Text = "Cantidad"
        '
        'txtMpCant
        '
        Me.txtMpCant.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpCant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpCant.Location = New System.Drawing.Point(61, 74)
        Me.txtMpCant.Name = "txtMpCant"
        Me.txtMpCant.Size = New System.Drawing.Size(256, 20)
        Me.txtMpCant.TabIndex = 3
        Me.txtMpCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(333, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 492
        Me.Label7.Text = "Existencias"
        '
        'cmbAlmMp
        '
        Me.cmbAlmMp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAlmMp.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAlmMp.DisplayMember = "lote"
        Me.cmbAlmMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlmMp.FormattingEnabled = True
        Me.cmbAlmMp.Location = New System.Drawing.Point(13, 48)
        Me.cmbAlmMp.Name = "cmbAlmMp"
        Me.cmbAlmMp.Size = New System.Drawing.Size(135, 21)
        Me.cmbAlmMp.TabIndex = 2
        '
        'txtMpExis
        '
        Me.txtMpExis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMpExis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMpExis.Enabled = False
        Me.txtMpExis.Location = New System.Drawing.Point(323, 69)
        Me.txtMpExis.Name = "txtMpExis"
        Me.txtMpExis.Size = New System.Drawing.Size(100, 28)
        Me.txtMpExis.TabIndex = 4
        Me.txtMpExis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 488
        Me.Label6.Text = "Almacén"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(155, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 480
        Me.Label5.Text = "Materia Prima"
        '
        'txtDesMp
        '
        Me.txtDesMp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDesMp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesMp.Enabled = False
        Me.txtDesMp.Location = New System.Drawing.Point(151, 34)
        Me.txtDesMp.Name = "txtDesMp"
        Me.txtDesMp.Size = New System.Drawing.Size(272, 20)
        Me.txtDesMp.TabIndex = 479
        '
        'btnMp
        '
        Me.btnMp.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnMp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMp.Location = New System.Drawing.Point(97, 12)
        Me.btnMp.Name = "btnMp"
        Me.btnMp.Size = New System.Drawing.Size(51, 20)
        Me.btnMp.TabIndex = 0
        Me.btnMp.Text = "F3"
        Me.btnMp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnMp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 487
        Me.Label4.Text = "*Código"
        '
        'txtCodMp
        '
        Me.txtCodMp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtCodMp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodMp.Location = New System.Drawing.Point(14, 13)
        Me.txtCodMp.Name = "txtCodMp"
        Me.txtCodMp.Size = New System.Drawing.Size(80, 20)
        Me.txtCodMp.TabIndex = 481
        '
        'pnlMovCapas
        '
        Me.pnlMovCapas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMovCapas.Controls.Add(Me.Label17)
        Me.pnlMovCapas.Controls.Add(Me.Panel5)
        Me.pnlMovCapas.Controls.Add(Me.GroupBox1)
        Me.pnlMovCapas.Location = New System.Drawing.Point(18, 100)
        Me.pnlMovCapas.Name = "pnlMovCapas"
        Me.pnlMovCapas.Size = New System.Drawing.Size(790, 150)
        Me.pnlMovCapas.TabIndex = 110
        Me.pnlMovCapas.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(0, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 15)
        Me.Label17.TabIndex = 412
        Me.Label17.Text = "><"
        '
        'Panel5
        '
        Me.Panel5.AutoSize = True
        Me.Panel5.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.lblCapaSupr)
        Me.Panel5.Controls.Add(Me.lblCapa)
        Me.Panel5.Controls.Add(Me.ToolStrip2)
        Me.Panel5.Location = New System.Drawing.Point(2, 13)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(784, 23)
        Me.Panel5.TabIndex = 138
        '
        'lblCapaSupr
        '
        Me.lblCapaSupr.AutoSize = True
        Me.lblCapaSupr.BackColor = System.Drawing.Color.Transparent
        Me.lblCapaSupr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapaSupr.ForeColor = System.Drawing.Color.Red
        Me.lblCapaSupr.Location = New System.Drawing.Point(14, 2)
        Me.lblCapaSupr.Name = "lblCapaSupr"
        Me.lblCapaSupr.Size = New System.Drawing.Size(165, 13)
        Me.lblCapaSupr.TabIndex = 469
        Me.lblCapaSupr.Text = "<<Supr elimina registro seleccionado>>"
        '
        'lblCapa
        '
        Me.lblCapa.BackColor = System.Drawing.Color.Transparent
        Me.lblCapa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapa.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCapa.Location = New System.Drawing.Point(318, 4)
        Me.lblCapa.Name = "lblCapa"
        Me.lblCapa.Size = New System.Drawing.Size(139, 18)
        Me.lblCapa.TabIndex = 1
        Me.lblCapa.Text = "Asignación de Lotes"
        Me.lblCapa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.tsbAgregaCapa, Me.ToolStripSeparator5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(211, 23)
        Me.ToolStrip2.TabIndex = 108
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.si
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(87, 20)
        Me.ToolStripButton1.Text = "Aceptar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.cross
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(90, 20)
        Me.ToolStripButton2.Text = "Cancelar"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbAgregaCapa
        '
        Me.tsbAgregaCapa.Image = My.Resources.Resources.cards_stack
        Me.tsbAgregaCapa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbAgregaCapa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAgregaCapa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregaCapa.Name = "tsbAgregaCapa"
        Me.tsbAgregaCapa.Size = New System.Drawing.Size(107, 20)
        Me.tsbAgregaCapa.Text = "Agregar"
        Me.tsbAgregaCapa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAgregaCapa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbAduana)
        Me.GroupBox1.Controls.Add(Me.dtpFechaProd)
        Me.GroupBox1.Controls.Add(Me.dgvCapas)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(783, 121)
        Me.GroupBox1.TabIndex = 110
        Me.GroupBox1.TabStop = False
        '
        'cmbAduana
        '
        Me.cmbAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAduana.DisplayMember = "lote"
        Me.cmbAduana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAduana.FormattingEnabled = True
        Me.cmbAduana.Location = New System.Drawing.Point(513, 30)
        Me.cmbAduana.Name = "cmbAduana"
        Me.cmbAduana.Size = New System.Drawing.Size(165, 21)
        Me.cmbAduana.TabIndex = 106
        Me.cmbAduana.Visible = False
        '
        'dtpFechaProd
        '
        Me.dtpFechaProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProd.Location = New System.Drawing.Point(685, 13)
        Me.dtpFechaProd.Name = "dtpFechaProd"
        Me.dtpFechaProd.Size = New System.Drawing.Size(94, 20)
        Me.dtpFechaProd.TabIndex = 6
        Me.dtpFechaProd.Visible = False
        '
        'dgvCapas
        '
        Me.dgvCapas.AllowUserToAddRows = False
        Me.dgvCapas.AllowUserToDeleteRows = False
        Me.dgvCapas.AllowUserToResizeColumns = False
        Me.dgvCapas.AllowUserToResizeRows = False
        Me.dgvCapas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCapas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCapas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvCapas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCapas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.cIdCapa})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(1, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCapas.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvCapas.Location = New System.Drawing.Point(4, 13)
        Me.dgvCapas.Name = "dgvCapas"
        Me.dgvCapas.RowHeadersVisible = False
        Me.dgvCapas.RowHeadersWidth = 30
        Me.dgvCapas.Size = New System.Drawing.Size(775, 103)
        Me.dgvCapas.TabIndex = 111
        '
        'C01
        '
        Me.C01.HeaderText = "Lote"
        Me.C01.Name = "C01"
        Me.C01.ReadOnly = True
        Me.C01.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C01.Width = 85
        '
        'C02
        '
        Me.C02.HeaderText = "Fabricación"
        Me.C02.Name = "C02"
        Me.C02.ReadOnly = True
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C02.Width = 110
        '
        'C03
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C03.DefaultCellStyle = DataGridViewCellStyle15
        Me.C03.HeaderText = "Caducidad"
        Me.C03.Name = "C03"
        Me.C03.ReadOnly = True
        Me.C03.Width = 90
        '
        'C04
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C04.DefaultCellStyle = DataGridViewCellStyle16
        Me.C04.HeaderText = "Existencias"
        Me.C04.Name = "C04"
        Me.C04.ReadOnly = True
        Me.C04.Width = 85
        '
        'C05
        '
        Me.C05.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C05.DefaultCellStyle = DataGridViewCellStyle20
        Me.C05.HeaderText = "Cantidad"
        Me.C05.Name = "C05"
        '
        'cIdCapa
        '
        Me.cIdCapa.HeaderText = "idCapa"
        Me.cIdCapa.Name = "cIdCapa"
        Me.cIdCapa.Visible = False
        '
        'pnlSeries
        '
        Me.pnlSeries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSeries.Controls.Add(Me.Panel6)
        Me.pnlSeries.Controls.Add(Me.GroupBox2)
        Me.pnlSeries.Location = New System.Drawing.Point(15, 48)
        Me.pnlSeries.Name = "pnlSeries"
        Me.pnlSeries.Size = New System.Drawing.Size(775, 52)
        Me.pnlSeries.TabIndex = 108
        Me.pnlSeries.Visible = False
        '
        'Panel6
        '
        Me.Panel6.AutoSize = True
        Me.Panel6.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.ToolStrip1)
        Me.Panel6.Location = New System.Drawing.Point(0, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(771, 23)
        Me.Panel6.TabIndex = 132
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(319, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 18)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Asignación de Series"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.tsbAgregarSerie, Me.ToolStripSeparator6})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, -3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(777, 26)
    End Sub

End Class
End Namespace
