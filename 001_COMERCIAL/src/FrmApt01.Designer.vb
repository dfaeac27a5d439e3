Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        RuntimeCheck.Initialize()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCerrarOp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.btnSeguimiento = New System.Windows.Forms.Button()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.txtDesConcep = New System.Windows.Forms.TextBox()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnConcepto = New System.Windows.Forms.Button()
        Me.txtSerieDoc = New System.Windows.Forms.TextBox()
        Me.lblSerie = New System.Windows.Forms.Label()
        Me.lblUnid1 = New System.Windows.Forms.Label()
        Me.lblUnid2 = New System.Windows.Forms.Label()
        Me.lblUnid3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtObservDoc = New System.Windows.Forms.TextBox()
        Me.mktAlmacen = New System.Windows.Forms.MaskedTextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnAlmacen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtAlm = New System.Windows.Forms.TextBox()
        Me.dtpfechaMov = New System.Windows.Forms.DateTimePicker()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtCosto = New System.Windows.Forms.TextBox()
        Me.txtCantRes = New System.Windows.Forms.TextBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCantProd = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkAgrupado = New System.Windows.Forms.CheckBox()
        Me.txtDescrip = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmbOrdPro = New System.Windows.Forms.ComboBox()
        Me.txtOrdP = New System.Windows.Forms.TextBox()
        Me.txtCant = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblLote = New System.Windows.Forms.Label()
        Me.txtLote = New System.Windows.Forms.TextBox()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtExis = New System.Windows.Forms.TextBox()
        Me.lblExis = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnOrden = New System.Windows.Forms.Button()
        Me.MkTCant = New System.Windows.Forms.MaskedTextBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnProd = New System.Windows.Forms.Button()
        Me.TxtFecha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtProd = New System.Windows.Forms.TextBox()
        Me.TxtTipo = New System.Windows.Forms.TextBox()
        Me.grbDetalle = New System.Windows.Forms.GroupBox()
        Me.dgvEntradas2 = New System.Windows.Forms.DataGridView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DgvEntradas = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bgwMovimientos = New System.ComponentModel.BackgroundWorker()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PicMsg = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.PnlMovAuto = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarMovEnl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnGrid = New System.Windows.Forms.Button()
        Me.dgvMovExtra = New System.Windows.Forms.DataGridView()
        Me.Selec = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgvExtra = New System.Windows.Forms.DataGridView()
        Me.pnlConcepto = New System.Windows.Forms.Panel()
        Me.cmbConcepSal = New System.Windows.Forms.ComboBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.pnlAutoriza = New System.Windows.Forms.Panel()
        Me.txtPassCal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.btnCancela = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarCalidad = New System.Windows.Forms.ToolStripButton()
        Me.pnlAdmon = New System.Windows.Forms.Panel()
        Me.cmbAlmAdmon = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAdminLote = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAdmincant = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.btnAdmon = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.pnlMovCapas = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.lblCapa = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgvCapas = New System.Windows.Forms.DataGridView()
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cLoteProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cLoteComer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C04 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.C05 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSeries = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlGenMasi = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtSerieIni = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCanSerie = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dgvSeries = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSubProd = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ToolStrip8 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dgvSubProd = New System.Windows.Forms.DataGridView()
        Me.cSubCod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubCos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubSel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cIdSel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.dgvCapasDev = New System.Windows.Forms.DataGridView()
        Me.CIDMOVIMIENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOTEOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOTEPROD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LOTECOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTO_LOTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFECHAFABRICACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFECHACADUCIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEXISTENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDCAPA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.ToolStrip9 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarDev = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarDev = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pnlMovCapasDev = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.pnlSeriesDev = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ToolStrip10 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarSerieDev = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarSerieDev = New System.Windows.Forms.ToolStripButton()
        Me.tsbAgregarSerie = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnSelecTodo = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCantidadSerie = New System.Windows.Forms.TextBox()
        Me.dgvSeriesDev = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSelec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cfolioDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlSeguimiento = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TreeGridView1 = New AdvancedDataGridView.TreeGridView()
        Me.cCodigo = New AdvancedDataGridView.TreeGridColumn()
        Me.cDescrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cEntrega = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cserie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Existencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUnidad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lote2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cseries = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cproceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCosto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cObserv1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.grbEncabezado.SuspendLayout()
        Me.grbDetalle.SuspendLayout()
        CType(Me.dgvEntradas2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        CType(Me.PicMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMovAuto.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvMovExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConcepto.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.pnlAutoriza.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.pnlAdmon.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.pnlMovCapas.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeries.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlGenMasi.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.ToolStrip7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSubProd.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.ToolStrip8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgvSubProd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.dgvCapasDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel28.SuspendLayout()
        Me.ToolStrip9.SuspendLayout()
        Me.pnlMovCapasDev.SuspendLayout()
        Me.pnlSeriesDev.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.ToolStrip10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgvSeriesDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeguimiento.SuspendLayout()
        CType(Me.TreeGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoSize = Constant01.Value(-1209354247) <> 0
        Me.Panel1.BorderStyle = CType(Constant02.Value(2009406536), System.Windows.Forms.BorderStyle)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtPwd)
        Me.Panel1.Controls.Add(Me.lblNombre)
        Me.Panel1.Controls.Add(Me.tstMenu)
        Me.Panel1.Location = New System.Drawing.Point(Constant03.Value(921832669), Constant04.Value(-1231627066))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(Constant05.Value(1190756252), Constant06.Value(-237670050))
        Me.Panel1.TabIndex = Constant07.Value(1544770318)
        '
        'Label18
        '
        Me.Label18.AutoSize = Constant08.Value(-323861691) <> 0
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Constant09.Value(1139573728), System.Drawing.FontStyle), CType(Constant10.Value(1030233424), System.Drawing.GraphicsUnit), CType(Constant11.Value(-586293646), Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(Constant12.Value(682346941), Constant13.Value(824194445))
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(Constant14.Value(978034126), Constant15.Value(-1019444480))
        Me.Label18.TabIndex = Constant16.Value(674315821)
        Me.Label18.Text = "Acceso"
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPwd.Location = New System.Drawing.Point(Constant01.Value(-1209354201), Constant17.Value(-1896010039))
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = ChrW(Constant18.Value(1399690010))
        Me.txtPwd.Size = New System.Drawing.Size(Constant19.Value(1683280386), Constant20.Value(1103604367))
        Me.txtPwd.TabIndex = Constant21.Value(1657699163)
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = Constant22.Value(-136063638) <> 0
        Me.lblNombre.Location = New System.Drawing.Point(Constant23.Value(-100479290), Constant24.Value(1394607081))
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(Constant25.Value(-32294047), Constant01.Value(-1209354291))
        Me.lblNombre.TabIndex = Constant13.Value(824194441)
        Me.lblNombre.Text = "L"
        Me.lblNombre.Visible = Constant26.Value(1056821495) <> 0
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.tstMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.tstMenu.BackgroundImageLayout = CType(Constant27.Value(-1582271165), System.Windows.Forms.ImageLayout)
        Me.tstMenu.GripStyle = CType(Constant04.Value(-1231627065), System.Windows.Forms.ToolStripGripStyle)
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(Constant14.Value(978034137), Constant02.Value(2009400234))
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.ToolStripSeparator3, Me.tsbAgregar, Me.tsbEliminar, Me.ToolStripSeparator4, Me.tsbGuardar, Me.tsbCerrarOp, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.tsbSalir})
        Me.tstMenu.Location = New System.Drawing.Point(Constant36.Value(-924670550), Constant37.Value(1435653526))
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.RenderMode = CType(Constant38.Value(-1065516213), System.Windows.Forms.ToolStripRenderMode)
        Me.tstMenu.Size = New System.Drawing.Size(Constant10.Value(1030233701), Constant39.Value(-994308403))
        Me.tstMenu.TabIndex = Constant40.Value(-902017573)
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.tsbNuevo.ImageAlign = CType(Constant12.Value(682347612), System.Drawing.ContentAlignment)
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(Constant40.Value(-902017543), Constant41.Value(-107292916))
        Me.tsbNuevo.Text = "Nuevo"
        Me.tsbNuevo.TextAlign = CType(Constant42.Value(1166562721), System.Drawing.ContentAlignment)
        Me.tsbNuevo.TextImageRelation = CType(Constant20.Value(1103604378), System.Windows.Forms.TextImageRelation)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(Constant43.Value(832102093), Constant44.Value(706025386))
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Image = My.Resources.Resources.agregar
        Me.tsbAgregar.ImageAlign = CType(Constant45.Value(-1070480826), System.Drawing.ContentAlignment)
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(Constant36.Value(-924670345), Constant46.Value(1372040013))
        Me.tsbAgregar.Text = "Agregar"
        Me.tsbAgregar.TextAlign = CType(Constant47.Value(-1217432937), System.Drawing.ContentAlignment)
        Me.tsbAgregar.TextImageRelation = CType(Constant31.Value(-301259703), System.Windows.Forms.TextImageRelation)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = CType(Constant13.Value(824194482), System.Drawing.ContentAlignment)
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(Constant48.Value(-289507943), Constant49.Value(-2119584682))
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = CType(Constant50.Value(-2112237437), System.Windows.Forms.TextImageRelation)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(Constant24.Value(1394607100), Constant51.Value(1695972619))
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(Constant28.Value(-271287717), Constant52.Value(-389327063))
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextImageRelation = CType(Constant53.Value(81382905), System.Windows.Forms.TextImageRelation)
        '
        'tsbCerrarOp
        '
        Me.tsbCerrarOp.Image = My.Resources.Resources.candadoCerrado
        Me.tsbCerrarOp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCerrarOp.Name = "tsbCerrarOp"
        Me.tsbCerrarOp.Size = New System.Drawing.Size(Constant54.Value(563697634), Constant11.Value(-586293571))
        Me.tsbCerrarOp.Text = "Cerrar O.P."
        Me.tsbCerrarOp.TextImageRelation = CType(Constant30.Value(175808087), System.Windows.Forms.TextImageRelation)
        Me.tsbCerrarOp.ToolTipText = "Cerrar Orden de Producción"
        Me.tsbCerrarOp.Visible = Constant55.Value(-1212193236) <> 0
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(Constant56.Value(-421179237), Constant17.Value(-1896010028))
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.print2
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(Constant42.Value(1167043543), Constant57.Value(1581568540))
        Me.ToolStripButton2.Text = "Plan. vs Prod."
        Me.ToolStripButton2.TextImageRelation = CType(Constant58.Value(-1370596498), System.Windows.Forms.TextImageRelation)
        Me.ToolStripButton2.ToolTipText = "Planeado Vs, Producido"
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.salir
        Me.tsbSalir.ImageAlign = CType(Constant38.Value(-1065516213), System.Drawing.ContentAlignment)
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(Constant59.Value(-734073629), Constant42.Value(1167043572))
        Me.tsbSalir.Text = "  Salir "
        Me.tsbSalir.TextAlign = CType(Constant60.Value(384045685), System.Drawing.ContentAlignment)
        Me.tsbSalir.TextImageRelation = CType(Constant19.Value(1683280615), System.Windows.Forms.TextImageRelation)
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.btnSeguimiento)
        Me.grbEncabezado.Controls.Add(Me.Panel21)
        Me.grbEncabezado.Controls.Add(Me.txtDesConcep)
        Me.grbEncabezado.Controls.Add(Me.Panel25)
        Me.grbEncabezado.Controls.Add(Me.Button2)
        Me.grbEncabezado.Controls.Add(Me.txtCodConcep)
        Me.grbEncabezado.Controls.Add(Me.Label29)
        Me.grbEncabezado.Controls.Add(Me.btnConcepto)
        Me.grbEncabezado.Controls.Add(Me.txtSerieDoc)
        Me.grbEncabezado.Controls.Add(Me.lblSerie)
        Me.grbEncabezado.Controls.Add(Me.lblUnid1)
        Me.grbEncabezado.Controls.Add(Me.lblUnid2)
        Me.grbEncabezado.Controls.Add(Me.lblUnid3)
        Me.grbEncabezado.Controls.Add(Me.Label27)
        Me.grbEncabezado.Controls.Add(Me.txtObservDoc)
        Me.grbEncabezado.Controls.Add(Me.mktAlmacen)
        Me.grbEncabezado.Controls.Add(Me.Panel7)
        Me.grbEncabezado.Controls.Add(Me.btnAlmacen)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.TxtAlm)
        Me.grbEncabezado.Controls.Add(Me.dtpfechaMov)
        Me.grbEncabezado.Controls.Add(Me.Panel19)
        Me.grbEncabezado.Controls.Add(Me.Label21)
        Me.grbEncabezado.Controls.Add(Me.txtCosto)
        Me.grbEncabezado.Controls.Add(Me.txtCantRes)
        Me.grbEncabezado.Controls.Add(Me.Panel18)
        Me.grbEncabezado.Controls.Add(Me.Label20)
        Me.grbEncabezado.Controls.Add(Me.txtCantProd)
        Me.grbEncabezado.Controls.Add(Me.Panel2)
        Me.grbEncabezado.Controls.Add(Me.Label19)
        Me.grbEncabezado.Controls.Add(Me.chkAgrupado)
        Me.grbEncabezado.Controls.Add(Me.txtDescrip)
        Me.grbEncabezado.Controls.Add(Me.txtSerie)
        Me.grbEncabezado.Controls.Add(Me.Button1)
        Me.grbEncabezado.Controls.Add(Me.CmbOrdPro)
        Me.grbEncabezado.Controls.Add(Me.txtOrdP)
        Me.grbEncabezado.Controls.Add(Me.txtCant)
        Me.grbEncabezado.Controls.Add(Me.Panel12)
        Me.grbEncabezado.Controls.Add(Me.lblLote)
        Me.grbEncabezado.Controls.Add(Me.txtLote)
        Me.grbEncabezado.Controls.Add(Me.Panel26)
        Me.grbEncabezado.Controls.Add(Me.Panel11)
        Me.grbEncabezado.Controls.Add(Me.txtExis)
        Me.grbEncabezado.Controls.Add(Me.lblExis)
        Me.grbEncabezado.Controls.Add(Me.Panel4)
        Me.grbEncabezado.Controls.Add(Me.btnOrden)
        Me.grbEncabezado.Controls.Add(Me.MkTCant)
        Me.grbEncabezado.Controls.Add(Me.MaskedTextBox1)
        Me.grbEncabezado.Controls.Add(Me.Label3)
        Me.grbEncabezado.Controls.Add(Me.Panel13)
        Me.grbEncabezado.Controls.Add(Me.Panel9)
        Me.grbEncabezado.Controls.Add(Me.Panel8)
        Me.grbEncabezado.Controls.Add(Me.Panel6)
        Me.grbEncabezado.Controls.Add(Me.Panel5)
        Me.grbEncabezado.Controls.Add(Me.btnProd)
        Me.grbEncabezado.Controls.Add(Me.TxtFecha)
        Me.grbEncabezado.Controls.Add(Me.Label1)
        Me.grbEncabezado.Controls.Add(Me.Label7)
        Me.grbEncabezado.Controls.Add(Me.Label6)
        Me.grbEncabezado.Controls.Add(Me.Label8)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Controls.Add(Me.Label2)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.TxtProd)
        Me.grbEncabezado.Controls.Add(Me.TxtTipo)
        Me.grbEncabezado.Location = New System.Drawing.Point(Constant61.Value(1891833731), Constant62.Value(1378940032))
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(Constant63.Value(410384689), Constant34.Value(-1566396401))
        Me.grbEncabezado.TabIndex = Constant31.Value(-301259742)
        Me.grbEncabezado.TabStop = Constant41.Value(-107293473) <> 0
        '
        'btnSeguimiento
        '
        Me.btnSeguimiento.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, CType(Constant31.Value(-301259703), System.Drawing.FontStyle), CType(Constant64.Value(1953453640), System.Drawing.GraphicsUnit), CType(Constant60.Value(384045173), Byte))
        Me.btnSeguimiento.ImageAlign = CType(Constant65.Value(-2043012269), System.Drawing.ContentAlignment)
        Me.btnSeguimiento.Location = New System.Drawing.Point(Constant23.Value(-100519809), Constant45.Value(-1070480868))
        Me.btnSeguimiento.Name = "btnSeguimiento"
        Me.btnSeguimiento.Size = New System.Drawing.Size(Constant58.Value(-1370596490), Constant02.Value(2009400243))
        Me.btnSeguimiento.TabIndex = Constant20.Value(1103607072)
        Me.btnSeguimiento.Text = ">>"
        Me.btnSeguimiento.TextAlign = CType(Constant66.Value(1638126042), System.Drawing.ContentAlignment)
        Me.btnSeguimiento.UseVisualStyleBackColor = Constant65.Value(-2043012460) <> 0
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = CType(Constant67.Value(-856298255), System.Windows.Forms.BorderStyle)
        Me.Panel21.Location = New System.Drawing.Point(Constant54.Value(563697316), Constant68.Value(592460477))
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(Constant25.Value(-32294341), Constant69.Value(1372177626))
        Me.Panel21.TabIndex = Constant70.Value(1398844559)
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = CType(Constant71.Value(1714217778), System.Windows.Forms.BorderStyle)
        Me.txtDesConcep.CharacterCasing = CType(Constant48.Value(-289507932), System.Windows.Forms.CharacterCasing)
        Me.txtDesConcep.Location = New System.Drawing.Point(Constant17.Value(-1896013522), Constant72.Value(342427654))
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(Constant58.Value(-1370597304), Constant14.Value(978034156))
        Me.txtDesConcep.TabIndex = Constant65.Value(-2043012459)
        '
        'Panel25
        '
        Me.Panel25.BorderStyle = CType(Constant55.Value(-1212193237), System.Windows.Forms.BorderStyle)
        Me.Panel25.Location = New System.Drawing.Point(Constant44.Value(706024568), Constant52.Value(-389327097))
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(Constant73.Value(-1699698560), Constant74.Value(384711369))
        Me.Panel25.TabIndex = Constant12.Value(682348538)
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button2.ImageAlign = CType(Constant55.Value(-1212193220), System.Drawing.ContentAlignment)
        Me.Button2.Location = New System.Drawing.Point(Constant14.Value(978034348), Constant11.Value(-586293655))
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(Constant75.Value(901080195), Constant06.Value(-237670085))
        Me.Button2.TabIndex = Constant75.Value(901080939)
        Me.Button2.Text = "F3"
        Me.Button2.TextAlign = CType(Constant05.Value(1190754928), System.Drawing.ContentAlignment)
        Me.Button2.UseVisualStyleBackColor = Constant11.Value(-586293645) <> 0
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = CType(Constant20.Value(1103604379), System.Windows.Forms.BorderStyle)
        Me.txtCodConcep.CharacterCasing = CType(Constant30.Value(175808087), System.Windows.Forms.CharacterCasing)
        Me.txtCodConcep.Location = New System.Drawing.Point(Constant76.Value(-245093211), Constant77.Value(798376260))
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(Constant65.Value(-2043012226), Constant37.Value(1435653515))
        Me.txtCodConcep.TabIndex = Constant28.Value(-271287680)
        '
        'Label29
        '
        Me.Label29.AutoSize = Constant78.Value(-1195569193) <> 0
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(Constant01.Value(-1209354300), Constant62.Value(1378940265))
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(Constant17.Value(-1896010027), Constant56.Value(-421179262))
        Me.Label29.TabIndex = Constant57.Value(1581568590)
        Me.Label29.Text = "Concepto"
        '
        'btnConcepto
        '
        Me.btnConcepto.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnConcepto.ImageAlign = CType(Constant31.Value(-301259690), System.Drawing.ContentAlignment)
        Me.btnConcepto.Location = New System.Drawing.Point(Constant33.Value(-1351878730), Constant50.Value(-2112237415))
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(Constant50.Value(-2112237396), Constant43.Value(832102098))
        Me.btnConcepto.TabIndex = Constant65.Value(-2043012457)
        Me.btnConcepto.Text = "F3"
        Me.btnConcepto.TextAlign = CType(Constant61.Value(1891833793), System.Drawing.ContentAlignment)
        Me.btnConcepto.UseVisualStyleBackColor = Constant79.Value(-1371045204) <> 0
        '
        'txtSerieDoc
        '
        Me.txtSerieDoc.BackColor = System.Drawing.SystemColors.Control
        Me.txtSerieDoc.BorderStyle = CType(Constant80.Value(2130676521), System.Windows.Forms.BorderStyle)
        Me.txtSerieDoc.Enabled = Constant81.Value(-625453490) <> 0
        Me.txtSerieDoc.Location = New System.Drawing.Point(Constant15.Value(-1019444721), Constant72.Value(342427863))
        Me.txtSerieDoc.MaxLength = Constant82.Value(-394928438)
        Me.txtSerieDoc.Multiline = Constant57.Value(1581568558) <> 0
        Me.txtSerieDoc.Name = "txtSerieDoc"
        Me.txtSerieDoc.Size = New System.Drawing.Size(Constant49.Value(-2119584723), Constant04.Value(-1231627053))
        Me.txtSerieDoc.TabIndex = Constant16.Value(674316028)
        '
        'lblSerie
        '
        Me.lblSerie.Location = New System.Drawing.Point(Constant58.Value(-1370597300), Constant75.Value(901080232))
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Size = New System.Drawing.Size(Constant43.Value(832102122), Constant72.Value(342427648))
        Me.lblSerie.TabIndex = Constant83.Value(-1538767139)
        Me.lblSerie.Text = "Serie"
        '
        'lblUnid1
        '
        Me.lblUnid1.AutoSize = Constant46.Value(1372039967) <> 0
        Me.lblUnid1.Location = New System.Drawing.Point(Constant84.Value(-2090705603), Constant85.Value(-444228302))
        Me.lblUnid1.Name = "lblUnid1"
        Me.lblUnid1.Size = New System.Drawing.Size(Constant70.Value(1398844437), Constant48.Value(-289507920))
        Me.lblUnid1.TabIndex = Constant58.Value(-1370596558)
        '
        'lblUnid2
        '
        Me.lblUnid2.AutoSize = Constant59.Value(-734073670) <> 0
        Me.lblUnid2.Location = New System.Drawing.Point(Constant60.Value(384045793), Constant64.Value(1953453822))
        Me.lblUnid2.Name = "lblUnid2"
        Me.lblUnid2.Size = New System.Drawing.Size(Constant85.Value(-444228189), Constant53.Value(81382861))
        Me.lblUnid2.TabIndex = Constant86.Value(906184573)
        '
        'lblUnid3
        '
        Me.lblUnid3.AutoSize = Constant67.Value(-856298255) <> 0
        Me.lblUnid3.Location = New System.Drawing.Point(Constant73.Value(-1699698493), Constant05.Value(1190754849))
        Me.lblUnid3.Name = "lblUnid3"
        Me.lblUnid3.Size = New System.Drawing.Size(Constant30.Value(175808086), Constant29.Value(-1719043432))
        Me.lblUnid3.TabIndex = Constant64.Value(1953453792)
        '
        'Label27
        '
        Me.Label27.AutoSize = Constant58.Value(-1370596498) <> 0
        Me.Label27.Location = New System.Drawing.Point(Constant75.Value(901080929), Constant57.Value(1581568946))
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(Constant87.Value(1908390496), Constant31.Value(-301259691))
        Me.Label27.TabIndex = Constant61.Value(1891833819)
        Me.Label27.Text = "Observaciones"
        '
        'txtObservDoc
        '
        Me.txtObservDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtObservDoc.Location = New System.Drawing.Point(Constant06.Value(-237670022), Constant48.Value(-289535448))
        Me.txtObservDoc.Multiline = Constant75.Value(901080939) <> 0
        Me.txtObservDoc.Name = "txtObservDoc"
        Me.txtObservDoc.Size = New System.Drawing.Size(Constant88.Value(-1010918862), Constant86.Value(906184519))
        Me.txtObservDoc.TabIndex = Constant08.Value(-323861674)
        '
        'mktAlmacen
        '
        Me.mktAlmacen.BackColor = System.Drawing.SystemColors.Control
        Me.mktAlmacen.BorderStyle = CType(Constant09.Value(1139573728), System.Windows.Forms.BorderStyle)
        Me.mktAlmacen.Enabled = Constant12.Value(682347614) <> 0
        Me.mktAlmacen.Location = New System.Drawing.Point(Constant34.Value(-1566394502), Constant28.Value(-271287691))
        Me.mktAlmacen.Name = "mktAlmacen"
        Me.mktAlmacen.Size = New System.Drawing.Size(Constant41.Value(-107292793), Constant31.Value(-301259691))
        Me.mktAlmacen.TabIndex = Constant03.Value(921832485)
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = CType(Constant03.Value(921832668), System.Windows.Forms.BorderStyle)
        Me.Panel7.Location = New System.Drawing.Point(Constant42.Value(1166562620), Constant89.Value(1313515161))
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(Constant47.Value(-1217430311), Constant40.Value(-902017618))
        Me.Panel7.TabIndex = Constant57.Value(1581568632)
        '
        'btnAlmacen
        '
        Me.btnAlmacen.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnAlmacen.ImageAlign = CType(Constant39.Value(-994308373), System.Drawing.ContentAlignment)
        Me.btnAlmacen.Location = New System.Drawing.Point(Constant90.Value(1535762805), Constant50.Value(-2112237379))
        Me.btnAlmacen.Name = "btnAlmacen"
        Me.btnAlmacen.Size = New System.Drawing.Size(Constant49.Value(-2119584704), Constant89.Value(1313515375))
        Me.btnAlmacen.TabIndex = Constant37.Value(1435653518)
        Me.btnAlmacen.Text = "F3"
        Me.btnAlmacen.TextAlign = CType(Constant43.Value(832102027), System.Drawing.ContentAlignment)
        Me.btnAlmacen.UseVisualStyleBackColor = Constant83.Value(-1538767304) <> 0
        '
        'Label5
        '
        Me.Label5.AutoSize = Constant38.Value(-1065516216) <> 0
        Me.Label5.Location = New System.Drawing.Point(Constant62.Value(1378939992), Constant11.Value(-586293584))
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(Constant06.Value(-237670053), Constant43.Value(832102084))
        Me.Label5.TabIndex = Constant72.Value(342427851)
        Me.Label5.Text = "* Almacén"
        '
        'TxtAlm
        '
        Me.TxtAlm.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAlm.BorderStyle = CType(Constant44.Value(706025440), System.Windows.Forms.BorderStyle)
        Me.TxtAlm.Location = New System.Drawing.Point(Constant14.Value(978034441), Constant79.Value(-1371045230))
        Me.TxtAlm.Name = "TxtAlm"
        Me.TxtAlm.Size = New System.Drawing.Size(Constant80.Value(2130675950), Constant62.Value(1378940279))
        Me.TxtAlm.TabIndex = Constant80.Value(2130676515)
        '
        'dtpfechaMov
        '
        Me.dtpfechaMov.Enabled = Constant27.Value(-1582271164) <> 0
        Me.dtpfechaMov.Format = CType(Constant70.Value(1398844435), System.Windows.Forms.DateTimePickerFormat)
        Me.dtpfechaMov.Location = New System.Drawing.Point(Constant63.Value(410384574), Constant36.Value(-924670574))
        Me.dtpfechaMov.Name = "dtpfechaMov"
        Me.dtpfechaMov.Size = New System.Drawing.Size(Constant33.Value(-1351880681), Constant24.Value(1394607082))
        Me.dtpfechaMov.TabIndex = Constant07.Value(1544770371)
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = CType(Constant06.Value(-237670127), System.Windows.Forms.BorderStyle)
        Me.Panel19.Location = New System.Drawing.Point(Constant29.Value(-1719043500), Constant40.Value(-902018036))
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(Constant67.Value(-856298368), Constant17.Value(-1896010207))
        Me.Panel19.TabIndex = Constant21.Value(1657698952)
        Me.Panel19.Visible = Constant17.Value(-1896010194) <> 0
        '
        'Label21
        '
        Me.Label21.AutoSize = Constant42.Value(1167043494) <> 0
        Me.Label21.Location = New System.Drawing.Point(Constant38.Value(-1065516218), Constant37.Value(1435653698))
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(Constant37.Value(1435653556), Constant46.Value(1372039955))
        Me.Label21.TabIndex = Constant83.Value(-1538767115)
        Me.Label21.Text = "Costo"
        Me.Label21.Visible = Constant91.Value(-1546013707) <> 0
        '
        'txtCosto
        '
        Me.txtCosto.BackColor = System.Drawing.SystemColors.Control
        Me.txtCosto.BorderStyle = CType(Constant59.Value(-734073675), System.Windows.Forms.BorderStyle)
        Me.txtCosto.CharacterCasing = CType(Constant65.Value(-2043012460), System.Windows.Forms.CharacterCasing)
        Me.txtCosto.Enabled = Constant83.Value(-1538767297) <> 0
        Me.txtCosto.Location = New System.Drawing.Point(Constant79.Value(-1371045122), Constant27.Value(-1582271183))
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(Constant73.Value(-1699698529), Constant41.Value(-107293462))
        Me.txtCosto.TabIndex = Constant06.Value(-237670129)
        Me.txtCosto.TextAlign = CType(Constant29.Value(-1719043356), System.Windows.Forms.HorizontalAlignment)
        Me.txtCosto.Visible = Constant92.Value(-1167723785) <> 0
        '
        'txtCantRes
        '
        Me.txtCantRes.BackColor = System.Drawing.SystemColors.Control
        Me.txtCantRes.BorderStyle = CType(Constant85.Value(-444228189), System.Windows.Forms.BorderStyle)
        Me.txtCantRes.CharacterCasing = CType(Constant45.Value(-1070480825), System.Windows.Forms.CharacterCasing)
        Me.txtCantRes.Enabled = Constant36.Value(-924670550) <> 0
        Me.txtCantRes.Location = New System.Drawing.Point(Constant51.Value(1695969918), Constant03.Value(921832527))
        Me.txtCantRes.Name = "txtCantRes"
        Me.txtCantRes.Size = New System.Drawing.Size(Constant73.Value(-1699698310), Constant41.Value(-107293462))
        Me.txtCantRes.TabIndex = Constant06.Value(-237670131)
        Me.txtCantRes.TextAlign = CType(Constant51.Value(1695972672), System.Windows.Forms.HorizontalAlignment)
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = CType(Constant60.Value(384045174), System.Windows.Forms.BorderStyle)
        Me.Panel18.Location = New System.Drawing.Point(Constant67.Value(-856300591), Constant83.Value(-1538767169))
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(Constant82.Value(-394928887), Constant77.Value(798391986))
        Me.Panel18.TabIndex = Constant25.Value(-32294049)
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(Constant51.Value(1695972788), Constant01.Value(-1209354654))
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(Constant05.Value(1190754918), Constant57.Value(1581568519))
        Me.Label20.TabIndex = Constant31.Value(-301259768)
        Me.Label20.Text = "Cantidad Restante"
        '
        'txtCantProd
        '
        Me.txtCantProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtCantProd.BorderStyle = CType(Constant24.Value(1394607094), System.Windows.Forms.BorderStyle)
        Me.txtCantProd.CharacterCasing = CType(Constant68.Value(592460453), System.Windows.Forms.CharacterCasing)
        Me.txtCantProd.Enabled = Constant31.Value(-301259706) <> 0
        Me.txtCantProd.Location = New System.Drawing.Point(Constant66.Value(1638126499), Constant30.Value(175808199))
        Me.txtCantProd.Name = "txtCantProd"
        Me.txtCantProd.Size = New System.Drawing.Size(Constant11.Value(-586293604), Constant67.Value(-856298259))
        Me.txtCantProd.TabIndex = Constant90.Value(1535764264)
        Me.txtCantProd.TextAlign = CType(Constant93.Value(-1613166249), System.Windows.Forms.HorizontalAlignment)
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = CType(Constant93.Value(-1613166249), System.Windows.Forms.BorderStyle)
        Me.Panel2.Location = New System.Drawing.Point(Constant92.Value(-1167724305), Constant20.Value(1103607067))
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(Constant94.Value(-606850257), Constant95.Value(1477640064))
        Me.Panel2.TabIndex = Constant25.Value(-32294052)
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(Constant20.Value(1103606875), Constant07.Value(1544770397))
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(Constant27.Value(-1582271217), Constant27.Value(-1582271126))
        Me.Label19.TabIndex = Constant38.Value(-1065516170)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
