Namespace COMERCIAL
Partial Class FrmUti02
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUti02))
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.pnlBuscaProd = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pgbTablas = New System.Windows.Forms.ProgressBar()
        Me.pgbProceso = New System.Windows.Forms.ProgressBar()
        Me.txtRuta = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdF3P = New System.Windows.Forms.Button()
        Me.txtCodigoP = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlConfig = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk05 = New System.Windows.Forms.CheckBox()
        Me.chk04 = New System.Windows.Forms.CheckBox()
        Me.chk03 = New System.Windows.Forms.CheckBox()
        Me.chk02 = New System.Windows.Forms.CheckBox()
        Me.chk16 = New System.Windows.Forms.CheckBox()
        Me.chk15 = New System.Windows.Forms.CheckBox()
        Me.chk14 = New System.Windows.Forms.CheckBox()
        Me.chk13 = New System.Windows.Forms.CheckBox()
        Me.chk12 = New System.Windows.Forms.CheckBox()
        Me.chk11 = New System.Windows.Forms.CheckBox()
        Me.chk10 = New System.Windows.Forms.CheckBox()
        Me.chk09 = New System.Windows.Forms.CheckBox()
        Me.chk08 = New System.Windows.Forms.CheckBox()
        Me.chk07 = New System.Windows.Forms.CheckBox()
        Me.chk06 = New System.Windows.Forms.CheckBox()
        Me.chk01 = New System.Windows.Forms.CheckBox()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarObserv = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarObserv = New System.Windows.Forms.ToolStripButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBuscaProd.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlConfig.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(903, 46)
        Me.pnlMenu.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(36, 36)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.ToolStripButton1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(51, 6)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(840, 39)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = My.Resources.Resources.agregar
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(117, 36)
        Me.tstAnalizar.Text = "Importar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstAnalizar.ToolTipText = "Importar"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.liberar
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(143, 35)
        Me.ToolStripButton1.Text = "Configurar"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolStripButton1.ToolTipText = "Importar"
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(94, 36)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlMsg.Controls.Add(Me.lblinfo)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(1, 48)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(960, 31)
        Me.pnlMsg.TabIndex = 5
        '
        'lblinfo
        '
        Me.lblinfo.AutoSize = True
        Me.lblinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblinfo.Location = New System.Drawing.Point(788, 21)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(74, 13)
        Me.lblinfo.TabIndex = 0
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(737, 5)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(23, 21)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picMensajes.TabIndex = 3
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.Panel3)
        Me.pnlBuscaProd.Controls.Add(Me.txtRuta)
        Me.pnlBuscaProd.Controls.Add(Me.Panel1)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.cmdF3P)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(10, 85)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(940, 200)
        Me.pnlBuscaProd.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.pgbTablas)
        Me.Panel3.Controls.Add(Me.pgbProceso)
        Me.Panel3.Location = New System.Drawing.Point(179, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(425, 66)
        Me.Panel3.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Goldenrod
        Me.Label1.Location = New System.Drawing.Point(49, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 21)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Importando..."
        '
        'pgbTablas
        '
        Me.pgbTablas.Location = New System.Drawing.Point(179, 3)
        Me.pgbTablas.Name = "pgbTablas"
        Me.pgbTablas.Size = New System.Drawing.Size(217, 23)
        Me.pgbTablas.TabIndex = 34
        '
        'pgbProceso
        '
        Me.pgbProceso.Location = New System.Drawing.Point(30, 34)
        Me.pgbProceso.Name = "pgbProceso"
        Me.pgbProceso.Size = New System.Drawing.Size(370, 30)
        Me.pgbProceso.TabIndex = 31
        '
        'txtRuta
        '
        Me.txtRuta.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtRuta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRuta.Enabled = False
        Me.txtRuta.Location = New System.Drawing.Point(179, 3)
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.Size = New System.Drawing.Size(649, 20)
        Me.txtRuta.TabIndex = 33
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(436, -45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(425, 61)
        Me.Panel1.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(4, -74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(908, 52)
        Me.Panel2.TabIndex = 21
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(14, 98)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(825, 77)
        Me.Panel5.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(116, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Ruta"
        '
        'cmdF3P
        '
        Me.cmdF3P.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3P.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3P.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3P.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdF3P.Location = New System.Drawing.Point(785, 27)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(40, 22)
        Me.cmdF3P.TabIndex = 4
        Me.cmdF3P.Text = "F3"
        Me.cmdF3P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdF3P.UseVisualStyleBackColor = False
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(179, 29)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(600, 20)
        Me.txtCodigoP.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(125, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Empresa"
        '
        'pnlConfig
        '
        Me.pnlConfig.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlConfig.Controls.Add(Me.Label8)
        Me.pnlConfig.Controls.Add(Me.Label7)
        Me.pnlConfig.Controls.Add(Me.Label6)
        Me.pnlConfig.Controls.Add(Me.Label5)
        Me.pnlConfig.Controls.Add(Me.Label4)
        Me.pnlConfig.Controls.Add(Me.chk05)
        Me.pnlConfig.Controls.Add(Me.chk04)
        Me.pnlConfig.Controls.Add(Me.chk03)
        Me.pnlConfig.Controls.Add(Me.chk02)
        Me.pnlConfig.Controls.Add(Me.chk16)
        Me.pnlConfig.Controls.Add(Me.chk15)
        Me.pnlConfig.Controls.Add(Me.chk14)
        Me.pnlConfig.Controls.Add(Me.chk13)
        Me.pnlConfig.Controls.Add(Me.chk12)
        Me.pnlConfig.Controls.Add(Me.chk11)
        Me.pnlConfig.Controls.Add(Me.chk10)
        Me.pnlConfig.Controls.Add(Me.chk09)
        Me.pnlConfig.Controls.Add(Me.chk08)
        Me.pnlConfig.Controls.Add(Me.chk07)
        Me.pnlConfig.Controls.Add(Me.chk06)
        Me.pnlConfig.Controls.Add(Me.chk01)
        Me.pnlConfig.Controls.Add(Me.ToolStrip5)
        Me.pnlConfig.Controls.Add(Me.Label2)
        Me.pnlConfig.Location = New System.Drawing.Point(10, 290)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(940, 230)
        Me.pnlConfig.TabIndex = 53
        Me.pnlConfig.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(0, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 24)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "*"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(605, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(5, 29)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "*"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(0, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 26)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "*"
        '
        'chk05
        '
        Me.chk05.AutoSize = True
        Me.chk05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk05.Location = New System.Drawing.Point(20, 145)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(124, 17)
        Me.chk05.TabIndex = 18
        Me.chk05.Text = "Grupos"
        Me.chk05.UseVisualStyleBackColor = True
        '
        'chk04
        '
        Me.chk04.AutoSize = True
        Me.chk04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk04.Location = New System.Drawing.Point(20, 120)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(162, 17)
        Me.chk04.TabIndex = 19
        Me.chk04.Text = "Jornada Productiva"
        Me.chk04.UseVisualStyleBackColor = True
        '
        'chk03
        '
        Me.chk03.AutoSize = True
        Me.chk03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk03.Location = New System.Drawing.Point(20, 95)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(122, 17)
        Me.chk03.TabIndex = 22
        Me.chk03.Text = "Centros de Trabajo"
        Me.chk03.UseVisualStyleBackColor = True
        '
        'chk02
        '
        Me.chk02.AutoSize = True
        Me.chk02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk02.Location = New System.Drawing.Point(20, 70)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(98, 17)
        Me.chk02.TabIndex = 23
        Me.chk02.Text = "Operaciones"
        Me.chk02.UseVisualStyleBackColor = True
        '
        'chk16
        '
        Me.chk16.AutoSize = True
        Me.chk16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk16.Location = New System.Drawing.Point(620, 170)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(257, 17)
        Me.chk16.TabIndex = 25
        Me.chk16.Text = "Asignación de Ciclos de Producción"
        Me.chk16.UseVisualStyleBackColor = True
        '
        'chk15
        '
        Me.chk15.AutoSize = True
        Me.chk15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk15.Location = New System.Drawing.Point(620, 145)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(105, 17)
        Me.chk15.TabIndex = 26
        Me.chk15.Text = "Costo Estandar"
        Me.chk15.UseVisualStyleBackColor = True
        '
        'chk14
        '
        Me.chk14.AutoSize = True
        Me.chk14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk14.Location = New System.Drawing.Point(620, 120)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(135, 17)
        Me.chk14.TabIndex = 27
        Me.chk14.Text = "Estructura de Producto"
        Me.chk14.UseVisualStyleBackColor = True
        '
        'chk13
        '
        Me.chk13.AutoSize = True
        Me.chk13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk13.Location = New System.Drawing.Point(620, 95)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(147, 17)
        Me.chk13.TabIndex = 38
        Me.chk13.Text = "Unidades de Embarque"
        Me.chk13.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk12.Location = New System.Drawing.Point(620, 70)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(105, 17)
        Me.chk12.TabIndex = 39
        Me.chk12.Text = "Lista de Precios"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk11.Location = New System.Drawing.Point(620, 45)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(88, 17)
        Me.chk11.TabIndex = 40
        Me.chk11.Text = "Días no Laborales"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk10.Location = New System.Drawing.Point(320, 145)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(161, 17)
        Me.chk10.TabIndex = 48
        Me.chk10.Text = "Asignación de Actividades"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk09
        '
        Me.chk09.AutoSize = True
        Me.chk09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk09.Location = New System.Drawing.Point(320, 120)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(90, 17)
        Me.chk09.TabIndex = 45
        Me.chk09.Text = "Actividades"
        Me.chk09.UseVisualStyleBackColor = True
        '
        'chk08
        '
        Me.chk08.AutoSize = True
        Me.chk08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk08.Location = New System.Drawing.Point(320, 95)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(71, 17)
        Me.chk08.TabIndex = 55
        Me.chk08.Text = "Operarios"
        Me.chk08.UseVisualStyleBackColor = True
        '
        'chk07
        '
        Me.chk07.AutoSize = True
        Me.chk07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk07.Location = New System.Drawing.Point(320, 70)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(128, 17)
        Me.chk07.TabIndex = 49
        Me.chk07.Text = "Factor de Conversión"
        Me.chk07.UseVisualStyleBackColor = True
        '
        'chk06
        '
        Me.chk06.AutoSize = True
        Me.chk06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk06.Location = New System.Drawing.Point(320, 45)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(162, 17)
        Me.chk06.TabIndex = 50
        Me.chk06.Text = "Materia Prima Sustituta"
        Me.chk06.UseVisualStyleBackColor = True
        '
        'chk01
        '
        Me.chk01.AutoSize = True
        Me.chk01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk01.Location = New System.Drawing.Point(20, 45)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(68, 17)
        Me.chk01.TabIndex = 56
        Me.chk01.Text = "Proceso"
        Me.chk01.UseVisualStyleBackColor = True
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip5.BackgroundImage = My.Resources.Resources.BarraM
        Me.ToolStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarObserv, Me.tsbCancelarObserv})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 74)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip5.Size = New System.Drawing.Size(1105, 32)
        Me.ToolStrip5.TabIndex = 3
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'tsbAceptarObserv
        '
        Me.tsbAceptarObserv.Image = CType(resources.GetObject("tsbAceptarObserv.Image"), System.Drawing.Image)
        Me.tsbAceptarObserv.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tsbAceptarObserv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarObserv.Name = "tsbAceptarObserv"
        Me.tsbAceptarObserv.Size = New System.Drawing.Size(34, 32)
        Me.tsbAceptarObserv.Text = "Aceptar"
        Me.tsbAceptarObserv.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbCancelarObserv
        '
        Me.tsbCancelarObserv.Image = CType(resources.GetObject("tsbCancelarObserv.Image"), System.Drawing.Image)
        Me.tsbCancelarObserv.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tsbCancelarObserv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarObserv.Name = "tsbCancelarObserv"
        Me.tsbCancelarObserv.Size = New System.Drawing.Size(42, 32)
        Me.tsbCancelarObserv.Text = "Cancelar"
        Me.tsbCancelarObserv.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbCancelarObserv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(14, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(815, 24)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "* Son necesarios los catalogos de clientes y productos"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(366, -4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(348, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "*"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(0, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 24)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "*"
        '
        'FrmUti02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 771)
        Me.Controls.Add(Me.pnlConfig)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmUti02"
        Me.Text = "FrmUti02"
        Me.pnlMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlConfig.ResumeLayout(False)
        Me.pnlConfig.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
