Namespace COMERCIAL
Partial Class FrmIng01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIng01))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.l3 = New System.Windows.Forms.Panel
        Me.l6 = New System.Windows.Forms.Panel
        Me.l5 = New System.Windows.Forms.Panel
        Me.txtLineasP = New System.Windows.Forms.TextBox
        Me.l7 = New System.Windows.Forms.Panel
        Me.l8 = New System.Windows.Forms.Panel
        Me.pnlContCondiciones = New System.Windows.Forms.Panel
        Me.lblunidad = New System.Windows.Forms.Label
        Me.txtPesoUnitario = New System.Windows.Forms.TextBox
        Me.cboUnidadP = New System.Windows.Forms.ComboBox
        Me.txtRangoD = New System.Windows.Forms.TextBox
        Me.txtPesoColada = New System.Windows.Forms.TextBox
        Me.txtRH = New System.Windows.Forms.TextBox
        Me.cboProcesos = New System.Windows.Forms.ComboBox
        Me.cmdF3M = New System.Windows.Forms.Button
        Me.l13 = New System.Windows.Forms.Panel
        Me.txtNombreM = New System.Windows.Forms.TextBox
        Me.l12 = New System.Windows.Forms.Panel
        Me.txtCodigoM = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtIdMolde = New System.Windows.Forms.TextBox
        Me.chkDuplicaEstruc = New System.Windows.Forms.CheckBox
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.txtcve_Molde = New System.Windows.Forms.TextBox
        Me.chkBEstruc = New System.Windows.Forms.CheckBox
        Me.txtIdProd = New System.Windows.Forms.TextBox
        Me.pnlBuscaProd = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtNombreP = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cmdF3P = New System.Windows.Forms.Button
        Me.txtCodigoP = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lstEstructuras = New System.Windows.Forms.ListBox
        Me.l4 = New System.Windows.Forms.Panel
        Me.txtNivelOptimo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.grdContDatos = New System.Windows.Forms.DataGridView
        Me.grdMP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdNombreMP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdSeccion = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.grdComp_mt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdUnidad = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.grdidunidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdcodigo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdProducto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdidprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.intGravado = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Padre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RetirarMP = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NivelOp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cTipoServ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cFormula = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlEstructura = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.TxtCantidad = New System.Windows.Forms.TextBox
        Me.CboUnidad = New System.Windows.Forms.ComboBox
        Me.CboSeccion = New System.Windows.Forms.ComboBox
        Me.chkRetirarEmp = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtNombreMP = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdF3MP = New System.Windows.Forms.Button
        Me.TxtCodigoMP = New System.Windows.Forms.TextBox
        Me.bkwEstructura = New System.ComponentModel.BackgroundWorker
        Me.pnlArchivos = New System.Windows.Forms.Panel
        Me.Label67 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.Mensajes = New System.Windows.Forms.Label
        Me.picMsj = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.tlsMenu = New System.Windows.Forms.ToolStrip
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton
        Me.tstAgregar = New System.Windows.Forms.ToolStripButton
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.tstAsociar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TstEstruc = New System.Windows.Forms.ToolStripButton
        Me.tstAdjuntar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.chkEstructuraExistente = New System.Windows.Forms.CheckBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtValidar = New System.Windows.Forms.TextBox
        Me.txtidMP = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnAgregar = New System.Windows.Forms.Button
        Me.PnlEstructuraMult = New System.Windows.Forms.Panel
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvEstruturaMulti = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlServicios = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.lblServicio = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUnidad = New System.Windows.Forms.TextBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCantidadServ = New System.Windows.Forms.TextBox
        Me.txtIdProdServ = New System.Windows.Forms.TextBox
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMonto = New System.Windows.Forms.TextBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.btnConcepto = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtUnidMed = New System.Windows.Forms.TextBox
        Me.TxtDescrip = New System.Windows.Forms.TextBox
        Me.txtCodMon = New System.Windows.Forms.TextBox
        Me.rdbProduccion = New System.Windows.Forms.RadioButton
        Me.rdbComercial = New System.Windows.Forms.RadioButton
        Me.btnServicio = New System.Windows.Forms.Button
        Me.btnServicio2 = New System.Windows.Forms.Button
        Me.TreeGridView1 = New AdvancedDataGridView.TreeGridView
        Me.cCodigo = New AdvancedDataGridView.TreeGridColumn
        Me.cDescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlValores = New System.Windows.Forms.Panel
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblIgual10 = New System.Windows.Forms.Label
        Me.lblIgual09 = New System.Windows.Forms.Label
        Me.lblIgual07 = New System.Windows.Forms.Label
        Me.lblIgual08 = New System.Windows.Forms.Label
        Me.lblIgual06 = New System.Windows.Forms.Label
        Me.lblIgual05 = New System.Windows.Forms.Label
        Me.lblIgual04 = New System.Windows.Forms.Label
        Me.lblIgual03 = New System.Windows.Forms.Label
        Me.lblIgual02 = New System.Windows.Forms.Label
        Me.lblIgual01 = New System.Windows.Forms.Label
        Me.lblVal10 = New System.Windows.Forms.Label
        Me.lblVal09 = New System.Windows.Forms.Label
        Me.lblVal08 = New System.Windows.Forms.Label
        Me.lblVal07 = New System.Windows.Forms.Label
        Me.lblVal06 = New System.Windows.Forms.Label
        Me.txtVal10 = New System.Windows.Forms.TextBox
        Me.txtVal09 = New System.Windows.Forms.TextBox
        Me.txtVal08 = New System.Windows.Forms.TextBox
        Me.txtVal07 = New System.Windows.Forms.TextBox
        Me.txtVal06 = New System.Windows.Forms.TextBox
        Me.txtVal05 = New System.Windows.Forms.TextBox
        Me.txtVal04 = New System.Windows.Forms.TextBox
        Me.txtVal03 = New System.Windows.Forms.TextBox
        Me.txtVal02 = New System.Windows.Forms.TextBox
        Me.lblVal05 = New System.Windows.Forms.Label
        Me.lblVal04 = New System.Windows.Forms.Label
        Me.txtVal01 = New System.Windows.Forms.TextBox
        Me.lblVal03 = New System.Windows.Forms.Label
        Me.lblVal02 = New System.Windows.Forms.Label
        Me.lblVal01 = New System.Windows.Forms.Label
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label33 = New System.Windows.Forms.Label
        Me.pnlBuscaProd.SuspendLayout()
        CType(Me.grdContDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEstructura.SuspendLayout()
        Me.pnlArchivos.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMsj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.tlsMenu.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlEstructuraMult.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvEstruturaMulti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlServicios.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlValores.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(655, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "RH"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(1030, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Lineas Prod."
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(782, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "PesoUnitario"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(896, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "P. Merma"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(883, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 12)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Rango Desv."
        Me.Label10.Visible = False
        '
        'l3
        '
        Me.l3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l3.Location = New System.Drawing.Point(754, 81)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(425, 2)
        Me.l3.TabIndex = 25
        Me.l3.Visible = False
        '
        'l6
        '
        Me.l6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l6.Location = New System.Drawing.Point(881, 57)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(298, 26)
        Me.l6.TabIndex = 22
        Me.l6.Visible = False
        '
        'l5
        '
        Me.l5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l5.Location = New System.Drawing.Point(1104, 10)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(75, 22)
        Me.l5.TabIndex = 25
        Me.l5.Visible = False
        '
        'txtLineasP
        '
        Me.txtLineasP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtLineasP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLineasP.Location = New System.Drawing.Point(1106, 62)
        Me.txtLineasP.Name = "txtLineasP"
        Me.txtLineasP.Size = New System.Drawing.Size(73, 16)
        Me.txtLineasP.TabIndex = 7
        Me.txtLineasP.Text = "0"
        Me.txtLineasP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLineasP.Visible = False
        '
        'l7
        '
        Me.l7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l7.Location = New System.Drawing.Point(1027, 82)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(152, 26)
        Me.l7.TabIndex = 27
        Me.l7.Visible = False
        '
        'l8
        '
        Me.l8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l8.Location = New System.Drawing.Point(746, 112)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(433, 428)
        Me.l8.TabIndex = 29
        Me.l8.Visible = False
        '
        'pnlContCondiciones
        '
        Me.pnlContCondiciones.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlContCondiciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlContCondiciones.Location = New System.Drawing.Point(593, 60)
        Me.pnlContCondiciones.Name = "pnlContCondiciones"
        Me.pnlContCondiciones.Size = New System.Drawing.Size(1005, 483)
        Me.pnlContCondiciones.TabIndex = 30
        Me.pnlContCondiciones.Visible = False
        '
        'lblunidad
        '
        Me.lblunidad.AutoSize = True
        Me.lblunidad.BackColor = System.Drawing.Color.Transparent
        Me.lblunidad.Location = New System.Drawing.Point(375, 29)
        Me.lblunidad.Name = "lblunidad"
        Me.lblunidad.Size = New System.Drawing.Size(83, 12)
        Me.lblunidad.TabIndex = 42
        Me.lblunidad.Text = "Unidad"
        '
        'txtPesoUnitario
        '
        Me.txtPesoUnitario.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtPesoUnitario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesoUnitario.Location = New System.Drawing.Point(877, 39)
        Me.txtPesoUnitario.Name = "txtPesoUnitario"
        Me.txtPesoUnitario.Size = New System.Drawing.Size(107, 16)
        Me.txtPesoUnitario.TabIndex = 27
        Me.txtPesoUnitario.Text = "0"
        Me.txtPesoUnitario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPesoUnitario.Visible = False
        '
        'cboUnidadP
        '
        Me.cboUnidadP.DisplayMember = "CnombreU01"
        Me.cboUnidadP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnidadP.Enabled = False
        Me.cboUnidadP.Location = New System.Drawing.Point(420, 25)
        Me.cboUnidadP.Name = "cboUnidadP"
        Me.cboUnidadP.Size = New System.Drawing.Size(89, 19)
        Me.cboUnidadP.TabIndex = 22
        Me.cboUnidadP.ValueMember = "Cidunidad"
        '
        'txtRangoD
        '
        Me.txtRangoD.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtRangoD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRangoD.Location = New System.Drawing.Point(890, 8)
        Me.txtRangoD.Name = "txtRangoD"
        Me.txtRangoD.Size = New System.Drawing.Size(192, 20)
        Me.txtRangoD.TabIndex = 3
        Me.txtRangoD.Text = "0"
        Me.txtRangoD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRangoD.Visible = False
        '
        'txtPesoColada
        '
        Me.txtPesoColada.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtPesoColada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPesoColada.Location = New System.Drawing.Point(751, 107)
        Me.txtPesoColada.Name = "txtPesoColada"
        Me.txtPesoColada.Size = New System.Drawing.Size(107, 16)
        Me.txtPesoColada.TabIndex = 29
        Me.txtPesoColada.Text = "0"
        Me.txtPesoColada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPesoColada.Visible = False
        '
        'txtRH
        '
        Me.txtRH.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtRH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRH.Location = New System.Drawing.Point(652, 60)
        Me.txtRH.Name = "txtRH"
        Me.txtRH.Size = New System.Drawing.Size(94, 16)
        Me.txtRH.TabIndex = 17
        Me.txtRH.Text = "0"
        Me.txtRH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRH.Visible = False
        '
        'cboProcesos
        '
        Me.cboProcesos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboProcesos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboProcesos.DisplayMember = "Nombre"
        Me.cboProcesos.DropDownWidth = 199
        Me.cboProcesos.Location = New System.Drawing.Point(1010, 528)
        Me.cboProcesos.MaxDropDownItems = 18
        Me.cboProcesos.Name = "cboProcesos"
        Me.cboProcesos.Size = New System.Drawing.Size(159, 20)
        Me.cboProcesos.TabIndex = 31
        Me.cboProcesos.ValueMember = "Clave"
        '
        'cmdF3M
        '
        Me.cmdF3M.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3M.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3M.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3M.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3M.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3M.Location = New System.Drawing.Point(705, 110)
        Me.cmdF3M.Name = "cmdF3M"
        Me.cmdF3M.Size = New System.Drawing.Size(29, 23)
        Me.cmdF3M.TabIndex = 7
        Me.cmdF3M.Text = "F3"
        Me.cmdF3M.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdF3M.UseVisualStyleBackColor = False
        '
        'l13
        '
        Me.l13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l13.Location = New System.Drawing.Point(487, 70)
        Me.l13.Name = "l13"
        Me.l13.Size = New System.Drawing.Size(599, 2)
        Me.l13.TabIndex = 6
        '
        'txtNombreM
        '
        Me.txtNombreM.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombreM.Enabled = False
        Me.txtNombreM.Location = New System.Drawing.Point(752, 111)
        Me.txtNombreM.Name = "txtNombreM"
        Me.txtNombreM.Size = New System.Drawing.Size(334, 20)
        Me.txtNombreM.TabIndex = 23
        '
        'l12
        '
        Me.l12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l12.Location = New System.Drawing.Point(490, 106)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(576, 2)
        Me.l12.TabIndex = 3
        '
        'txtCodigoM
        '
        Me.txtCodigoM.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigoM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoM.Location = New System.Drawing.Point(545, 111)
        Me.txtCodigoM.Name = "txtCodigoM"
        Me.txtCodigoM.Size = New System.Drawing.Size(156, 20)
        Me.txtCodigoM.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(440, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Operación"
        '
        'txtIdMolde
        '
        Me.txtIdMolde.Enabled = False
        Me.txtIdMolde.Location = New System.Drawing.Point(653, 90)
        Me.txtIdMolde.Name = "txtIdMolde"
        Me.txtIdMolde.Size = New System.Drawing.Size(134, 20)
        Me.txtIdMolde.TabIndex = 13
        Me.txtIdMolde.Visible = False
        '
        'chkDuplicaEstruc
        '
        Me.chkDuplicaEstruc.AutoSize = True
        Me.chkDuplicaEstruc.BackColor = System.Drawing.Color.Transparent
        Me.chkDuplicaEstruc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDuplicaEstruc.Location = New System.Drawing.Point(754, 578)
        Me.chkDuplicaEstruc.Name = "chkDuplicaEstruc"
        Me.chkDuplicaEstruc.Size = New System.Drawing.Size(141, 19)
        Me.chkDuplicaEstruc.TabIndex = 37
        Me.chkDuplicaEstruc.Text = "Duplicar Estructura"
        Me.chkDuplicaEstruc.UseVisualStyleBackColor = False
        '
        'txtCodigo
        '
        Me.txtCodigo.Enabled = False
        Me.txtCodigo.Location = New System.Drawing.Point(404, 88)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(222, 20)
        Me.txtCodigo.TabIndex = 20
        Me.txtCodigo.Visible = False
        '
        'txtcve_Molde
        '
        Me.txtcve_Molde.Enabled = False
        Me.txtcve_Molde.Location = New System.Drawing.Point(488, 37)
        Me.txtcve_Molde.Name = "txtcve_Molde"
        Me.txtcve_Molde.Size = New System.Drawing.Size(210, 20)
        Me.txtcve_Molde.TabIndex = 9
        Me.txtcve_Molde.Visible = False
        '
        'chkBEstruc
        '
        Me.chkBEstruc.AutoSize = True
        Me.chkBEstruc.BackColor = System.Drawing.Color.Transparent
        Me.chkBEstruc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkBEstruc.Location = New System.Drawing.Point(627, 82)
        Me.chkBEstruc.Name = "chkBEstruc"
        Me.chkBEstruc.Size = New System.Drawing.Size(117, 19)
        Me.chkBEstruc.TabIndex = 15
        Me.chkBEstruc.Text = "Eliminar Estructura"
        Me.chkBEstruc.UseVisualStyleBackColor = False
        Me.chkBEstruc.Visible = False
        '
        'txtIdProd
        '
        Me.txtIdProd.Enabled = False
        Me.txtIdProd.Location = New System.Drawing.Point(582, 28)
        Me.txtIdProd.Name = "txtIdProd"
        Me.txtIdProd.Size = New System.Drawing.Size(28, 20)
        Me.txtIdProd.TabIndex = 21
        Me.txtIdProd.Visible = False
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.lblunidad)
        Me.pnlBuscaProd.Controls.Add(Me.Label20)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtNombreP)
        Me.pnlBuscaProd.Controls.Add(Me.cboUnidadP)
        Me.pnlBuscaProd.Controls.Add(Me.Panel5)
        Me.pnlBuscaProd.Controls.Add(Me.cmdF3P)
        Me.pnlBuscaProd.Controls.Add(Me.txtCodigoP)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(210, 12)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(633, 50)
        Me.pnlBuscaProd.TabIndex = 42
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(375, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 12)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Código"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(644, 13)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1, 21)
        Me.Panel4.TabIndex = 4
        '
        'txtNombreP
        '
        Me.txtNombreP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNombreP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombreP.Enabled = False
        Me.txtNombreP.Location = New System.Drawing.Point(420, 3)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.Size = New System.Drawing.Size(200, 20)
        Me.txtNombreP.TabIndex = 9
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(370, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(115, 23)
        Me.Panel5.TabIndex = 3
        '
        'cmdF3P
        '
        Me.cmdF3P.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3P.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3P.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3P.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3P.Location = New System.Drawing.Point(330, 8)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(37, 20)
        Me.cmdF3P.TabIndex = 7
        Me.cmdF3P.Text = "F3"
        Me.cmdF3P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdF3P.UseVisualStyleBackColor = False
        '
        'txtCodigoP
        '
        Me.txtCodigoP.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCodigoP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigoP.Location = New System.Drawing.Point(95, 8)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(237, 20)
        Me.txtCodigoP.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(8, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 12)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Producto"
        '
        'lstEstructuras
        '
        Me.lstEstructuras.DisplayMember = "codigo_m"
        Me.lstEstructuras.FormattingEnabled = True
        Me.lstEstructuras.Location = New System.Drawing.Point(31, 73)
        Me.lstEstructuras.Name = "lstEstructuras"
        Me.lstEstructuras.Size = New System.Drawing.Size(115, 433)
        Me.lstEstructuras.TabIndex = 24
        Me.lstEstructuras.ValueMember = "codigo_m"
        '
        'l4
        '
        Me.l4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l4.Location = New System.Drawing.Point(498, 63)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(578, 2)
        Me.l4.TabIndex = 34
        '
        'txtNivelOptimo
        '
        Me.txtNivelOptimo.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNivelOptimo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNivelOptimo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNivelOptimo.Location = New System.Drawing.Point(961, 132)
        Me.txtNivelOptimo.Name = "txtNivelOptimo"
        Me.txtNivelOptimo.Size = New System.Drawing.Size(59, 16)
        Me.txtNivelOptimo.TabIndex = 29
        Me.txtNivelOptimo.Text = "1"
        Me.txtNivelOptimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(851, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Nivel Optimo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(498, 532)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 12)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Proceso de Producción"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(811, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(116, 12)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Estructura existente"
        '
        'grdContDatos
        '
        Me.grdContDatos.AllowUserToAddRows = False
        Me.grdContDatos.AllowUserToDeleteRows = False
        Me.grdContDatos.AllowUserToResizeColumns = False
        Me.grdContDatos.AllowUserToResizeRows = False
        Me.grdContDatos.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdContDatos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdContDatos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdContDatos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdMP, Me.grdNombreMP, Me.grdSeccion, Me.grdComp_mt, Me.grdUnidad, Me.grdidunidad, Me.grdCantidad, Me.grdcodigo, Me.grdProducto, Me.grdidprodu01, Me.intGravado, Me.Padre, Me.RetirarMP, Me.NivelOp, Me.cTipoServ, Me.cFormula})
        Me.grdContDatos.Location = New System.Drawing.Point(160, 205)
        Me.grdContDatos.MultiSelect = False
        Me.grdContDatos.Name = "grdContDatos"
        Me.grdContDatos.RowHeadersVisible = False
        Me.grdContDatos.RowHeadersWidth = 26
        Me.grdContDatos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContDatos.Size = New System.Drawing.Size(580, 370)
        Me.grdContDatos.TabIndex = 33
        '
        'grdMP
        '
        Me.grdMP.Frozen = True
        Me.grdMP.HeaderText = "Elemento"
        Me.grdMP.Name = "grdMP"
        '
        'grdNombreMP
        '
        Me.grdNombreMP.Frozen = True
        Me.grdNombreMP.HeaderText = "Descripción"
        Me.grdNombreMP.Name = "grdNombreMP"
        Me.grdNombreMP.ReadOnly = True
        Me.grdNombreMP.Width = 175
        '
        'grdSeccion
        '
        Me.grdSeccion.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.grdSeccion.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grdSeccion.Frozen = True
        Me.grdSeccion.HeaderText = "Sección"
        Me.grdSeccion.Name = "grdSeccion"
        Me.grdSeccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSeccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.grdSeccion.Width = 103
        '
        'grdComp_mt
        '
        Me.grdComp_mt.HeaderText = "Comp_mt"
        Me.grdComp_mt.Name = "grdComp_mt"
        Me.grdComp_mt.ReadOnly = True
        Me.grdComp_mt.Visible = False
        Me.grdComp_mt.Width = 73
        '
        'grdUnidad
        '
        Me.grdUnidad.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.grdUnidad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.grdUnidad.HeaderText = "Unidad"
        Me.grdUnidad.Name = "grdUnidad"
        Me.grdUnidad.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdUnidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.grdUnidad.Width = 87
        '
        'grdidunidad
        '
        Me.grdidunidad.HeaderText = "idunidad"
        Me.grdidunidad.Name = "grdidunidad"
        Me.grdidunidad.ReadOnly = True
        Me.grdidunidad.Visible = False
        Me.grdidunidad.Width = 60
        '
        'grdCantidad
        '
        Me.grdCantidad.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N6"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.grdCantidad.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdCantidad.HeaderText = "Cantidad"
        Me.grdCantidad.MaxInputLength = 22
        Me.grdCantidad.Name = "grdCantidad"
        '
        'grdcodigo
        '
        Me.grdcodigo.HeaderText = "codigo"
        Me.grdcodigo.Name = "grdcodigo"
        Me.grdcodigo.Visible = False
        '
        'grdProducto
        '
        Me.grdProducto.HeaderText = "Producto"
        Me.grdProducto.Name = "grdProducto"
        Me.grdProducto.Visible = False
        '
        'grdidprodu01
        '
        Me.grdidprodu01.HeaderText = "idprodu01"
        Me.grdidprodu01.Name = "grdidprodu01"
        Me.grdidprodu01.Visible = False
        '
        'intGravado
        '
        Me.intGravado.HeaderText = "Gravado"
        Me.intGravado.Name = "intGravado"
        Me.intGravado.Visible = False
        '
        'Padre
        '
        Me.Padre.HeaderText = "Padre"
        Me.Padre.Name = "Padre"
        Me.Padre.Visible = False
        '
        'RetirarMP
        '
        Me.RetirarMP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RetirarMP.DefaultCellStyle = DataGridViewCellStyle2
        Me.RetirarMP.FalseValue = ""
        Me.RetirarMP.HeaderText = "RetirarMP"
        Me.RetirarMP.IndeterminateValue = ""
        Me.RetirarMP.Name = "RetirarMP"
        Me.RetirarMP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RetirarMP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.RetirarMP.TrueValue = ""
        Me.RetirarMP.Visible = False
        '
        'NivelOp
        '
        Me.NivelOp.HeaderText = "NivelOptimo"
        Me.NivelOp.Name = "NivelOp"
        Me.NivelOp.Visible = False
        '
        'cTipoServ
        '
        Me.cTipoServ.HeaderText = "TipoServ"
        Me.cTipoServ.Name = "cTipoServ"
        Me.cTipoServ.Visible = False
        '
        'cFormula
        '
        Me.cFormula.HeaderText = "Formula"
        Me.cFormula.Name = "cFormula"
        Me.cFormula.Visible = False
        '
        'pnlEstructura
        '
        Me.pnlEstructura.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlEstructura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEstructura.Controls.Add(Me.Panel7)
        Me.pnlEstructura.Controls.Add(Me.TxtCantidad)
        Me.pnlEstructura.Controls.Add(Me.CboUnidad)
        Me.pnlEstructura.Controls.Add(Me.CboSeccion)
        Me.pnlEstructura.Controls.Add(Me.chkRetirarEmp)
        Me.pnlEstructura.Controls.Add(Me.Panel3)
        Me.pnlEstructura.Controls.Add(Me.TxtNombreMP)
        Me.pnlEstructura.Controls.Add(Me.Panel2)
        Me.pnlEstructura.Controls.Add(Me.cmdF3MP)
        Me.pnlEstructura.Controls.Add(Me.TxtCodigoMP)
        Me.pnlEstructura.Location = New System.Drawing.Point(678, 87)
        Me.pnlEstructura.Name = "pnlEstructura"
        Me.pnlEstructura.Size = New System.Drawing.Size(679, 39)
        Me.pnlEstructura.TabIndex = 39
        Me.pnlEstructura.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(541, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(2, 33)
        Me.Panel7.TabIndex = 30
        '
        'TxtCantidad
        '
        Me.TxtCantidad.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtCantidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCantidad.Location = New System.Drawing.Point(425, 11)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(117, 20)
        Me.TxtCantidad.TabIndex = 7
        Me.TxtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CboUnidad
        '
        Me.CboUnidad.DisplayMember = "CnombreU01"
        Me.CboUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUnidad.Location = New System.Drawing.Point(218, 10)
        Me.CboUnidad.Name = "CboUnidad"
        Me.CboUnidad.Size = New System.Drawing.Size(165, 19)
        Me.CboUnidad.TabIndex = 2
        Me.CboUnidad.ValueMember = "Cidunidad"
        '
        'CboSeccion
        '
        Me.CboSeccion.DisplayMember = "clave"
        Me.CboSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSeccion.Location = New System.Drawing.Point(1269, 13)
        Me.CboSeccion.Name = "CboSeccion"
        Me.CboSeccion.Size = New System.Drawing.Size(170, 21)
        Me.CboSeccion.TabIndex = 13
        Me.CboSeccion.ValueMember = "ident"
        '
        'chkRetirarEmp
        '
        Me.chkRetirarEmp.Location = New System.Drawing.Point(570, 5)
        Me.chkRetirarEmp.Name = "chkRetirarEmp"
        Me.chkRetirarEmp.Size = New System.Drawing.Size(90, 27)
        Me.chkRetirarEmp.TabIndex = 23
        Me.chkRetirarEmp.Text = "RetirarMP"
        Me.chkRetirarEmp.UseVisualStyleBackColor = False
        Me.chkRetirarEmp.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(40, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(7, 33)
        Me.Panel3.TabIndex = 1
        '
        'TxtNombreMP
        '
        Me.TxtNombreMP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtNombreMP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNombreMP.Enabled = False
        Me.TxtNombreMP.Location = New System.Drawing.Point(48, 11)
        Me.TxtNombreMP.Name = "TxtNombreMP"
        Me.TxtNombreMP.Size = New System.Drawing.Size(166, 20)
        Me.TxtNombreMP.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(212, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 23)
        Me.Panel2.TabIndex = 3
        '
        'cmdF3MP
        '
        Me.cmdF3MP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdF3MP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdF3MP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmdF3MP.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.cmdF3MP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdF3MP.Location = New System.Drawing.Point(389, 9)
        Me.cmdF3MP.Name = "cmdF3MP"
        Me.cmdF3MP.Size = New System.Drawing.Size(35, 22)
        Me.cmdF3MP.TabIndex = 6
        Me.cmdF3MP.Text = "F3"
        Me.cmdF3MP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdF3MP.UseVisualStyleBackColor = False
        '
        'TxtCodigoMP
        '
        Me.TxtCodigoMP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TxtCodigoMP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCodigoMP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodigoMP.Location = New System.Drawing.Point(-203, 6)
        Me.TxtCodigoMP.Name = "TxtCodigoMP"
        Me.TxtCodigoMP.Size = New System.Drawing.Size(89, 20)
        Me.TxtCodigoMP.TabIndex = 6
        '
        'pnlArchivos
        '
        Me.pnlArchivos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlArchivos.Controls.Add(Me.Label67)
        Me.pnlArchivos.Controls.Add(Me.Button5)
        Me.pnlArchivos.Controls.Add(Me.ListView1)
        Me.pnlArchivos.Location = New System.Drawing.Point(366, 559)
        Me.pnlArchivos.Name = "pnlArchivos"
        Me.pnlArchivos.Size = New System.Drawing.Size(376, 341)
        Me.pnlArchivos.TabIndex = 117
        Me.pnlArchivos.Visible = False
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label67.Location = New System.Drawing.Point(7, 9)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(333, 25)
        Me.Label67.TabIndex = 5
        Me.Label67.Text = "Doctos Adjuntos <Supr...(Elim)>"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button5.Location = New System.Drawing.Point(310, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(7, 19)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "X"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(1, 25)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(373, 311)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "mas.png")
        Me.ImageList1.Images.SetKeyName(1, "menos.png")
        '
        'pnlMsg
        '
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.picMsj)
        Me.pnlMsg.Location = New System.Drawing.Point(790, 31)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(389, 25)
        Me.pnlMsg.TabIndex = 26
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mensajes.Location = New System.Drawing.Point(20, 6)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(69, 12)
        Me.Mensajes.TabIndex = 1
        '
        'picMsj
        '
        Me.picMsj.BackColor = System.Drawing.Color.Transparent
        Me.picMsj.Image = My.Resources.Resources.information_white
        Me.picMsj.Location = New System.Drawing.Point(3, -9)
        Me.picMsj.Name = "picMsj"
        Me.picMsj.Size = New System.Drawing.Size(27, 43)
        Me.picMsj.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMsj.TabIndex = 3
        Me.picMsj.TabStop = False
        Me.picMsj.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.BarraM
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel6.Controls.Add(Me.tlsMenu)
        Me.Panel6.Location = New System.Drawing.Point(189, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(963, 56)
        Me.Panel6.TabIndex = 25
        '
        'tlsMenu
        '
        Me.tlsMenu.AllowItemReorder = True
        Me.tlsMenu.AutoSize = False
        Me.tlsMenu.BackColor = System.Drawing.Color.Transparent
        Me.tlsMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tlsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsMenu.ImageScalingSize = New System.Drawing.Size(50, 50)
        Me.tlsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.tstAgregar, Me.tstGuardar, Me.tstEliminar, Me.ToolStripButton1, Me.tstAsociar, Me.ToolStripSeparator1, Me.TstEstruc, Me.tstAdjuntar, Me.ToolStripSeparator2, Me.tstSalir})
        Me.tlsMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.tlsMenu.Location = New System.Drawing.Point(2, 6)
        Me.tlsMenu.Name = "tlsMenu"
        Me.tlsMenu.Size = New System.Drawing.Size(960, 50)
        Me.tlsMenu.TabIndex = 1
        Me.tlsMenu.TabStop = True
        Me.tlsMenu.Text = "ToolStrip1"
        '
        'tstNuevo
        '
        Me.tstNuevo.BackColor = System.Drawing.Color.Transparent
        Me.tstNuevo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstNuevo.Image = My.Resources.Resources.nuevo1
        Me.tstNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Size = New System.Drawing.Size(50, 47)
        Me.tstNuevo.Text = "Nuevo"
        Me.tstNuevo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tstNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstAgregar
        '
        Me.tstAgregar.BackColor = System.Drawing.Color.Transparent
        Me.tstAgregar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstAgregar.Image = My.Resources.Resources.NodoAgregar
        Me.tstAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAgregar.Name = "tstAgregar"
        Me.tstAgregar.Size = New System.Drawing.Size(43, 47)
        Me.tstAgregar.Text = "Agregar"
        Me.tstAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAgregar.Visible = False
        '
        'tstGuardar
        '
        Me.tstGuardar.BackColor = System.Drawing.Color.Transparent
        Me.tstGuardar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(51, 47)
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tstGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.NodoBorraElem
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(72, 47)
        Me.tstEliminar.Text = "Elim. Elemento"
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.NodoBorrar
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(76, 47)
        Me.ToolStripButton1.Text = "Elim. Estructura"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstAsociar
        '
        Me.tstAsociar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstAsociar.Image = My.Resources.Resources.moldeInt
        Me.tstAsociar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAsociar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAsociar.Name = "tstAsociar"
        Me.tstAsociar.Size = New System.Drawing.Size(38, 47)
        Me.tstAsociar.Text = "Asociar"
        Me.tstAsociar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tstAsociar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAsociar.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 47)
        '
        'TstEstruc
        '
        Me.TstEstruc.ForeColor = System.Drawing.SystemColors.InfoText
        Me.TstEstruc.Image = My.Resources.Resources.nodo
        Me.TstEstruc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TstEstruc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TstEstruc.Name = "TstEstruc"
        Me.TstEstruc.Size = New System.Drawing.Size(42, 47)
        Me.TstEstruc.Text = "Gráfico"
        Me.TstEstruc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.TstEstruc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstAdjuntar
        '
        Me.tstAdjuntar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstAdjuntar.Image = My.Resources.Resources.usb2
        Me.tstAdjuntar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAdjuntar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAdjuntar.Name = "tstAdjuntar"
        Me.tstAdjuntar.Size = New System.Drawing.Size(60, 47)
        Me.tstAdjuntar.Text = "Adjuntar"
        Me.tstAdjuntar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tstAdjuntar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 47)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(35, 47)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'chkEstructuraExistente
        '
        Me.chkEstructuraExistente.AutoSize = True
        Me.chkEstructuraExistente.BackColor = System.Drawing.Color.Transparent
        Me.chkEstructuraExistente.Enabled = False
        Me.chkEstructuraExistente.Location = New System.Drawing.Point(830, 17)
        Me.chkEstructuraExistente.Name = "chkEstructuraExistente"
        Me.chkEstructuraExistente.Size = New System.Drawing.Size(136, 19)
        Me.chkEstructuraExistente.TabIndex = 17
        Me.chkEstructuraExistente.Text = "EstructuraExistente"
        Me.chkEstructuraExistente.UseVisualStyleBackColor = False
        Me.chkEstructuraExistente.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.BackgroundImage = My.Resources.Resources.BarraI
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Controls.Add(Me.txtValidar)
        Me.Panel8.Location = New System.Drawing.Point(160, 578)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(167, 21)
        Me.Panel8.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-1040, -1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(233, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Elementos de la Estructura del producto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(45, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Validar Factor"
        Me.Label11.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Location = New System.Drawing.Point(-151, -11)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(316, 19)
        Me.Panel9.TabIndex = 29
        Me.Panel9.Visible = False
        '
        'txtValidar
        '
        Me.txtValidar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtValidar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtValidar.Location = New System.Drawing.Point(-3, 2)
        Me.txtValidar.Name = "txtValidar"
        Me.txtValidar.Size = New System.Drawing.Size(43, 16)
        Me.txtValidar.TabIndex = 3
        Me.txtValidar.Text = "0"
        Me.txtValidar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtValidar.Visible = False
        '
        'txtidMP
        '
        Me.txtidMP.Enabled = False
        Me.txtidMP.Location = New System.Drawing.Point(168, 103)
        Me.txtidMP.Name = "txtidMP"
        Me.txtidMP.Size = New System.Drawing.Size(24, 20)
        Me.txtidMP.TabIndex = 1
        Me.txtidMP.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Producto Padre en la estructura"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtPesoUnitario)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtRangoD)
        Me.Panel1.Controls.Add(Me.txtPesoColada)
        Me.Panel1.Controls.Add(Me.txtRH)
        Me.Panel1.Controls.Add(Me.lstEstructuras)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.l4)
        Me.Panel1.Controls.Add(Me.l8)
        Me.Panel1.Controls.Add(Me.cmdF3M)
        Me.Panel1.Controls.Add(Me.l7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.l5)
        Me.Panel1.Controls.Add(Me.txtNivelOptimo)
        Me.Panel1.Controls.Add(Me.txtLineasP)
        Me.Panel1.Controls.Add(Me.chkEstructuraExistente)
        Me.Panel1.Controls.Add(Me.l6)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cboProcesos)
        Me.Panel1.Controls.Add(Me.l3)
        Me.Panel1.Controls.Add(Me.l13)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtNombreM)
        Me.Panel1.Controls.Add(Me.txtIdMolde)
        Me.Panel1.Controls.Add(Me.l12)
        Me.Panel1.Controls.Add(Me.txtIdProd)
        Me.Panel1.Controls.Add(Me.txtCodigoM)
        Me.Panel1.Controls.Add(Me.txtcve_Molde)
        Me.Panel1.Controls.Add(Me.txtCodigo)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.pnlContCondiciones)
        Me.Panel1.Controls.Add(Me.pnlBuscaProd)
        Me.Panel1.Location = New System.Drawing.Point(3, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1176, 556)
        Me.Panel1.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(-489, -24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(277, 15)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Condiciones generales del Producto"
        Me.Label16.Visible = False
        '
        'btnAgregar
        '
        Me.btnAgregar.Image = My.Resources.Resources.NodoAgregar
        Me.btnAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregar.Location = New System.Drawing.Point(461, -5)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(125, 21)
        Me.btnAgregar.TabIndex = 3
        Me.btnAgregar.Text = "Agregar Elementos"
        Me.btnAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAgregar.UseVisualStyleBackColor = True
        Me.btnAgregar.Visible = False
        '
        'PnlEstructuraMult
        '
        Me.PnlEstructuraMult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlEstructuraMult.Controls.Add(Me.Panel17)
        Me.PnlEstructuraMult.Controls.Add(Me.GroupBox3)
        Me.PnlEstructuraMult.Location = New System.Drawing.Point(368, 170)
        Me.PnlEstructuraMult.Name = "PnlEstructuraMult"
        Me.PnlEstructuraMult.Size = New System.Drawing.Size(963, 295)
        Me.PnlEstructuraMult.TabIndex = 2
        Me.PnlEstructuraMult.Visible = False
        '
        'Panel17
        '
        Me.Panel17.AutoSize = True
        Me.Panel17.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Controls.Add(Me.Label47)
        Me.Panel17.Controls.Add(Me.ToolStrip6)
        Me.Panel17.Location = New System.Drawing.Point(14, 5)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(190, 21)
        Me.Panel17.TabIndex = 1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label47.Location = New System.Drawing.Point(-320, 1)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(67, 17)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Procesos"
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarMovEnl})
        Me.ToolStrip6.Location = New System.Drawing.Point(-176, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip6.Size = New System.Drawing.Size(366, 23)
        Me.ToolStrip6.TabIndex = 3
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'tsbAceptarMovEnl
        '
        Me.tsbAceptarMovEnl.Image = My.Resources.Resources.si
        Me.tsbAceptarMovEnl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbAceptarMovEnl.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAceptarMovEnl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarMovEnl.Name = "tsbAceptarMovEnl"
        Me.tsbAceptarMovEnl.Size = New System.Drawing.Size(92, 20)
        Me.tsbAceptarMovEnl.Text = "Aceptar"
        Me.tsbAceptarMovEnl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvEstruturaMulti)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(939, 260)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'dgvEstruturaMulti
        '
        Me.dgvEstruturaMulti.AllowUserToAddRows = False
        Me.dgvEstruturaMulti.AllowUserToDeleteRows = False
        Me.dgvEstruturaMulti.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvEstruturaMulti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEstruturaMulti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEstruturaMulti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEstruturaMulti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEstruturaMulti.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEstruturaMulti.Location = New System.Drawing.Point(5, 10)
        Me.dgvEstruturaMulti.Name = "dgvEstruturaMulti"
        Me.dgvEstruturaMulti.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEstruturaMulti.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEstruturaMulti.RowHeadersVisible = False
        Me.dgvEstruturaMulti.RowHeadersWidth = 26
        Me.dgvEstruturaMulti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEstruturaMulti.Size = New System.Drawing.Size(930, 227)
        Me.dgvEstruturaMulti.TabIndex = 41
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn14.HeaderText = "Proceso"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn15.HeaderText = "Nivel Optimo"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'pnlServicios
        '
        Me.pnlServicios.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlServicios.Controls.Add(Me.Panel11)
        Me.pnlServicios.Controls.Add(Me.GroupBox1)
        Me.pnlServicios.Location = New System.Drawing.Point(450, 104)
        Me.pnlServicios.Name = "pnlServicios"
        Me.pnlServicios.Size = New System.Drawing.Size(717, 485)
        Me.pnlServicios.TabIndex = 29
        Me.pnlServicios.Visible = False
        '
        'Panel11
        '
        Me.Panel11.AutoSize = True
        Me.Panel11.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel11.Controls.Add(Me.lblServicio)
        Me.Panel11.Controls.Add(Me.ToolStrip1)
        Me.Panel11.Location = New System.Drawing.Point(3, 10)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(398, 23)
        Me.Panel11.TabIndex = 17
        '
        'lblServicio
        '
        Me.lblServicio.AutoSize = True
        Me.lblServicio.BackColor = System.Drawing.Color.Transparent
        Me.lblServicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicio.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblServicio.Location = New System.Drawing.Point(250, 2)
        Me.lblServicio.Name = "lblServicio"
        Me.lblServicio.Size = New System.Drawing.Size(36, 17)
        Me.lblServicio.TabIndex = 0
        Me.lblServicio.Text = "Servicio"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(-81, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip1.Size = New System.Drawing.Size(242, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.si
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripButton2.Text = "Aceptar"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.cross
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripButton3.Text = "Cancelar"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Panel16)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtUnidad)
        Me.GroupBox1.Controls.Add(Me.Panel10)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCantidadServ)
        Me.GroupBox1.Controls.Add(Me.txtIdProdServ)
        Me.GroupBox1.Controls.Add(Me.Panel12)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMonto)
        Me.GroupBox1.Controls.Add(Me.Panel13)
        Me.GroupBox1.Controls.Add(Me.Panel14)
        Me.GroupBox1.Controls.Add(Me.Panel15)
        Me.GroupBox1.Controls.Add(Me.btnConcepto)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtUnidMed)
        Me.GroupBox1.Controls.Add(Me.TxtDescrip)
        Me.GroupBox1.Controls.Add(Me.txtCodMon)
        Me.GroupBox1.Controls.Add(Me.rdbProduccion)
        Me.GroupBox1.Controls.Add(Me.rdbComercial)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(695, 431)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(151, 440)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(399, 23)
        Me.Panel16.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Unidad"
        '
        'txtUnidad
        '
        Me.txtUnidad.BackColor = System.Drawing.SystemColors.Control
        Me.txtUnidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtUnidad.Location = New System.Drawing.Point(120, 145)
        Me.txtUnidad.Name = "txtUnidad"
        Me.txtUnidad.Size = New System.Drawing.Size(245, 21)
        Me.txtUnidad.TabIndex = 13
        Me.txtUnidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(423, 440)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(399, 23)
        Me.Panel10.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 178)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Monto"
        '
        'txtCantidadServ
        '
        Me.txtCantidadServ.BackColor = System.Drawing.SystemColors.Control
        Me.txtCantidadServ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCantidadServ.Location = New System.Drawing.Point(120, 175)
        Me.txtCantidadServ.Name = "txtCantidadServ"
        Me.txtCantidadServ.Size = New System.Drawing.Size(245, 21)
        Me.txtCantidadServ.TabIndex = 9
        Me.txtCantidadServ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIdProdServ
        '
        Me.txtIdProdServ.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtIdProdServ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIdProdServ.Location = New System.Drawing.Point(554, 55)
        Me.txtIdProdServ.Name = "txtIdProdServ"
        Me.txtIdProdServ.Size = New System.Drawing.Size(114, 20)
        Me.txtIdProdServ.TabIndex = 1
        Me.txtIdProdServ.Visible = False
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(383, 440)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(167, 30)
        Me.Panel12.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Costo Unitario"
        '
        'txtMonto
        '
        Me.txtMonto.BackColor = System.Drawing.SystemColors.Control
        Me.txtMonto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMonto.Enabled = False
        Me.txtMonto.Location = New System.Drawing.Point(120, 205)
        Me.txtMonto.Name = "txtMonto"
        Me.txtMonto.Size = New System.Drawing.Size(222, 20)
        Me.txtMonto.TabIndex = 10
        Me.txtMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(10, 440)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(281, 23)
        Me.Panel13.TabIndex = 3
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(579, 286)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(12, 22)
        Me.Panel14.TabIndex = 6
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(83, 264)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(172, 21)
        Me.Panel15.TabIndex = 3
        '
        'btnConcepto
        '
        Me.btnConcepto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConcepto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConcepto.Location = New System.Drawing.Point(220, 56)
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(82, 19)
        Me.btnConcepto.TabIndex = 5
        Me.btnConcepto.Text = "F3"
        Me.btnConcepto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConcepto.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Unidad Medida"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Descripción"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Código"
        '
        'TxtUnidMed
        '
        Me.TxtUnidMed.BackColor = System.Drawing.SystemColors.Control
        Me.TxtUnidMed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnidMed.Enabled = False
        Me.TxtUnidMed.Location = New System.Drawing.Point(120, 115)
        Me.TxtUnidMed.Name = "TxtUnidMed"
        Me.TxtUnidMed.Size = New System.Drawing.Size(222, 20)
        Me.TxtUnidMed.TabIndex = 19
        '
        'TxtDescrip
        '
        Me.TxtDescrip.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDescrip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDescrip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDescrip.Enabled = False
        Me.TxtDescrip.Location = New System.Drawing.Point(120, 85)
        Me.TxtDescrip.Name = "TxtDescrip"
        Me.TxtDescrip.Size = New System.Drawing.Size(480, 20)
        Me.TxtDescrip.TabIndex = 11
        '
        'txtCodMon
        '
        Me.txtCodMon.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodMon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCodMon.Location = New System.Drawing.Point(120, 55)
        Me.txtCodMon.Name = "txtCodMon"
        Me.txtCodMon.Size = New System.Drawing.Size(95, 21)
        Me.txtCodMon.TabIndex = 13
        '
        'rdbProduccion
        '
        Me.rdbProduccion.AutoSize = True
        Me.rdbProduccion.Checked = True
        Me.rdbProduccion.Location = New System.Drawing.Point(250, 20)
        Me.rdbProduccion.Name = "rdbProduccion"
        Me.rdbProduccion.Size = New System.Drawing.Size(184, 19)
        Me.rdbProduccion.TabIndex = 2
        Me.rdbProduccion.TabStop = True
        Me.rdbProduccion.Text = "LORLEREL i® PRODUCCION"
        Me.rdbProduccion.UseVisualStyleBackColor = True
        '
        'rdbComercial
        '
        Me.rdbComercial.AutoSize = True
        Me.rdbComercial.Location = New System.Drawing.Point(20, 20)
        Me.rdbComercial.Name = "rdbComercial"
        Me.rdbComercial.Size = New System.Drawing.Size(174, 19)
        Me.rdbComercial.TabIndex = 27
        Me.rdbComercial.Text = "LORLEREL i® COMERCIAL"
        Me.rdbComercial.UseVisualStyleBackColor = True
        '
        'btnServicio
        '
        Me.btnServicio.Image = My.Resources.Resources.cards_stack
        Me.btnServicio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnServicio.Location = New System.Drawing.Point(160, 178)
        Me.btnServicio.Name = "btnServicio"
        Me.btnServicio.Size = New System.Drawing.Size(232, 23)
        Me.btnServicio.TabIndex = 2
        Me.btnServicio.Text = "Serv. por orden"
        Me.btnServicio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnServicio.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnServicio.UseVisualStyleBackColor = True
        '
        'btnServicio2
        '
        Me.btnServicio2.Image = My.Resources.Resources.cards_stack
        Me.btnServicio2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnServicio2.Location = New System.Drawing.Point(400, 178)
        Me.btnServicio2.Name = "btnServicio2"
        Me.btnServicio2.Size = New System.Drawing.Size(214, 23)
        Me.btnServicio2.TabIndex = 2
        Me.btnServicio2.Text = "Serv. por unidad"
        Me.btnServicio2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnServicio2.UseVisualStyleBackColor = True
        '
        'TreeGridView1
        '
        Me.TreeGridView1.AllowUserToAddRows = True
        Me.TreeGridView1.AllowUserToDeleteRows = False
        Me.TreeGridView1.AllowUserToResizeColumns = True
        Me.TreeGridView1.AllowUserToResizeRows = True
        Me.TreeGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.TreeGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.TreeGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TreeGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodigo, Me.cDescrip})
        Me.TreeGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.TreeGridView1.ImageList = Me.ImageList2
        Me.TreeGridView1.Location = New System.Drawing.Point(748, 200)
        Me.TreeGridView1.Name = "TreeGridView1"
        Me.TreeGridView1.RowHeadersVisible = False
        Me.TreeGridView1.RowHeadersWidth = 21
        Me.TreeGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.TreeGridView1.Size = New System.Drawing.Size(428, 370)
        Me.TreeGridView1.TabIndex = 41
        '
        'cCodigo
        '
        Me.cCodigo.DefaultNodeImage = Nothing
        Me.cCodigo.HeaderText = "Código"
        Me.cCodigo.Name = "cCodigo"
        Me.cCodigo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'cDescrip
        '
        Me.cDescrip.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.cDescrip.HeaderText = "Descripción"
        Me.cDescrip.Name = "cDescrip"
        Me.cDescrip.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cDescrip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "jar.png")
        Me.ImageList2.Images.SetKeyName(1, "configuracion.png")
        Me.ImageList2.Images.SetKeyName(2, "VICE01D.ICO")
        Me.ImageList2.Images.SetKeyName(3, "SCREW00A.ICO")
        Me.ImageList2.Images.SetKeyName(4, "flask.png")
        Me.ImageList2.Images.SetKeyName(5, "COGS02C.ICO")
        Me.ImageList2.Images.SetKeyName(6, "box-label.png")
        Me.ImageList2.Images.SetKeyName(7, "Calc 1.ico")
        Me.ImageList2.Images.SetKeyName(8, "1262723459.png")
        Me.ImageList2.Images.SetKeyName(9, "industria.png")
        Me.ImageList2.Images.SetKeyName(10, "flask-empty.png")
        Me.ImageList2.Images.SetKeyName(11, "car-red.png")
        Me.ImageList2.Images.SetKeyName(12, "cog.png")
        Me.ImageList2.Images.SetKeyName(13, "kde6.png")
        Me.ImageList2.Images.SetKeyName(14, "Run.png")
        Me.ImageList2.Images.SetKeyName(15, "DRILL01C.ICO")
        '
        'pnlValores
        '
        Me.pnlValores.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlValores.Controls.Add(Me.Panel19)
        Me.pnlValores.Controls.Add(Me.GroupBox2)
        Me.pnlValores.Location = New System.Drawing.Point(672, 47)
        Me.pnlValores.Name = "pnlValores"
        Me.pnlValores.Size = New System.Drawing.Size(431, 510)
        Me.pnlValores.TabIndex = 30
        Me.pnlValores.Visible = False
        '
        'Panel19
        '
        Me.Panel19.AutoSize = True
        Me.Panel19.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel19.Controls.Add(Me.Label22)
        Me.Panel19.Controls.Add(Me.ToolStrip2)
        Me.Panel19.Location = New System.Drawing.Point(417, 10)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1003, 44)
        Me.Panel19.TabIndex = 17
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label22.Location = New System.Drawing.Point(-985, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1469, 30)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Asignar valores a las variables de la fórmula"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 1)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip2.Size = New System.Drawing.Size(263, 26)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.si
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(73, 23)
        Me.ToolStripButton4.Text = "Aceptar"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.cross
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(98, 23)
        Me.ToolStripButton5.Text = "Cancelar"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.lblIgual10)
        Me.GroupBox2.Controls.Add(Me.lblIgual09)
        Me.GroupBox2.Controls.Add(Me.lblIgual07)
        Me.GroupBox2.Controls.Add(Me.lblIgual08)
        Me.GroupBox2.Controls.Add(Me.lblIgual06)
        Me.GroupBox2.Controls.Add(Me.lblIgual05)
        Me.GroupBox2.Controls.Add(Me.lblIgual04)
        Me.GroupBox2.Controls.Add(Me.lblIgual03)
        Me.GroupBox2.Controls.Add(Me.lblIgual02)
        Me.GroupBox2.Controls.Add(Me.lblIgual01)
        Me.GroupBox2.Controls.Add(Me.lblVal10)
        Me.GroupBox2.Controls.Add(Me.lblVal09)
        Me.GroupBox2.Controls.Add(Me.lblVal08)
        Me.GroupBox2.Controls.Add(Me.lblVal07)
        Me.GroupBox2.Controls.Add(Me.lblVal06)
        Me.GroupBox2.Controls.Add(Me.txtVal10)
        Me.GroupBox2.Controls.Add(Me.txtVal09)
        Me.GroupBox2.Controls.Add(Me.txtVal08)
        Me.GroupBox2.Controls.Add(Me.txtVal07)
        Me.GroupBox2.Controls.Add(Me.txtVal06)
        Me.GroupBox2.Controls.Add(Me.txtVal05)
        Me.GroupBox2.Controls.Add(Me.txtVal04)
        Me.GroupBox2.Controls.Add(Me.txtVal03)
        Me.GroupBox2.Controls.Add(Me.txtVal02)
        Me.GroupBox2.Controls.Add(Me.lblVal05)
        Me.GroupBox2.Controls.Add(Me.lblVal04)
        Me.GroupBox2.Controls.Add(Me.txtVal01)
        Me.GroupBox2.Controls.Add(Me.lblVal03)
        Me.GroupBox2.Controls.Add(Me.lblVal02)
        Me.GroupBox2.Controls.Add(Me.lblVal01)
        Me.GroupBox2.Location = New System.Drawing.Point(-861, -15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(618, 227)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'lblIgual10
        '
        Me.lblIgual10.AutoSize = True
        Me.lblIgual10.Location = New System.Drawing.Point(553, 80)
        Me.lblIgual10.Name = "lblIgual10"
        Me.lblIgual10.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual10.TabIndex = 41
        Me.lblIgual10.Text = "="
        '
        'lblIgual09
        '
        Me.lblIgual09.AutoSize = True
        Me.lblIgual09.Location = New System.Drawing.Point(477, 33)
        Me.lblIgual09.Name = "lblIgual09"
        Me.lblIgual09.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual09.TabIndex = 33
        Me.lblIgual09.Text = "="
        '
        'lblIgual07
        '
        Me.lblIgual07.AutoSize = True
        Me.lblIgual07.Location = New System.Drawing.Point(552, 55)
        Me.lblIgual07.Name = "lblIgual07"
        Me.lblIgual07.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual07.TabIndex = 29
        Me.lblIgual07.Text = "="
        '
        'lblIgual08
        '
        Me.lblIgual08.AutoSize = True
        Me.lblIgual08.Location = New System.Drawing.Point(477, 83)
        Me.lblIgual08.Name = "lblIgual08"
        Me.lblIgual08.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual08.TabIndex = 40
        Me.lblIgual08.Text = "="
        '
        'lblIgual06
        '
        Me.lblIgual06.AutoSize = True
        Me.lblIgual06.Location = New System.Drawing.Point(478, 58)
        Me.lblIgual06.Name = "lblIgual06"
        Me.lblIgual06.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual06.TabIndex = 25
        Me.lblIgual06.Text = "="
        '
        'lblIgual05
        '
        Me.lblIgual05.AutoSize = True
        Me.lblIgual05.Location = New System.Drawing.Point(81, 85)
        Me.lblIgual05.Name = "lblIgual05"
        Me.lblIgual05.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual05.TabIndex = 9
        Me.lblIgual05.Text = "="
        '
        'lblIgual04
        '
        Me.lblIgual04.AutoSize = True
        Me.lblIgual04.Location = New System.Drawing.Point(487, 108)
        Me.lblIgual04.Name = "lblIgual04"
        Me.lblIgual04.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual04.TabIndex = 16
        Me.lblIgual04.Text = "="
        '
        'lblIgual03
        '
        Me.lblIgual03.AutoSize = True
        Me.lblIgual03.Location = New System.Drawing.Point(473, 35)
        Me.lblIgual03.Name = "lblIgual03"
        Me.lblIgual03.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual03.TabIndex = 17
        Me.lblIgual03.Text = "="
        '
        'lblIgual02
        '
        Me.lblIgual02.AutoSize = True
        Me.lblIgual02.Location = New System.Drawing.Point(485, 11)
        Me.lblIgual02.Name = "lblIgual02"
        Me.lblIgual02.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual02.TabIndex = 4
        Me.lblIgual02.Text = "="
        '
        'lblIgual01
        '
        Me.lblIgual01.AutoSize = True
        Me.lblIgual01.Location = New System.Drawing.Point(83, 57)
        Me.lblIgual01.Name = "lblIgual01"
        Me.lblIgual01.Size = New System.Drawing.Size(11, 13)
        Me.lblIgual01.TabIndex = 0
        Me.lblIgual01.Text = "="
        '
        'lblVal10
        '
        Me.lblVal10.AutoSize = True
        Me.lblVal10.Location = New System.Drawing.Point(242, 89)
        Me.lblVal10.Name = "lblVal10"
        Me.lblVal10.Size = New System.Drawing.Size(48, 13)
        Me.lblVal10.TabIndex = 31
        Me.lblVal10.Text = "lblVal10"
        Me.lblVal10.Visible = False
        '
        'lblVal09
        '
        Me.lblVal09.AutoSize = True
        Me.lblVal09.Location = New System.Drawing.Point(149, -34)
        Me.lblVal09.Name = "lblVal09"
        Me.lblVal09.Size = New System.Drawing.Size(48, 13)
        Me.lblVal09.TabIndex = 29
        Me.lblVal09.Text = "lblVal09"
        Me.lblVal09.Visible = False
        '
        'lblVal08
        '
        Me.lblVal08.AutoSize = True
        Me.lblVal08.Location = New System.Drawing.Point(502, 8)
        Me.lblVal08.Name = "lblVal08"
        Me.lblVal08.Size = New System.Drawing.Size(48, 13)
        Me.lblVal08.TabIndex = 26
        Me.lblVal08.Text = "lblVal08"
        Me.lblVal08.Visible = False
        '
        'lblVal07
        '
        Me.lblVal07.AutoSize = True
        Me.lblVal07.Location = New System.Drawing.Point(-712, 10)
        Me.lblVal07.Name = "lblVal07"
        Me.lblVal07.Size = New System.Drawing.Size(48, 13)
        Me.lblVal07.TabIndex = 27
        Me.lblVal07.Text = "lblVal07"
        Me.lblVal07.Visible = False
        '
        'lblVal06
        '
        Me.lblVal06.AutoSize = True
        Me.lblVal06.Location = New System.Drawing.Point(482, -10)
        Me.lblVal06.Name = "lblVal06"
        Me.lblVal06.Size = New System.Drawing.Size(48, 13)
        Me.lblVal06.TabIndex = 28
        Me.lblVal06.Text = "lblVal06"
        Me.lblVal06.Visible = False
        '
        'txtVal10
        '
        Me.txtVal10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal10.Location = New System.Drawing.Point(399, 84)
        Me.txtVal10.Name = "txtVal10"
        Me.txtVal10.Size = New System.Drawing.Size(147, 18)
        Me.txtVal10.TabIndex = 23
        Me.txtVal10.Visible = False
        '
        'txtVal09
        '
        Me.txtVal09.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal09.Location = New System.Drawing.Point(1, -38)
        Me.txtVal09.Name = "txtVal09"
        Me.txtVal09.Size = New System.Drawing.Size(143, 18)
        Me.txtVal09.TabIndex = 21
        Me.txtVal09.Visible = False
        '
        'txtVal08
        '
        Me.txtVal08.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal08.Location = New System.Drawing.Point(413, 35)
        Me.txtVal08.Name = "txtVal08"
        Me.txtVal08.Size = New System.Drawing.Size(55, 18)
        Me.txtVal08.TabIndex = 18
        Me.txtVal08.Visible = False
        '
        'txtVal07
        '
        Me.txtVal07.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal07.Location = New System.Drawing.Point(-576, 36)
        Me.txtVal07.Name = "txtVal07"
        Me.txtVal07.Size = New System.Drawing.Size(153, 18)
        Me.txtVal07.TabIndex = 19
        Me.txtVal07.Visible = False
        '
        'txtVal06
        '
        Me.txtVal06.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal06.Location = New System.Drawing.Point(485, -5)
        Me.txtVal06.Name = "txtVal06"
        Me.txtVal06.Size = New System.Drawing.Size(89, 18)
        Me.txtVal06.TabIndex = 18
        Me.txtVal06.Visible = False
        '
        'txtVal05
        '
        Me.txtVal05.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVal05.Location = New System.Drawing.Point(-158, 80)
        Me.txtVal05.Name = "txtVal05"
        Me.txtVal05.Size = New System.Drawing.Size(615, 18)
        Me.txtVal05.TabIndex = 12
        Me.txtVal05.Visible = False
        '
        'txtVal04
        '
        Me.txtVal04.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal04.Location = New System.Drawing.Point(492, 13)
        Me.txtVal04.Name = "txtVal04"
        Me.txtVal04.Size = New System.Drawing.Size(83, 18)
        Me.txtVal04.TabIndex = 2
        Me.txtVal04.Visible = False
        '
        'txtVal03
        '
        Me.txtVal03.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal03.Location = New System.Drawing.Point(141, -15)
        Me.txtVal03.Name = "txtVal03"
        Me.txtVal03.Size = New System.Drawing.Size(140, 18)
        Me.txtVal03.TabIndex = 15
        Me.txtVal03.Visible = False
        '
        'txtVal02
        '
        Me.txtVal02.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVal02.Location = New System.Drawing.Point(405, -42)
        Me.txtVal02.Name = "txtVal02"
        Me.txtVal02.Size = New System.Drawing.Size(79, 18)
        Me.txtVal02.TabIndex = 14
        Me.txtVal02.Visible = False
        '
        'lblVal05
        '
        Me.lblVal05.AutoSize = True
        Me.lblVal05.Location = New System.Drawing.Point(-84, 63)
        Me.lblVal05.Name = "lblVal05"
        Me.lblVal05.Size = New System.Drawing.Size(48, 13)
        Me.lblVal05.TabIndex = 13
        Me.lblVal05.Text = "lblVal05"
        Me.lblVal05.Visible = False
        '
        'lblVal04
        '
        Me.lblVal04.AutoSize = True
        Me.lblVal04.Location = New System.Drawing.Point(-435, 32)
        Me.lblVal04.Name = "lblVal04"
        Me.lblVal04.Size = New System.Drawing.Size(48, 13)
        Me.lblVal04.TabIndex = 13
        Me.lblVal04.Text = "lblVal04"
        Me.lblVal04.Visible = False
        '
        'txtVal01
        '
        Me.txtVal01.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtVal01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVal01.Location = New System.Drawing.Point(-146, 13)
        Me.txtVal01.Name = "txtVal01"
        Me.txtVal01.Size = New System.Drawing.Size(198, 18)
        Me.txtVal01.TabIndex = 5
        Me.txtVal01.Visible = False
        '
        'lblVal03
        '
        Me.lblVal03.AutoSize = True
        Me.lblVal03.Location = New System.Drawing.Point(-167, -33)
        Me.lblVal03.Name = "lblVal03"
        Me.lblVal03.Size = New System.Drawing.Size(48, 13)
        Me.lblVal03.TabIndex = 24
        Me.lblVal03.Text = "lblVal03"
        Me.lblVal03.Visible = False
        '
        'lblVal02
        '
        Me.lblVal02.AutoSize = True
        Me.lblVal02.Location = New System.Drawing.Point(155, 16)
        Me.lblVal02.Name = "lblVal02"
        Me.lblVal02.Size = New System.Drawing.Size(48, 13)
        Me.lblVal02.TabIndex = 3
        Me.lblVal02.Text = "lblVal02"
        Me.lblVal02.Visible = False
        '
        'lblVal01
        '
        Me.lblVal01.AutoSize = True
        Me.lblVal01.Location = New System.Drawing.Point(-285, 16)
        Me.lblVal01.Name = "lblVal01"
        Me.lblVal01.Size = New System.Drawing.Size(48, 13)
        Me.lblVal01.TabIndex = 0
        Me.lblVal01.Text = "lblVal01"
        Me.lblVal01.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "MP"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 35
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 105
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.Frozen = True
        Me.DataGridViewTextBoxColumn3.HeaderText = "Sección"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Comp_mt"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 63
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N6"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 17
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "idunidad"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N6"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn7.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 19
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "codigo"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "idprodu01"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Gravado"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Padre"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn13.HeaderText = "RetirarMP"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkRed
        Me.Label33.Location = New System.Drawing.Point(22, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 14)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "<Supr> elimina registro"
        '
        'FrmIng01
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1179, 600)
        Me.Controls.Add(Me.pnlValores)
        Me.Controls.Add(Me.TreeGridView1)
        Me.Controls.Add(Me.PnlEstructuraMult)
        Me.Controls.Add(Me.pnlServicios)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.btnServicio2)
        Me.Controls.Add(Me.btnServicio)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.pnlArchivos)
        Me.Controls.Add(Me.grdContDatos)
        Me.Controls.Add(Me.chkDuplicaEstruc)
        Me.Controls.Add(Me.txtidMP)
        Me.Controls.Add(Me.chkBEstruc)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlEstructura)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = False
        Me.Name = "FrmIng01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " --> : : Estructura de productos"
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        CType(Me.grdContDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEstructura.ResumeLayout(False)
        Me.pnlEstructura.PerformLayout()
        Me.pnlArchivos.ResumeLayout(False)
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMsj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.tlsMenu.ResumeLayout(False)
        Me.tlsMenu.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlEstructuraMult.ResumeLayout(False)
        Me.PnlEstructuraMult.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvEstruturaMulti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlServicios.ResumeLayout(False)
        Me.pnlServicios.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlValores.ResumeLayout(False)
        Me.pnlValores.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
