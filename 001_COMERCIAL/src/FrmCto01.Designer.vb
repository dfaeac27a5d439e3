Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCto01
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstImprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir1 = New System.Windows.Forms.ToolStripButton
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.gpbMBusqueda = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtOP = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpFechaFin = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpFechaIni = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtCosPReal = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCosPPlan = New System.Windows.Forms.TextBox
        Me.dgvRepCostoMP = New System.Windows.Forms.DataGridView
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.producto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ordenprod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fecha_cli = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fecha_ent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fecha_ini = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.fecha_fin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.totalprodpp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PRODUCIR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.salida_act = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ccostoes01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostoTotPlan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostoTotAct = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCANCELADO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.salida_actF = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.seccion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.padrePP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.codigoPP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbMBusqueda.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvRepCostoMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1008, 69)
        Me.pnlMenu.TabIndex = 13
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstImprimir, Me.ToolStripSeparator1, Me.tstSalir1})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(1008, 66)
        Me.tstMenu.TabIndex = 3
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstImprimir
        '
        Me.tstImprimir.AutoToolTip = False
        Me.tstImprimir.Image = My.Resources.Resources.print2
        Me.tstImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstImprimir.Name = "tstImprimir"
        Me.tstImprimir.Size = New System.Drawing.Size(55, 63)
        Me.tstImprimir.Text = "Imprimir"
        Me.tstImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 66)
        '
        'tstSalir1
        '
        Me.tstSalir1.AutoToolTip = False
        Me.tstSalir1.Image = My.Resources.Resources.salir
        Me.tstSalir1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir1.Name = "tstSalir1"
        Me.tstSalir1.Size = New System.Drawing.Size(40, 63)
        Me.tstSalir1.Text = "Salir"
        Me.tstSalir1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 605)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1008, 35)
        Me.pnlMsg.TabIndex = 14
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(6, 5)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(24, 24)
        Me.picMensajes.TabIndex = 1
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(36, 10)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(15, 16)
        Me.lblMensajes.TabIndex = 0
        Me.lblMensajes.Text = "a"
        '
        'gpbMBusqueda
        '
        Me.gpbMBusqueda.BackColor = System.Drawing.Color.White
        Me.gpbMBusqueda.Controls.Add(Me.Panel4)
        Me.gpbMBusqueda.Controls.Add(Me.txtOP)
        Me.gpbMBusqueda.Controls.Add(Me.Label3)
        Me.gpbMBusqueda.Controls.Add(Me.dtpFechaFin)
        Me.gpbMBusqueda.Controls.Add(Me.Label1)
        Me.gpbMBusqueda.Controls.Add(Me.dtpFechaIni)
        Me.gpbMBusqueda.Controls.Add(Me.Label14)
        Me.gpbMBusqueda.Location = New System.Drawing.Point(8, 3)
        Me.gpbMBusqueda.Name = "gpbMBusqueda"
        Me.gpbMBusqueda.Size = New System.Drawing.Size(990, 57)
        Me.gpbMBusqueda.TabIndex = 0
        Me.gpbMBusqueda.TabStop = False
        Me.gpbMBusqueda.Text = "Búsqueda"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(514, 37)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(150, 1)
        Me.Panel4.TabIndex = 6
        '
        'txtOP
        '
        Me.txtOP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtOP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOP.Location = New System.Drawing.Point(514, 23)
        Me.txtOP.Name = "txtOP"
        Me.txtOP.Size = New System.Drawing.Size(150, 13)
        Me.txtOP.TabIndex = 5
        Me.txtOP.TabStop = False
        Me.txtOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(400, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Orden de Producción"
        '
        'dtpFechaFin
        '
        Me.dtpFechaFin.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaFin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFin.Location = New System.Drawing.Point(278, 21)
        Me.dtpFechaFin.Name = "dtpFechaFin"
        Me.dtpFechaFin.Size = New System.Drawing.Size(100, 20)
        Me.dtpFechaFin.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(210, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Fecha Final"
        '
        'dtpFechaIni
        '
        Me.dtpFechaIni.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaIni.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaIni.Location = New System.Drawing.Point(88, 21)
        Me.dtpFechaIni.Name = "dtpFechaIni"
        Me.dtpFechaIni.Size = New System.Drawing.Size(100, 20)
        Me.dtpFechaIni.TabIndex = 1
        Me.dtpFechaIni.Value = New Date(2011, 8, 22, 14, 45, 13, 0)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(15, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Fecha Inicial"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.txtCosPReal)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtCosPPlan)
        Me.Panel1.Controls.Add(Me.dgvRepCostoMP)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.gpbMBusqueda)
        Me.Panel1.Location = New System.Drawing.Point(0, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 533)
        Me.Panel1.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(826, 514)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(110, 1)
        Me.Panel3.TabIndex = 7
        '
        'txtCosPReal
        '
        Me.txtCosPReal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCosPReal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCosPReal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCosPReal.Location = New System.Drawing.Point(826, 500)
        Me.txtCosPReal.Name = "txtCosPReal"
        Me.txtCosPReal.ReadOnly = True
        Me.txtCosPReal.Size = New System.Drawing.Size(110, 13)
        Me.txtCosPReal.TabIndex = 6
        Me.txtCosPReal.TabStop = False
        Me.txtCosPReal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(555, 514)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(110, 1)
        Me.Panel2.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(690, 500)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Costo de Producción Real"
        '
        'txtCosPPlan
        '
        Me.txtCosPPlan.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCosPPlan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCosPPlan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCosPPlan.Location = New System.Drawing.Point(555, 500)
        Me.txtCosPPlan.Name = "txtCosPPlan"
        Me.txtCosPPlan.ReadOnly = True
        Me.txtCosPPlan.Size = New System.Drawing.Size(110, 13)
        Me.txtCosPPlan.TabIndex = 3
        Me.txtCosPPlan.TabStop = False
        Me.txtCosPPlan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvRepCostoMP
        '
        Me.dgvRepCostoMP.AllowUserToAddRows = False
        Me.dgvRepCostoMP.AllowUserToDeleteRows = False
        Me.dgvRepCostoMP.AllowUserToOrderColumns = True
        Me.dgvRepCostoMP.AllowUserToResizeColumns = False
        Me.dgvRepCostoMP.AllowUserToResizeRows = False
        Me.dgvRepCostoMP.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRepCostoMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRepCostoMP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRepCostoMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRepCostoMP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.producto, Me.cliente, Me.ordenprod, Me.fecha_cli, Me.fecha_ent, Me.fecha_ini, Me.fecha_fin, Me.totalprodpp, Me.PRODUCIR, Me.cantidad, Me.salida_act, Me.ccostoes01, Me.CostoTotPlan, Me.CostoTotAct, Me.CCANCELADO, Me.idprodu01, Me.salida_actF, Me.seccion, Me.padrePP, Me.codigoPP, Me.ident})
        Me.dgvRepCostoMP.Location = New System.Drawing.Point(8, 66)
        Me.dgvRepCostoMP.Name = "dgvRepCostoMP"
        Me.dgvRepCostoMP.ReadOnly = True
        Me.dgvRepCostoMP.RowHeadersVisible = False
        Me.dgvRepCostoMP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRepCostoMP.Size = New System.Drawing.Size(990, 420)
        Me.dgvRepCostoMP.StandardTab = True
        Me.dgvRepCostoMP.TabIndex = 1
        '
        'codigo
        '
        Me.codigo.DataPropertyName = "codigo"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.NullValue = "0"
        Me.codigo.DefaultCellStyle = DataGridViewCellStyle2
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        Me.codigo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'producto
        '
        Me.producto.DataPropertyName = "producto"
        Me.producto.HeaderText = "Producto"
        Me.producto.Name = "producto"
        Me.producto.ReadOnly = True
        '
        'cliente
        '
        Me.cliente.DataPropertyName = "cliente"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cliente.DefaultCellStyle = DataGridViewCellStyle3
        Me.cliente.HeaderText = "Cliente"
        Me.cliente.Name = "cliente"
        Me.cliente.ReadOnly = True
        Me.cliente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cliente.Width = 200
        '
        'ordenprod
        '
        Me.ordenprod.DataPropertyName = "orden_prod"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ordenprod.DefaultCellStyle = DataGridViewCellStyle4
        Me.ordenprod.HeaderText = "Orden de Producción"
        Me.ordenprod.Name = "ordenprod"
        Me.ordenprod.ReadOnly = True
        Me.ordenprod.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'fecha_cli
        '
        Me.fecha_cli.DataPropertyName = "fecha_cli"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fecha_cli.DefaultCellStyle = DataGridViewCellStyle5
        Me.fecha_cli.HeaderText = "Fecha del Cliente"
        Me.fecha_cli.Name = "fecha_cli"
        Me.fecha_cli.ReadOnly = True
        '
        'fecha_ent
        '
        Me.fecha_ent.DataPropertyName = "fecha_ent"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fecha_ent.DefaultCellStyle = DataGridViewCellStyle6
        Me.fecha_ent.HeaderText = "Fecha de Entrega"
        Me.fecha_ent.Name = "fecha_ent"
        Me.fecha_ent.ReadOnly = True
        '
        'fecha_ini
        '
        Me.fecha_ini.DataPropertyName = "fecha_ini"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fecha_ini.DefaultCellStyle = DataGridViewCellStyle7
        Me.fecha_ini.HeaderText = "Fecha Inicial"
        Me.fecha_ini.Name = "fecha_ini"
        Me.fecha_ini.ReadOnly = True
        '
        'fecha_fin
        '
        Me.fecha_fin.DataPropertyName = "fecha_fin"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.fecha_fin.DefaultCellStyle = DataGridViewCellStyle8
        Me.fecha_fin.HeaderText = "Fecha Final"
        Me.fecha_fin.Name = "fecha_fin"
        Me.fecha_fin.ReadOnly = True
        '
        'totalprodpp
        '
        Me.totalprodpp.DataPropertyName = "totalprodpp"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.totalprodpp.DefaultCellStyle = DataGridViewCellStyle9
        Me.totalprodpp.HeaderText = "Requerido"
        Me.totalprodpp.Name = "totalprodpp"
        Me.totalprodpp.ReadOnly = True
        '
        'PRODUCIR
        '
        Me.PRODUCIR.DataPropertyName = "PRODUCIR"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PRODUCIR.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRODUCIR.HeaderText = "Producción Parcial"
        Me.PRODUCIR.Name = "PRODUCIR"
        Me.PRODUCIR.ReadOnly = True
        '
        'cantidad
        '
        Me.cantidad.DataPropertyName = "cantidad"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cantidad.DefaultCellStyle = DataGridViewCellStyle11
        Me.cantidad.HeaderText = "Cantidad"
        Me.cantidad.Name = "cantidad"
        Me.cantidad.ReadOnly = True
        '
        'salida_act
        '
        Me.salida_act.DataPropertyName = "salida_act"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.salida_act.DefaultCellStyle = DataGridViewCellStyle12
        Me.salida_act.HeaderText = "Salidas Actuales"
        Me.salida_act.Name = "salida_act"
        Me.salida_act.ReadOnly = True
        '
        'ccostoes01
        '
        Me.ccostoes01.DataPropertyName = "ccostoes01"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ccostoes01.DefaultCellStyle = DataGridViewCellStyle13
        Me.ccostoes01.HeaderText = "Costo Estandar"
        Me.ccostoes01.Name = "ccostoes01"
        Me.ccostoes01.ReadOnly = True
        '
        'CostoTotPlan
        '
        Me.CostoTotPlan.DataPropertyName = "CostoTotPlan"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostoTotPlan.DefaultCellStyle = DataGridViewCellStyle14
        Me.CostoTotPlan.HeaderText = "Costo Total Planeado"
        Me.CostoTotPlan.Name = "CostoTotPlan"
        Me.CostoTotPlan.ReadOnly = True
        '
        'CostoTotAct
        '
        Me.CostoTotAct.DataPropertyName = "CostoTotAct"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.CostoTotAct.DefaultCellStyle = DataGridViewCellStyle15
        Me.CostoTotAct.HeaderText = "Costo Total Actual"
        Me.CostoTotAct.Name = "CostoTotAct"
        Me.CostoTotAct.ReadOnly = True
        '
        'CCANCELADO
        '
        Me.CCANCELADO.DataPropertyName = "CCANCELADO"
        Me.CCANCELADO.HeaderText = "CCANCELADO"
        Me.CCANCELADO.Name = "CCANCELADO"
        Me.CCANCELADO.ReadOnly = True
        Me.CCANCELADO.Visible = False
        '
        'idprodu01
        '
        Me.idprodu01.DataPropertyName = "idprodu01"
        Me.idprodu01.HeaderText = "idprodu01"
        Me.idprodu01.Name = "idprodu01"
        Me.idprodu01.ReadOnly = True
        Me.idprodu01.Visible = False
        '
        'salida_actF
        '
        Me.salida_actF.DataPropertyName = "salida_actF"
        Me.salida_actF.HeaderText = "salida_actF"
        Me.salida_actF.Name = "salida_actF"
        Me.salida_actF.ReadOnly = True
        Me.salida_actF.Visible = False
        '
        'seccion
        '
        Me.seccion.DataPropertyName = "seccion"
        Me.seccion.HeaderText = "seccion"
        Me.seccion.Name = "seccion"
        Me.seccion.ReadOnly = True
        Me.seccion.Visible = False
        '
        'padrePP
        '
        Me.padrePP.DataPropertyName = "padrePP"
        Me.padrePP.HeaderText = "padrePP"
        Me.padrePP.Name = "padrePP"
        Me.padrePP.ReadOnly = True
        Me.padrePP.Visible = False
        '
        'codigoPP
        '
        Me.codigoPP.DataPropertyName = "codigoPP"
        Me.codigoPP.HeaderText = "codigoPP"
        Me.codigoPP.Name = "codigoPP"
        Me.codigoPP.ReadOnly = True
        Me.codigoPP.Visible = False
        '
        'ident
        '
        Me.ident.DataPropertyName = "ident"
        Me.ident.HeaderText = "ident"
        Me.ident.Name = "ident"
        Me.ident.ReadOnly = True
        Me.ident.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 500)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Costo de Producción Planeado"
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'FrmCto01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 640)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmCto01"
        Me.Text = "FRM_RepCostos"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbMBusqueda.ResumeLayout(False)
        Me.gpbMBusqueda.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvRepCostoMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents gpbMBusqueda As System.Windows.Forms.GroupBox
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtOP As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents dgvRepCostoMP As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtCosPPlan As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtCosPReal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents producto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ordenprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_cli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_ent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_ini As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_fin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents totalprodpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRODUCIR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents salida_act As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ccostoes01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoTotPlan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostoTotAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCANCELADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents salida_actF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents padrePP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoPP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ident As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
