Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng05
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmdF3Maquina = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtNomMaquina = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCMaquina = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdF3Molde = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtNomMolde = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCMolde = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdF3Producto = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNomProducto = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCProducto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPiezasFabricar = New System.Windows.Forms.TextBox()
        Me.rdoTiempoUser = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rdoCiclos = New System.Windows.Forms.RadioButton()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.rdoTiempoFijo = New System.Windows.Forms.RadioButton()
        Me.chkLEnsam = New System.Windows.Forms.CheckBox()
        Me.txtCiclo = New System.Windows.Forms.TextBox()
        Me.txtPxH = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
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
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(805, 57)
        Me.pnlMenu.TabIndex = 34
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.ToolStripSeparator5, Me.tstGuardar, Me.tstConsultar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(268, 61)
        Me.tstMenu.TabIndex = 2
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstNuevo
        '
        Me.tstNuevo.Image = My.Resources.Resources.nuevo1
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(65, 58)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 61)
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(70, 58)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstConsultar
        '
        Me.tstConsultar.Image = My.Resources.Resources.busca1
        Me.tstConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstConsultar.Name = "tstConsultar"
        Me.tstConsultar.Size = New System.Drawing.Size(70, 58)
        Me.tstConsultar.Text = "Consultar"
        Me.tstConsultar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 61)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(56, 58)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(19, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Centro de Trabajo"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.cmdF3Maquina)
        Me.Panel10.Controls.Add(Me.txtNomMaquina)
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.txtCMaquina)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Location = New System.Drawing.Point(-39, 189)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(850, 58)
        Me.Panel10.TabIndex = 39
        '
        'cmdF3Maquina
        '
        Me.cmdF3Maquina.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Maquina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Maquina.Location = New System.Drawing.Point(456, 6)
        Me.cmdF3Maquina.Name = "cmdF3Maquina"
        Me.cmdF3Maquina.Size = New System.Drawing.Size(152, 40)
        Me.cmdF3Maquina.TabIndex = 4
        Me.cmdF3Maquina.Text = "F3"
        Me.cmdF3Maquina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Maquina.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(385, 6)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(65, 41)
        Me.Panel11.TabIndex = 13
        '
        'txtNomMaquina
        '
        Me.txtNomMaquina.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomMaquina.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomMaquina.Enabled = False
        Me.txtNomMaquina.Location = New System.Drawing.Point(612, 20)
        Me.txtNomMaquina.Name = "txtNomMaquina"
        Me.txtNomMaquina.Size = New System.Drawing.Size(220, 14)
        Me.txtNomMaquina.TabIndex = 14
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Location = New System.Drawing.Point(280, 6)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(96, 43)
        Me.Panel12.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(612, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Nombre"
        '
        'txtCMaquina
        '
        Me.txtCMaquina.BackColor = System.Drawing.SystemColors.Control
        Me.txtCMaquina.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCMaquina.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMaquina.Location = New System.Drawing.Point(386, 4)
        Me.txtCMaquina.Name = "txtCMaquina"
        Me.txtCMaquina.Size = New System.Drawing.Size(70, 14)
        Me.txtCMaquina.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(340, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Código"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(19, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Operación"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(22, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Producto"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.cmdF3Molde)
        Me.Panel6.Controls.Add(Me.txtNomMolde)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtCMolde)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(386, 106)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(386, 80)
        Me.Panel6.TabIndex = 38
        '
        'cmdF3Molde
        '
        Me.cmdF3Molde.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Molde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Molde.Location = New System.Drawing.Point(272, 8)
        Me.cmdF3Molde.Name = "cmdF3Molde"
        Me.cmdF3Molde.Size = New System.Drawing.Size(104, 38)
        Me.cmdF3Molde.TabIndex = 7
        Me.cmdF3Molde.Text = "F3"
        Me.cmdF3Molde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Molde.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(107, 38)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(271, 36)
        Me.Panel7.TabIndex = 13
        '
        'txtNomMolde
        '
        Me.txtNomMolde.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomMolde.Enabled = False
        Me.txtNomMolde.Location = New System.Drawing.Point(108, 52)
        Me.txtNomMolde.Name = "txtNomMolde"
        Me.txtNomMolde.Size = New System.Drawing.Size(269, 14)
        Me.txtNomMolde.TabIndex = 6
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Location = New System.Drawing.Point(2, 6)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(379, 1)
        Me.Panel8.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(51, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Nombre"
        '
        'txtCMolde
        '
        Me.txtCMolde.BackColor = System.Drawing.SystemColors.Control
        Me.txtCMolde.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCMolde.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMolde.Location = New System.Drawing.Point(108, 19)
        Me.txtCMolde.Name = "txtCMolde"
        Me.txtCMolde.Size = New System.Drawing.Size(160, 14)
        Me.txtCMolde.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(51, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Código"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdF3Producto)
        Me.Panel2.Controls.Add(Me.txtNomProducto)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txtCProducto)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(101, 57)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(668, 55)
        Me.Panel2.TabIndex = 39
        '
        'cmdF3Producto
        '
        Me.cmdF3Producto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3Producto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3Producto.Location = New System.Drawing.Point(277, 6)
        Me.cmdF3Producto.Name = "cmdF3Producto"
        Me.cmdF3Producto.Size = New System.Drawing.Size(385, 40)
        Me.cmdF3Producto.TabIndex = 1
        Me.cmdF3Producto.Text = "F3"
        Me.cmdF3Producto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdF3Producto.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(118, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(543, 38)
        Me.Panel3.TabIndex = 8
        '
        'txtNomProducto
        '
        Me.txtNomProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNomProducto.Enabled = False
        Me.txtNomProducto.Location = New System.Drawing.Point(119, 20)
        Me.txtNomProducto.Name = "txtNomProducto"
        Me.txtNomProducto.Size = New System.Drawing.Size(155, 14)
        Me.txtNomProducto.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(3, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(109, 2)
        Me.Panel4.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(40, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Nombre"
        '
        'txtCProducto
        '
        Me.txtCProducto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCProducto.Location = New System.Drawing.Point(121, 4)
        Me.txtCProducto.Name = "txtCProducto"
        Me.txtCProducto.Size = New System.Drawing.Size(138, 14)
        Me.txtCProducto.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(53, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Código"
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(-1, 651)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(850, 39)
        Me.pnlMsg.TabIndex = 32
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(40, 6)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(45, 30)
        Me.picMensajes.TabIndex = 3
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(91, 15)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(11, 17)
        Me.lblMensajes.TabIndex = 36
        Me.lblMensajes.Text = "a"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.txtPiezasFabricar)
        Me.Panel13.Controls.Add(Me.rdoTiempoUser)
        Me.Panel13.Controls.Add(Me.Label13)
        Me.Panel13.Controls.Add(Me.rdoCiclos)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Controls.Add(Me.rdoTiempoFijo)
        Me.Panel13.Controls.Add(Me.chkLEnsam)
        Me.Panel13.Controls.Add(Me.txtCiclo)
        Me.Panel13.Controls.Add(Me.txtPxH)
        Me.Panel13.Controls.Add(Me.Label10)
        Me.Panel13.Controls.Add(Me.Panel1)
        Me.Panel13.Controls.Add(Me.Panel16)
        Me.Panel13.Location = New System.Drawing.Point(-39, 247)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(850, 404)
        Me.Panel13.TabIndex = 40
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(210, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(430, 27)
        Me.Panel1.TabIndex = 1
        '
        'txtPiezasFabricar
        '
        Me.txtPiezasFabricar.BackColor = System.Drawing.SystemColors.Control
        Me.txtPiezasFabricar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPiezasFabricar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPiezasFabricar.Enabled = False
        Me.txtPiezasFabricar.Location = New System.Drawing.Point(217, 43)
        Me.txtPiezasFabricar.Name = "txtPiezasFabricar"
        Me.txtPiezasFabricar.Size = New System.Drawing.Size(416, 14)
        Me.txtPiezasFabricar.TabIndex = 12
        Me.txtPiezasFabricar.TabStop = False
        Me.txtPiezasFabricar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rdoTiempoUser
        '
        Me.rdoTiempoUser.AutoSize = True
        Me.rdoTiempoUser.Location = New System.Drawing.Point(106, 68)
        Me.rdoTiempoUser.Name = "rdoTiempoUser"
        Me.rdoTiempoUser.Size = New System.Drawing.Size(200, 17)
        Me.rdoTiempoUser.TabIndex = 11
        Me.rdoTiempoUser.Text = "Tiempo Definido por Usuario"
        Me.rdoTiempoUser.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(80, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Capacidad por Lote"
        '
        'rdoCiclos
        '
        Me.rdoCiclos.AutoSize = True
        Me.rdoCiclos.Checked = True
        Me.rdoCiclos.Location = New System.Drawing.Point(106, 9)
        Me.rdoCiclos.Name = "rdoCiclos"
        Me.rdoCiclos.Size = New System.Drawing.Size(198, 17)
        Me.rdoCiclos.TabIndex = 0
        Me.rdoCiclos.TabStop = True
        Me.rdoCiclos.Text = "Ciclos de Producción (Seg.)"
        Me.rdoCiclos.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Location = New System.Drawing.Point(531, 7)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(113, 41)
        Me.Panel16.TabIndex = 46
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(635, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Duración"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(209, 154)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(431, 1)
        Me.Panel14.TabIndex = 1
        '
        'rdoTiempoFijo
        '
        Me.rdoTiempoFijo.AutoSize = True
        Me.rdoTiempoFijo.Location = New System.Drawing.Point(109, 137)
        Me.rdoTiempoFijo.Name = "rdoTiempoFijo"
        Me.rdoTiempoFijo.Size = New System.Drawing.Size(197, 17)
        Me.rdoTiempoFijo.TabIndex = 8
        Me.rdoTiempoFijo.Text = "Tiempo Batch (Horas)"
        Me.rdoTiempoFijo.UseVisualStyleBackColor = True
        '
        'chkLEnsam
        '
        Me.chkLEnsam.AutoSize = True
        Me.chkLEnsam.Location = New System.Drawing.Point(59, 291)
        Me.chkLEnsam.Name = "chkLEnsam"
        Me.chkLEnsam.Size = New System.Drawing.Size(168, 17)
        Me.chkLEnsam.TabIndex = 2
        Me.chkLEnsam.Text = "Producción en Paralelo"
        Me.chkLEnsam.UseVisualStyleBackColor = True
        '
        'txtCiclo
        '
        Me.txtCiclo.BackColor = System.Drawing.SystemColors.Control
        Me.txtCiclo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCiclo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCiclo.Location = New System.Drawing.Point(547, 17)
        Me.txtCiclo.Name = "txtCiclo"
        Me.txtCiclo.Size = New System.Drawing.Size(80, 20)
        Me.txtCiclo.TabIndex = 5
        Me.txtCiclo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPxH
        '
        Me.txtPxH.BackColor = System.Drawing.SystemColors.Control
        Me.txtPxH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPxH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPxH.Enabled = False
        Me.txtPxH.Location = New System.Drawing.Point(731, 102)
        Me.txtPxH.Name = "txtPxH"
        Me.txtPxH.Size = New System.Drawing.Size(113, 13)
        Me.txtPxH.TabIndex = 1
        Me.txtPxH.TabStop = False
        Me.txtPxH.Text = "0"
        Me.txtPxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(731, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Piezas por Hora"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(154, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(154, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Forma de Trabajo por:"
        '
        'FrmIng05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 690)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmIng05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operación /Centros de Trabajo"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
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
    Friend WithEvents cmdF3Maquina As System.Windows.Forms.Button
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtNomMaquina As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCMaquina As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Molde As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtNomMolde As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCMolde As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3Producto As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtNomProducto As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCProducto As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtPxH As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtCiclo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkLEnsam As System.Windows.Forms.CheckBox
    Friend WithEvents rdoTiempoFijo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCiclos As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTiempoUser As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPiezasFabricar As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
End Namespace
