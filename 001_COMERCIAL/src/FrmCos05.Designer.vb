Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCos05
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
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tstFormula = New System.Windows.Forms.ToolStripButton()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tsbActiva = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlBuscaProd = New System.Windows.Forms.Panel()
        Me.cmbConcepto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvConcepto = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNombreConcep = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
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
        Me.pnlMenu.SuspendLayout()
        Me.tsMenu.SuspendLayout()
        Me.pnlBuscaProd.SuspendLayout()
        CType(Me.dgvConcepto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlMenu.Location = New System.Drawing.Point(0, 26)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(800, 38)
        Me.pnlMenu.TabIndex = 156
        '
        'tsMenu
        '
        Me.tsMenu.AutoSize = False
        Me.tsMenu.BackColor = System.Drawing.Color.Transparent
        Me.tsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.ImageScalingSize = New System.Drawing.Size(29, 29)
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstFormula, Me.tstAnalizar, Me.tstGrafico, Me.ToolStripButton1, Me.tsbActiva, Me.ToolStripSeparator1, Me.tstSalir})
        Me.tsMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.Size = New System.Drawing.Size(799, 34)
        Me.tsMenu.TabIndex = 2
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
        Me.tstFormula.Size = New System.Drawing.Size(75, 31)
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
        Me.tstAnalizar.Size = New System.Drawing.Size(81, 31)
        Me.tstAnalizar.Text = "Guardar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.eliminar2
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(83, 31)
        Me.tstGrafico.Text = "Eliminar"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Can_Pedido
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(54, 31)
        Me.ToolStripButton1.Text = "Baja"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbActiva
        '
        Me.tsbActiva.BackColor = System.Drawing.Color.Transparent
        Me.tsbActiva.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tsbActiva.Image = My.Resources.Resources.ACTIVAR
        Me.tsbActiva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbActiva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActiva.Name = "tsbActiva"
        Me.tsbActiva.Size = New System.Drawing.Size(67, 31)
        Me.tsbActiva.Text = "Activar"
        Me.tsbActiva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbActiva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 34)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(71, 31)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.cmbConcepto)
        Me.pnlBuscaProd.Controls.Add(Me.Label2)
        Me.pnlBuscaProd.Controls.Add(Me.dgvConcepto)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreConcep)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodConcep)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(31, 60)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(751, 412)
        Me.pnlBuscaProd.TabIndex = 2
        '
        'cmbConcepto
        '
        Me.cmbConcepto.BackColor = System.Drawing.SystemColors.Control
        Me.cmbConcepto.DisplayMember = "nombre"
        Me.cmbConcepto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcepto.FormattingEnabled = True
        Me.cmbConcepto.ItemHeight = 13
        Me.cmbConcepto.Location = New System.Drawing.Point(94, 82)
        Me.cmbConcepto.Name = "cmbConcepto"
        Me.cmbConcepto.Size = New System.Drawing.Size(562, 21)
        Me.cmbConcepto.TabIndex = 141
        Me.cmbConcepto.ValueMember = "Idunidad"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(26, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "Tipo de Gasto"
        '
        'dgvConcepto
        '
        Me.dgvConcepto.AllowUserToAddRows = False
        Me.dgvConcepto.AllowUserToDeleteRows = False
        Me.dgvConcepto.AllowUserToResizeColumns = False
        Me.dgvConcepto.AllowUserToResizeRows = False
        Me.dgvConcepto.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvConcepto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvConcepto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConcepto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.dgvConcepto.Location = New System.Drawing.Point(6, 179)
        Me.dgvConcepto.Name = "dgvConcepto"
        Me.dgvConcepto.ReadOnly = True
        Me.dgvConcepto.RowHeadersVisible = False
        Me.dgvConcepto.RowHeadersWidth = 20
        Me.dgvConcepto.Size = New System.Drawing.Size(739, 431)
        Me.dgvConcepto.TabIndex = 134
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "Codconcep"
        Me.Column1.HeaderText = "Código"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 120
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "Nomconcep"
        Me.Column2.FillWeight = 190.6542!
        Me.Column2.HeaderText = "Descripción"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 500
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column3.DataPropertyName = "gasto"
        Me.Column3.FillWeight = 9.345795!
        Me.Column3.HeaderText = "Tipo de Gasto"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(94, 138)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(655, 2)
        Me.Panel4.TabIndex = 112
        '
        'txtNombreConcep
        '
        Me.txtNombreConcep.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreConcep.Location = New System.Drawing.Point(94, 112)
        Me.txtNombreConcep.Name = "txtNombreConcep"
        Me.txtNombreConcep.Size = New System.Drawing.Size(643, 24)
        Me.txtNombreConcep.TabIndex = 122
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(94, 131)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(655, 2)
        Me.Panel5.TabIndex = 113
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(12, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Descripción"
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCodConcep.Location = New System.Drawing.Point(94, 52)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(181, 17)
        Me.txtCodConcep.TabIndex = 141
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(32, 54)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 123
        Me.Label21.Text = "Código"
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 469)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(800, 31)
        Me.pnlMsg.TabIndex = 205
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Location = New System.Drawing.Point(185, 9)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(425, 13)
        Me.LblInfo.TabIndex = 33
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(155, 5)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(24, 23)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMensajes.TabIndex = 30
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'PnlActiva
        '
        Me.PnlActiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlActiva.Controls.Add(Me.dgvActiva)
        Me.PnlActiva.Controls.Add(Me.Panel13)
        Me.PnlActiva.Location = New System.Drawing.Point(96, 139)
        Me.PnlActiva.Name = "PnlActiva"
        Me.PnlActiva.Size = New System.Drawing.Size(601, 263)
        Me.PnlActiva.TabIndex = 378
        Me.PnlActiva.Visible = False
        '
        'dgvActiva
        '
        Me.dgvActiva.AllowUserToAddRows = False
        Me.dgvActiva.AllowUserToDeleteRows = False
        Me.dgvActiva.AllowUserToResizeColumns = False
        Me.dgvActiva.AllowUserToResizeRows = False
        Me.dgvActiva.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvActiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dgvActiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.cActivar, Me.DataGridViewTextBoxColumn10})
        Me.dgvActiva.Location = New System.Drawing.Point(3, 20)
        Me.dgvActiva.Name = "dgvActiva"
        Me.dgvActiva.RowHeadersVisible = False
        Me.dgvActiva.RowHeadersWidth = 45
        Me.dgvActiva.Size = New System.Drawing.Size(594, 241)
        Me.dgvActiva.TabIndex = 22
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "codcosto"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 110
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "nomcosto"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 230
        '
        'cActivar
        '
        Me.cActivar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cActivar.HeaderText = "Activar"
        Me.cActivar.Name = "cActivar"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "tipo"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Tipo"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.dgvActiva.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel13.Controls.Add(Me.Label47)
        Me.Panel13.Controls.Add(Me.ToolStrip6)
        Me.Panel13.Location = New System.Drawing.Point(0, 1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(621, 17)
        Me.Panel13.TabIndex = 378
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label47.Location = New System.Drawing.Point(414, 1)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(207, 16)
        Me.Label47.TabIndex = 41
        Me.Label47.Text = "Activar Indirectos"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptar, Me.tsbCancelar, Me.ToolStripSeparator2})
        Me.ToolStrip6.Location = New System.Drawing.Point(2, 2)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(147, 31)
        Me.ToolStrip6.TabIndex = 42
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptar
        '
        Me.tsbAceptar.Image = My.Resources.Resources.si
        Me.tsbAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbAceptar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptar.Name = "tsbAceptar"
        Me.tsbAceptar.Size = New System.Drawing.Size(59, 28)
        Me.tsbAceptar.Text = "Aceptar"
        Me.tsbAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.cross
        Me.tsbCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbCancelar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(65, 28)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'FrmCos05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 501)
        Me.Controls.Add(Me.PnlActiva)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Name = "FrmCos05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos05"
        Me.pnlMenu.ResumeLayout(False)
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        CType(Me.dgvConcepto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dgvConcepto As System.Windows.Forms.DataGridView
    Friend WithEvents cmbConcepto As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tstFormula As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbActiva As System.Windows.Forms.ToolStripButton
    Friend WithEvents PnlActiva As System.Windows.Forms.Panel
    Friend WithEvents dgvActiva As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cActivar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
