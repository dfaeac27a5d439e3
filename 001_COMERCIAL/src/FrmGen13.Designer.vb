Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen13
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblFE = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtcentro = New System.Windows.Forms.TextBox()
        Me.txtoper = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtoperacion = New System.Windows.Forms.TextBox()
        Me.txtcentrot = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvOrdenesP = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.cbOrdenProd = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPedido = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBProd = New System.Windows.Forms.Button()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstBuscar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.DTPFV = New System.Windows.Forms.DateTimePicker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dtpaux = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TurnoI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TurnoF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SUFIJO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cidprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel12.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgvOrdenesP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.lblFE)
        Me.Panel12.Controls.Add(Me.Label5)
        Me.Panel12.Location = New System.Drawing.Point(232, 276)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(224, 35)
        Me.Panel12.TabIndex = 107
        '
        'lblFE
        '
        Me.lblFE.AutoSize = True
        Me.lblFE.BackColor = System.Drawing.Color.Transparent
        Me.lblFE.Location = New System.Drawing.Point(105, 5)
        Me.lblFE.Name = "lblFE"
        Me.lblFE.Size = New System.Drawing.Size(88, 13)
        Me.lblFE.TabIndex = 6
        Me.lblFE.Text = "__/__/____"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Fecha de Entrega:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 15)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Pedido"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtcentro)
        Me.Panel6.Controls.Add(Me.txtoper)
        Me.Panel6.Controls.Add(Me.Panel11)
        Me.Panel6.Controls.Add(Me.Panel10)
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtoperacion)
        Me.Panel6.Controls.Add(Me.txtcentrot)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Location = New System.Drawing.Point(2, 360)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(717, 117)
        Me.Panel6.TabIndex = 106
        '
        'txtcentro
        '
        Me.txtcentro.BackColor = System.Drawing.SystemColors.Control
        Me.txtcentro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcentro.Location = New System.Drawing.Point(216, 341)
        Me.txtcentro.Name = "txtcentro"
        Me.txtcentro.ReadOnly = True
        Me.txtcentro.Size = New System.Drawing.Size(229, 13)
        Me.txtcentro.TabIndex = 68
        '
        'txtoper
        '
        Me.txtoper.BackColor = System.Drawing.SystemColors.Control
        Me.txtoper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtoper.Location = New System.Drawing.Point(4, 280)
        Me.txtoper.Name = "txtoper"
        Me.txtoper.ReadOnly = True
        Me.txtoper.Size = New System.Drawing.Size(223, 13)
        Me.txtoper.TabIndex = 67
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(1, 276)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(713, 1)
        Me.Panel11.TabIndex = 64
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(447, 264)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1, 100)
        Me.Panel10.TabIndex = 61
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(186, 11)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1, 328)
        Me.Panel9.TabIndex = 59
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(712, 11)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 328)
        Me.Panel8.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Operación:"
        '
        'txtoperacion
        '
        Me.txtoperacion.BackColor = System.Drawing.SystemColors.Control
        Me.txtoperacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtoperacion.Location = New System.Drawing.Point(220, 255)
        Me.txtoperacion.Name = "txtoperacion"
        Me.txtoperacion.ReadOnly = True
        Me.txtoperacion.Size = New System.Drawing.Size(225, 13)
        Me.txtoperacion.TabIndex = 52
        '
        'txtcentrot
        '
        Me.txtcentrot.BackColor = System.Drawing.SystemColors.Control
        Me.txtcentrot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtcentrot.Location = New System.Drawing.Point(449, 109)
        Me.txtcentrot.Name = "txtcentrot"
        Me.txtcentrot.ReadOnly = True
        Me.txtcentrot.Size = New System.Drawing.Size(254, 13)
        Me.txtcentrot.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 15)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Centro de Trabajo:"
        '
        'dgvOrdenesP
        '
        Me.dgvOrdenesP.AllowUserToAddRows = False
        Me.dgvOrdenesP.AllowUserToDeleteRows = False
        Me.dgvOrdenesP.AllowUserToResizeColumns = False
        Me.dgvOrdenesP.AllowUserToResizeRows = False
        Me.dgvOrdenesP.BackgroundColor = System.Drawing.Color.White
        Me.dgvOrdenesP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrdenesP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Nombre, Me.FechaI, Me.TurnoI, Me.FechaF, Me.TurnoF, Me.SUFIJO, Me.ident, Me.cidprodu01})
        Me.dgvOrdenesP.GridColor = System.Drawing.SystemColors.Control
        Me.dgvOrdenesP.Location = New System.Drawing.Point(449, 243)
        Me.dgvOrdenesP.MultiSelect = False
        Me.dgvOrdenesP.Name = "dgvOrdenesP"
        Me.dgvOrdenesP.ReadOnly = True
        Me.dgvOrdenesP.RowHeadersVisible = False
        Me.dgvOrdenesP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOrdenesP.Size = New System.Drawing.Size(176, 115)
        Me.dgvOrdenesP.TabIndex = 105
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel15)
        Me.Panel4.Controls.Add(Me.Panel14)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.txtPedido)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(6, 182)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(713, 51)
        Me.Panel4.TabIndex = 101
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(448, 8)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(260, 33)
        Me.Panel15.TabIndex = 108
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.cbOrdenProd)
        Me.Panel14.Location = New System.Drawing.Point(216, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(232, 43)
        Me.Panel14.TabIndex = 17
        '
        'cbOrdenProd
        '
        Me.cbOrdenProd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrdenProd.FormattingEnabled = True
        Me.cbOrdenProd.Location = New System.Drawing.Point(2, 5)
        Me.cbOrdenProd.Name = "cbOrdenProd"
        Me.cbOrdenProd.Size = New System.Drawing.Size(228, 23)
        Me.cbOrdenProd.Sorted = True
        Me.cbOrdenProd.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(451, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Producto:"
        '
        'txtPedido
        '
        Me.txtPedido.BackColor = System.Drawing.SystemColors.Control
        Me.txtPedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPedido.Location = New System.Drawing.Point(4, 22)
        Me.txtPedido.Name = "txtPedido"
        Me.txtPedido.Size = New System.Drawing.Size(101, 20)
        Me.txtPedido.TabIndex = 2
        Me.txtPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Folio:"
        '
        'btnBProd
        '
        Me.btnBProd.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnBProd.Location = New System.Drawing.Point(689, 209)
        Me.btnBProd.Name = "btnBProd"
        Me.btnBProd.Size = New System.Drawing.Size(23, 21)
        Me.btnBProd.TabIndex = 3
        Me.btnBProd.UseVisualStyleBackColor = True
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(1, 483)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(744, 17)
        Me.pnlMsg.TabIndex = 101
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(449, 0)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(14, 14)
        Me.picMensajes.TabIndex = 99
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(17, -1)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(15, 17)
        Me.lblMensajes.TabIndex = 83
        Me.lblMensajes.Text = "a"
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstBuscar, Me.ToolStripSeparator2, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(2, 3)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(708, 47)
        Me.tstMenu.TabIndex = 7
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstBuscar
        '
        Me.tstBuscar.Image = My.Resources.Resources.calendario
        Me.tstBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstBuscar.Name = "tstBuscar"
        Me.tstBuscar.Size = New System.Drawing.Size(109, 44)
        Me.tstBuscar.Text = "Ver Calendario"
        Me.tstBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tstBuscar.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 47)
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(56, 44)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Panel1.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.tstMenu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(713, 52)
        Me.Panel1.TabIndex = 104
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'DTPFV
        '
        Me.DTPFV.Location = New System.Drawing.Point(5, 330)
        Me.DTPFV.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.DTPFV.Name = "DTPFV"
        Me.DTPFV.Size = New System.Drawing.Size(215, 21)
        Me.DTPFV.TabIndex = 117
        Me.DTPFV.Value = New Date(2000, 6, 16, 0, 0, 0, 0)
        '
        'BackgroundWorker3
        '
        '
        'dtpaux
        '
        Me.dtpaux.Location = New System.Drawing.Point(6, 353)
        Me.dtpaux.Name = "dtpaux"
        Me.dtpaux.Size = New System.Drawing.Size(214, 21)
        Me.dtpaux.TabIndex = 116
        '
        'Panel2
        '
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = My.Resources.Resources.pestana
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(449, 217)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(263, 27)
        Me.Panel2.TabIndex = 118
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(11, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Detalles"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Nombre"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn2.FillWeight = 253.8071!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "FechaI"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "d"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn3.FillWeight = 61.54816!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Fecha I"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Width = 86
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "TurnoI"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn4.FillWeight = 61.54816!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Ciclo I"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.Width = 36
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "FechaF"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn5.FillWeight = 61.54816!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Fecha F"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Width = 86
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "TurnoF"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn6.FillWeight = 61.54816!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Ciclo F"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Width = 36
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn7.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "cidprodu01"
        Me.DataGridViewTextBoxColumn8.HeaderText = "cidprodu01"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "cidprodu01"
        Me.DataGridViewTextBoxColumn9.HeaderText = "cidprodu01"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'Codigo
        '
        Me.Codigo.DataPropertyName = "Codigo"
        Me.Codigo.HeaderText = "Código"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nombre.DataPropertyName = "Nombre"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle11
        Me.Nombre.FillWeight = 253.8071!
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FechaI
        '
        Me.FechaI.DataPropertyName = "FechaI"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "d"
        Me.FechaI.DefaultCellStyle = DataGridViewCellStyle12
        Me.FechaI.FillWeight = 61.54816!
        Me.FechaI.HeaderText = "Fecha I"
        Me.FechaI.Name = "FechaI"
        Me.FechaI.ReadOnly = True
        Me.FechaI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FechaI.Width = 86
        '
        'TurnoI
        '
        Me.TurnoI.DataPropertyName = "TurnoI"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TurnoI.DefaultCellStyle = DataGridViewCellStyle1
        Me.TurnoI.FillWeight = 61.54816!
        Me.TurnoI.HeaderText = "Ciclo I"
        Me.TurnoI.Name = "TurnoI"
        Me.TurnoI.ReadOnly = True
        Me.TurnoI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TurnoI.Width = 36
        '
        'FechaF
        '
        Me.FechaF.DataPropertyName = "FechaF"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.FechaF.DefaultCellStyle = DataGridViewCellStyle2
        Me.FechaF.FillWeight = 61.54816!
        Me.FechaF.HeaderText = "Fecha F"
        Me.FechaF.Name = "FechaF"
        Me.FechaF.ReadOnly = True
        Me.FechaF.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FechaF.Width = 86
        '
        'TurnoF
        '
        Me.TurnoF.DataPropertyName = "TurnoF"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TurnoF.DefaultCellStyle = DataGridViewCellStyle3
        Me.TurnoF.FillWeight = 61.54816!
        Me.TurnoF.HeaderText = "Ciclo F"
        Me.TurnoF.Name = "TurnoF"
        Me.TurnoF.ReadOnly = True
        Me.TurnoF.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TurnoF.Width = 36
        '
        'SUFIJO
        '
        Me.SUFIJO.DataPropertyName = "sufijo"
        Me.SUFIJO.HeaderText = "Sufijo"
        Me.SUFIJO.Name = "SUFIJO"
        Me.SUFIJO.ReadOnly = True
        '
        'ident
        '
        Me.ident.DataPropertyName = "ident"
        Me.ident.HeaderText = "ident"
        Me.ident.Name = "ident"
        Me.ident.ReadOnly = True
        Me.ident.Visible = False
        '
        'cidprodu01
        '
        Me.cidprodu01.DataPropertyName = "cidprodu01"
        Me.cidprodu01.HeaderText = "cidprodu01"
        Me.cidprodu01.Name = "cidprodu01"
        Me.cidprodu01.ReadOnly = True
        Me.cidprodu01.Visible = False
        '
        'FrmGen13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(746, 499)
        Me.Controls.Add(Me.btnBProd)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpaux)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.DTPFV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.dgvOrdenesP)
        Me.Name = "FrmGen13"
        Me.Text = "Consulta"
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.dgvOrdenesP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtcentro As System.Windows.Forms.TextBox
    Friend WithEvents txtoper As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtoperacion As System.Windows.Forms.TextBox
    Friend WithEvents txtcentrot As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvOrdenesP As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnBProd As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPedido As System.Windows.Forms.TextBox
    Friend WithEvents cbOrdenProd As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents DTPFV As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dtpaux As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFE As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TurnoI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TurnoF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUFIJO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cidprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
