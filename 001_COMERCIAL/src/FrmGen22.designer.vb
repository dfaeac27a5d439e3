Namespace COMERCIAL
Partial Class FrmGen22
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    'No se puede modificar usando el Diseñador de Windows Forms.  
    'Se puede modificar en el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.dtpFechaProd = New System.Windows.Forms.DateTimePicker()
        Me.txtMinProd = New System.Windows.Forms.TextBox()
        Me.nudHoraF = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudMinF = New System.Windows.Forms.NumericUpDown()
        Me.nudHora = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nudMin = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dudPrefF = New System.Windows.Forms.DomainUpDown()
        Me.dudprefi = New System.Windows.Forms.DomainUpDown()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.dgvAsignacion = New System.Windows.Forms.DataGridView()
        Me.cCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cActividad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdOpe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdAsig = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdCupon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTiempAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFechaCap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFechaLab = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdentCap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cMinAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlEti0 = New System.Windows.Forms.Panel()
        Me.lblCol11 = New System.Windows.Forms.Label()
        Me.lblCol10 = New System.Windows.Forms.Label()
        Me.lblCol8 = New System.Windows.Forms.Label()
        Me.lblCol9 = New System.Windows.Forms.Label()
        Me.lblCol6 = New System.Windows.Forms.Label()
        Me.lblCol5 = New System.Windows.Forms.Label()
        Me.lblCol7 = New System.Windows.Forms.Label()
        Me.lblCol4 = New System.Windows.Forms.Label()
        Me.lblCol3 = New System.Windows.Forms.Label()
        Me.lblCol2 = New System.Windows.Forms.Label()
        Me.lblCol1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlEtiContent = New System.Windows.Forms.Panel()
        Me.pnlEti3 = New System.Windows.Forms.Panel()
        Me.lblP311 = New System.Windows.Forms.Label()
        Me.lblP310 = New System.Windows.Forms.Label()
        Me.lblP38 = New System.Windows.Forms.Label()
        Me.lblP39 = New System.Windows.Forms.Label()
        Me.lblP36 = New System.Windows.Forms.Label()
        Me.lblP35 = New System.Windows.Forms.Label()
        Me.lblP37 = New System.Windows.Forms.Label()
        Me.lblP34 = New System.Windows.Forms.Label()
        Me.lblP33 = New System.Windows.Forms.Label()
        Me.lblP32 = New System.Windows.Forms.Label()
        Me.lblP31 = New System.Windows.Forms.Label()
        Me.pnlEti1 = New System.Windows.Forms.Panel()
        Me.lblP111 = New System.Windows.Forms.Label()
        Me.lblP110 = New System.Windows.Forms.Label()
        Me.lblP18 = New System.Windows.Forms.Label()
        Me.lblP19 = New System.Windows.Forms.Label()
        Me.lblP16 = New System.Windows.Forms.Label()
        Me.lblP15 = New System.Windows.Forms.Label()
        Me.lblP17 = New System.Windows.Forms.Label()
        Me.lblP14 = New System.Windows.Forms.Label()
        Me.lblP13 = New System.Windows.Forms.Label()
        Me.lblP12 = New System.Windows.Forms.Label()
        Me.lblP11 = New System.Windows.Forms.Label()
        Me.pnlEti2 = New System.Windows.Forms.Panel()
        Me.lblP211 = New System.Windows.Forms.Label()
        Me.lblP210 = New System.Windows.Forms.Label()
        Me.lblP28 = New System.Windows.Forms.Label()
        Me.lblP29 = New System.Windows.Forms.Label()
        Me.lblP26 = New System.Windows.Forms.Label()
        Me.lblP25 = New System.Windows.Forms.Label()
        Me.lblP27 = New System.Windows.Forms.Label()
        Me.lblP24 = New System.Windows.Forms.Label()
        Me.lblP23 = New System.Windows.Forms.Label()
        Me.lblP22 = New System.Windows.Forms.Label()
        Me.lblP21 = New System.Windows.Forms.Label()
        Me.txtTotalMin = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotalJor = New System.Windows.Forms.TextBox()
        Me.txtNomOper = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnProducto = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodOper = New System.Windows.Forms.TextBox()
        Me.txtMinJornadas = New System.Windows.Forms.TextBox()
        Me.cmbMeri = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpFechaLab = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.picCodigo = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotPza = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbActividad = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPorcenProd = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtMinComida = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbProceso = New System.Windows.Forms.ComboBox()
        Me.dtpfechaMov = New System.Windows.Forms.DateTimePicker()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtCodPrin = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.txtNomOpe = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnOperacion = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodOpe = New System.Windows.Forms.TextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.plnAsigna = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvAsigna = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCuponCap = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtNombreCap = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtOpeCap = New System.Windows.Forms.TextBox()
        Me.pnlCupones = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvCupones = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCodAct = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNumBto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCodBarra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTipoCup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cVPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.folio_captura = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtNomProd = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtOrdProd = New System.Windows.Forms.TextBox()
        Me.pnlCerrar = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdbFolio = New System.Windows.Forms.RadioButton()
        Me.rdbSemana = New System.Windows.Forms.RadioButton()
        Me.cmbSemanas = New System.Windows.Forms.ComboBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.txtOperCerr = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtFolCerr = New System.Windows.Forms.TextBox()
        Me.grbEncabezado.SuspendLayout()
        CType(Me.nudHoraF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsignacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEti0.SuspendLayout()
        Me.pnlEtiContent.SuspendLayout()
        Me.pnlEti3.SuspendLayout()
        Me.pnlEti1.SuspendLayout()
        Me.pnlEti2.SuspendLayout()
        CType(Me.picCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plnAsigna.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvAsigna, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCupones.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvCupones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCerrar.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.dtpFechaProd)
        Me.grbEncabezado.Controls.Add(Me.txtMinProd)
        Me.grbEncabezado.Controls.Add(Me.nudHoraF)
        Me.grbEncabezado.Controls.Add(Me.Label20)
        Me.grbEncabezado.Controls.Add(Me.nudMinF)
        Me.grbEncabezado.Controls.Add(Me.nudHora)
        Me.grbEncabezado.Controls.Add(Me.Label13)
        Me.grbEncabezado.Controls.Add(Me.nudMin)
        Me.grbEncabezado.Controls.Add(Me.Label23)
        Me.grbEncabezado.Controls.Add(Me.Label22)
        Me.grbEncabezado.Controls.Add(Me.Label21)
        Me.grbEncabezado.Controls.Add(Me.dudPrefF)
        Me.grbEncabezado.Controls.Add(Me.dudprefi)
        Me.grbEncabezado.Controls.Add(Me.ComboBox1)
        Me.grbEncabezado.Controls.Add(Me.dgvAsignacion)
        Me.grbEncabezado.Controls.Add(Me.pnlEti0)
        Me.grbEncabezado.Controls.Add(Me.Label16)
        Me.grbEncabezado.Controls.Add(Me.pnlEtiContent)
        Me.grbEncabezado.Controls.Add(Me.txtTotalMin)
        Me.grbEncabezado.Controls.Add(Me.Label14)
        Me.grbEncabezado.Controls.Add(Me.txtTotalJor)
        Me.grbEncabezado.Controls.Add(Me.txtNomOper)
        Me.grbEncabezado.Controls.Add(Me.Panel8)
        Me.grbEncabezado.Controls.Add(Me.Panel5)
        Me.grbEncabezado.Controls.Add(Me.btnProducto)
        Me.grbEncabezado.Controls.Add(Me.Label6)
        Me.grbEncabezado.Controls.Add(Me.Label2)
        Me.grbEncabezado.Controls.Add(Me.txtCodOper)
        Me.grbEncabezado.Controls.Add(Me.txtMinJornadas)
        Me.grbEncabezado.Controls.Add(Me.cmbMeri)
        Me.grbEncabezado.Controls.Add(Me.Label11)
        Me.grbEncabezado.Controls.Add(Me.dtpFechaLab)
        Me.grbEncabezado.Controls.Add(Me.Button3)
        Me.grbEncabezado.Controls.Add(Me.picCodigo)
        Me.grbEncabezado.Controls.Add(Me.Label10)
        Me.grbEncabezado.Controls.Add(Me.txtTotPza)
        Me.grbEncabezado.Controls.Add(Me.Label7)
        Me.grbEncabezado.Controls.Add(Me.cmbActividad)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.Label15)
        Me.grbEncabezado.Controls.Add(Me.Label12)
        Me.grbEncabezado.Controls.Add(Me.txtPorcenProd)
        Me.grbEncabezado.Controls.Add(Me.Button2)
        Me.grbEncabezado.Controls.Add(Me.txtMinComida)
        Me.grbEncabezado.Controls.Add(Me.Label9)
        Me.grbEncabezado.Controls.Add(Me.Label8)
        Me.grbEncabezado.Controls.Add(Me.cmbProceso)
        Me.grbEncabezado.Controls.Add(Me.dtpfechaMov)
        Me.grbEncabezado.Controls.Add(Me.Label78)
        Me.grbEncabezado.Controls.Add(Me.txtCodPrin)
        Me.grbEncabezado.Controls.Add(Me.Panel4)
        Me.grbEncabezado.Controls.Add(Me.Button1)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Controls.Add(Me.txtFolio)
        Me.grbEncabezado.Controls.Add(Me.txtNomOpe)
        Me.grbEncabezado.Controls.Add(Me.Panel2)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.btnOperacion)
        Me.grbEncabezado.Controls.Add(Me.Label1)
        Me.grbEncabezado.Controls.Add(Me.Label3)
        Me.grbEncabezado.Controls.Add(Me.txtCodOpe)
        Me.grbEncabezado.Controls.Add(Me.MaskedTextBox1)
        Me.grbEncabezado.Location = New System.Drawing.Point(110, 61)
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(1211, 540)
        Me.grbEncabezado.TabIndex = 13
        Me.grbEncabezado.TabStop = False
        '
        'dtpFechaProd
        '
        Me.dtpFechaProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProd.Location = New System.Drawing.Point(1160, 30)
        Me.dtpFechaProd.Name = "dtpFechaProd"
        Me.dtpFechaProd.Size = New System.Drawing.Size(44, 20)
        Me.dtpFechaProd.TabIndex = 27
        Me.dtpFechaProd.Visible = False
        '
        'txtMinProd
        '
        Me.txtMinProd.Enabled = False
        Me.txtMinProd.Location = New System.Drawing.Point(523, 67)
        Me.txtMinProd.Name = "txtMinProd"
        Me.txtMinProd.Size = New System.Drawing.Size(70, 20)
        Me.txtMinProd.TabIndex = 11
        Me.txtMinProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinProd.Visible = False
        '
        'nudHoraF
        '
        Me.nudHoraF.Location = New System.Drawing.Point(1090, 31)
        Me.nudHoraF.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudHoraF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudHoraF.Name = "nudHoraF"
        Me.nudHoraF.Size = New System.Drawing.Size(49, 20)
        Me.nudHoraF.TabIndex = 26
        Me.nudHoraF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHoraF.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1040, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 13)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "Hora Lab. Fin"
        '
        'nudMinF
        '
        Me.nudMinF.Location = New System.Drawing.Point(1140, -33)
        Me.nudMinF.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMinF.Name = "nudMinF"
        Me.nudMinF.Size = New System.Drawing.Size(49, 20)
        Me.nudMinF.TabIndex = 24
        Me.nudMinF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudHora
        '
        Me.nudHora.Location = New System.Drawing.Point(920, 31)
        Me.nudHora.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudHora.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudHora.Name = "nudHora"
        Me.nudHora.Size = New System.Drawing.Size(49, 20)
        Me.nudHora.TabIndex = 23
        Me.nudHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHora.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(868, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Hora Lab. Ini"
        '
        'nudMin
        '
        Me.nudMin.Location = New System.Drawing.Point(1190, 67)
        Me.nudMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudMin.Name = "nudMin"
        Me.nudMin.Size = New System.Drawing.Size(15, 20)
        Me.nudMin.TabIndex = 25
        Me.nudMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(592, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(132, 46)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "C. P. Cupón Productivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C. I.  Cupón Improductivo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "C. E. Cupón Extr" & _
            "aordinario"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(940, 460)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(259, 13)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "<<Supr ->Elimina registro seleccionado>>"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(389, 439)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(289, 13)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "<<Ctrl+C ->Cancela registro seleccionado>>"
        '
        'dudPrefF
        '
        Me.dudPrefF.Items.Add("am")
        Me.dudPrefF.Items.Add("pm")
        Me.dudPrefF.Location = New System.Drawing.Point(1000, 31)
        Me.dudPrefF.Name = "dudPrefF"
        Me.dudPrefF.Size = New System.Drawing.Size(45, 20)
        Me.dudPrefF.TabIndex = 29
        Me.dudPrefF.Text = "am"
        Me.dudPrefF.Visible = False
        '
        'dudprefi
        '
        Me.dudprefi.Items.Add("am")
        Me.dudprefi.Items.Add("pm")
        Me.dudprefi.Location = New System.Drawing.Point(870, 31)
        Me.dudprefi.Name = "dudprefi"
        Me.dudprefi.Size = New System.Drawing.Size(50, 20)
        Me.dudprefi.TabIndex = 28
        Me.dudprefi.Text = "am"
        Me.dudprefi.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DisplayMember = "nombre"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"a.m.", "p.m"})
        Me.ComboBox1.Location = New System.Drawing.Point(276, 69)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(57, 21)
        Me.ComboBox1.TabIndex = 46
        Me.ComboBox1.Text = "a.m."
        Me.ComboBox1.ValueMember = "clave"
        Me.ComboBox1.Visible = False
        '
        'dgvAsignacion
        '
        Me.dgvAsignacion.AllowUserToAddRows = False
        Me.dgvAsignacion.AllowUserToDeleteRows = False
        Me.dgvAsignacion.AllowUserToResizeColumns = False
        Me.dgvAsignacion.AllowUserToResizeRows = False
        Me.dgvAsignacion.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAsignacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsignacion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAsignacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAsignacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodigo, Me.cActividad, Me.cSecuencia, Me.cCosto, Me.cIdOpe, Me.cIdAct, Me.cIdAsig, Me.cIdProd, Me.cIdCupon, Me.cEstatus, Me.cTipo, Me.cTiempAct, Me.cFechaCap, Me.cFechaLab, Me.cIdentCap, Me.cOrden, Me.cCostoAct, Me.cMinAct})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsignacion.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAsignacion.Location = New System.Drawing.Point(110, 313)
        Me.dgvAsignacion.Name = "dgvAsignacion"
        Me.dgvAsignacion.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsignacion.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAsignacion.RowHeadersVisible = False
        Me.dgvAsignacion.RowHeadersWidth = 52
        Me.dgvAsignacion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsignacion.Size = New System.Drawing.Size(1071, 135)
        Me.dgvAsignacion.TabIndex = 45
        '
        'cCodigo
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cCodigo.DefaultCellStyle = DataGridViewCellStyle4
        Me.cCodigo.HeaderText = "Cód. Producto"
        Me.cCodigo.Name = "cCodigo"
        Me.cCodigo.ReadOnly = True
        Me.cCodigo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cCodigo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cCodigo.Width = 90
        '
        'cActividad
        '
        Me.cActividad.HeaderText = "Folio"
        Me.cActividad.Name = "cActividad"
        Me.cActividad.ReadOnly = True
        Me.cActividad.Width = 60
        '
        'cSecuencia
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cSecuencia.DefaultCellStyle = DataGridViewCellStyle5
        Me.cSecuencia.HeaderText = "Cód. Operación"
        Me.cSecuencia.Name = "cSecuencia"
        Me.cSecuencia.ReadOnly = True
        Me.cSecuencia.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cSecuencia.Width = 80
        '
        'cCosto
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cCosto.DefaultCellStyle = DataGridViewCellStyle6
        Me.cCosto.HeaderText = "Operación"
        Me.cCosto.Name = "cCosto"
        Me.cCosto.ReadOnly = True
        Me.cCosto.Width = 320
        '
        'cIdOpe
        '
        Me.cIdOpe.HeaderText = "Ord. Operación"
        Me.cIdOpe.Name = "cIdOpe"
        Me.cIdOpe.ReadOnly = True
        Me.cIdOpe.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cIdOpe.Width = 100
        '
        'cIdAct
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cIdAct.DefaultCellStyle = DataGridViewCellStyle7
        Me.cIdAct.HeaderText = "Piezas"
        Me.cIdAct.Name = "cIdAct"
        Me.cIdAct.ReadOnly = True
        Me.cIdAct.Width = 80
        '
        'cIdAsig
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.cIdAsig.DefaultCellStyle = DataGridViewCellStyle8
        Me.cIdAsig.HeaderText = "Bultos"
        Me.cIdAsig.Name = "cIdAsig"
        Me.cIdAsig.ReadOnly = True
        Me.cIdAsig.Width = 80
        '
        'cIdProd
        '
        Me.cIdProd.HeaderText = "Hora Captura"
        Me.cIdProd.Name = "cIdProd"
        Me.cIdProd.ReadOnly = True
        '
        'cIdCupon
        '
        Me.cIdCupon.HeaderText = "identCupón"
        Me.cIdCupon.Name = "cIdCupon"
        Me.cIdCupon.ReadOnly = True
        Me.cIdCupon.Visible = False
        '
        'cEstatus
        '
        Me.cEstatus.HeaderText = "estatus"
        Me.cEstatus.Name = "cEstatus"
        Me.cEstatus.ReadOnly = True
        Me.cEstatus.Visible = False
        '
        'cTipo
        '
        Me.cTipo.HeaderText = "Tipo"
        Me.cTipo.Name = "cTipo"
        Me.cTipo.ReadOnly = True
        Me.cTipo.Width = 60
        '
        'cTiempAct
        '
        Me.cTiempAct.HeaderText = "CTiempoAct"
        Me.cTiempAct.Name = "cTiempAct"
        Me.cTiempAct.ReadOnly = True
        Me.cTiempAct.Visible = False
        '
        'cFechaCap
        '
        Me.cFechaCap.HeaderText = "Fecha Captura"
        Me.cFechaCap.Name = "cFechaCap"
        Me.cFechaCap.ReadOnly = True
        Me.cFechaCap.Width = 80
        '
        'cFechaLab
        '
        Me.cFechaLab.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cFechaLab.HeaderText = "Fecha Laboral"
        Me.cFechaLab.Name = "cFechaLab"
        Me.cFechaLab.ReadOnly = True
        '
        'cIdentCap
        '
        Me.cIdentCap.HeaderText = "IdentCap"
        Me.cIdentCap.Name = "cIdentCap"
        Me.cIdentCap.ReadOnly = True
        Me.cIdentCap.Visible = False
        '
        'cOrden
        '
        Me.cOrden.HeaderText = "Orden"
        Me.cOrden.Name = "cOrden"
        Me.cOrden.ReadOnly = True
        Me.cOrden.Visible = False
        '
        'cCostoAct
        '
        Me.cCostoAct.HeaderText = "Costo Actividad"
        Me.cCostoAct.Name = "cCostoAct"
        Me.cCostoAct.ReadOnly = True
        Me.cCostoAct.Visible = False
        '
        'cMinAct
        '
        Me.cMinAct.HeaderText = "Minutos Actividad"
        Me.cMinAct.Name = "cMinAct"
        Me.cMinAct.ReadOnly = True
        Me.cMinAct.Visible = False
        '
        'pnlEti0
        '
        Me.pnlEti0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEti0.BackColor = System.Drawing.Color.White
        Me.pnlEti0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEti0.Controls.Add(Me.lblCol11)
        Me.pnlEti0.Controls.Add(Me.lblCol10)
        Me.pnlEti0.Controls.Add(Me.lblCol8)
        Me.pnlEti0.Controls.Add(Me.lblCol9)
        Me.pnlEti0.Controls.Add(Me.lblCol6)
        Me.pnlEti0.Controls.Add(Me.lblCol5)
        Me.pnlEti0.Controls.Add(Me.lblCol7)
        Me.pnlEti0.Controls.Add(Me.lblCol4)
        Me.pnlEti0.Controls.Add(Me.lblCol3)
        Me.pnlEti0.Controls.Add(Me.lblCol2)
        Me.pnlEti0.Controls.Add(Me.lblCol1)
        Me.pnlEti0.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnlEti0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pnlEti0.Location = New System.Drawing.Point(254, 319)
        Me.pnlEti0.MaximumSize = New System.Drawing.Size(1256, 100)
        Me.pnlEti0.MinimumSize = New System.Drawing.Size(110, 20)
        Me.pnlEti0.Name = "pnlEti0"
        Me.pnlEti0.Size = New System.Drawing.Size(927, 31)
        Me.pnlEti0.TabIndex = 44
        '
        'lblCol11
        '
        Me.lblCol11.AutoSize = True
        Me.lblCol11.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol11.Location = New System.Drawing.Point(539, 3)
        Me.lblCol11.Name = "lblCol11"
        Me.lblCol11.Size = New System.Drawing.Size(55, 14)
        Me.lblCol11.TabIndex = 12
        Me.lblCol11.Text = "lblCol11"
        '
        'lblCol10
        '
        Me.lblCol10.AutoSize = True
        Me.lblCol10.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol10.Location = New System.Drawing.Point(739, 24)
        Me.lblCol10.Name = "lblCol10"
        Me.lblCol10.Size = New System.Drawing.Size(55, 14)
        Me.lblCol10.TabIndex = 9
        Me.lblCol10.Text = "lblCol10"
        '
        'lblCol8
        '
        Me.lblCol8.AutoSize = True
        Me.lblCol8.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol8.Location = New System.Drawing.Point(225, 40)
        Me.lblCol8.Name = "lblCol8"
        Me.lblCol8.Size = New System.Drawing.Size(48, 14)
        Me.lblCol8.TabIndex = 7
        Me.lblCol8.Text = "lblCol8"
        '
        'lblCol9
        '
        Me.lblCol9.AutoSize = True
        Me.lblCol9.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol9.Location = New System.Drawing.Point(82, 6)
        Me.lblCol9.Name = "lblCol9"
        Me.lblCol9.Size = New System.Drawing.Size(48, 14)
        Me.lblCol9.TabIndex = 10
        Me.lblCol9.Text = "lblCol9"
        '
        'lblCol6
        '
        Me.lblCol6.AutoSize = True
        Me.lblCol6.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol6.Location = New System.Drawing.Point(691, 7)
        Me.lblCol6.Name = "lblCol6"
        Me.lblCol6.Size = New System.Drawing.Size(48, 14)
        Me.lblCol6.TabIndex = 10
        Me.lblCol6.Text = "lblCol6"
        '
        'lblCol5
        '
        Me.lblCol5.Font = New System.Drawing.Font("Franklin Gothic Book", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol5.Location = New System.Drawing.Point(91, 25)
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.Size = New System.Drawing.Size(51, 14)
        Me.lblCol5.TabIndex = 13
        Me.lblCol5.Text = "lblCol5"
        '
        'lblCol7
        '
        Me.lblCol7.AutoSize = True
        Me.lblCol7.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol7.Location = New System.Drawing.Point(380, 7)
        Me.lblCol7.Name = "lblCol7"
        Me.lblCol7.Size = New System.Drawing.Size(48, 14)
        Me.lblCol7.TabIndex = 11
        Me.lblCol7.Text = "lblCol7"
        '
        'lblCol4
        '
        Me.lblCol4.AutoSize = True
        Me.lblCol4.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol4.Location = New System.Drawing.Point(226, 210)
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.Size = New System.Drawing.Size(48, 14)
        Me.lblCol4.TabIndex = 14
        Me.lblCol4.Text = "lblCol4"
        '
        'lblCol3
        '
        Me.lblCol3.AutoSize = True
        Me.lblCol3.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol3.Location = New System.Drawing.Point(49, 149)
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.Size = New System.Drawing.Size(48, 14)
        Me.lblCol3.TabIndex = 9
        Me.lblCol3.Text = "lblCol3"
        '
        'lblCol2
        '
        Me.lblCol2.AutoSize = True
        Me.lblCol2.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol2.Location = New System.Drawing.Point(533, 63)
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.Size = New System.Drawing.Size(48, 14)
        Me.lblCol2.TabIndex = 12
        Me.lblCol2.Text = "lblCol2"
        '
        'lblCol1
        '
        Me.lblCol1.AutoSize = True
        Me.lblCol1.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol1.Location = New System.Drawing.Point(227, 3)
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.Size = New System.Drawing.Size(48, 14)
        Me.lblCol1.TabIndex = 7
        Me.lblCol1.Text = "lblCol1"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(1124, 310)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Total Min. Trab"
        '
        'pnlEtiContent
        '
        Me.pnlEtiContent.BackColor = System.Drawing.Color.White
        Me.pnlEtiContent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEtiContent.Controls.Add(Me.pnlEti3)
        Me.pnlEtiContent.Controls.Add(Me.pnlEti1)
        Me.pnlEtiContent.Controls.Add(Me.pnlEti2)
        Me.pnlEtiContent.Location = New System.Drawing.Point(126, 351)
        Me.pnlEtiContent.Name = "pnlEtiContent"
        Me.pnlEtiContent.Size = New System.Drawing.Size(1056, 85)
        Me.pnlEtiContent.TabIndex = 33
        '
        'pnlEti3
        '
        Me.pnlEti3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlEti3.BackColor = System.Drawing.Color.White
        Me.pnlEti3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEti3.Controls.Add(Me.lblP311)
        Me.pnlEti3.Controls.Add(Me.lblP310)
        Me.pnlEti3.Controls.Add(Me.lblP38)
        Me.pnlEti3.Controls.Add(Me.lblP39)
        Me.pnlEti3.Controls.Add(Me.lblP36)
        Me.pnlEti3.Controls.Add(Me.lblP35)
        Me.pnlEti3.Controls.Add(Me.lblP37)
        Me.pnlEti3.Controls.Add(Me.lblP34)
        Me.pnlEti3.Controls.Add(Me.lblP33)
        Me.pnlEti3.Controls.Add(Me.lblP32)
        Me.pnlEti3.Controls.Add(Me.lblP31)
        Me.pnlEti3.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnlEti3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.pnlEti3.Location = New System.Drawing.Point(691, -6)
        Me.pnlEti3.MaximumSize = New System.Drawing.Size(691, 45)
        Me.pnlEti3.MinimumSize = New System.Drawing.Size(91, 15)
        Me.pnlEti3.Name = "pnlEti3"
        Me.pnlEti3.Size = New System.Drawing.Size(359, 87)
        Me.pnlEti3.TabIndex = 20
        '
        'lblP311
        '
        Me.lblP311.AutoSize = True
        Me.lblP311.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP311.Location = New System.Drawing.Point(222, 19)
        Me.lblP311.Name = "lblP311"
        Me.lblP311.Size = New System.Drawing.Size(43, 14)
        Me.lblP311.TabIndex = 16
        Me.lblP311.Text = "Label39"
        '
        'lblP310
        '
        Me.lblP310.AutoSize = True
        Me.lblP310.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP310.Location = New System.Drawing.Point(236, 2)
        Me.lblP310.Name = "lblP310"
        Me.lblP310.Size = New System.Drawing.Size(43, 14)
        Me.lblP310.TabIndex = 18
        Me.lblP310.Text = "Label40"
        '
        'lblP38
        '
        Me.lblP38.AutoSize = True
        Me.lblP38.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP38.Location = New System.Drawing.Point(223, 46)
        Me.lblP38.Name = "lblP38"
        Me.lblP38.Size = New System.Drawing.Size(43, 14)
        Me.lblP38.TabIndex = 0
        Me.lblP38.Text = "Label41"
        '
        'lblP39
        '
        Me.lblP39.AutoSize = True
        Me.lblP39.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP39.Location = New System.Drawing.Point(30, 7)
        Me.lblP39.Name = "lblP39"
        Me.lblP39.Size = New System.Drawing.Size(43, 14)
        Me.lblP39.TabIndex = 13
        Me.lblP39.Text = "Label42"
        '
        'lblP36
        '
        Me.lblP36.AutoSize = True
        Me.lblP36.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP36.Location = New System.Drawing.Point(16, 40)
        Me.lblP36.Name = "lblP36"
        Me.lblP36.Size = New System.Drawing.Size(43, 14)
        Me.lblP36.TabIndex = 9
        Me.lblP36.Text = "Label43"
        '
        'lblP35
        '
        Me.lblP35.Font = New System.Drawing.Font("Franklin Gothic Book", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP35.Location = New System.Drawing.Point(85, 18)
        Me.lblP35.Name = "lblP35"
        Me.lblP35.Size = New System.Drawing.Size(170, 13)
        Me.lblP35.TabIndex = 19
        '
        'lblP37
        '
        Me.lblP37.AutoSize = True
        Me.lblP37.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP37.Location = New System.Drawing.Point(11, 25)
        Me.lblP37.Name = "lblP37"
        Me.lblP37.Size = New System.Drawing.Size(43, 14)
        Me.lblP37.TabIndex = 15
        Me.lblP37.Text = "Label45"
        '
        'lblP34
        '
        Me.lblP34.AutoSize = True
        Me.lblP34.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP34.Location = New System.Drawing.Point(304, 24)
        Me.lblP34.Name = "lblP34"
        Me.lblP34.Size = New System.Drawing.Size(53, 14)
        Me.lblP34.TabIndex = 21
        Me.lblP34.Text = "lblCol4"
        '
        'lblP33
        '
        Me.lblP33.AutoSize = True
        Me.lblP33.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP33.Location = New System.Drawing.Point(222, 24)
        Me.lblP33.Name = "lblP33"
        Me.lblP33.Size = New System.Drawing.Size(43, 14)
        Me.lblP33.TabIndex = 11
        Me.lblP33.Text = "Label47"
        '
        'lblP32
        '
        Me.lblP32.AutoSize = True
        Me.lblP32.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP32.Location = New System.Drawing.Point(222, 39)
        Me.lblP32.Name = "lblP32"
        Me.lblP32.Size = New System.Drawing.Size(43, 14)
        Me.lblP32.TabIndex = 4
        Me.lblP32.Text = "Label48"
        '
        'lblP31
        '
        Me.lblP31.AutoSize = True
        Me.lblP31.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP31.Location = New System.Drawing.Point(203, 7)
        Me.lblP31.Name = "lblP31"
        Me.lblP31.Size = New System.Drawing.Size(43, 14)
        Me.lblP31.TabIndex = 14
        Me.lblP31.Text = "Label49"
        '
        'pnlEti1
        '
        Me.pnlEti1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlEti1.BackColor = System.Drawing.Color.White
        Me.pnlEti1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlEti1.Controls.Add(Me.lblP111)
        Me.pnlEti1.Controls.Add(Me.lblP110)
        Me.pnlEti1.Controls.Add(Me.lblP18)
        Me.pnlEti1.Controls.Add(Me.lblP19)
        Me.pnlEti1.Controls.Add(Me.lblP16)
        Me.pnlEti1.Controls.Add(Me.lblP15)
        Me.pnlEti1.Controls.Add(Me.lblP17)
        Me.pnlEti1.Controls.Add(Me.lblP14)
        Me.pnlEti1.Controls.Add(Me.lblP13)
        Me.pnlEti1.Controls.Add(Me.lblP12)
        Me.pnlEti1.Controls.Add(Me.lblP11)
        Me.pnlEti1.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnlEti1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.pnlEti1.Location = New System.Drawing.Point(3, 9)
        Me.pnlEti1.MaximumSize = New System.Drawing.Size(509, 61)
        Me.pnlEti1.MinimumSize = New System.Drawing.Size(155, 15)
        Me.pnlEti1.Name = "pnlEti1"
        Me.pnlEti1.Size = New System.Drawing.Size(347, 62)
        Me.pnlEti1.TabIndex = 19
        '
        'lblP111
        '
        Me.lblP111.AutoSize = True
        Me.lblP111.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP111.Location = New System.Drawing.Point(211, 41)
        Me.lblP111.Name = "lblP111"
        Me.lblP111.Size = New System.Drawing.Size(43, 14)
        Me.lblP111.TabIndex = 17
        Me.lblP111.Text = "Label17"
        '
        'lblP110
        '
        Me.lblP110.AutoSize = True
        Me.lblP110.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP110.Location = New System.Drawing.Point(270, 6)
        Me.lblP110.Name = "lblP110"
        Me.lblP110.Size = New System.Drawing.Size(43, 14)
        Me.lblP110.TabIndex = 14
        Me.lblP110.Text = "Label18"
        '
        'lblP18
        '
        Me.lblP18.AutoSize = True
        Me.lblP18.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP18.Location = New System.Drawing.Point(7, 3)
        Me.lblP18.Name = "lblP18"
        Me.lblP18.Size = New System.Drawing.Size(43, 14)
        Me.lblP18.TabIndex = 18
        Me.lblP18.Text = "Label19"
        '
        'lblP19
        '
        Me.lblP19.AutoSize = True
        Me.lblP19.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP19.Location = New System.Drawing.Point(15, 58)
        Me.lblP19.Name = "lblP19"
        Me.lblP19.Size = New System.Drawing.Size(43, 14)
        Me.lblP19.TabIndex = 13
        Me.lblP19.Text = "Label20"
        '
        'lblP16
        '
        Me.lblP16.AutoSize = True
        Me.lblP16.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP16.Location = New System.Drawing.Point(118, 22)
        Me.lblP16.Name = "lblP16"
        Me.lblP16.Size = New System.Drawing.Size(43, 14)
        Me.lblP16.TabIndex = 16
        Me.lblP16.Text = "Label21"
        '
        'lblP15
        '
        Me.lblP15.Font = New System.Drawing.Font("Franklin Gothic Book", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP15.Location = New System.Drawing.Point(232, 16)
        Me.lblP15.Name = "lblP15"
        Me.lblP15.Size = New System.Drawing.Size(85, 14)
        Me.lblP15.TabIndex = 17
        '
        'lblP17
        '
        Me.lblP17.AutoSize = True
        Me.lblP17.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP17.Location = New System.Drawing.Point(32, 38)
        Me.lblP17.Name = "lblP17"
        Me.lblP17.Size = New System.Drawing.Size(43, 14)
        Me.lblP17.TabIndex = 12
        Me.lblP17.Text = "Label23"
        '
        'lblP14
        '
        Me.lblP14.AutoSize = True
        Me.lblP14.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP14.Location = New System.Drawing.Point(216, 37)
        Me.lblP14.Name = "lblP14"
        Me.lblP14.Size = New System.Drawing.Size(53, 14)
        Me.lblP14.TabIndex = 11
        Me.lblP14.Text = "lblCol4"
        '
        'lblP13
        '
        Me.lblP13.AutoSize = True
        Me.lblP13.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP13.Location = New System.Drawing.Point(133, 1)
        Me.lblP13.Name = "lblP13"
        Me.lblP13.Size = New System.Drawing.Size(43, 14)
        Me.lblP13.TabIndex = 14
        Me.lblP13.Text = "Label25"
        '
        'lblP12
        '
        Me.lblP12.AutoSize = True
        Me.lblP12.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP12.Location = New System.Drawing.Point(188, 53)
        Me.lblP12.Name = "lblP12"
        Me.lblP12.Size = New System.Drawing.Size(43, 14)
        Me.lblP12.TabIndex = 15
        Me.lblP12.Text = "Label26"
        '
        'lblP11
        '
        Me.lblP11.AutoSize = True
        Me.lblP11.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP11.Location = New System.Drawing.Point(90, 17)
        Me.lblP11.Name = "lblP11"
        Me.lblP11.Size = New System.Drawing.Size(43, 14)
        Me.lblP11.TabIndex = 21
        Me.lblP11.Text = "Label27"
        '
        'pnlEti2
        '
        Me.pnlEti2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.pnlEti2.BackColor = System.Drawing.Color.White
        Me.pnlEti2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEti2.Controls.Add(Me.lblP211)
        Me.pnlEti2.Controls.Add(Me.lblP210)
        Me.pnlEti2.Controls.Add(Me.lblP28)
        Me.pnlEti2.Controls.Add(Me.lblP29)
        Me.pnlEti2.Controls.Add(Me.lblP26)
        Me.pnlEti2.Controls.Add(Me.lblP25)
        Me.pnlEti2.Controls.Add(Me.lblP27)
        Me.pnlEti2.Controls.Add(Me.lblP24)
        Me.pnlEti2.Controls.Add(Me.lblP23)
        Me.pnlEti2.Controls.Add(Me.lblP22)
        Me.pnlEti2.Controls.Add(Me.lblP21)
        Me.pnlEti2.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnlEti2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.pnlEti2.Location = New System.Drawing.Point(361, 11)
        Me.pnlEti2.MaximumSize = New System.Drawing.Size(321, 32)
        Me.pnlEti2.MinimumSize = New System.Drawing.Size(89, 11)
        Me.pnlEti2.Name = "pnlEti2"
        Me.pnlEti2.Size = New System.Drawing.Size(328, 60)
        Me.pnlEti2.TabIndex = 18
        '
        'lblP211
        '
        Me.lblP211.AutoSize = True
        Me.lblP211.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP211.Location = New System.Drawing.Point(338, 3)
        Me.lblP211.Name = "lblP211"
        Me.lblP211.Size = New System.Drawing.Size(43, 14)
        Me.lblP211.TabIndex = 15
        Me.lblP211.Text = "Label28"
        '
        'lblP210
        '
        Me.lblP210.AutoSize = True
        Me.lblP210.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP210.Location = New System.Drawing.Point(203, 23)
        Me.lblP210.Name = "lblP210"
        Me.lblP210.Size = New System.Drawing.Size(43, 14)
        Me.lblP210.TabIndex = 13
        Me.lblP210.Text = "Label29"
        '
        'lblP28
        '
        Me.lblP28.AutoSize = True
        Me.lblP28.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP28.Location = New System.Drawing.Point(80, 0)
        Me.lblP28.Name = "lblP28"
        Me.lblP28.Size = New System.Drawing.Size(43, 14)
        Me.lblP28.TabIndex = 12
        Me.lblP28.Text = "Label30"
        '
        'lblP29
        '
        Me.lblP29.AutoSize = True
        Me.lblP29.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP29.Location = New System.Drawing.Point(205, 48)
        Me.lblP29.Name = "lblP29"
        Me.lblP29.Size = New System.Drawing.Size(43, 14)
        Me.lblP29.TabIndex = 20
        Me.lblP29.Text = "Label31"
        '
        'lblP26
        '
        Me.lblP26.AutoSize = True
        Me.lblP26.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP26.Location = New System.Drawing.Point(98, -13)
        Me.lblP26.Name = "lblP26"
        Me.lblP26.Size = New System.Drawing.Size(43, 14)
        Me.lblP26.TabIndex = 11
        Me.lblP26.Text = "Label32"
        '
        'lblP25
        '
        Me.lblP25.Font = New System.Drawing.Font("Franklin Gothic Book", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP25.Location = New System.Drawing.Point(129, 52)
        Me.lblP25.Name = "lblP25"
        Me.lblP25.Size = New System.Drawing.Size(85, 14)
        Me.lblP25.TabIndex = 15
        '
        'lblP27
        '
        Me.lblP27.AutoSize = True
        Me.lblP27.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP27.Location = New System.Drawing.Point(42, 19)
        Me.lblP27.Name = "lblP27"
        Me.lblP27.Size = New System.Drawing.Size(43, 14)
        Me.lblP27.TabIndex = 14
        Me.lblP27.Text = "Label34"
        '
        'lblP24
        '
        Me.lblP24.AutoSize = True
        Me.lblP24.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP24.Location = New System.Drawing.Point(238, 18)
        Me.lblP24.Name = "lblP24"
        Me.lblP24.Size = New System.Drawing.Size(53, 14)
        Me.lblP24.TabIndex = 13
        Me.lblP24.Text = "lblCol4"
        '
        'lblP23
        '
        Me.lblP23.AutoSize = True
        Me.lblP23.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP23.Location = New System.Drawing.Point(230, 53)
        Me.lblP23.Name = "lblP23"
        Me.lblP23.Size = New System.Drawing.Size(43, 14)
        Me.lblP23.TabIndex = 10
        Me.lblP23.Text = "Label36"
        '
        'lblP22
        '
        Me.lblP22.AutoSize = True
        Me.lblP22.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP22.Location = New System.Drawing.Point(142, 71)
        Me.lblP22.Name = "lblP22"
        Me.lblP22.Size = New System.Drawing.Size(43, 14)
        Me.lblP22.TabIndex = 16
        Me.lblP22.Text = "Label37"
        '
        'lblP21
        '
        Me.lblP21.AutoSize = True
        Me.lblP21.Font = New System.Drawing.Font("Franklin Gothic Book", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP21.Location = New System.Drawing.Point(98, 21)
        Me.lblP21.Name = "lblP21"
        Me.lblP21.Size = New System.Drawing.Size(43, 14)
        Me.lblP21.TabIndex = 17
        Me.lblP21.Text = "Label38"
        '
        'txtTotalMin
        '
        Me.txtTotalMin.Enabled = False
        Me.txtTotalMin.Location = New System.Drawing.Point(1146, 327)
        Me.txtTotalMin.Name = "txtTotalMin"
        Me.txtTotalMin.Size = New System.Drawing.Size(35, 20)
        Me.txtTotalMin.TabIndex = 40
        Me.txtTotalMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(855, 283)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Total Jornada"
        '
        'txtTotalJor
        '
        Me.txtTotalJor.Enabled = False
        Me.txtTotalJor.Location = New System.Drawing.Point(1019, 285)
        Me.txtTotalJor.Name = "txtTotalJor"
        Me.txtTotalJor.Size = New System.Drawing.Size(65, 20)
        Me.txtTotalJor.TabIndex = 39
        Me.txtTotalJor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNomOper
        '
        Me.txtNomOper.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomOper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNomOper.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomOper.Enabled = False
        Me.txtNomOper.Location = New System.Drawing.Point(600, 133)
        Me.txtNomOper.Name = "txtNomOper"
        Me.txtNomOper.Size = New System.Drawing.Size(550, 21)
        Me.txtNomOper.TabIndex = 36
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(-80, 38)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1387, 18)
        Me.Panel8.TabIndex = 29
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Location = New System.Drawing.Point(535, 133)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(65, 22)
        Me.Panel5.TabIndex = 35
        '
        'btnProducto
        '
        Me.btnProducto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProducto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProducto.Location = New System.Drawing.Point(270, 11)
        Me.btnProducto.Name = "btnProducto"
        Me.btnProducto.Size = New System.Drawing.Size(67, 28)
        Me.btnProducto.TabIndex = 2
        Me.btnProducto.Text = "F3"
        Me.btnProducto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProducto.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(523, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Operario"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(328, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Código"
        '
        'txtCodOper
        '
        Me.txtCodOper.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodOper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCodOper.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodOper.Location = New System.Drawing.Point(380, 134)
        Me.txtCodOper.Name = "txtCodOper"
        Me.txtCodOper.Size = New System.Drawing.Size(140, 20)
        Me.txtCodOper.TabIndex = 35
        '
        'txtMinJornadas
        '
        Me.txtMinJornadas.Location = New System.Drawing.Point(1050, 340)
        Me.txtMinJornadas.Name = "txtMinJornadas"
        Me.txtMinJornadas.Size = New System.Drawing.Size(33, 20)
        Me.txtMinJornadas.TabIndex = 41
        Me.txtMinJornadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMeri
        '
        Me.cmbMeri.DisplayMember = "nombre"
        Me.cmbMeri.FormattingEnabled = True
        Me.cmbMeri.Items.AddRange(New Object() {"a.m.", "p.m"})
        Me.cmbMeri.Location = New System.Drawing.Point(137, 4)
        Me.cmbMeri.Name = "cmbMeri"
        Me.cmbMeri.Size = New System.Drawing.Size(52, 21)
        Me.cmbMeri.TabIndex = 46
        Me.cmbMeri.Text = "a.m."
        Me.cmbMeri.ValueMember = "clave"
        Me.cmbMeri.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(176, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Fecha Lab"
        '
        'dtpFechaLab
        '
        Me.dtpFechaLab.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaLab.Location = New System.Drawing.Point(92, 99)
        Me.dtpFechaLab.Name = "dtpFechaLab"
        Me.dtpFechaLab.Size = New System.Drawing.Size(117, 20)
        Me.dtpFechaLab.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources._3floppy_unmount
        Me.Button3.Location = New System.Drawing.Point(884, 164)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 31)
        Me.Button3.TabIndex = 46
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'picCodigo
        '
        Me.picCodigo.Location = New System.Drawing.Point(182, 104)
        Me.picCodigo.Name = "picCodigo"
        Me.picCodigo.Size = New System.Drawing.Size(147, 45)
        Me.picCodigo.TabIndex = 31
        Me.picCodigo.TabStop = False
        Me.picCodigo.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Total de Piezas"
        '
        'txtTotPza
        '
        Me.txtTotPza.Enabled = False
        Me.txtTotPza.Location = New System.Drawing.Point(100, 262)
        Me.txtTotPza.Name = "txtTotPza"
        Me.txtTotPza.Size = New System.Drawing.Size(70, 20)
        Me.txtTotPza.TabIndex = 28
        Me.txtTotPza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Actividad"
        Me.Label7.Visible = False
        '
        'cmbActividad
        '
        Me.cmbActividad.DisplayMember = "nomactiv"
        Me.cmbActividad.FormattingEnabled = True
        Me.cmbActividad.Location = New System.Drawing.Point(87, 13)
        Me.cmbActividad.Name = "cmbActividad"
        Me.cmbActividad.Size = New System.Drawing.Size(117, 21)
        Me.cmbActividad.TabIndex = 47
        Me.cmbActividad.ValueMember = "idactivid"
        Me.cmbActividad.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 33)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Código de barras"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(855, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 33)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "% de Eficiencia"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(339, 281)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 27)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Min. de Comida"
        '
        'txtPorcenProd
        '
        Me.txtPorcenProd.Enabled = False
        Me.txtPorcenProd.Location = New System.Drawing.Point(100, 73)
        Me.txtPorcenProd.Name = "txtPorcenProd"
        Me.txtPorcenProd.Size = New System.Drawing.Size(140, 20)
        Me.txtPorcenProd.TabIndex = 32
        Me.txtPorcenProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources._3floppy_unmount
        Me.Button2.Location = New System.Drawing.Point(976, 99)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 15)
        Me.Button2.TabIndex = 30
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'txtMinComida
        '
        Me.txtMinComida.Location = New System.Drawing.Point(424, 287)
        Me.txtMinComida.Name = "txtMinComida"
        Me.txtMinComida.Size = New System.Drawing.Size(30, 20)
        Me.txtMinComida.TabIndex = 43
        Me.txtMinComida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(339, 310)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 26)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Min. por Jornada"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(-27, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Proceso"
        Me.Label8.Visible = False
        '
        'cmbProceso
        '
        Me.cmbProceso.DisplayMember = "nombre"
        Me.cmbProceso.FormattingEnabled = True
        Me.cmbProceso.Location = New System.Drawing.Point(31, 53)
        Me.cmbProceso.Name = "cmbProceso"
        Me.cmbProceso.Size = New System.Drawing.Size(168, 21)
        Me.cmbProceso.TabIndex = 34
        Me.cmbProceso.ValueMember = "clave"
        Me.cmbProceso.Visible = False
        '
        'dtpfechaMov
        '
        Me.dtpfechaMov.Enabled = False
        Me.dtpfechaMov.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechaMov.Location = New System.Drawing.Point(1073, 76)
        Me.dtpfechaMov.Name = "dtpfechaMov"
        Me.dtpfechaMov.Size = New System.Drawing.Size(126, 20)
        Me.dtpfechaMov.TabIndex = 9
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(-67, 32)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(52, 13)
        Me.Label78.TabIndex = 26
        Me.Label78.Text = "Fecha Cap"
        '
        'txtCodPrin
        '
        Me.txtCodPrin.Location = New System.Drawing.Point(47, 8)
        Me.txtCodPrin.Name = "txtCodPrin"
        Me.txtCodPrin.Size = New System.Drawing.Size(185, 20)
        Me.txtCodPrin.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(12, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(220, 24)
        Me.Panel4.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(181, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 27)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "F3"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(164, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Folio"
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolio.Location = New System.Drawing.Point(213, 34)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(34, 20)
        Me.txtFolio.TabIndex = 25
        '
        'txtNomOpe
        '
        Me.txtNomOpe.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomOpe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNomOpe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomOpe.Enabled = False
        Me.txtNomOpe.Location = New System.Drawing.Point(886, 8)
        Me.txtNomOpe.Name = "txtNomOpe"
        Me.txtNomOpe.Size = New System.Drawing.Size(314, 20)
        Me.txtNomOpe.TabIndex = 3
        Me.txtNomOpe.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Location = New System.Drawing.Point(-543, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1660, 31)
        Me.Panel2.TabIndex = 21
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(-7, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(758, 21)
        Me.Panel3.TabIndex = 38
        Me.Panel3.Visible = False
        '
        'btnOperacion
        '
        Me.btnOperacion.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOperacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOperacion.Location = New System.Drawing.Point(754, -1)
        Me.btnOperacion.Name = "btnOperacion"
        Me.btnOperacion.Size = New System.Drawing.Size(18, 25)
        Me.btnOperacion.TabIndex = 4
        Me.btnOperacion.Text = "F3"
        Me.btnOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOperacion.UseVisualStyleBackColor = True
        Me.btnOperacion.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(581, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Operación"
        Me.Label1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(703, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Código"
        Me.Label3.Visible = False
        '
        'txtCodOpe
        '
        Me.txtCodOpe.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodOpe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCodOpe.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodOpe.Location = New System.Drawing.Point(667, 30)
        Me.txtCodOpe.Name = "txtCodOpe"
        Me.txtCodOpe.Size = New System.Drawing.Size(64, 20)
        Me.txtCodOpe.TabIndex = 37
        Me.txtCodOpe.Visible = False
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaskedTextBox1.Enabled = False
        Me.MaskedTextBox1.Location = New System.Drawing.Point(181, 72)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(26, 18)
        Me.MaskedTextBox1.TabIndex = 34
        Me.MaskedTextBox1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtPwd)
        Me.Panel1.Controls.Add(Me.lblEstatus)
        Me.Panel1.Controls.Add(Me.tstMenu)
        Me.Panel1.Location = New System.Drawing.Point(70, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1331, 59)
        Me.Panel1.TabIndex = 31
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(865, 59)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 17)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Autorización"
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPwd.Location = New System.Drawing.Point(681, 23)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(122, 20)
        Me.txtPwd.TabIndex = 20
        '
        'lblEstatus
        '
        Me.lblEstatus.AutoSize = True
        Me.lblEstatus.BackColor = System.Drawing.Color.Silver
        Me.lblEstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstatus.ForeColor = System.Drawing.Color.Red
        Me.lblEstatus.Location = New System.Drawing.Point(1153, 33)
        Me.lblEstatus.Name = "lblEstatus"
        Me.lblEstatus.Size = New System.Drawing.Size(28, 26)
        Me.lblEstatus.TabIndex = 27
        Me.lblEstatus.Text = "L"
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(75, 29)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.tsbGrabar, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton6})
        Me.tstMenu.Location = New System.Drawing.Point(6, 5)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.tstMenu.Size = New System.Drawing.Size(1314, 34)
        Me.tstMenu.TabIndex = 17
        Me.tstMenu.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.nuevo1
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(75, 31)
        Me.ToolStripButton2.Text = "Nuevo"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.guardar1
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(78, 31)
        Me.tsbGrabar.Text = "Guardar"
        Me.tsbGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.Can_Pedido
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(83, 31)
        Me.ToolStripButton4.Text = "Cancelar"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Enabled = False
        Me.ToolStripButton3.Image = My.Resources.Resources.print2
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(86, 31)
        Me.ToolStripButton3.Text = "Impresión"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.costosInd
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(91, 31)
        Me.ToolStripButton5.Text = "  Asignación"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton5.ToolTipText = "  Asignación de cupones capturados"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = My.Resources.Resources.modif_datos
        Me.ToolStripButton11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(91, 31)
        Me.ToolStripButton11.Text = "  Cupón x O. P."
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton11.ToolTipText = "  Asignación de cupones capturados"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = My.Resources.Resources.cerrar
        Me.ToolStripButton12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(83, 31)
        Me.ToolStripButton12.Text = "  Cerrar"
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton12.ToolTipText = "Cerrar"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources.salir
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(76, 31)
        Me.ToolStripButton6.Text = "  Salir "
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(75, 34)
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Image = My.Resources.Resources.agregar
        Me.tsbAgregar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(2, 2)
        Me.tsbAgregar.Text = "Agregar"
        Me.tsbAgregar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tsbAgregar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbAgregar.Visible = False
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(32, 39)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(25, 29)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 45)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.modif_datos
        Me.tsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(100, 19)
        Me.tsbSalir.Text = "Cat Act"
        Me.tsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbSalir.ToolTipText = "Catalogo Actividades"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.salir
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(89, 31)
        Me.ToolStripButton1.Text = "  Salir "
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.PicMsg)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(80, 601)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1295, 26)
        Me.pnlMsg.TabIndex = 30
        '
        'PicMsg
        '
        Me.PicMsg.BackColor = System.Drawing.Color.Transparent
        Me.PicMsg.Image = My.Resources.Resources.Info
        Me.PicMsg.Location = New System.Drawing.Point(323, 5)
        Me.PicMsg.Name = "PicMsg"
        Me.PicMsg.Size = New System.Drawing.Size(126, 16)
        Me.PicMsg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMsg.TabIndex = 1
        Me.PicMsg.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(457, 6)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(10, 16)
        Me.LblInfo.TabIndex = 2
        Me.LblInfo.Text = "a"
        '
        'plnAsigna
        '
        Me.plnAsigna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.plnAsigna.Controls.Add(Me.Panel28)
        Me.plnAsigna.Controls.Add(Me.GroupBox2)
        Me.plnAsigna.Location = New System.Drawing.Point(-223, 27)
        Me.plnAsigna.Name = "plnAsigna"
        Me.plnAsigna.Size = New System.Drawing.Size(1215, 385)
        Me.plnAsigna.TabIndex = 46
        Me.plnAsigna.Visible = False
        '
        'Panel28
        '
        Me.Panel28.AutoSize = True
        Me.Panel28.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel28.Controls.Add(Me.Label25)
        Me.Panel28.Controls.Add(Me.ToolStrip2)
        Me.Panel28.Location = New System.Drawing.Point(3, 2)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(1206, 31)
        Me.Panel28.TabIndex = 62
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label25.Location = New System.Drawing.Point(262, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(401, 15)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Asignación de cupones capturados"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator6})
        Me.ToolStrip2.Location = New System.Drawing.Point(12, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(1181, 24)
        Me.ToolStrip2.TabIndex = 53
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.si
        Me.ToolStripButton7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(104, 21)
        Me.ToolStripButton7.Text = "Aceptar"
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.cross
        Me.ToolStripButton8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(110, 18)
        Me.ToolStripButton8.Text = "Cancelar"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvAsigna)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtCuponCap)
        Me.GroupBox2.Controls.Add(Me.Panel7)
        Me.GroupBox2.Controls.Add(Me.txtNombreCap)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtOpeCap)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1192, 331)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'dgvAsigna
        '
        Me.dgvAsigna.AllowUserToAddRows = False
        Me.dgvAsigna.AllowUserToDeleteRows = False
        Me.dgvAsigna.AllowUserToResizeColumns = False
        Me.dgvAsigna.AllowUserToResizeRows = False
        Me.dgvAsigna.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvAsigna.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsigna.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvAsigna.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAsigna.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsigna.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvAsigna.Location = New System.Drawing.Point(103, 82)
        Me.dgvAsigna.Name = "dgvAsigna"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsigna.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvAsigna.RowHeadersVisible = False
        Me.dgvAsigna.RowHeadersWidth = 52
        Me.dgvAsigna.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsigna.Size = New System.Drawing.Size(1000, 231)
        Me.dgvAsigna.TabIndex = 60
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn6.HeaderText = "Folio"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn7.HeaderText = "Piezas"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn8.HeaderText = "Operario"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "identCupón"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "identUser"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(45, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 17)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "Cupón"
        '
        'txtCuponCap
        '
        Me.txtCuponCap.Location = New System.Drawing.Point(104, 50)
        Me.txtCuponCap.Name = "txtCuponCap"
        Me.txtCuponCap.Size = New System.Drawing.Size(89, 20)
        Me.txtCuponCap.TabIndex = 64
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Location = New System.Drawing.Point(11, 39)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1083, 21)
        Me.Panel7.TabIndex = 56
        '
        'txtNombreCap
        '
        Me.txtNombreCap.BackColor = System.Drawing.SystemColors.Control
        Me.txtNombreCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombreCap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreCap.Location = New System.Drawing.Point(347, 14)
        Me.txtNombreCap.Name = "txtNombreCap"
        Me.txtNombreCap.Size = New System.Drawing.Size(780, 21)
        Me.txtNombreCap.TabIndex = 37
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(272, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Operario"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(246, 11)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(92, 25)
        Me.Panel6.TabIndex = 59
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(232, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(17, 27)
        Me.Button4.TabIndex = 36
        Me.Button4.Text = "F3"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Código"
        '
        'txtOpeCap
        '
        Me.txtOpeCap.BackColor = System.Drawing.SystemColors.Control
        Me.txtOpeCap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOpeCap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOpeCap.Location = New System.Drawing.Point(55, 13)
        Me.txtOpeCap.Name = "txtOpeCap"
        Me.txtOpeCap.Size = New System.Drawing.Size(190, 21)
        Me.txtOpeCap.TabIndex = 35
        '
        'pnlCupones
        '
        Me.pnlCupones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCupones.Controls.Add(Me.Panel10)
        Me.pnlCupones.Controls.Add(Me.GroupBox1)
        Me.pnlCupones.Location = New System.Drawing.Point(5, 205)
        Me.pnlCupones.Name = "pnlCupones"
        Me.pnlCupones.Size = New System.Drawing.Size(1165, 275)
        Me.pnlCupones.TabIndex = 61
        Me.pnlCupones.Visible = False
        '
        'Panel10
        '
        Me.Panel10.AutoSize = True
        Me.Panel10.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.ToolStrip1)
        Me.Panel10.Location = New System.Drawing.Point(6, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1153, 26)
        Me.Panel10.TabIndex = 62
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label26.Location = New System.Drawing.Point(234, 7)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(655, 21)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Cupones por Orden de Producción"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(527, 2)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(107, 25)
        Me.ToolStrip1.TabIndex = 53
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = My.Resources.Resources.si
        Me.ToolStripButton9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton9.Text = "Aceptar"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = My.Resources.Resources.cross
        Me.ToolStripButton10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(21, 21)
        Me.ToolStripButton10.Text = "Cancelar"
        Me.ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvCupones)
        Me.GroupBox1.Controls.Add(Me.Panel11)
        Me.GroupBox1.Controls.Add(Me.txtNomProd)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Panel12)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtOrdProd)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1155, 245)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'dgvCupones
        '
        Me.dgvCupones.AllowUserToAddRows = False
        Me.dgvCupones.AllowUserToDeleteRows = False
        Me.dgvCupones.AllowUserToResizeColumns = False
        Me.dgvCupones.AllowUserToResizeRows = False
        Me.dgvCupones.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCupones.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCupones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvCupones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCupones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.cCodAct, Me.cNumBto, Me.cCodBarra, Me.Column1, Me.cTipoCup, Me.cFecha, Me.cVPM, Me.folio_captura})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCupones.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvCupones.Location = New System.Drawing.Point(284, 123)
        Me.dgvCupones.Name = "dgvCupones"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCupones.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvCupones.RowHeadersVisible = False
        Me.dgvCupones.RowHeadersWidth = 52
        Me.dgvCupones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCupones.Size = New System.Drawing.Size(858, 113)
        Me.dgvCupones.TabIndex = 54
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn2.HeaderText = "Operario"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 100
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Cód Producto"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Actividad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 90
        '
        'cCodAct
        '
        Me.cCodAct.HeaderText = "N. Pzas"
        Me.cCodAct.Name = "cCodAct"
        Me.cCodAct.Width = 60
        '
        'cNumBto
        '
        Me.cNumBto.HeaderText = "N. Bul"
        Me.cNumBto.Name = "cNumBto"
        Me.cNumBto.Width = 50
        '
        'cCodBarra
        '
        Me.cCodBarra.HeaderText = "Código Barras"
        Me.cCodBarra.Name = "cCodBarra"
        Me.cCodBarra.Width = 90
        '
        'Column1
        '
        Me.Column1.HeaderText = "SAM"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 75
        '
        'cTipoCup
        '
        Me.cTipoCup.HeaderText = "Tipo Cupón"
        Me.cTipoCup.Name = "cTipoCup"
        Me.cTipoCup.Width = 93
        '
        'cFecha
        '
        Me.cFecha.HeaderText = "Fecha Lab."
        Me.cFecha.Name = "cFecha"
        Me.cFecha.Width = 98
        '
        'cVPM
        '
        Me.cVPM.HeaderText = "VPM"
        Me.cVPM.Name = "cVPM"
        Me.cVPM.Width = 50
        '
        'folio_captura
        '
        Me.folio_captura.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.folio_captura.HeaderText = "Folio captura"
        Me.folio_captura.Name = "folio_captura"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(-24, 32)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(2186, 22)
        Me.Panel11.TabIndex = 55
        '
        'txtNomProd
        '
        Me.txtNomProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtNomProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNomProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomProd.Location = New System.Drawing.Point(818, 56)
        Me.txtNomProd.Name = "txtNomProd"
        Me.txtNomProd.Size = New System.Drawing.Size(322, 21)
        Me.txtNomProd.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(751, 60)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = "Producto"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Location = New System.Drawing.Point(859, 54)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(281, 23)
        Me.Panel12.TabIndex = 58
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(1041, 56)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(17, 23)
        Me.Button5.TabIndex = 39
        Me.Button5.Text = "F3"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(750, 34)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(98, 13)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Orden de Producción"
        '
        'txtOrdProd
        '
        Me.txtOrdProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtOrdProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtOrdProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrdProd.Location = New System.Drawing.Point(857, 32)
        Me.txtOrdProd.Name = "txtOrdProd"
        Me.txtOrdProd.Size = New System.Drawing.Size(171, 21)
        Me.txtOrdProd.TabIndex = 34
        '
        'pnlCerrar
        '
        Me.pnlCerrar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCerrar.Controls.Add(Me.Panel13)
        Me.pnlCerrar.Controls.Add(Me.GroupBox3)
        Me.pnlCerrar.Location = New System.Drawing.Point(76, 25)
        Me.pnlCerrar.Name = "pnlCerrar"
        Me.pnlCerrar.Size = New System.Drawing.Size(1220, 386)
        Me.pnlCerrar.TabIndex = 63
        Me.pnlCerrar.Visible = False
        '
        'Panel13
        '
        Me.Panel13.AutoSize = True
        Me.Panel13.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel13.Controls.Add(Me.Label27)
        Me.Panel13.Controls.Add(Me.ToolStrip3)
        Me.Panel13.Location = New System.Drawing.Point(51, 27)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1118, 27)
        Me.Panel13.TabIndex = 63
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label27.Location = New System.Drawing.Point(157, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(784, 20)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Cerrar folios de captura de operarios"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripSeparator2, Me.ToolStripButton15})
        Me.ToolStrip3.Location = New System.Drawing.Point(851, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.Size = New System.Drawing.Size(269, 26)
        Me.ToolStrip3.TabIndex = 53
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = My.Resources.Resources.msn_blocked
        Me.ToolStripButton13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.SizeToFit
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripButton13.Text = "Cerrar"
        Me.ToolStripButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.unlock
        Me.ToolStripButton14.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(79, 18)
        Me.ToolStripButton14.Text = "Abrir"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.Image = My.Resources.Resources.cross
        Me.ToolStripButton15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(85, 21)
        Me.ToolStripButton15.Text = "Cancelar"
        Me.ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdbFolio)
        Me.GroupBox3.Controls.Add(Me.rdbSemana)
        Me.GroupBox3.Controls.Add(Me.cmbSemanas)
        Me.GroupBox3.Controls.Add(Me.Panel14)
        Me.GroupBox3.Controls.Add(Me.txtOperCerr)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Panel15)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.txtFolCerr)
        Me.GroupBox3.Location = New System.Drawing.Point(383, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(454, 268)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        '
        'rdbFolio
        '
        Me.rdbFolio.AutoSize = True
        Me.rdbFolio.Location = New System.Drawing.Point(53, 133)
        Me.rdbFolio.Name = "rdbFolio"
        Me.rdbFolio.Size = New System.Drawing.Size(46, 17)
        Me.rdbFolio.TabIndex = 25
        Me.rdbFolio.Text = "Folio"
        Me.rdbFolio.UseVisualStyleBackColor = True
        '
        'rdbSemana
        '
        Me.rdbSemana.AutoSize = True
        Me.rdbSemana.Checked = True
        Me.rdbSemana.Location = New System.Drawing.Point(147, 129)
        Me.rdbSemana.Name = "rdbSemana"
        Me.rdbSemana.Size = New System.Drawing.Size(61, 17)
        Me.rdbSemana.TabIndex = 24
        Me.rdbSemana.TabStop = True
        Me.rdbSemana.Text = "Semana"
        Me.rdbSemana.UseVisualStyleBackColor = True
        '
        'cmbSemanas
        '
        Me.cmbSemanas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSemanas.DisplayMember = "semana"
        Me.cmbSemanas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSemanas.FormattingEnabled = True
        Me.cmbSemanas.Location = New System.Drawing.Point(61, 67)
        Me.cmbSemanas.Name = "cmbSemanas"
        Me.cmbSemanas.Size = New System.Drawing.Size(278, 21)
        Me.cmbSemanas.TabIndex = 90
        Me.cmbSemanas.ValueMember = "id"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(34, 158)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(379, 23)
        Me.Panel14.TabIndex = 80
        '
        'txtOperCerr
        '
        Me.txtOperCerr.BackColor = System.Drawing.SystemColors.Control
        Me.txtOperCerr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOperCerr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOperCerr.Location = New System.Drawing.Point(129, 158)
        Me.txtOperCerr.Name = "txtOperCerr"
        Me.txtOperCerr.Size = New System.Drawing.Size(303, 21)
        Me.txtOperCerr.TabIndex = 73
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(36, 160)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 61
        Me.Label30.Text = "Operario"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(109, 152)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(325, 21)
        Me.Panel15.TabIndex = 63
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(84, 81)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(19, 25)
        Me.Button6.TabIndex = 38
        Me.Button6.Text = "F3"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-36, 86)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "Folio"
        '
        'txtFolCerr
        '
        Me.txtFolCerr.BackColor = System.Drawing.SystemColors.Control
        Me.txtFolCerr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFolCerr.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolCerr.Location = New System.Drawing.Point(4, 83)
        Me.txtFolCerr.Name = "txtFolCerr"
        Me.txtFolCerr.Size = New System.Drawing.Size(75, 20)
        Me.txtFolCerr.TabIndex = 74
        '
        'FrmGen22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1387, 627)
        Me.Controls.Add(Me.pnlCerrar)
        Me.Controls.Add(Me.pnlCupones)
        Me.Controls.Add(Me.plnAsigna)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Name = "FrmGen22"
        Me.Text = "FrmGen22"
        Me.grbEncabezado.ResumeLayout(False)
        Me.grbEncabezado.PerformLayout()
        CType(Me.nudHoraF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsignacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEti0.ResumeLayout(False)
        Me.pnlEti0.PerformLayout()
        Me.pnlEtiContent.ResumeLayout(False)
        Me.pnlEti3.ResumeLayout(False)
        Me.pnlEti3.PerformLayout()
        Me.pnlEti1.ResumeLayout(False)
        Me.pnlEti1.PerformLayout()
        Me.pnlEti2.ResumeLayout(False)
        Me.pnlEti2.PerformLayout()
        CType(Me.picCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plnAsigna.ResumeLayout(False)
        Me.plnAsigna.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvAsigna, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCupones.ResumeLayout(False)
        Me.pnlCupones.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvCupones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCerrar.ResumeLayout(False)
        Me.pnlCerrar.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
