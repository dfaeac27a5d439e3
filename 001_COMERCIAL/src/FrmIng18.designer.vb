Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng18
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIng18))
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsbAceptar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir1 = New System.Windows.Forms.ToolStripButton()
        Me.dgvMoldeProductos = New System.Windows.Forms.DataGridView()
        Me.cdgvCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cdgvNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtNombreMolde = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdF3Molde = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtBusquedaMolde = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtNombreProductos = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdF3Productos = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtBusquedaProductos = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstMenu.SuspendLayout()
        CType(Me.dgvMoldeProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Location = New System.Drawing.Point(0, 682)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1022, 60)
        Me.pnlMsg.TabIndex = 33
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = CType(resources.GetObject("picMensajes.Image"), System.Drawing.Image)
        Me.picMensajes.Location = New System.Drawing.Point(281, 44)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(16, 16)
        Me.picMensajes.TabIndex = 18
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(307, 17)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(422, 15)
        Me.lblMensajes.TabIndex = 14
        Me.lblMensajes.Text = "a"
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImage = CType(resources.GetObject("tstMenu.BackgroundImage"), System.Drawing.Image)
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAgregar, Me.tsbAceptar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tstSalir1})
        Me.tstMenu.Location = New System.Drawing.Point(102, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(832, 54)
        Me.tstMenu.TabIndex = 35
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Enabled = False
        Me.tsbAgregar.Image = My.Resources.Resources.agregar
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(52, 51)
        Me.tsbAgregar.Text = "Agregar"
        Me.tsbAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAgregar.ToolTipText = "Editar Agrupacion"
        '
        'tsbAceptar
        '
        Me.tsbAceptar.Enabled = False
        Me.tsbAceptar.Image = My.Resources.Resources.guardar1
        Me.tsbAceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptar.Name = "tsbAceptar"
        Me.tsbAceptar.Size = New System.Drawing.Size(51, 51)
        Me.tsbAceptar.Text = "Guardar"
        Me.tsbAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAceptar.ToolTipText = "Guardar Cambios"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Enabled = False
        Me.tsbCancelar.Image = My.Resources.Resources.eliminar2
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(51, 51)
        Me.tsbCancelar.Text = "Eliminar"
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCancelar.ToolTipText = "Eliminar Agrupacion"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'tstSalir1
        '
        Me.tstSalir1.Image = CType(resources.GetObject("tstSalir1.Image"), System.Drawing.Image)
        Me.tstSalir1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir1.Name = "tstSalir1"
        Me.tstSalir1.Size = New System.Drawing.Size(51, 51)
        Me.tstSalir1.Text = "Salir"
        Me.tstSalir1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstSalir1.ToolTipText = "Salir de Agrupacion de Ordenes de Producción"
        '
        'dgvMoldeProductos
        '
        Me.dgvMoldeProductos.AllowUserToAddRows = False
        Me.dgvMoldeProductos.AllowUserToDeleteRows = False
        Me.dgvMoldeProductos.AllowUserToResizeRows = False
        Me.dgvMoldeProductos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMoldeProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMoldeProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cdgvCodigo, Me.cdgvNombre})
        Me.dgvMoldeProductos.Location = New System.Drawing.Point(589, 164)
        Me.dgvMoldeProductos.MultiSelect = False
        Me.dgvMoldeProductos.Name = "dgvMoldeProductos"
        Me.dgvMoldeProductos.ReadOnly = True
        Me.dgvMoldeProductos.RowHeadersVisible = False
        Me.dgvMoldeProductos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMoldeProductos.Size = New System.Drawing.Size(420, 327)
        Me.dgvMoldeProductos.TabIndex = 41
        '
        'cdgvCodigo
        '
        Me.cdgvCodigo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cdgvCodigo.HeaderText = "Código"
        Me.cdgvCodigo.Name = "cdgvCodigo"
        Me.cdgvCodigo.ReadOnly = True
        Me.cdgvCodigo.Width = 57
        '
        'cdgvNombre
        '
        Me.cdgvNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cdgvNombre.HeaderText = "Nombre"
        Me.cdgvNombre.Name = "cdgvNombre"
        Me.cdgvNombre.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(589, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(420, 22)
        Me.Panel2.TabIndex = 80
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(169, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Operación"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.txtNombreMolde)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.cmdF3Molde)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.txtBusquedaMolde)
        Me.Panel4.Location = New System.Drawing.Point(179, 165)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(402, 29)
        Me.Panel4.TabIndex = 81
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(439, 2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 22)
        Me.Panel7.TabIndex = 46
        '
        'txtNombreMolde
        '
        Me.txtNombreMolde.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreMolde.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreMolde.Location = New System.Drawing.Point(75, 7)
        Me.txtNombreMolde.Name = "txtNombreMolde"
        Me.txtNombreMolde.Size = New System.Drawing.Size(363, 13)
        Me.txtNombreMolde.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 15)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Nombre:"
        '
        'cmdF3Molde
        '
        Me.cmdF3Molde.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Molde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Molde.Location = New System.Drawing.Point(314, 6)
        Me.cmdF3Molde.Name = "cmdF3Molde"
        Me.cmdF3Molde.Size = New System.Drawing.Size(35, 17)
        Me.cmdF3Molde.TabIndex = 39
        Me.cmdF3Molde.Text = "F3"
        Me.cmdF3Molde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Molde.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(3, -11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 15)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Molde:"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(1302, 27)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 23)
        Me.Panel8.TabIndex = 35
        '
        'txtBusquedaMolde
        '
        Me.txtBusquedaMolde.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtBusquedaMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBusquedaMolde.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBusquedaMolde.Location = New System.Drawing.Point(351, 9)
        Me.txtBusquedaMolde.Name = "txtBusquedaMolde"
        Me.txtBusquedaMolde.Size = New System.Drawing.Size(47, 13)
        Me.txtBusquedaMolde.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(589, 464)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 16)
        Me.Panel1.TabIndex = 83
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(168, -7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Productos"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.txtNombreProductos)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.cmdF3Productos)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.txtBusquedaProductos)
        Me.Panel3.Location = New System.Drawing.Point(589, 196)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(420, 267)
        Me.Panel3.TabIndex = 82
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(-1, -1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(420, 19)
        Me.Panel5.TabIndex = 41
        '
        'txtNombreProductos
        '
        Me.txtNombreProductos.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreProductos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNombreProductos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreProductos.Location = New System.Drawing.Point(67, 21)
        Me.txtNombreProductos.Name = "txtNombreProductos"
        Me.txtNombreProductos.Size = New System.Drawing.Size(349, 20)
        Me.txtNombreProductos.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 15)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Nombre:"
        '
        'cmdF3Productos
        '
        Me.cmdF3Productos.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Productos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Productos.Location = New System.Drawing.Point(382, 67)
        Me.cmdF3Productos.Name = "cmdF3Productos"
        Me.cmdF3Productos.Size = New System.Drawing.Size(35, 17)
        Me.cmdF3Productos.TabIndex = 39
        Me.cmdF3Productos.Text = "F3"
        Me.cmdF3Productos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Productos.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(202, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 15)
        Me.Label6.TabIndex = 65533
        Me.Label6.Text = "Producto:"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(1, 72)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(418, 14)
        Me.Panel6.TabIndex = 47105808
        '
        'txtBusquedaProductos
        '
        Me.txtBusquedaProductos.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtBusquedaProductos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBusquedaProductos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBusquedaProductos.Location = New System.Drawing.Point(382, 47)
        Me.txtBusquedaProductos.Name = "txtBusquedaProductos"
        Me.txtBusquedaProductos.Size = New System.Drawing.Size(901, 13)
        Me.txtBusquedaProductos.TabIndex = 65535
        '
        'Panel11
        '
        Me.Panel11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel11.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Location = New System.Drawing.Point(-291, -289)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1104, 33)
        Me.Panel11.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label8.Location = New System.Drawing.Point(385, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Detalles"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'FrmIng18
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 742)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.dgvMoldeProductos)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.tstMenu)
        Me.Name = "FrmIng18"
        Me.Text = "FrmMoldeProducto"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.dgvMoldeProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvMoldeProductos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreMolde As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdF3Molde As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtBusquedaMolde As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreProductos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdF3Productos As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtBusquedaProductos As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cdgvCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cdgvNombre As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
