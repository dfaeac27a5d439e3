Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmApt02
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmApt02))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtBusca = New System.Windows.Forms.TextBox()
        Me.dgvDocumento = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombreP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lote = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nomAlm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUnida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdMovimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtLote = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtCant = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtNomProv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtNomAlm = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtIdProv = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TxtidAlm = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TxtCod = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DgvMaquila = New System.Windows.Forms.DataGridView()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lote2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Proveedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUnida1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Idmov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtTipo = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grb02.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.DgvMaquila, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Location = New System.Drawing.Point(0, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(907, 48)
        Me.Panel1.TabIndex = 28
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.ToolStripSeparator2, Me.tstAgregar, Me.tstEliminar, Me.tstGuardar, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 6)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(300, 35)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstNuevo
        '
        Me.tstNuevo.Image = My.Resources.Resources.nuevo1
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(85, 32)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 35)
        '
        'tstAgregar
        '
        Me.tstAgregar.Image = My.Resources.Resources.agregar
        Me.tstAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAgregar.Name = "tstAgregar"
        Me.tstAgregar.Size = New System.Drawing.Size(85, 32)
        Me.tstAgregar.Text = "Agregar"
        Me.tstAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(85, 32)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(88, 32)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(72, 32)
        Me.tstSalir.Text = "  Salir "
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.Panel8)
        Me.grb02.Controls.Add(Me.Label14)
        Me.grb02.Controls.Add(Me.Panel11)
        Me.grb02.Controls.Add(Me.txtBusca)
        Me.grb02.Controls.Add(Me.dgvDocumento)
        Me.grb02.Location = New System.Drawing.Point(1168, 349)
        Me.grb02.Name = "grb02"
        Me.grb02.Size = New System.Drawing.Size(904, 397)
        Me.grb02.TabIndex = 70
        Me.grb02.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(5, 27)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1263, 22)
        Me.Panel8.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(350, -3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(263, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Emb. para Maquilas"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(174, 307)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Buscar"
        Me.Label14.Visible = False
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(-346, 378)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1263, 1)
        Me.Panel11.TabIndex = 35
        Me.Panel11.Visible = False
        '
        'txtBusca
        '
        Me.txtBusca.BackColor = System.Drawing.SystemColors.Control
        Me.txtBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBusca.Location = New System.Drawing.Point(180, 304)
        Me.txtBusca.Name = "txtBusca"
        Me.txtBusca.Size = New System.Drawing.Size(1068, 21)
        Me.txtBusca.TabIndex = 8
        Me.txtBusca.Visible = False
        '
        'dgvDocumento
        '
        Me.dgvDocumento.AllowUserToAddRows = False
        Me.dgvDocumento.AllowUserToDeleteRows = False
        Me.dgvDocumento.AllowUserToResizeColumns = False
        Me.dgvDocumento.AllowUserToResizeRows = False
        Me.dgvDocumento.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvDocumento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDocumento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.idProd, Me.CodigoP, Me.nombreP, Me.Lote, Me.Cantidad, Me.idAlm, Me.CodigoA, Me.nomAlm, Me.idUnida, Me.IdMovimiento})
        Me.dgvDocumento.Location = New System.Drawing.Point(3, 13)
        Me.dgvDocumento.Name = "dgvDocumento"
        Me.dgvDocumento.ReadOnly = True
        Me.dgvDocumento.RowHeadersVisible = False
        Me.dgvDocumento.RowHeadersWidth = 24
        Me.dgvDocumento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDocumento.Size = New System.Drawing.Size(895, 271)
        Me.dgvDocumento.TabIndex = 6
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "folio"
        Me.Column1.HeaderText = "Folio"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 95
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Column2.DataPropertyName = "Elaboro"
        Me.Column2.HeaderText = "Elaboró"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'idProd
        '
        Me.idProd.DataPropertyName = "Cidprodu01"
        Me.idProd.HeaderText = "idProd"
        Me.idProd.Name = "idProd"
        Me.idProd.ReadOnly = True
        Me.idProd.Visible = False
        '
        'CodigoP
        '
        Me.CodigoP.DataPropertyName = "Ccodigop01"
        Me.CodigoP.HeaderText = "CodigoP"
        Me.CodigoP.Name = "CodigoP"
        Me.CodigoP.ReadOnly = True
        Me.CodigoP.Visible = False
        '
        'nombreP
        '
        Me.nombreP.DataPropertyName = "Cnombrep01"
        Me.nombreP.HeaderText = "nombreP"
        Me.nombreP.Name = "nombreP"
        Me.nombreP.ReadOnly = True
        Me.nombreP.Visible = False
        '
        'Lote
        '
        Me.Lote.DataPropertyName = "Lote"
        Me.Lote.HeaderText = "lote"
        Me.Lote.Name = "Lote"
        Me.Lote.ReadOnly = True
        Me.Lote.Visible = False
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "Cantidad"
        Me.Cantidad.HeaderText = "cantidad"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Visible = False
        '
        'idAlm
        '
        Me.idAlm.DataPropertyName = "Cidalmacen"
        Me.idAlm.HeaderText = "idAlm"
        Me.idAlm.Name = "idAlm"
        Me.idAlm.ReadOnly = True
        Me.idAlm.Visible = False
        '
        'CodigoA
        '
        Me.CodigoA.DataPropertyName = "Ccodigoa01"
        Me.CodigoA.HeaderText = "CodigoA"
        Me.CodigoA.Name = "CodigoA"
        Me.CodigoA.ReadOnly = True
        Me.CodigoA.Visible = False
        '
        'nomAlm
        '
        Me.nomAlm.DataPropertyName = "Cnombrea01"
        Me.nomAlm.HeaderText = "nomAlm"
        Me.nomAlm.Name = "nomAlm"
        Me.nomAlm.ReadOnly = True
        Me.nomAlm.Visible = False
        '
        'idUnida
        '
        Me.idUnida.DataPropertyName = "Cidunida01"
        Me.idUnida.HeaderText = "idunidad"
        Me.idUnida.Name = "idUnida"
        Me.idUnida.ReadOnly = True
        Me.idUnida.Visible = False
        '
        'IdMovimiento
        '
        Me.IdMovimiento.DataPropertyName = "Idmov"
        Me.IdMovimiento.HeaderText = "IdMov"
        Me.IdMovimiento.Name = "IdMovimiento"
        Me.IdMovimiento.ReadOnly = True
        Me.IdMovimiento.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.txtLote)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.txtCant)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.txtNomProv)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.txtNomAlm)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Panel12)
        Me.GroupBox1.Controls.Add(Me.txtIdProv)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.TxtNombre)
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.TxtidAlm)
        Me.GroupBox1.Controls.Add(Me.Panel9)
        Me.GroupBox1.Controls.Add(Me.TxtCod)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(-347, 169)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1263, 178)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(631, 115)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(39, 24)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "F3"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(181, 418)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(50, 23)
        Me.Panel7.TabIndex = 32
        '
        'txtLote
        '
        Me.txtLote.BackColor = System.Drawing.SystemColors.Control
        Me.txtLote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLote.Enabled = False
        Me.txtLote.Location = New System.Drawing.Point(184, 420)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(44, 20)
        Me.txtLote.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(30, 422)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Lote"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(0, 418)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(156, 23)
        Me.Panel6.TabIndex = 30
        '
        'txtCant
        '
        Me.txtCant.BackColor = System.Drawing.SystemColors.Control
        Me.txtCant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCant.Enabled = False
        Me.txtCant.Location = New System.Drawing.Point(65, 419)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(91, 20)
        Me.txtCant.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(2, 421)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Cantidad"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(502, 460)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(761, 23)
        Me.Panel5.TabIndex = 25
        '
        'txtNomProv
        '
        Me.txtNomProv.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomProv.Enabled = False
        Me.txtNomProv.Location = New System.Drawing.Point(505, 461)
        Me.txtNomProv.Name = "txtNomProv"
        Me.txtNomProv.Size = New System.Drawing.Size(755, 20)
        Me.txtNomProv.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(415, 464)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Nombre"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(176, 460)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(329, 23)
        Me.Panel4.TabIndex = 19
        '
        'txtNomAlm
        '
        Me.txtNomAlm.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomAlm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNomAlm.Enabled = False
        Me.txtNomAlm.Location = New System.Drawing.Point(201, 462)
        Me.txtNomAlm.Name = "txtNomAlm"
        Me.txtNomAlm.Size = New System.Drawing.Size(301, 20)
        Me.txtNomAlm.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(30, 466)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Descripción"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(-52, 503)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Proveedor"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(180, 501)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(68, 1)
        Me.Panel12.TabIndex = 31
        '
        'txtIdProv
        '
        Me.txtIdProv.BackColor = System.Drawing.SystemColors.Control
        Me.txtIdProv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIdProv.Location = New System.Drawing.Point(247, 503)
        Me.txtIdProv.Name = "txtIdProv"
        Me.txtIdProv.Size = New System.Drawing.Size(3, 20)
        Me.txtIdProv.TabIndex = 20
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(482, 276)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(782, 22)
        Me.Panel3.TabIndex = 26
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(485, 277)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(776, 20)
        Me.TxtNombre.TabIndex = 13
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(65, 303)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1199, 23)
        Me.Panel10.TabIndex = 24
        '
        'TxtidAlm
        '
        Me.TxtidAlm.BackColor = System.Drawing.SystemColors.Control
        Me.TxtidAlm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtidAlm.Enabled = False
        Me.TxtidAlm.Location = New System.Drawing.Point(1166, 277)
        Me.TxtidAlm.Name = "TxtidAlm"
        Me.TxtidAlm.Size = New System.Drawing.Size(91, 20)
        Me.TxtidAlm.TabIndex = 14
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(114, 251)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1150, 23)
        Me.Panel9.TabIndex = 23
        '
        'TxtCod
        '
        Me.TxtCod.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCod.Enabled = False
        Me.TxtCod.Location = New System.Drawing.Point(257, 252)
        Me.TxtCod.Name = "TxtCod"
        Me.TxtCod.Size = New System.Drawing.Size(1006, 20)
        Me.TxtCod.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(46, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Producto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(65, 281)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Almacén"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(95, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Código"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel13)
        Me.GroupBox2.Controls.Add(Me.DgvMaquila)
        Me.GroupBox2.Location = New System.Drawing.Point(-221, 362)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1010, 384)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        '
        'Panel13
        '
        Me.Panel13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel13.BackgroundImage = CType(resources.GetObject("Panel13.BackgroundImage"), System.Drawing.Image)
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Location = New System.Drawing.Point(0, -7)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1010, 22)
        Me.Panel13.TabIndex = 37
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label12.Location = New System.Drawing.Point(397, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(216, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Detalles de Documento"
        '
        'DgvMaquila
        '
        Me.DgvMaquila.AllowUserToAddRows = False
        Me.DgvMaquila.AllowUserToDeleteRows = False
        Me.DgvMaquila.AllowUserToResizeColumns = False
        Me.DgvMaquila.AllowUserToResizeRows = False
        Me.DgvMaquila.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DgvMaquila.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DgvMaquila.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMaquila.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.descrip, Me.Almacen, Me.cant, Me.Lote2, Me.Proveedor, Me.idAlm1, Me.idUnida1, Me.idProd1, Me.Idmov})
        Me.DgvMaquila.Location = New System.Drawing.Point(10, 11)
        Me.DgvMaquila.Name = "DgvMaquila"
        Me.DgvMaquila.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMaquila.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvMaquila.RowHeadersVisible = False
        Me.DgvMaquila.RowHeadersWidth = 147
        Me.DgvMaquila.Size = New System.Drawing.Size(993, 271)
        Me.DgvMaquila.TabIndex = 17
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Width = 80
        '
        'descrip
        '
        Me.descrip.HeaderText = "Producto"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = True
        Me.descrip.Width = 295
        '
        'Almacen
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Almacen.DefaultCellStyle = DataGridViewCellStyle5
        Me.Almacen.HeaderText = "Almacén"
        Me.Almacen.Name = "almacen"
        Me.Almacen.ReadOnly = True
        Me.Almacen.Width = 180
        '
        'cant
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Me.cant.DefaultCellStyle = DataGridViewCellStyle6
        Me.cant.HeaderText = "Cantidad"
        Me.cant.Name = "cant"
        Me.cant.ReadOnly = True
        Me.cant.Width = 77
        '
        'Lote2
        '
        Me.Lote2.HeaderText = "Lote"
        Me.Lote2.Name = "Lote2"
        Me.Lote2.ReadOnly = True
        Me.Lote2.Width = 60
        '
        'Proveedor
        '
        Me.Proveedor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Proveedor.HeaderText = "Proveedor"
        Me.Proveedor.Name = "Proveedor"
        Me.Proveedor.ReadOnly = True
        '
        'idAlm1
        '
        Me.idAlm1.HeaderText = "idAlm"
        Me.idAlm1.Name = "idAlm1"
        Me.idAlm1.ReadOnly = True
        Me.idAlm1.Visible = False
        '
        'idUnida1
        '
        Me.idUnida1.HeaderText = "idUnidad"
        Me.idUnida1.Name = "idUnida1"
        Me.idUnida1.ReadOnly = True
        Me.idUnida1.Visible = False
        '
        'idProd1
        '
        Me.idProd1.HeaderText = "idProd"
        Me.idProd1.Name = "idProd1"
        Me.idProd1.ReadOnly = True
        Me.idProd1.Visible = False
        Me.idProd1.Width = 76
        '
        'Idmov
        '
        Me.Idmov.HeaderText = "idmov"
        Me.Idmov.Name = "Idmov"
        Me.Idmov.ReadOnly = True
        Me.Idmov.Visible = False
        '
        'BackgroundWorker1
        '
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(284, 94)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(617, 36)
        Me.Panel14.TabIndex = 76
        Me.Panel14.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(177, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 13)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Tipo de Movimiento"
        Me.Label10.Visible = False
        '
        'TxtTipo
        '
        Me.TxtTipo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTipo.Location = New System.Drawing.Point(284, 93)
        Me.TxtTipo.Multiline = True
        Me.TxtTipo.Name = "TxtTipo"
        Me.TxtTipo.Size = New System.Drawing.Size(581, 36)
        Me.TxtTipo.TabIndex = 75
        Me.TxtTipo.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(875, 92)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 23)
        Me.Button2.TabIndex = 78
        Me.Button2.Text = "F3"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.BarraI
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.LblInfo)
        Me.Panel2.Location = New System.Drawing.Point(284, 57)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(604, 51)
        Me.Panel2.TabIndex = 61
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = My.Resources.Resources._Error
        Me.PictureBox2.Location = New System.Drawing.Point(81, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(127, 6)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(21, 16)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.Text = "a"
        '
        'FrmApt02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 731)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtTipo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grb02)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "FrmApt02"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmMaquilas"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grb02.ResumeLayout(False)
        Me.grb02.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.dgvDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.DgvMaquila, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtBusca As System.Windows.Forms.TextBox
    Friend WithEvents dgvDocumento As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtIdProv As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TxtidAlm As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TxtCod As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNomAlm As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtCant As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtNomProv As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DgvMaquila As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lote2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Proveedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnida1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idmov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomAlm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdMovimiento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
