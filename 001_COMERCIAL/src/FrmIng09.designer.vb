Namespace COMERCIAL
Partial Class FrmIng09
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIng09))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlDatos = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.txtNM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtCMaq = New System.Windows.Forms.TextBox()
        Me.txtMaquina = New System.Windows.Forms.TextBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtCMolde = New System.Windows.Forms.TextBox()
        Me.txtMolde = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtProducto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPxH = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtCav = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rdoBajaMolde = New System.Windows.Forms.RadioButton()
        Me.rdoBajaMaq = New System.Windows.Forms.RadioButton()
        Me.rdoTiempoUser = New System.Windows.Forms.RadioButton()
        Me.chkLEnsam = New System.Windows.Forms.CheckBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.rdoCiclos = New System.Windows.Forms.RadioButton()
        Me.txtCiclo = New System.Windows.Forms.TextBox()
        Me.rdoTiempoFijo = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDatBuscar = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.chkVerDesactivados = New System.Windows.Forms.CheckBox()
        Me.rdoMaquina = New System.Windows.Forms.RadioButton()
        Me.rdoProducto = New System.Windows.Forms.RadioButton()
        Me.rdoMolde = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dgvMolMaq = New System.Windows.Forms.DataGridView()
        Me.cprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nprod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nmol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmaq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nmaq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nivel_maq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ciclo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.activo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstRecalcular = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tstBaja = New System.Windows.Forms.ToolStripButton()
        Me.tstActivar = New System.Windows.Forms.ToolStripButton()
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtPzaFab = New System.Windows.Forms.TextBox()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlDatos.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.dgvMolMaq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDatos
        '
        Me.pnlDatos.BackColor = System.Drawing.SystemColors.Control
        Me.pnlDatos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDatos.Controls.Add(Me.Panel22)
        Me.pnlDatos.Controls.Add(Me.txtNM)
        Me.pnlDatos.Controls.Add(Me.Label17)
        Me.pnlDatos.Controls.Add(Me.Panel18)
        Me.pnlDatos.Controls.Add(Me.Panel9)
        Me.pnlDatos.Controls.Add(Me.txtCMaq)
        Me.pnlDatos.Controls.Add(Me.txtMaquina)
        Me.pnlDatos.Controls.Add(Me.Panel19)
        Me.pnlDatos.Controls.Add(Me.Panel8)
        Me.pnlDatos.Controls.Add(Me.txtCMolde)
        Me.pnlDatos.Controls.Add(Me.txtMolde)
        Me.pnlDatos.Controls.Add(Me.Label4)
        Me.pnlDatos.Controls.Add(Me.Label7)
        Me.pnlDatos.Controls.Add(Me.Label14)
        Me.pnlDatos.Controls.Add(Me.Label6)
        Me.pnlDatos.Location = New System.Drawing.Point(3, 447)
        Me.pnlDatos.Name = "pnlDatos"
        Me.pnlDatos.Size = New System.Drawing.Size(971, 60)
        Me.pnlDatos.TabIndex = 2
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Location = New System.Drawing.Point(10108, 3864)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(0, 1)
        Me.Panel22.TabIndex = 35
        '
        'txtNM
        '
        Me.txtNM.BackColor = System.Drawing.SystemColors.Control
        Me.txtNM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNM.Location = New System.Drawing.Point(650, 8)
        Me.txtNM.Name = "txtNM"
        Me.txtNM.ReadOnly = True
        Me.txtNM.Size = New System.Drawing.Size(60, 20)
        Me.txtNM.TabIndex = 29
        Me.txtNM.TabStop = False
        Me.txtNM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(580, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Nivel-Maq:"
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Location = New System.Drawing.Point(10109, 4466)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(145, 1)
        Me.Panel18.TabIndex = 32
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(3942, 4869)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(66, 1)
        Me.Panel9.TabIndex = 30
        '
        'txtCMaq
        '
        Me.txtCMaq.BackColor = System.Drawing.SystemColors.Control
        Me.txtCMaq.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCMaq.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMaq.Location = New System.Drawing.Point(107, 34)
        Me.txtCMaq.Name = "txtCMaq"
        Me.txtCMaq.ReadOnly = True
        Me.txtCMaq.Size = New System.Drawing.Size(100, 20)
        Me.txtCMaq.TabIndex = 37
        Me.txtCMaq.TabStop = False
        Me.txtCMaq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaquina
        '
        Me.txtMaquina.BackColor = System.Drawing.SystemColors.Control
        Me.txtMaquina.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaquina.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaquina.Location = New System.Drawing.Point(212, 32)
        Me.txtMaquina.Name = "txtMaquina"
        Me.txtMaquina.ReadOnly = True
        Me.txtMaquina.Size = New System.Drawing.Size(350, 20)
        Me.txtMaquina.TabIndex = 36
        Me.txtMaquina.TabStop = False
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Location = New System.Drawing.Point(-4644, 3891)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1127, 1)
        Me.Panel19.TabIndex = 31
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(6367, 3865)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(117, 1)
        Me.Panel8.TabIndex = 29
        '
        'txtCMolde
        '
        Me.txtCMolde.BackColor = System.Drawing.SystemColors.Control
        Me.txtCMolde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMolde.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCMolde.Location = New System.Drawing.Point(107, 6)
        Me.txtCMolde.Name = "txtCMolde"
        Me.txtCMolde.ReadOnly = True
        Me.txtCMolde.Size = New System.Drawing.Size(100, 20)
        Me.txtCMolde.TabIndex = 38
        Me.txtCMolde.TabStop = False
        Me.txtCMolde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMolde
        '
        Me.txtMolde.BackColor = System.Drawing.SystemColors.Control
        Me.txtMolde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMolde.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMolde.Location = New System.Drawing.Point(212, 6)
        Me.txtMolde.Name = "txtMolde"
        Me.txtMolde.ReadOnly = True
        Me.txtMolde.Size = New System.Drawing.Size(350, 20)
        Me.txtMolde.TabIndex = 39
        Me.txtMolde.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(10152, 3863)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Código"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(6, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Centro de Trabajo"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Location = New System.Drawing.Point(3903, 4855)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Código"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(6, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Operación"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(6426, 3992)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(130, 1)
        Me.Panel7.TabIndex = 11
        '
        'txtProducto
        '
        Me.txtProducto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtProducto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProducto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProducto.Location = New System.Drawing.Point(110, 421)
        Me.txtProducto.Name = "txtProducto"
        Me.txtProducto.ReadOnly = True
        Me.txtProducto.Size = New System.Drawing.Size(400, 20)
        Me.txtProducto.TabIndex = 2
        Me.txtProducto.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 425)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Producto"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(420, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Piezas por Hora"
        '
        'txtPxH
        '
        Me.txtPxH.BackColor = System.Drawing.SystemColors.Control
        Me.txtPxH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPxH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPxH.Enabled = False
        Me.txtPxH.Location = New System.Drawing.Point(540, 10)
        Me.txtPxH.Name = "txtPxH"
        Me.txtPxH.ReadOnly = True
        Me.txtPxH.Size = New System.Drawing.Size(90, 20)
        Me.txtPxH.TabIndex = 4
        Me.txtPxH.TabStop = False
        Me.txtPxH.Text = "0"
        Me.txtPxH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(8257, 4966)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(92, 42)
        Me.Panel10.TabIndex = 32
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(5507, 5104)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(0, 1)
        Me.Panel14.TabIndex = 7
        '
        'txtCav
        '
        Me.txtCav.BackColor = System.Drawing.SystemColors.Control
        Me.txtCav.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCav.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCav.Enabled = False
        Me.txtCav.Location = New System.Drawing.Point(540, 37)
        Me.txtCav.Name = "txtCav"
        Me.txtCav.ReadOnly = True
        Me.txtCav.Size = New System.Drawing.Size(70, 20)
        Me.txtCav.TabIndex = 2
        Me.txtCav.TabStop = False
        Me.txtCav.Text = "0"
        Me.txtCav.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(420, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Unidad de Producción"
        '
        'rdoBajaMolde
        '
        Me.rdoBajaMolde.AutoSize = True
        Me.rdoBajaMolde.BackColor = System.Drawing.SystemColors.Control
        Me.rdoBajaMolde.Checked = True
        Me.rdoBajaMolde.Location = New System.Drawing.Point(10, 6)
        Me.rdoBajaMolde.Name = "rdoBajaMolde"
        Me.rdoBajaMolde.Size = New System.Drawing.Size(0, 17)
        Me.rdoBajaMolde.TabIndex = 0
        Me.rdoBajaMolde.TabStop = True
        Me.rdoBajaMolde.Text = "Eliminación por Operación"
        Me.rdoBajaMolde.UseVisualStyleBackColor = False
        '
        'rdoBajaMaq
        '
        Me.rdoBajaMaq.AutoSize = True
        Me.rdoBajaMaq.BackColor = System.Drawing.SystemColors.Control
        Me.rdoBajaMaq.Location = New System.Drawing.Point(220, 6)
        Me.rdoBajaMaq.Name = "rdoBajaMaq"
        Me.rdoBajaMaq.Size = New System.Drawing.Size(7, 17)
        Me.rdoBajaMaq.TabIndex = 1
        Me.rdoBajaMaq.Text = "Eliminación por Centro de Trabajo"
        Me.rdoBajaMaq.UseVisualStyleBackColor = False
        '
        'rdoTiempoUser
        '
        Me.rdoTiempoUser.AutoSize = True
        Me.rdoTiempoUser.BackColor = System.Drawing.SystemColors.Control
        Me.rdoTiempoUser.Location = New System.Drawing.Point(10, 60)
        Me.rdoTiempoUser.Name = "rdoTiempoUser"
        Me.rdoTiempoUser.Size = New System.Drawing.Size(0, 17)
        Me.rdoTiempoUser.TabIndex = 44
        Me.rdoTiempoUser.Text = "Tiempo Definido por Usuario"
        Me.rdoTiempoUser.UseVisualStyleBackColor = False
        '
        'chkLEnsam
        '
        Me.chkLEnsam.AutoSize = True
        Me.chkLEnsam.BackColor = System.Drawing.SystemColors.Control
        Me.chkLEnsam.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkLEnsam.Location = New System.Drawing.Point(420, 62)
        Me.chkLEnsam.Name = "chkLEnsam"
        Me.chkLEnsam.Size = New System.Drawing.Size(6, 7)
        Me.chkLEnsam.TabIndex = 17
        Me.chkLEnsam.Text = "Línea de Ensamble"
        Me.chkLEnsam.UseVisualStyleBackColor = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(290, 30)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(90, 1)
        Me.Panel16.TabIndex = 27
        '
        'rdoCiclos
        '
        Me.rdoCiclos.AutoSize = True
        Me.rdoCiclos.BackColor = System.Drawing.SystemColors.Control
        Me.rdoCiclos.Checked = True
        Me.rdoCiclos.Location = New System.Drawing.Point(10, 10)
        Me.rdoCiclos.Name = "rdoCiclos"
        Me.rdoCiclos.Size = New System.Drawing.Size(37, 17)
        Me.rdoCiclos.TabIndex = 1
        Me.rdoCiclos.TabStop = True
        Me.rdoCiclos.Text = "Ciclos Producción (Seg)"
        Me.rdoCiclos.UseVisualStyleBackColor = False
        '
        'txtCiclo
        '
        Me.txtCiclo.BackColor = System.Drawing.SystemColors.Control
        Me.txtCiclo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCiclo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCiclo.Location = New System.Drawing.Point(290, 10)
        Me.txtCiclo.Name = "txtCiclo"
        Me.txtCiclo.Size = New System.Drawing.Size(90, 20)
        Me.txtCiclo.TabIndex = 28
        Me.txtCiclo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rdoTiempoFijo
        '
        Me.rdoTiempoFijo.AutoSize = True
        Me.rdoTiempoFijo.BackColor = System.Drawing.SystemColors.Control
        Me.rdoTiempoFijo.Location = New System.Drawing.Point(10, 35)
        Me.rdoTiempoFijo.Name = "rdoTiempoFijo"
        Me.rdoTiempoFijo.Size = New System.Drawing.Size(142, 17)
        Me.rdoTiempoFijo.TabIndex = 45
        Me.rdoTiempoFijo.Text = "Tiempo Batch (Horas)"
        Me.rdoTiempoFijo.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(200, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Duración"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.txtDatBuscar)
        Me.Panel5.Location = New System.Drawing.Point(3, 47)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(400, 34)
        Me.Panel5.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(3772, 254)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(173, 35)
        Me.Panel4.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(8, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Código / Nombre:"
        '
        'txtDatBuscar
        '
        Me.txtDatBuscar.BackColor = System.Drawing.SystemColors.Control
        Me.txtDatBuscar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDatBuscar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDatBuscar.Location = New System.Drawing.Point(110, 6)
        Me.txtDatBuscar.Name = "txtDatBuscar"
        Me.txtDatBuscar.Size = New System.Drawing.Size(205, 20)
        Me.txtDatBuscar.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.chkVerDesactivados)
        Me.Panel11.Controls.Add(Me.rdoMaquina)
        Me.Panel11.Controls.Add(Me.rdoProducto)
        Me.Panel11.Controls.Add(Me.rdoMolde)
        Me.Panel11.Location = New System.Drawing.Point(462, 47)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(512, 34)
        Me.Panel11.TabIndex = 43
        '
        'chkVerDesactivados
        '
        Me.chkVerDesactivados.AutoSize = True
        Me.chkVerDesactivados.Location = New System.Drawing.Point(345, 8)
        Me.chkVerDesactivados.Name = "chkVerDesactivados"
        Me.chkVerDesactivados.Size = New System.Drawing.Size(0, 17)
        Me.chkVerDesactivados.TabIndex = 4
        Me.chkVerDesactivados.Text = "Ver Deshabilitados"
        Me.chkVerDesactivados.UseVisualStyleBackColor = True
        '
        'rdoMaquina
        '
        Me.rdoMaquina.AutoSize = True
        Me.rdoMaquina.BackColor = System.Drawing.SystemColors.Control
        Me.rdoMaquina.Location = New System.Drawing.Point(185, 8)
        Me.rdoMaquina.Name = "rdoMaquina"
        Me.rdoMaquina.Size = New System.Drawing.Size(0, 13)
        Me.rdoMaquina.TabIndex = 8
        Me.rdoMaquina.Text = "Centro de Trabajo"
        Me.rdoMaquina.UseVisualStyleBackColor = False
        '
        'rdoProducto
        '
        Me.rdoProducto.AutoSize = True
        Me.rdoProducto.BackColor = System.Drawing.SystemColors.Control
        Me.rdoProducto.Checked = True
        Me.rdoProducto.Location = New System.Drawing.Point(6, 8)
        Me.rdoProducto.Name = "rdoProducto"
        Me.rdoProducto.Size = New System.Drawing.Size(0, 17)
        Me.rdoProducto.TabIndex = 5
        Me.rdoProducto.TabStop = True
        Me.rdoProducto.Text = "Producto"
        Me.rdoProducto.UseVisualStyleBackColor = False
        '
        'rdoMolde
        '
        Me.rdoMolde.AutoSize = True
        Me.rdoMolde.BackColor = System.Drawing.SystemColors.Control
        Me.rdoMolde.Location = New System.Drawing.Point(90, 8)
        Me.rdoMolde.Name = "rdoMolde"
        Me.rdoMolde.Size = New System.Drawing.Size(0, 17)
        Me.rdoMolde.TabIndex = 2
        Me.rdoMolde.Text = "Operación"
        Me.rdoMolde.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(410, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Filtrado:"
        '
        'dgvMolMaq
        '
        Me.dgvMolMaq.AllowUserToAddRows = False
        Me.dgvMolMaq.AllowUserToDeleteRows = False
        Me.dgvMolMaq.AllowUserToResizeColumns = False
        Me.dgvMolMaq.AllowUserToResizeRows = False
        Me.dgvMolMaq.BackgroundColor = System.Drawing.Color.White
        Me.dgvMolMaq.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMolMaq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMolMaq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMolMaq.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cprod, Me.nprod, Me.cmol, Me.nmol, Me.cmaq, Me.nmaq, Me.nivel_maq, Me.ciclo, Me.activo})
        Me.dgvMolMaq.Location = New System.Drawing.Point(3, 85)
        Me.dgvMolMaq.MultiSelect = False
        Me.dgvMolMaq.Name = "dgvMolMaq"
        Me.dgvMolMaq.ReadOnly = True
        Me.dgvMolMaq.RowHeadersVisible = False
        Me.dgvMolMaq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMolMaq.Size = New System.Drawing.Size(971, 330)
        Me.dgvMolMaq.StandardTab = True
        Me.dgvMolMaq.TabIndex = 1
        '
        'cprod
        '
        Me.cprod.DataPropertyName = "cprod"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cprod.DefaultCellStyle = DataGridViewCellStyle2
        Me.cprod.HeaderText = "Código"
        Me.cprod.Name = "cprod"
        Me.cprod.ReadOnly = True
        Me.cprod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cprod.Width = 55
        '
        'nprod
        '
        Me.nprod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nprod.DataPropertyName = "nprod"
        Me.nprod.HeaderText = "Nombre"
        Me.nprod.Name = "nprod"
        Me.nprod.ReadOnly = True
        Me.nprod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cmol
        '
        Me.cmol.DataPropertyName = "cmol"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cmol.DefaultCellStyle = DataGridViewCellStyle3
        Me.cmol.HeaderText = "Código"
        Me.cmol.Name = "cmol"
        Me.cmol.ReadOnly = True
        Me.cmol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cmol.Width = 60
        '
        'nmol
        '
        Me.nmol.DataPropertyName = "nmol"
        Me.nmol.HeaderText = "Nombre"
        Me.nmol.Name = "nmol"
        Me.nmol.ReadOnly = True
        Me.nmol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nmol.Visible = False
        Me.nmol.Width = 117
        '
        'cmaq
        '
        Me.cmaq.DataPropertyName = "cmaq"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cmaq.DefaultCellStyle = DataGridViewCellStyle4
        Me.cmaq.HeaderText = "Código"
        Me.cmaq.Name = "cmaq"
        Me.cmaq.ReadOnly = True
        Me.cmaq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cmaq.Width = 49
        '
        'nmaq
        '
        Me.nmaq.DataPropertyName = "nmaq"
        Me.nmaq.HeaderText = "Nombre"
        Me.nmaq.Name = "nmaq"
        Me.nmaq.ReadOnly = True
        Me.nmaq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nmaq.Visible = False
        Me.nmaq.Width = 73
        '
        'nivel_maq
        '
        Me.nivel_maq.DataPropertyName = "nivel_maq"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.nivel_maq.DefaultCellStyle = DataGridViewCellStyle5
        Me.nivel_maq.HeaderText = "Nivel-Maq."
        Me.nivel_maq.Name = "nivel_maq"
        Me.nivel_maq.ReadOnly = True
        Me.nivel_maq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.nivel_maq.Visible = False
        Me.nivel_maq.Width = 60
        '
        'ciclo
        '
        Me.ciclo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ciclo.DataPropertyName = "ciclo"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ciclo.DefaultCellStyle = DataGridViewCellStyle6
        Me.ciclo.HeaderText = "Duración"
        Me.ciclo.Name = "ciclo"
        Me.ciclo.ReadOnly = True
        Me.ciclo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ciclo.Visible = False
        '
        'activo
        '
        Me.activo.DataPropertyName = "activo"
        Me.activo.HeaderText = "Activo"
        Me.activo.Name = "activo"
        Me.activo.ReadOnly = True
        Me.activo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.activo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(-4974, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1292, 185)
        Me.Panel1.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(-1182, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Centro Trabajo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Operación"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(-3656, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Producto"
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(4104, 43)
        Me.pnlMenu.TabIndex = 64
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(16, 16)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstRecalcular, Me.ToolStripSeparator1, Me.tstGuardar, Me.tstBaja, Me.tstActivar, Me.tstEliminar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 8)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(4040, 31)
        Me.tstMenu.TabIndex = 0
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstRecalcular
        '
        Me.tstRecalcular.Image = My.Resources.Resources.actualizar2
        Me.tstRecalcular.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstRecalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstRecalcular.Name = "tstRecalcular"
        Me.tstRecalcular.Size = New System.Drawing.Size(33, 27)
        Me.tstRecalcular.Text = "Recalcular"
        Me.tstRecalcular.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstRecalcular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(39, 28)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstBaja
        '
        Me.tstBaja.Image = My.Resources.Resources.DESACTIVAR
        Me.tstBaja.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstBaja.Name = "tstBaja"
        Me.tstBaja.Size = New System.Drawing.Size(79, 27)
        Me.tstBaja.Text = "Des. Relación"
        Me.tstBaja.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstActivar
        '
        Me.tstActivar.Image = My.Resources.Resources.ACTIVAR
        Me.tstActivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstActivar.Name = "tstActivar"
        Me.tstActivar.Size = New System.Drawing.Size(80, 24)
        Me.tstActivar.Text = "Hab. Relacion"
        Me.tstActivar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstActivar.Visible = False
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(44, 25)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(40, 31)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 707)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(977, 20)
        Me.pnlMsg.TabIndex = 67
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(4, 4)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(12, 12)
        Me.picMensajes.TabIndex = 57
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(22, 2)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(0, 18)
        Me.lblMensajes.TabIndex = 14
        Me.lblMensajes.Text = "a"
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        '
        'BackgroundWorker3
        '
        Me.BackgroundWorker3.WorkerReportsProgress = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(3123, 6687)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Consulta"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.SystemColors.Control
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label18)
        Me.Panel17.Controls.Add(Me.Panel2)
        Me.Panel17.Controls.Add(Me.txtPzaFab)
        Me.Panel17.Controls.Add(Me.Panel10)
        Me.Panel17.Controls.Add(Me.rdoTiempoUser)
        Me.Panel17.Controls.Add(Me.Label10)
        Me.Panel17.Controls.Add(Me.txtCav)
        Me.Panel17.Controls.Add(Me.chkLEnsam)
        Me.Panel17.Controls.Add(Me.txtPxH)
        Me.Panel17.Controls.Add(Me.Label12)
        Me.Panel17.Controls.Add(Me.Label13)
        Me.Panel17.Controls.Add(Me.Panel16)
        Me.Panel17.Controls.Add(Me.Panel14)
        Me.Panel17.Controls.Add(Me.rdoTiempoFijo)
        Me.Panel17.Controls.Add(Me.rdoCiclos)
        Me.Panel17.Controls.Add(Me.txtCiclo)
        Me.Panel17.Location = New System.Drawing.Point(3, 512)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(971, 88)
        Me.Panel17.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(200, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(0, 13)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Pzas a fabricar"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(10259, 4869)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(33, 1)
        Me.Panel2.TabIndex = 45
        '
        'txtPzaFab
        '
        Me.txtPzaFab.BackColor = System.Drawing.SystemColors.Control
        Me.txtPzaFab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPzaFab.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPzaFab.Location = New System.Drawing.Point(290, 35)
        Me.txtPzaFab.Name = "txtPzaFab"
        Me.txtPzaFab.Size = New System.Drawing.Size(90, 20)
        Me.txtPzaFab.TabIndex = 39
        Me.txtPzaFab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.SystemColors.Control
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.rdoBajaMolde)
        Me.Panel24.Controls.Add(Me.rdoBajaMaq)
        Me.Panel24.Location = New System.Drawing.Point(3, 605)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(971, 30)
        Me.Panel24.TabIndex = 46
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cprod"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 55
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "nprod"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "cmol"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn3.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "nmol"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 117
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "cmaq"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn5.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 49
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "nmaq"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 73
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "nivel_maq"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn7.HeaderText = "Nivel-Maq."
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "ciclo"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn8.HeaderText = "Duración"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Activo"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = CType(resources.GetObject("Panel3.BackgroundImage"), System.Drawing.Image)
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(3111, 6344)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(853, 101)
        Me.Panel3.TabIndex = 48
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Chocolate
        Me.Label21.Location = New System.Drawing.Point(-1492, 342)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 15)
        Me.Label21.TabIndex = 7
        Me.Label21.Text = "Operación/Centro de Trabajo"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Location = New System.Drawing.Point(2368, 6010)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(2620, 123)
        Me.Panel6.TabIndex = 50
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Chocolate
        Me.Label16.Location = New System.Drawing.Point(-2628, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 15)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Forma de Trabajo por:"
        '
        'FrmIng09
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 727)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.dgvMolMaq)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlDatos)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.txtProducto)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Label5)
        Me.Name = "FrmIng09"
        Me.Text = "Consulta Operación - Centro de Trabajo"
        Me.pnlDatos.ResumeLayout(False)
        Me.pnlDatos.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.dgvMolMaq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
