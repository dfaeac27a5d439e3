Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen01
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlBuscaProd = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtcantidad = New System.Windows.Forms.TextBox
        Me.txtNombreP = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdF3P = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCodigoP = New System.Windows.Forms.TextBox
        Me.txtLote = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.dgvLotesD = New System.Windows.Forms.DataGridView
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.EncProducto = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.tlbsalir = New System.Windows.Forms.ToolStripButton
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstAgregar = New System.Windows.Forms.ToolStripButton
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tstGravar = New System.Windows.Forms.ToolStripButton
        Me.tstSalir1 = New System.Windows.Forms.ToolStripButton
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.mensaje = New System.Windows.Forms.PictureBox
        Me.Mensajes = New System.Windows.Forms.Label
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtAlm = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtNombreAlm = New System.Windows.Forms.TextBox
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Producto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lote = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Disp = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CIDPRODU01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIDALMACEN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlBuscaProd.SuspendLayout()
        CType(Me.dgvLotesD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EncProducto.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.txtcantidad)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreP)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label2)
        Me.pnlBuscaProd.Controls.Add(Me.Label4)
        Me.pnlBuscaProd.Controls.Add(Me.cmdF3P)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.txtLote)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(73, 101)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(792, 211)
        Me.pnlBuscaProd.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(474, 119)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(231, 34)
        Me.Panel4.TabIndex = 636
        '
        'txtcantidad
        '
        Me.txtcantidad.Location = New System.Drawing.Point(485, 130)
        Me.txtcantidad.Name = "txtcantidad"
        Me.txtcantidad.Size = New System.Drawing.Size(212, 13)
        Me.txtcantidad.TabIndex = 638
        Me.txtcantidad.Text = "0"
        Me.txtcantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNombreP
        '
        Me.txtNombreP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreP.Enabled = False
        Me.txtNombreP.Location = New System.Drawing.Point(9, 25)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.Size = New System.Drawing.Size(748, 20)
        Me.txtNombreP.TabIndex = 29
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(6, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(777, 34)
        Me.Panel5.TabIndex = 635
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Nombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(482, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 641
        Me.Label4.Text = "Cantidad"
        '
        'cmdF3P
        '
        Me.cmdF3P.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3P.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3P.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3P.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3P.Location = New System.Drawing.Point(112, 125)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(73, 23)
        Me.cmdF3P.TabIndex = 520
        Me.cmdF3P.Text = "F3"
        Me.cmdF3P.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3P.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(274, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 523
        Me.Label3.Text = "Lote"
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(191, 130)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(278, 16)
        Me.txtCodigoP.TabIndex = 28
        '
        'txtLote
        '
        Me.txtLote.Location = New System.Drawing.Point(277, 76)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(192, 13)
        Me.txtLote.TabIndex = 533
        Me.txtLote.Text = "0"
        Me.txtLote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(191, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Código"
        '
        'dgvLotesD
        '
        Me.dgvLotesD.AllowUserToAddRows = False
        Me.dgvLotesD.AllowUserToDeleteRows = False
        Me.dgvLotesD.AllowUserToResizeColumns = False
        Me.dgvLotesD.AllowUserToResizeRows = False
        Me.dgvLotesD.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvLotesD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvLotesD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.dgvLotesD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLotesD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Descripcion, Me.Producto, Me.Lote, Me.Cantidad, Me.Disp, Me.CIDPRODU01, Me.CIDALMACEN})
        Me.dgvLotesD.Location = New System.Drawing.Point(73, 360)
        Me.dgvLotesD.MultiSelect = False
        Me.dgvLotesD.Name = "dgvLotesD"
        Me.dgvLotesD.RowHeadersVisible = False
        Me.dgvLotesD.RowHeadersWidth = 15
        Me.dgvLotesD.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvLotesD.Size = New System.Drawing.Size(792, 183)
        Me.dgvLotesD.StandardTab = True
        Me.dgvLotesD.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(817, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(48, 77)
        Me.Panel1.TabIndex = 506
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(71, 339)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(791, 18)
        Me.Panel3.TabIndex = 578
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(77, 543)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(784, 0)
        Me.Panel8.TabIndex = 580
        '
        'EncProducto
        '
        Me.EncProducto.BackColor = System.Drawing.SystemColors.Info
        Me.EncProducto.BackgroundImage = My.Resources.Resources.BarraA
        Me.EncProducto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.EncProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EncProducto.Controls.Add(Me.Label1)
        Me.EncProducto.Location = New System.Drawing.Point(-31452, -31452)
        Me.EncProducto.Name = "EncProducto"
        Me.EncProducto.Size = New System.Drawing.Size(30737, 34)
        Me.EncProducto.TabIndex = 514
        Me.EncProducto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Producto"
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(63, 46)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tlbsalir
        '
        Me.tlbsalir.Image = My.Resources.Resources.salir
        Me.tlbsalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbsalir.Name = "tlbsalir"
        Me.tlbsalir.Size = New System.Drawing.Size(36, 36)
        Me.tlbsalir.Text = "Salir"
        Me.tlbsalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(73, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(792, 52)
        Me.pnlMenu.TabIndex = 1
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(33, 33)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAgregar, Me.tstEliminar, Me.ToolStripSeparator1, Me.tstGravar, Me.tstSalir1})
        Me.tstMenu.Location = New System.Drawing.Point(1, 6)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(435, 46)
        Me.tstMenu.TabIndex = 647
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstAgregar
        '
        Me.tstAgregar.Image = My.Resources.Resources.agregar
        Me.tstAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAgregar.Name = "tstAgregar"
        Me.tstAgregar.Size = New System.Drawing.Size(73, 46)
        Me.tstAgregar.Text = "Agregar"
        Me.tstAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(71, 46)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 46)
        '
        'tstGravar
        '
        Me.tstGravar.Image = My.Resources.Resources.guardar1
        Me.tstGravar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGravar.Name = "tstGravar"
        Me.tstGravar.Size = New System.Drawing.Size(69, 46)
        Me.tstGravar.Text = "Guardar"
        Me.tstGravar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tstSalir1
        '
        Me.tstSalir1.AutoToolTip = True
        Me.tstSalir1.Image = My.Resources.Resources.salir
        Me.tstSalir1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir1.Name = "tstSalir1"
        Me.tstSalir1.Size = New System.Drawing.Size(69, 46)
        Me.tstSalir1.Text = "Salir"
        Me.tstSalir1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.mensaje)
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(73, 543)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(792, 38)
        Me.pnlMsg.TabIndex = 581
        '
        'mensaje
        '
        Me.mensaje.BackColor = System.Drawing.Color.Transparent
        Me.mensaje.Image = My.Resources.Resources.Info
        Me.mensaje.Location = New System.Drawing.Point(3, 6)
        Me.mensaje.Name = "mensaje"
        Me.mensaje.Size = New System.Drawing.Size(28, 28)
        Me.mensaje.TabIndex = 17
        Me.mensaje.TabStop = False
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Mensajes.Location = New System.Drawing.Point(36, 13)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(751, 13)
        Me.Mensajes.TabIndex = 29
        Me.Mensajes.Text = "a"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(5, 63)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(777, 35)
        Me.Panel7.TabIndex = 593
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(697, 71)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 20)
        Me.Button3.TabIndex = 525
        Me.Button3.Text = "F3"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "* Almacén"
        '
        'TxtAlm
        '
        Me.TxtAlm.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAlm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtAlm.Location = New System.Drawing.Point(58, 77)
        Me.TxtAlm.Multiline = True
        Me.TxtAlm.Name = "TxtAlm"
        Me.TxtAlm.Size = New System.Drawing.Size(150, 21)
        Me.TxtAlm.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(4, 68)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(778, 35)
        Me.Panel6.TabIndex = 589
        '
        'txtNombreAlm
        '
        Me.txtNombreAlm.BackColor = System.Drawing.SystemColors.Control
        Me.txtNombreAlm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreAlm.Enabled = False
        Me.txtNombreAlm.Location = New System.Drawing.Point(215, 77)
        Me.txtNombreAlm.Name = "txtNombreAlm"
        Me.txtNombreAlm.Size = New System.Drawing.Size(470, 12)
        Me.txtNombreAlm.TabIndex = 31
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "CCODIGOA01"
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        Me.Codigo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Codigo.Visible = False
        Me.Codigo.Width = 15
        '
        'Descripcion
        '
        Me.Descripcion.DataPropertyName = "CNOMBREA01"
        Me.Descripcion.HeaderText = "Descripción"
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Descripcion.Visible = False
        Me.Descripcion.Width = 86
        '
        'Producto
        '
        Me.Producto.DataPropertyName = "Producto"
        Me.Producto.HeaderText = "Producto"
        Me.Producto.Name = "Producto"
        Me.Producto.ReadOnly = True
        Me.Producto.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Producto.Width = 86
        '
        'Lote
        '
        Me.Lote.DataPropertyName = "LOTE"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Lote.DefaultCellStyle = DataGridViewCellStyle1
        Me.Lote.HeaderText = "Lote"
        Me.Lote.Name = "Lote"
        Me.Lote.ReadOnly = True
        Me.Lote.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Cantidad
        '
        Me.Cantidad.DataPropertyName = "CUNIDADES"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cantidad.HeaderText = "Existencias"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.ReadOnly = True
        Me.Cantidad.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Disp
        '
        Me.Disp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Disp.DataPropertyName = "DISPONIBLE"
        Me.Disp.FalseValue = "0"
        Me.Disp.HeaderText = "Disp"
        Me.Disp.Name = "Disp"
        Me.Disp.ReadOnly = True
        Me.Disp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Disp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Disp.TrueValue = "1"
        '
        'CIDPRODU01
        '
        Me.CIDPRODU01.DataPropertyName = "CIDPRODU01"
        Me.CIDPRODU01.HeaderText = "CIDPRODU01"
        Me.CIDPRODU01.Name = "CIDPRODU01"
        Me.CIDPRODU01.Visible = False
        '
        'CIDALMACEN
        '
        Me.CIDALMACEN.DataPropertyName = "CIDALMACEN"
        Me.CIDALMACEN.HeaderText = "CIDALMACEN"
        Me.CIDALMACEN.Name = "CIDALMACEN"
        Me.CIDALMACEN.Visible = False
        '
        'FrmGen01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 606)
        Me.Controls.Add(Me.EncProducto)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.txtNombreAlm)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtAlm)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvLotesD)
        Me.Name = "FrmGen01"
        Me.Text = "ho"
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        CType(Me.dgvLotesD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EncProducto.ResumeLayout(False)
        Me.EncProducto.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EncProducto As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dgvLotesD As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbsalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstSalir1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents mensaje As System.Windows.Forms.PictureBox
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents tstAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAlm As System.Windows.Forms.TextBox
    Friend WithEvents txtLote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreAlm As System.Windows.Forms.TextBox
    Friend WithEvents txtcantidad As System.Windows.Forms.TextBox
    Friend WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGravar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Producto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Disp As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CIDPRODU01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDALMACEN As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
