Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng06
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
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tstConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlFactor = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtFactor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmdF3Producto = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtNomProducto = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCProducto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdF3Sustituto = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtNomSustituto = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCSustituto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdF3MPrima = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNomMPrima = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCMPrima = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlFactor.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(1, 196)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(782, 56)
        Me.pnlMenu.TabIndex = 25
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.ToolStripSeparator5, Me.tstGuardar, Me.tstConsultar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(434, 4)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(316, 39)
        Me.tstMenu.TabIndex = 11
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstNuevo
        '
        Me.tstNuevo.Image = My.Resources.Resources.nuevo1
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(51, 36)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(60, 36)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstConsultar
        '
        Me.tstConsultar.Image = My.Resources.Resources.busca1
        Me.tstConsultar.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.tstConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstConsultar.Name = "tstConsultar"
        Me.tstConsultar.Size = New System.Drawing.Size(74, 36)
        Me.tstConsultar.Text = "Consultar"
        Me.tstConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(43, 36)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'pnlFactor
        '
        Me.pnlFactor.BackColor = System.Drawing.SystemColors.Control
        Me.pnlFactor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFactor.Controls.Add(Me.Panel13)
        Me.pnlFactor.Controls.Add(Me.txtFactor)
        Me.pnlFactor.Controls.Add(Me.Label10)
        Me.pnlFactor.Enabled = False
        Me.pnlFactor.Location = New System.Drawing.Point(7, 277)
        Me.pnlFactor.Name = "pnlFactor"
        Me.pnlFactor.Size = New System.Drawing.Size(767, 28)
        Me.pnlFactor.TabIndex = 3
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Location = New System.Drawing.Point(469, -1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1, 27)
        Me.Panel13.TabIndex = 42
        '
        'txtFactor
        '
        Me.txtFactor.BackColor = System.Drawing.SystemColors.Control
        Me.txtFactor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFactor.Location = New System.Drawing.Point(465, 4)
        Me.txtFactor.Name = "txtFactor"
        Me.txtFactor.Size = New System.Drawing.Size(302, 15)
        Me.txtFactor.TabIndex = 1
        Me.txtFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(33, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Factor de Mezcla Sustituta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(7, 83)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Producto"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.cmdF3Producto)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.txtNomProducto)
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.txtCProducto)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.Location = New System.Drawing.Point(7, 100)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(767, 24)
        Me.Panel10.TabIndex = 1
        '
        'cmdF3Producto
        '
        Me.cmdF3Producto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Producto.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdF3Producto.Location = New System.Drawing.Point(1, 4)
        Me.cmdF3Producto.Name = "cmdF3Producto"
        Me.cmdF3Producto.Size = New System.Drawing.Size(33, 35)
        Me.cmdF3Producto.TabIndex = 22
        Me.cmdF3Producto.Text = "F3"
        Me.cmdF3Producto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdF3Producto.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(499, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1, 1)
        Me.Panel11.TabIndex = 37
        '
        'txtNomProducto
        '
        Me.txtNomProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Location = New System.Drawing.Point(504, 5)
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.Size = New System.Drawing.Size(263, 15)
        Me.txtNomProducto.TabIndex = 3
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Location = New System.Drawing.Point(38, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1, 24)
        Me.Panel12.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(453, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Nombre"
        '
        'txtCProducto
        '
        Me.txtCProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProducto.Location = New System.Drawing.Point(39, 8)
        Me.txtCProducto.Name = "txtCProducto"
        Me.txtCProducto.Size = New System.Drawing.Size(458, 15)
        Me.txtCProducto.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(1, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Código"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sustituto"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.cmdF3Sustituto)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.txtNomSustituto)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtCSustituto)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(7, 147)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(767, 24)
        Me.Panel6.TabIndex = 2
        '
        'cmdF3Sustituto
        '
        Me.cmdF3Sustituto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Sustituto.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdF3Sustituto.Location = New System.Drawing.Point(-28, -1)
        Me.cmdF3Sustituto.Name = "cmdF3Sustituto"
        Me.cmdF3Sustituto.Size = New System.Drawing.Size(31, 23)
        Me.cmdF3Sustituto.TabIndex = 25
        Me.cmdF3Sustituto.Text = "F3"
        Me.cmdF3Sustituto.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdF3Sustituto.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Location = New System.Drawing.Point(502, 4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1, 19)
        Me.Panel7.TabIndex = 41
        '
        'txtNomSustituto
        '
        Me.txtNomSustituto.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomSustituto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomSustituto.Enabled = False
        Me.txtNomSustituto.Location = New System.Drawing.Point(507, 4)
        Me.txtNomSustituto.Name = "txtNomSustituto"
        Me.txtNomSustituto.Size = New System.Drawing.Size(257, 15)
        Me.txtNomSustituto.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(41, -2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 19)
        Me.Panel8.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(456, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nombre"
        '
        'txtCSustituto
        '
        Me.txtCSustituto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCSustituto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCSustituto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCSustituto.Location = New System.Drawing.Point(45, 4)
        Me.txtCSustituto.Name = "txtCSustituto"
        Me.txtCSustituto.Size = New System.Drawing.Size(455, 15)
        Me.txtCSustituto.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(5, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Código"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(7, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Materia Prima"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmdF3MPrima)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.txtNomMPrima)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtCMPrima)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(7, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(767, 24)
        Me.Panel2.TabIndex = 5
        '
        'cmdF3MPrima
        '
        Me.cmdF3MPrima.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3MPrima.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdF3MPrima.Location = New System.Drawing.Point(-27, 4)
        Me.cmdF3MPrima.Name = "cmdF3MPrima"
        Me.cmdF3MPrima.Size = New System.Drawing.Size(30, 18)
        Me.cmdF3MPrima.TabIndex = 25
        Me.cmdF3MPrima.Text = "F3"
        Me.cmdF3MPrima.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdF3MPrima.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(502, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1, 1)
        Me.Panel3.TabIndex = 34
        '
        'txtNomMPrima
        '
        Me.txtNomMPrima.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomMPrima.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomMPrima.Enabled = False
        Me.txtNomMPrima.Location = New System.Drawing.Point(507, 5)
        Me.txtNomMPrima.Name = "txtNomMPrima"
        Me.txtNomMPrima.Size = New System.Drawing.Size(254, 15)
        Me.txtNomMPrima.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(41, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 26)
        Me.Panel4.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(456, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Nombre"
        '
        'txtCMPrima
        '
        Me.txtCMPrima.BackColor = System.Drawing.SystemColors.Control
        Me.txtCMPrima.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCMPrima.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMPrima.Location = New System.Drawing.Point(45, 6)
        Me.txtCMPrima.Name = "txtCMPrima"
        Me.txtCMPrima.Size = New System.Drawing.Size(456, 15)
        Me.txtCMPrima.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(6, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Código"
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(5, 311)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(767, 23)
        Me.pnlMsg.TabIndex = 26
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(0, 8)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(24, 18)
        Me.picMensajes.TabIndex = 7
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(24, 7)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(13, 14)
        Me.lblMensajes.TabIndex = 6
        Me.lblMensajes.Text = "a"
        '
        'FrmIng06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 336)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.pnlFactor)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "FrmIng06"
        Me.Text = "Materia Prima Sustituta"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlFactor.ResumeLayout(False)
        Me.pnlFactor.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Producto As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtNomProducto As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Sustituto As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtNomSustituto As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCSustituto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3MPrima As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtNomMPrima As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCMPrima As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlFactor As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtFactor As System.Windows.Forms.TextBox
End Class
End Namespace
