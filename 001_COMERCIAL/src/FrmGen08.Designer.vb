Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Inicializacion.Iniciar()
        Me.components = New System.ComponentModel.Container
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker4 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorker5 = New System.ComponentModel.BackgroundWorker
        Me.cmseliminar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ERTSMI = New System.Windows.Forms.ToolStripMenuItem
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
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
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbpPermisoa = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.grb08 = New System.Windows.Forms.GroupBox
        Me.dgvPedidos = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewImageColumn
        Me.cSel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cIdent = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.Label63 = New System.Windows.Forms.Label
        Me.ptbOpc8 = New System.Windows.Forms.PictureBox
        Me.grb09 = New System.Windows.Forms.GroupBox
        Me.dgvEntregas = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel46 = New System.Windows.Forms.Panel
        Me.Label64 = New System.Windows.Forms.Label
        Me.ptbOpc9 = New System.Windows.Forms.PictureBox
        Me.grb10 = New System.Windows.Forms.GroupBox
        Me.dgvConsumos = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel49 = New System.Windows.Forms.Panel
        Me.Label66 = New System.Windows.Forms.Label
        Me.ptbOpc10 = New System.Windows.Forms.PictureBox
        Me.grb11 = New System.Windows.Forms.GroupBox
        Me.dgvDevoluciones = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel47 = New System.Windows.Forms.Panel
        Me.Label65 = New System.Windows.Forms.Label
        Me.ptbOpc11 = New System.Windows.Forms.PictureBox
        Me.grb12 = New System.Windows.Forms.GroupBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Panel64 = New System.Windows.Forms.Panel
        Me.Label84 = New System.Windows.Forms.Label
        Me.Panel68 = New System.Windows.Forms.Panel
        Me.txtDesAlmSal = New System.Windows.Forms.TextBox
        Me.Panel69 = New System.Windows.Forms.Panel
        Me.Button7 = New System.Windows.Forms.Button
        Me.txtCodAlmSal = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Panel65 = New System.Windows.Forms.Panel
        Me.txtDesConcepSal = New System.Windows.Forms.TextBox
        Me.Panel66 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.txtCodConcepSal = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Panel67 = New System.Windows.Forms.Panel
        Me.Label83 = New System.Windows.Forms.Label
        Me.Panel61 = New System.Windows.Forms.Panel
        Me.Label86 = New System.Windows.Forms.Label
        Me.Panel70 = New System.Windows.Forms.Panel
        Me.txtDesAlmEnt = New System.Windows.Forms.TextBox
        Me.Panel71 = New System.Windows.Forms.Panel
        Me.Button8 = New System.Windows.Forms.Button
        Me.txtCodAlmEnt = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Panel62 = New System.Windows.Forms.Panel
        Me.txtDesConcepEnt = New System.Windows.Forms.TextBox
        Me.Panel63 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtCodConcepEnt = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Panel60 = New System.Windows.Forms.Panel
        Me.Label78 = New System.Windows.Forms.Label
        Me.Panel59 = New System.Windows.Forms.Panel
        Me.Label77 = New System.Windows.Forms.Label
        Me.ptbOpc12 = New System.Windows.Forms.PictureBox
        Me.Panel44 = New System.Windows.Forms.Panel
        Me.Label62 = New System.Windows.Forms.Label
        Me.Panel43 = New System.Windows.Forms.Panel
        Me.chkActPermisos = New System.Windows.Forms.CheckBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Panel41 = New System.Windows.Forms.Panel
        Me.txtDesUser = New System.Windows.Forms.TextBox
        Me.Panel42 = New System.Windows.Forms.Panel
        Me.btnUsuario = New System.Windows.Forms.Button
        Me.txtCodUser = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.tbpGenerales = New System.Windows.Forms.TabPage
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtIdEmpresa = New System.Windows.Forms.TextBox
        Me.dgvCatGDNLaborales = New System.Windows.Forms.DataGridView
        Me.DNclave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DNdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DNident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvCatGenerales = New System.Windows.Forms.DataGridView
        Me.Gclave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbpTesoreria = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.dgvCatTesoreria = New System.Windows.Forms.DataGridView
        Me.Tdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tdepto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbpAlmacenes = New System.Windows.Forms.TabPage
        Me.btnConcepto = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtAlm = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Panel36 = New System.Windows.Forms.Panel
        Me.Label39 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.txtIdAlmacen = New System.Windows.Forms.TextBox
        Me.chkEntradaLotesCompletos = New System.Windows.Forms.CheckBox
        Me.chkAlmAdmon = New System.Windows.Forms.CheckBox
        Me.chkFechaMov = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTiempoTolerancia = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.chkFacEmpaque = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.dgvCatAlmacenes = New System.Windows.Forms.DataGridView
        Me.Adescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Aclave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Aident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvCatAConcep = New System.Windows.Forms.DataGridView
        Me.ACdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ACselec = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tbpIngenieria = New System.Windows.Forms.TabPage
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.chkLoteProd = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.lblTexto = New System.Windows.Forms.Label
        Me.chkDecimalProd = New System.Windows.Forms.CheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.chkRangoDesv = New System.Windows.Forms.CheckBox
        Me.nuddecimales = New System.Windows.Forms.NumericUpDown
        Me.lbldecimal = New System.Windows.Forms.Label
        Me.chkCartaAprob = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkEstructura = New System.Windows.Forms.CheckBox
        Me.dgvCatIngenieria = New System.Windows.Forms.DataGridView
        Me.Iclave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Idescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSelec1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.cSelec2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvCatIMoldes = New System.Windows.Forms.DataGridView
        Me.IMclave = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IMdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IMident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbpPlaneacion = New System.Windows.Forms.TabPage
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.btnF3CA = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnF3CS = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtNCS = New System.Windows.Forms.TextBox
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.txtCS = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.chkObligarDiasLT = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.txtDiasLT = New System.Windows.Forms.TextBox
        Me.dgvCatPlaneacion = New System.Windows.Forms.DataGridView
        Me.Pdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Pident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.txtFinLinea = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.txtIniLinea = New System.Windows.Forms.TextBox
        Me.tbpVentas = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel35 = New System.Windows.Forms.Panel
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.rdbTekno = New System.Windows.Forms.RadioButton
        Me.rdbAdmin = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkOrdenCompra = New System.Windows.Forms.CheckBox
        Me.chkValStock = New System.Windows.Forms.CheckBox
        Me.dgvCatVCierreP = New System.Windows.Forms.DataGridView
        Me.VCPdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VCPident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VCPdepto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvCatVentas = New System.Windows.Forms.DataGridView
        Me.Vdescrip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vdepto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbpFuncionalidad = New System.Windows.Forms.TabPage
        Me.stackPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.grb01 = New System.Windows.Forms.GroupBox
        Me.btnMp = New System.Windows.Forms.Button
        Me.rdbEstruMisProd = New System.Windows.Forms.RadioButton
        Me.rdbEstruDifProd = New System.Windows.Forms.RadioButton
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.ptbOpc1 = New System.Windows.Forms.PictureBox
        Me.grb02 = New System.Windows.Forms.GroupBox
        Me.rdbOrdProd = New System.Windows.Forms.RadioButton
        Me.rdbPedido = New System.Windows.Forms.RadioButton
        Me.Panel31 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.ptbOpc2 = New System.Windows.Forms.PictureBox
        Me.grb03 = New System.Windows.Forms.GroupBox
        Me.pnlSeries = New System.Windows.Forms.Panel
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvSeries = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cSelec = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewImageColumn
        Me.rdbEntTotal = New System.Windows.Forms.RadioButton
        Me.rdbAutomatico = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdbOpc3 = New System.Windows.Forms.RadioButton
        Me.rdbOpc2 = New System.Windows.Forms.RadioButton
        Me.rdbOpc1 = New System.Windows.Forms.RadioButton
        Me.rdbManual = New System.Windows.Forms.RadioButton
        Me.Panel32 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.ptbOpc3 = New System.Windows.Forms.PictureBox
        Me.grb04 = New System.Windows.Forms.GroupBox
        Me.rdbSinPlaneacion = New System.Windows.Forms.RadioButton
        Me.rdbConPlaneacion = New System.Windows.Forms.RadioButton
        Me.Panel33 = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.ptbOpc4 = New System.Windows.Forms.PictureBox
        Me.grb05 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.dgvValorClasif = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cIdValorClas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.rdbClasif6 = New System.Windows.Forms.RadioButton
        Me.rdbClasif5 = New System.Windows.Forms.RadioButton
        Me.rdbClasif4 = New System.Windows.Forms.RadioButton
        Me.rdbClasif3 = New System.Windows.Forms.RadioButton
        Me.rdbClasif2 = New System.Windows.Forms.RadioButton
        Me.rdbClasif1 = New System.Windows.Forms.RadioButton
        Me.Panel51 = New System.Windows.Forms.Panel
        Me.chkCierreCosto = New System.Windows.Forms.CheckBox
        Me.Panel34 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.ptbOpc5 = New System.Windows.Forms.PictureBox
        Me.grb06 = New System.Windows.Forms.GroupBox
        Me.chkAnexo20 = New System.Windows.Forms.CheckBox
        Me.Panel37 = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.ptbOpc6 = New System.Windows.Forms.PictureBox
        Me.grb07 = New System.Windows.Forms.GroupBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Panel50 = New System.Windows.Forms.Panel
        Me.txtPorcentaje = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Panel48 = New System.Windows.Forms.Panel
        Me.txtDiaExpira = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtComidaJue = New System.Windows.Forms.TextBox
        Me.txtComidaDom = New System.Windows.Forms.TextBox
        Me.txtComidaMir = New System.Windows.Forms.TextBox
        Me.txtComidaSab = New System.Windows.Forms.TextBox
        Me.txtComidaMar = New System.Windows.Forms.TextBox
        Me.txtComidaVir = New System.Windows.Forms.TextBox
        Me.txtComidaLun = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtJornadaJue = New System.Windows.Forms.TextBox
        Me.txtJornadaDom = New System.Windows.Forms.TextBox
        Me.txtJornadaMir = New System.Windows.Forms.TextBox
        Me.txtJornadaSab = New System.Windows.Forms.TextBox
        Me.txtJornadaMar = New System.Windows.Forms.TextBox
        Me.txtJornadaVir = New System.Windows.Forms.TextBox
        Me.txtJornadaLun = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.TxtUltFolCupones = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Panel40 = New System.Windows.Forms.Panel
        Me.TxtFolCupones = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Panel38 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.ptbOpc7 = New System.Windows.Forms.PictureBox
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.chkPedido = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.chkEstrucMismoProd = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.cmseliminar.SuspendLayout()
        Me.tbpPermisoa.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.grb08.SuspendLayout()
        CType(Me.dgvPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel45.SuspendLayout()
        CType(Me.ptbOpc8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb09.SuspendLayout()
        CType(Me.dgvEntregas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel46.SuspendLayout()
        CType(Me.ptbOpc9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb10.SuspendLayout()
        CType(Me.dgvConsumos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel49.SuspendLayout()
        CType(Me.ptbOpc10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb11.SuspendLayout()
        CType(Me.dgvDevoluciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel47.SuspendLayout()
        CType(Me.ptbOpc11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb12.SuspendLayout()
        Me.Panel64.SuspendLayout()
        Me.Panel67.SuspendLayout()
        Me.Panel61.SuspendLayout()
        Me.Panel60.SuspendLayout()
        Me.Panel59.SuspendLayout()
        CType(Me.ptbOpc12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel44.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.tbpGenerales.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel19.SuspendLayout()
        CType(Me.dgvCatGDNLaborales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatGenerales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpTesoreria.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvCatTesoreria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAlmacenes.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.dgvCatAlmacenes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatAConcep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpIngenieria.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.nuddecimales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatIngenieria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatIMoldes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpPlaneacion.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.dgvCatPlaneacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel24.SuspendLayout()
        Me.tbpVentas.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.dgvCatVCierreP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCatVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpFuncionalidad.SuspendLayout()
        Me.stackPanel1.SuspendLayout()
        Me.grb01.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.ptbOpc1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb02.SuspendLayout()
        Me.Panel31.SuspendLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb03.SuspendLayout()
        Me.pnlSeries.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel32.SuspendLayout()
        CType(Me.ptbOpc3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb04.SuspendLayout()
        Me.Panel33.SuspendLayout()
        CType(Me.ptbOpc4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb05.SuspendLayout()
        CType(Me.dgvValorClasif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel34.SuspendLayout()
        CType(Me.ptbOpc5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb06.SuspendLayout()
        Me.Panel37.SuspendLayout()
        CType(Me.ptbOpc6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grb07.SuspendLayout()
        Me.Panel38.SuspendLayout()
        CType(Me.ptbOpc7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel29.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = CType(Numero01.Valor(1657699140), System.Windows.Forms.ImageLayout)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(Numero02.Valor(-323861692), Numero03.Valor(1103604435))
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(Numero04.Valor(706024768), Numero05.Valor(-1371045243))
        Me.pnlMsg.TabIndex = Numero06.Valor(1398844464)
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(Numero07.Valor(-97510934), Numero08.Valor(1139573739))
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(Numero09.Valor(-100519634), Numero10.Valor(384711202))
        Me.picMensajes.TabIndex = Numero11.Valor(-421179256)
        Me.picMensajes.TabStop = Numero12.Valor(-1613166248) <> 0
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = Numero13.Valor(-734073670) <> 0
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType(Numero06.Valor(1398844432), System.Drawing.FontStyle), CType(Numero14.Valor(-2112237439), System.Drawing.GraphicsUnit), CByte(Numero15.Valor(-1209354246) And &HFF))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(Numero16.Valor(1953453900), Numero17.Valor(-1566396329), Numero18.Valor(-1212193236))
        Me.lblMensajes.Location = New System.Drawing.Point(Numero19.Valor(1544770327), Numero20.Valor(674316023))
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(Numero21.Valor(-1699698382), Numero22.Valor(-271287632))
        Me.lblMensajes.TabIndex = Numero18.Valor(-1212193222)
        Me.lblMensajes.Text = "a"
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = Numero23.Valor(-237670127) <> 0
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.Control
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = CType(Numero24.Valor(-924670551), System.Windows.Forms.ImageLayout)
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Location = New System.Drawing.Point(Numero02.Valor(-323861692), Numero25.Valor(-1546013701))
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(Numero24.Valor(-924670198), Numero26.Valor(342427861))
        Me.pnlMenu.TabIndex = Numero27.Valor(798376275)
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = CType(Numero28.Valor(1394607094), System.Windows.Forms.ImageLayout)
        Me.tstMenu.GripStyle = CType(Numero29.Valor(-301259706), System.Windows.Forms.ToolStripGripStyle)
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(Numero12.Valor(-1613166280), Numero30.Valor(1056821463))
        Dim itemsMenu As System.Windows.Forms.ToolStripItemCollection = Me.tstMenu.Items
        Dim elementosMenu As System.Windows.Forms.ToolStripItem() = New System.Windows.Forms.ToolStripItem(Numero23.Valor(-237670124) - 1) {}
        elementosMenu(Numero13.Valor(-734073675)) = Me.tstGuardar
        elementosMenu(Numero31.Valor(-856298255)) = Me.tstEliminar
        elementosMenu(Numero28.Valor(1394607096)) = Me.ToolStripSeparator6
        elementosMenu(Numero32.Valor(2009406535)) = Me.tstSalir
        itemsMenu.AddRange(elementosMenu)
        Me.tstMenu.Location = New System.Drawing.Point(Numero33.Valor(-2119584661), Numero34.Valor(175808086))
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(Numero35.Valor(-2042764237), Numero36.Valor(-1070480870))
        Me.tstMenu.TabIndex = Numero37.Valor(-1010917395)
        Me.tstMenu.TabStop = Numero20.Valor(674316003) <> 0
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstGuardar
        '
        Me.tstGuardar.Image = My.Resources.Resources.guardar1
        Me.tstGuardar.ImageAlign = CType(Numero30.Valor(1056821449), System.Drawing.ContentAlignment)
        Me.tstGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Size = New System.Drawing.Size(Numero23.Valor(-237670107), Numero33.Valor(-2119584682))
        Me.tstGuardar.Text = "Guardar"
        Me.tstGuardar.TextAlign = CType(Numero38.Valor(1372177109), System.Drawing.ContentAlignment)
        Me.tstGuardar.TextImageRelation = CType(Numero39.Valor(1030233426), System.Windows.Forms.TextImageRelation)
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(Numero05.Valor(-1371045221), Numero26.Valor(342427694))
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextImageRelation = CType(Numero40.Valor(1190754993), System.Windows.Forms.TextImageRelation)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(Numero41.Valor(-1896010204), Numero42.Valor(1888357320))
        '
        'tstSalir
        '
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = CType(Numero30.Valor(1056821449), System.Drawing.ContentAlignment)
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(Numero41.Valor(-1896010046), Numero43.Valor(921832462))
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = CType(Numero26.Valor(342428189), System.Drawing.ContentAlignment)
        Me.tstSalir.TextImageRelation = CType(Numero01.Valor(1657699142), System.Windows.Forms.TextImageRelation)
        '
        'cmseliminar
        '
        Me.cmseliminar.ImageScalingSize = New System.Drawing.Size(Numero44.Valor(524477860), Numero45.Valor(-1351880612))
        Dim itemsEliminar As System.Windows.Forms.ToolStripItemCollection = Me.cmseliminar.Items
        Dim elementosEliminar As System.Windows.Forms.ToolStripItem() = New System.Windows.Forms.ToolStripItem(Numero46.Valor(-1065516216) - 1) {}
        elementosEliminar(Numero47.Valor(-1217430377)) = Me.ERTSMI
        itemsEliminar.AddRange(elementosEliminar)
        Me.cmseliminar.Name = "ContextMenuStrip1"
        Me.cmseliminar.Size = New System.Drawing.Size(Numero35.Valor(-2043012309), Numero16.Valor(1953453731))
        '
        'ERTSMI
        '
        Me.ERTSMI.Image = My.Resources.Resources.cross
        Me.ERTSMI.Name = "ERTSMI"
        Me.ERTSMI.Size = New System.Drawing.Size(Numero48.Valor(-1538767210), Numero49.Valor(1683280584))
        Me.ERTSMI.Text = "Eliminar Registro"
        '
        'Label20
        '
        Me.Label20.AutoSize = Numero30.Valor(1056821494) <> 0
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(Numero46.Valor(-1065516212), Numero50.Valor(-625454040))
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(Numero51.Valor(901080163), Numero20.Valor(674316023))
        Me.Label20.TabIndex = Numero20.Valor(674316030)
        Me.Label20.Text = "* Seleccione un registro y de clic derecho para eliminar"
        Me.Label20.Visible = Numero52.Valor(1891833729) <> 0
        '
        'Label6
        '
        Me.Label6.AutoSize = Numero14.Valor(-2112237437) <> 0
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType(Numero13.Valor(-734073670), System.Drawing.FontStyle), CType(Numero02.Valor(-323861693), System.Drawing.GraphicsUnit), CByte(Numero53.Valor(-586293646) And &HFF))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(Numero54.Valor(-32294048), Numero55.Valor(906184483))
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(Numero56.Valor(824194429), Numero12.Valor(-1613166261))
        Me.Label6.TabIndex = Numero46.Valor(-1065516216)
        Me.Label6.Text = "Catálogo de Estado de Pedidos"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = CType(Numero02.Valor(-323861674), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = CType(Numero53.Valor(-586293652), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn1.SortMode = CType(Numero57.Valor(1695972673), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn2.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = Numero58.Valor(-107293474) <> 0
        Me.DataGridViewTextBoxColumn2.Visible = Numero59.Valor(1378940258) <> 0
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "depto"
        Me.DataGridViewTextBoxColumn3.HeaderText = "depto"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = Numero60.Valor(1313515350) <> 0
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = CType(Numero44.Valor(524477880), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Resizable = CType(Numero61.Valor(-356417754), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn4.SortMode = CType(Numero10.Valor(384711370), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn5.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = Numero02.Valor(-323861691) <> 0
        Me.DataGridViewTextBoxColumn5.Visible = Numero33.Valor(-2119584661) <> 0
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "depto"
        Me.DataGridViewTextBoxColumn6.HeaderText = "depto"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = Numero24.Valor(-924670550) <> 0
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = CType(Numero61.Valor(-356417740), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = CType(Numero62.Valor(-902017619), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn7.SortMode = CType(Numero08.Valor(1139573728), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn8.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = Numero18.Valor(-1212193237) <> 0
        Me.DataGridViewTextBoxColumn8.Visible = Numero63.Valor(-1101234782) <> 0
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Clave"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Resizable = CType(Numero64.Valor(-1370596503), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn9.SortMode = CType(Numero65.Valor(1714217778), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn9.Width = Numero66.Valor(-136063545)
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = CType(Numero32.Valor(2009400250), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Resizable = CType(Numero09.Valor(-100519676), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn10.SortMode = CType(Numero14.Valor(-2112237436), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn11.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = Numero23.Valor(-237670127) <> 0
        Me.DataGridViewTextBoxColumn11.Visible = Numero32.Valor(2009406538) <> 0
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = CType(Numero54.Valor(-32294036), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Resizable = CType(Numero67.Valor(1372039966), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn12.SortMode = CType(Numero09.Valor(-100519674), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn13.HeaderText = "descrip"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = Numero68.Valor(1908390589) <> 0
        Me.DataGridViewTextBoxColumn13.Visible = Numero33.Valor(-2119584661) <> 0
        Me.DataGridViewTextBoxColumn13.Width = Numero69.Valor(1581569023)
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn14.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = Numero70.Valor(-1167723786) <> 0
        Me.DataGridViewTextBoxColumn14.Visible = Numero39.Valor(1030233421) <> 0
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = CType(Numero61.Valor(-356417740), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = Numero36.Valor(-1070480825) <> 0
        Me.DataGridViewTextBoxColumn15.Resizable = CType(Numero07.Valor(-97510931), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn15.SortMode = CType(Numero71.Valor(-836663681), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Clave"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = Numero21.Valor(-1699698398) <> 0
        Me.DataGridViewTextBoxColumn16.Visible = Numero08.Valor(1139573728) <> 0
        Me.DataGridViewTextBoxColumn16.Width = Numero36.Valor(-1070480966)
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn17.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = Numero58.Valor(-107293474) <> 0
        Me.DataGridViewTextBoxColumn17.Visible = Numero72.Valor(-1231627065) <> 0
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = CType(Numero38.Valor(1372177605), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Resizable = CType(Numero24.Valor(-924670552), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn18.SortMode = CType(Numero32.Valor(2009406538), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = CType(Numero11.Valor(-421179259), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Resizable = CType(Numero73.Valor(1638125992), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn19.SortMode = CType(Numero73.Valor(1638125994), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn20.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = Numero01.Valor(1657699142) <> 0
        Me.DataGridViewTextBoxColumn20.Visible = Numero54.Valor(-32294116) <> 0
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "depto"
        Me.DataGridViewTextBoxColumn21.HeaderText = "depto"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = Numero54.Valor(-32294116) <> 0
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Clave"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Resizable = CType(Numero46.Valor(-1065516213), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn22.SortMode = CType(Numero49.Valor(1683280614), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn22.Width = Numero58.Valor(-107292761)
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = CType(Numero69.Valor(1581568561), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Resizable = CType(Numero45.Valor(-1351880598), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn23.SortMode = CType(Numero81.Valor(1535764286), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn24.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = Numero62.Valor(-902017618) <> 0
        Me.DataGridViewTextBoxColumn24.Visible = Numero33.Valor(-2119584661) <> 0
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "clave"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Clave"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Resizable = CType(Numero74.Valor(81382854), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn25.SortMode = CType(Numero07.Valor(-97510957), System.Windows.Forms.DataGridViewColumnSortMode)
        Me.DataGridViewTextBoxColumn25.Width = Numero11.Valor(-421178403)
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = CType(Numero72.Valor(-1231627049), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "descrip"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Resizable = CType(Numero75.Valor(1167043495), System.Windows.Forms.DataGridViewTriState)
        Me.DataGridViewTextBoxColumn26.SortMode = CType(Numero76.Valor(-2090712210), System.Windows.Forms.DataGridViewColumnSortMode)
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "ident"
        Me.DataGridViewTextBoxColumn27.HeaderText = "ident"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = Numero20.Valor(674316003) <> 0
        Me.DataGridViewTextBoxColumn27.Visible = Numero69.Valor(1581568545) <> 0
        '
        'tbpPermisoa
        '
        Me.tbpPermisoa.Controls.Add(Me.FlowLayoutPanel1)
        Me.tbpPermisoa.Controls.Add(Me.Panel44)
        Me.tbpPermisoa.Controls.Add(Me.Panel43)
        Me.tbpPermisoa.Location = New System.Drawing.Point(Numero77.Valor(-994308449), Numero44.Valor(524477840))
        Me.tbpPermisoa.Name = "tbpPermisoa"
        Me.tbpPermisoa.Padding = New System.Windows.Forms.Padding(Numero45.Valor(-1351880597))
        Me.tbpPermisoa.Size = New System.Drawing.Size(Numero70.Valor(-1167724413), Numero50.Valor(-625453885))
        Me.tbpPermisoa.TabIndex = Numero26.Valor(342427674)
        Me.tbpPermisoa.Text = "Permisos por usuario"
        Me.tbpPermisoa.UseVisualStyleBackColor = Numero78.Valor(384045174) <> 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(Numero79.Valor(1435653513), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = Numero80.Valor(-289507932) <> 0
        Me.FlowLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.FlowLayoutPanel1.BorderStyle = CType(Numero10.Valor(384711369), System.Windows.Forms.BorderStyle)
        Me.FlowLayoutPanel1.Controls.Add(Me.grb08)
        Me.FlowLayoutPanel1.Controls.Add(Me.grb09)
        Me.FlowLayoutPanel1.Controls.Add(Me.grb10)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

    Friend WithEvents txtIdAlmacen As System.Windows.Forms.TextBox
End Class
End Namespace
