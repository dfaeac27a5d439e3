Namespace COMERCIAL
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrincipal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.VentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiberaciónDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarPedidosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaciónDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservadoDePTToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDePreciosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDePreciosGlobalesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreriaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiberaciónDeCréditoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaneaciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneraciónDeOPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaneaciToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HojaDeEmbarqueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenMPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenPTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LotesDeProducciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngenieriaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstructuraDeProductosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatalogosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaquinasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoldesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruposToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoldesMaquinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MPSustitutaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FactorDeConversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoLaboralToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiberarPedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarPedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservadoDePTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDePreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDePreciosGlobalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutorizaciónDeCréditoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaneaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequerimientosDeMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignaciónDeRecursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HojaDeEmbarqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SustituciónDeMPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenDePTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalidasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaExistenciasXLoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IngenieriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstructuraDeProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CatalogosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaquinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoldesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MaquinasMoldesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MPSustitutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FactoresDeConversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoLaboralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DíasNoLaboralesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionDeEmpresasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrincipal = New System.Windows.Forms.MenuStrip()
        Me.M10000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.M60001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.M10007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M20000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21015 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M10001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M30000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.M42001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21017 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.M21008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21016 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M20003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M20001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M20002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M38000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21013 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21014 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M21012 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M35000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M30002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M90000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M30001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.M31004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M31006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M32000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M32004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M32001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M32002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.M93000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M33000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M33002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M33001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M34000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M34001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M34002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M34003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.M34004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M34005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M37000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M37002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M37001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M36000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M32003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M45000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M45001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M40000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.M44011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M44010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M42000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.M42006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M41002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.M43000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M43001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M43002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50024 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50025 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.M50018 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50182 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.M50016 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50013 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50012 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50019 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.M50026 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50017 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50171 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50172 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50173 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50174 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50175 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50020 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50022 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50021 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50023 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50231 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50232 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50233 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50234 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50235 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50236 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50014 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M50015 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.M60004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M60006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.M80002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.M80004 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80007 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80005 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80006 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80011 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80008 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80009 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M80010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M70000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M70001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.M70002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlExpand = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnExpan = New System.Windows.Forms.PictureBox()
        Me.pnlFichaTec = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnAceptar = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOper1 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtDesProd = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodProd = New System.Windows.Forms.TextBox()
        Me.flpTwitter = New System.Windows.Forms.FlowLayoutPanel()
        Me.grb02 = New System.Windows.Forms.GroupBox()
        Me.WebInfo = New System.Windows.Forms.WebBrowser()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ptbOpc2 = New System.Windows.Forms.PictureBox()
        Me.pnlTransac = New System.Windows.Forms.Panel()
        Me.pgbTransac = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DgvEntradas = New System.Windows.Forms.DataGridView()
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
        Me.Evaluación = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tst1 = New System.Windows.Forms.ToolStripButton()
        Me.tst2 = New System.Windows.Forms.ToolStripButton()
        Me.tst3 = New System.Windows.Forms.ToolStripButton()
        Me.tst4 = New System.Windows.Forms.ToolStripButton()
        Me.tst5 = New System.Windows.Forms.ToolStripButton()
        Me.tst6 = New System.Windows.Forms.ToolStripButton()
        Me.tst7 = New System.Windows.Forms.ToolStripButton()
        Me.tst8 = New System.Windows.Forms.ToolStripButton()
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
        Me.tsmPrincipal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlExpand.SuspendLayout()
        CType(Me.btnExpan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFichaTec.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.flpTwitter.SuspendLayout()
        Me.grb02.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTransac.SuspendLayout()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'VentasToolStripMenuItem1
        '
        Me.VentasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiberaciónDePedidosToolStripMenuItem, Me.CerrarPedidosToolStripMenuItem1, Me.ToolStripSeparator1, Me.ModificaciónDePedidosToolStripMenuItem, Me.ReservadoDePTToolStripMenuItem1, Me.ToolStripSeparator2, Me.ListaDePreciosToolStripMenuItem1, Me.ListaDePreciosGlobalesToolStripMenuItem1})
        Me.VentasToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VentasToolStripMenuItem1.Name = "VentasToolStripMenuItem1"
        Me.VentasToolStripMenuItem1.Text = "&Ventas"
        '
        'LiberaciónDePedidosToolStripMenuItem
        '
        Me.LiberaciónDePedidosToolStripMenuItem.Name = "LiberaciónDePedidosToolStripMenuItem"
        Me.LiberaciónDePedidosToolStripMenuItem.Text = "Liberación de Pedidos"
        '
        'CerrarPedidosToolStripMenuItem1
        '
        Me.CerrarPedidosToolStripMenuItem1.Name = "CerrarPedidosToolStripMenuItem1"
        Me.CerrarPedidosToolStripMenuItem1.Text = "Cerrar pedidos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ModificaciónDePedidosToolStripMenuItem
        '
        Me.ModificaciónDePedidosToolStripMenuItem.Name = "ModificaciónDePedidosToolStripMenuItem"
        Me.ModificaciónDePedidosToolStripMenuItem.Text = "Modificación de Pedidos"
        '
        'ReservadoDePTToolStripMenuItem1
        '
        Me.ReservadoDePTToolStripMenuItem1.Name = "ReservadoDePTToolStripMenuItem1"
        Me.ReservadoDePTToolStripMenuItem1.Text = "Reservado de PT"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ListaDePreciosToolStripMenuItem1
        '
        Me.ListaDePreciosToolStripMenuItem1.Name = "ListaDePreciosToolStripMenuItem1"
        Me.ListaDePreciosToolStripMenuItem1.Text = "Lista de Precios"
        '
        'ListaDePreciosGlobalesToolStripMenuItem1
        '
        Me.ListaDePreciosGlobalesToolStripMenuItem1.Name = "ListaDePreciosGlobalesToolStripMenuItem1"
        Me.ListaDePreciosGlobalesToolStripMenuItem1.Text = "Lista de Precios Globales"
        '
        'TesoreriaToolStripMenuItem1
        '
        Me.TesoreriaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiberaciónDeCréditoToolStripMenuItem})
        Me.TesoreriaToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TesoreriaToolStripMenuItem1.Name = "TesoreriaToolStripMenuItem1"
        Me.TesoreriaToolStripMenuItem1.Text = "&Tesoreria"
        '
        'LiberaciónDeCréditoToolStripMenuItem
        '
        Me.LiberaciónDeCréditoToolStripMenuItem.Name = "LiberaciónDeCréditoToolStripMenuItem"
        Me.LiberaciónDeCréditoToolStripMenuItem.Text = "Determinación de Crédito"
        '
        'PlaneaciToolStripMenuItem
        '
        Me.PlaneaciToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneraciónDeOPToolStripMenuItem, Me.PlaneaciToolStripMenuItem1, Me.HojaDeEmbarqueToolStripMenuItem1})
        Me.PlaneaciToolStripMenuItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PlaneaciToolStripMenuItem.Name = "PlaneaciToolStripMenuItem"
        Me.PlaneaciToolStripMenuItem.Text = "&Planeación"
        '
        'GeneraciónDeOPToolStripMenuItem
        '
        Me.GeneraciónDeOPToolStripMenuItem.Name = "GeneraciónDeOPToolStripMenuItem"
        Me.GeneraciónDeOPToolStripMenuItem.Text = "Generación de OP"
        '
        'PlaneaciToolStripMenuItem1
        '
        Me.PlaneaciToolStripMenuItem1.Name = "PlaneaciToolStripMenuItem1"
        Me.PlaneaciToolStripMenuItem1.Text = "Planear OP"
        '
        'HojaDeEmbarqueToolStripMenuItem1
        '
        Me.HojaDeEmbarqueToolStripMenuItem1.Name = "HojaDeEmbarqueToolStripMenuItem1"
        Me.HojaDeEmbarqueToolStripMenuItem1.Text = "Hoja de Embarque"
        '
        'AlmacenMPToolStripMenuItem1
        '
        Me.AlmacenMPToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AlmacenMPToolStripMenuItem1.Name = "AlmacenMPToolStripMenuItem1"
        Me.AlmacenMPToolStripMenuItem1.Text = "&"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem3, Me.SalidasToolStripMenuItem3})
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Almacen MP"
        '
        'EntradasToolStripMenuItem3
        '
        Me.EntradasToolStripMenuItem3.Name = "EntradasToolStripMenuItem3"
        Me.EntradasToolStripMenuItem3.Text = "Entradas"
        '
        'SalidasToolStripMenuItem3
        '
        Me.SalidasToolStripMenuItem3.Name = "SalidasToolStripMenuItem3"
        Me.SalidasToolStripMenuItem3.Text = "Salidas"
        '
        'AlmacenPTToolStripMenuItem
        '
        Me.AlmacenPTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem2, Me.SalidasToolStripMenuItem2})
        Me.AlmacenPTToolStripMenuItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AlmacenPTToolStripMenuItem.Name = "AlmacenPTToolStripMenuItem"
        Me.AlmacenPTToolStripMenuItem.Text = "Almacen &PT"
        '
        'EntradasToolStripMenuItem2
        '
        Me.EntradasToolStripMenuItem2.Name = "EntradasToolStripMenuItem2"
        Me.EntradasToolStripMenuItem2.Text = "Entradas"
        '
        'SalidasToolStripMenuItem2
        '
        Me.SalidasToolStripMenuItem2.Name = "SalidasToolStripMenuItem2"
        Me.SalidasToolStripMenuItem2.Text = "Salidas"
        '
        'GeneralesToolStripMenuItem1
        '
        Me.GeneralesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LotesDeProducciónToolStripMenuItem})
        Me.GeneralesToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GeneralesToolStripMenuItem1.Name = "GeneralesToolStripMenuItem1"
        Me.GeneralesToolStripMenuItem1.Text = "&Generales"
        '
        'LotesDeProducciónToolStripMenuItem
        '
        Me.LotesDeProducciónToolStripMenuItem.Name = "LotesDeProducciónToolStripMenuItem"
        Me.LotesDeProducciónToolStripMenuItem.Text = "Lotes de Producción"
        '
        'IngenieriaToolStripMenuItem1
        '
        Me.IngenieriaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstructuraDeProductosToolStripMenuItem1, Me.CatalogosToolStripMenuItem1})
        Me.IngenieriaToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IngenieriaToolStripMenuItem1.Name = "IngenieriaToolStripMenuItem1"
        Me.IngenieriaToolStripMenuItem1.Text = "&Ingenieria"
        '
        'EstructuraDeProductosToolStripMenuItem1
        '
        Me.EstructuraDeProductosToolStripMenuItem1.Name = "EstructuraDeProductosToolStripMenuItem1"
        Me.EstructuraDeProductosToolStripMenuItem1.Text = "Estructura de Productos"
        '
        'CatalogosToolStripMenuItem1
        '
        Me.CatalogosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaquinasToolStripMenuItem1, Me.MoldesToolStripMenuItem1, Me.GruposToolStripMenuItem1, Me.ToolStripSeparator3, Me.MoldesMaquinasToolStripMenuItem, Me.MPSustitutaToolStripMenuItem1, Me.ToolStripSeparator4, Me.FactorDeConversionToolStripMenuItem})
        Me.CatalogosToolStripMenuItem1.Name = "CatalogosToolStripMenuItem1"
        Me.CatalogosToolStripMenuItem1.Text = "Catalogos"
        '
        'MaquinasToolStripMenuItem1
        '
        Me.MaquinasToolStripMenuItem1.Name = "MaquinasToolStripMenuItem1"
        Me.MaquinasToolStripMenuItem1.Text = "Maquinas"
        '
        'MoldesToolStripMenuItem1
        '
        Me.MoldesToolStripMenuItem1.Name = "MoldesToolStripMenuItem1"
        Me.MoldesToolStripMenuItem1.Text = "Moldes"
        '
        'GruposToolStripMenuItem1
        '
        Me.GruposToolStripMenuItem1.Name = "GruposToolStripMenuItem1"
        Me.GruposToolStripMenuItem1.Text = "Grupos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'MoldesMaquinasToolStripMenuItem
        '
        Me.MoldesMaquinasToolStripMenuItem.Name = "MoldesMaquinasToolStripMenuItem"
        Me.MoldesMaquinasToolStripMenuItem.Text = "Moldes-Maquinas"
        '
        'MPSustitutaToolStripMenuItem1
        '
        Me.MPSustitutaToolStripMenuItem1.Name = "MPSustitutaToolStripMenuItem1"
        Me.MPSustitutaToolStripMenuItem1.Text = "MP Sustituta"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'FactorDeConversionToolStripMenuItem
        '
        Me.FactorDeConversionToolStripMenuItem.Name = "FactorDeConversionToolStripMenuItem"
        Me.FactorDeConversionToolStripMenuItem.Text = "Factor de Conversion"
        '
        'NoLaboralToolStripMenuItem1
        '
        Me.NoLaboralToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalendarioToolStripMenuItem})
        Me.NoLaboralToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NoLaboralToolStripMenuItem1.Name = "NoLaboralToolStripMenuItem1"
        Me.NoLaboralToolStripMenuItem1.Text = "&No laboral"
        '
        'CalendarioToolStripMenuItem
        '
        Me.CalendarioToolStripMenuItem.Name = "CalendarioToolStripMenuItem"
        Me.CalendarioToolStripMenuItem.Text = "Calendario no laboral"
        '
        'SalirToolStripMenuItem1
        '
        Me.SalirToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SalirToolStripMenuItem1.Name = "SalirToolStripMenuItem1"
        Me.SalirToolStripMenuItem1.Text = "&Salir"
        '
        'EmpresaToolStripMenuItem
        '
        Me.EmpresaToolStripMenuItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EmpresaToolStripMenuItem.Name = "EmpresaToolStripMenuItem"
        Me.EmpresaToolStripMenuItem.Text = "&Empresa"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiberarPedidosToolStripMenuItem, Me.CerrarPedidosToolStripMenuItem, Me.ToolStripMenuItem1, Me.ModificaciToolStripMenuItem, Me.ReservadoDePTToolStripMenuItem, Me.ToolStripMenuItem2, Me.ListaDePreciosToolStripMenuItem, Me.ListaDePreciosGlobalesToolStripMenuItem})
        Me.VentasToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Text = "&Ventas"
        '
        'LiberarPedidosToolStripMenuItem
        '
        Me.LiberarPedidosToolStripMenuItem.Name = "LiberarPedidosToolStripMenuItem"
        Me.LiberarPedidosToolStripMenuItem.Text = "Liberar pedidos"
        '
        'CerrarPedidosToolStripMenuItem
        '
        Me.CerrarPedidosToolStripMenuItem.Name = "CerrarPedidosToolStripMenuItem"
        Me.CerrarPedidosToolStripMenuItem.Text = "Cerrar pedidos"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ModificaciToolStripMenuItem
        '
        Me.ModificaciToolStripMenuItem.Name = "ModificaciToolStripMenuItem"
        Me.ModificaciToolStripMenuItem.Text = "Modificación de Pedidos"
        '
        'ReservadoDePTToolStripMenuItem
        '
        Me.ReservadoDePTToolStripMenuItem.Name = "ReservadoDePTToolStripMenuItem"
        Me.ReservadoDePTToolStripMenuItem.Text = "Reservado de PT"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'ListaDePreciosToolStripMenuItem
        '
        Me.ListaDePreciosToolStripMenuItem.Name = "ListaDePreciosToolStripMenuItem"
        Me.ListaDePreciosToolStripMenuItem.Text = "Lista de Precios"
        '
        'ListaDePreciosGlobalesToolStripMenuItem
        '
        Me.ListaDePreciosGlobalesToolStripMenuItem.Name = "ListaDePreciosGlobalesToolStripMenuItem"
        Me.ListaDePreciosGlobalesToolStripMenuItem.Text = "Lista de Precios Globales"
        '
        'TesoreriaToolStripMenuItem
        '
        Me.TesoreriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutorizaciónDeCréditoToolStripMenuItem})
        Me.TesoreriaToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TesoreriaToolStripMenuItem.Name = "TesoreriaToolStripMenuItem"
        Me.TesoreriaToolStripMenuItem.Text = "&Tesoreria"
        '
        'AutorizaciónDeCréditoToolStripMenuItem
        '
        Me.AutorizaciónDeCréditoToolStripMenuItem.Name = "AutorizaciónDeCréditoToolStripMenuItem"
        Me.AutorizaciónDeCréditoToolStripMenuItem.Text = "Autorización de Crédito"
        '
        'PlaneaciónToolStripMenuItem
        '
        Me.PlaneaciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RequerimientosDeMPToolStripMenuItem, Me.AsignaciónDeRecursosToolStripMenuItem, Me.HojaDeEmbarqueToolStripMenuItem})
        Me.PlaneaciónToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PlaneaciónToolStripMenuItem.Name = "PlaneaciónToolStripMenuItem"
        Me.PlaneaciónToolStripMenuItem.Text = "&Planeación"
        '
        'RequerimientosDeMPToolStripMenuItem
        '
        Me.RequerimientosDeMPToolStripMenuItem.Name = "RequerimientosDeMPToolStripMenuItem"
        Me.RequerimientosDeMPToolStripMenuItem.Text = "Requerimientos de MP"
        '
        'AsignaciónDeRecursosToolStripMenuItem
        '
        Me.AsignaciónDeRecursosToolStripMenuItem.Name = "AsignaciónDeRecursosToolStripMenuItem"
        Me.AsignaciónDeRecursosToolStripMenuItem.Text = "Asignación de Recursos"
        '
        'HojaDeEmbarqueToolStripMenuItem
        '
        Me.HojaDeEmbarqueToolStripMenuItem.Name = "HojaDeEmbarqueToolStripMenuItem"
        Me.HojaDeEmbarqueToolStripMenuItem.Text = "Hoja de Embarque"
        '
        'AlmacenMPToolStripMenuItem
        '
        Me.AlmacenMPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem, Me.SalidasToolStripMenuItem, Me.SustituciónDeMPToolStripMenuItem})
        Me.AlmacenMPToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AlmacenMPToolStripMenuItem.Name = "AlmacenMPToolStripMenuItem"
        Me.AlmacenMPToolStripMenuItem.Text = "&Almacen MP"
        '
        'EntradasToolStripMenuItem
        '
        Me.EntradasToolStripMenuItem.Name = "EntradasToolStripMenuItem"
        Me.EntradasToolStripMenuItem.Text = "Entradas"
        '
        'SalidasToolStripMenuItem
        '
        Me.SalidasToolStripMenuItem.Name = "SalidasToolStripMenuItem"
        Me.SalidasToolStripMenuItem.Text = "Salidas"
        '
        'SustituciónDeMPToolStripMenuItem
        '
        Me.SustituciónDeMPToolStripMenuItem.Name = "SustituciónDeMPToolStripMenuItem"
        Me.SustituciónDeMPToolStripMenuItem.Text = "Sustitución de MP"
        '
        'AlmacenDePTToolStripMenuItem
        '
        Me.AlmacenDePTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntradasToolStripMenuItem1, Me.SalidasToolStripMenuItem1, Me.DevolucionesToolStripMenuItem})
        Me.AlmacenDePTToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AlmacenDePTToolStripMenuItem.Name = "AlmacenDePTToolStripMenuItem"
        Me.AlmacenDePTToolStripMenuItem.Text = "Almacen de &PT"
        '
        'EntradasToolStripMenuItem1
        '
        Me.EntradasToolStripMenuItem1.Name = "EntradasToolStripMenuItem1"
        Me.EntradasToolStripMenuItem1.Text = "Entradas"
        '
        'SalidasToolStripMenuItem1
        '
        Me.SalidasToolStripMenuItem1.Name = "SalidasToolStripMenuItem1"
        Me.SalidasToolStripMenuItem1.Text = "Salidas"
        '
        'DevolucionesToolStripMenuItem
        '
        Me.DevolucionesToolStripMenuItem.Name = "DevolucionesToolStripMenuItem"
        Me.DevolucionesToolStripMenuItem.Text = "Devoluciones"
        '
        'GeneralesToolStripMenuItem
        '
        Me.GeneralesToolStripMenuItem.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GeneralesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultaExistenciasXLoteToolStripMenuItem})
        Me.GeneralesToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GeneralesToolStripMenuItem.Name = "GeneralesToolStripMenuItem"
        Me.GeneralesToolStripMenuItem.Text = "&Generales"
        '
        'ConsultaExistenciasXLoteToolStripMenuItem
        '
        Me.ConsultaExistenciasXLoteToolStripMenuItem.Name = "ConsultaExistenciasXLoteToolStripMenuItem"
        Me.ConsultaExistenciasXLoteToolStripMenuItem.Text = "Consulta Lotes de Producción"
        '
        'IngenieriaToolStripMenuItem
        '
        Me.IngenieriaToolStripMenuItem.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.IngenieriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EstructuraDeProductosToolStripMenuItem, Me.CatalogosToolStripMenuItem})
        Me.IngenieriaToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.IngenieriaToolStripMenuItem.Name = "IngenieriaToolStripMenuItem"
        Me.IngenieriaToolStripMenuItem.Text = "&Ingenieria"
        '
        'EstructuraDeProductosToolStripMenuItem
        '
        Me.EstructuraDeProductosToolStripMenuItem.Name = "EstructuraDeProductosToolStripMenuItem"
        Me.EstructuraDeProductosToolStripMenuItem.Text = "Estructura de Productos"
        '
        'CatalogosToolStripMenuItem
        '
        Me.CatalogosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaquinasToolStripMenuItem, Me.MoldesToolStripMenuItem, Me.GruposToolStripMenuItem, Me.ToolStripMenuItem3, Me.MaquinasMoldesToolStripMenuItem, Me.MPSustitutaToolStripMenuItem, Me.ToolStripMenuItem4, Me.FactoresDeConversionToolStripMenuItem})
        Me.CatalogosToolStripMenuItem.Name = "CatalogosToolStripMenuItem"
        Me.CatalogosToolStripMenuItem.Text = "Catalogos"
        '
        'MaquinasToolStripMenuItem
        '
        Me.MaquinasToolStripMenuItem.Name = "MaquinasToolStripMenuItem"
        Me.MaquinasToolStripMenuItem.Text = "Maquinas"
        '
        'MoldesToolStripMenuItem
        '
        Me.MoldesToolStripMenuItem.Name = "MoldesToolStripMenuItem"
        Me.MoldesToolStripMenuItem.Text = "Moldes"
        '
        'GruposToolStripMenuItem
        '
        Me.GruposToolStripMenuItem.Name = "GruposToolStripMenuItem"
        Me.GruposToolStripMenuItem.Text = "Grupos"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'MaquinasMoldesToolStripMenuItem
        '
        Me.MaquinasMoldesToolStripMenuItem.Name = "MaquinasMoldesToolStripMenuItem"
        Me.MaquinasMoldesToolStripMenuItem.Text = "Maquinas / Moldes"
        '
        'MPSustitutaToolStripMenuItem
        '
        Me.MPSustitutaToolStripMenuItem.Name = "MPSustitutaToolStripMenuItem"
        Me.MPSustitutaToolStripMenuItem.Text = "MP Sustituta"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'FactoresDeConversionToolStripMenuItem
        '
        Me.FactoresDeConversionToolStripMenuItem.Name = "FactoresDeConversionToolStripMenuItem"
        Me.FactoresDeConversionToolStripMenuItem.Text = "Factores de Conversion"
        '
        'NoLaboralToolStripMenuItem
        '
        Me.NoLaboralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DíasNoLaboralesToolStripMenuItem})
        Me.NoLaboralToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.NoLaboralToolStripMenuItem.Name = "NoLaboralToolStripMenuItem"
        Me.NoLaboralToolStripMenuItem.Text = "&No Laboral"
        '
        'DíasNoLaboralesToolStripMenuItem
        '
        Me.DíasNoLaboralesToolStripMenuItem.Name = "DíasNoLaboralesToolStripMenuItem"
        Me.DíasNoLaboralesToolStripMenuItem.Text = "Días no laborales"
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'GeneralToolStripMenuItem
        '
        Me.GeneralToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionDeEmpresasToolStripMenuItem})
        Me.GeneralToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GeneralToolStripMenuItem.Name = "GeneralToolStripMenuItem"
        Me.GeneralToolStripMenuItem.Text = "Configuración General"
        '
        'SeleccionDeEmpresasToolStripMenuItem
        '
        Me.SeleccionDeEmpresasToolStripMenuItem.Name = "SeleccionDeEmpresasToolStripMenuItem"
        Me.SeleccionDeEmpresasToolStripMenuItem.Text = "Seleccion de Empresas"
        '
        'tsmPrincipal
        '
        Me.tsmPrincipal.AllowMerge = False
        Me.tsmPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M10000, Me.M20000, Me.M30000, Me.M90000, Me.M40000, Me.M50000, Me.M60000, Me.M80000, Me.M70000, Me.tsmSalir})
        Me.tsmPrincipal.Name = "tsmPrincipal"
        Me.tsmPrincipal.ShowItemToolTips = True
        Me.tsmPrincipal.Text = "Principal"
        '
        'M10000
        '
        Me.M10000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M10002, Me.ToolStripSeparator10, Me.M60001, Me.M60002, Me.M60003, Me.ToolStripSeparator11, Me.M10007, Me.M10006, Me.M10008})
        Me.M10000.Name = "M10000"
        Me.M10000.Text = "Empresa"
        '
        'M10002
        '
        Me.M10002.Name = "M10002"
        Me.M10002.Text = "Empresas"
        Me.M10002.ToolTipText = "Cambia de empresa"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'M60001
        '
        Me.M60001.Name = "M60001"
        Me.M60001.Text = "Usuarios"
        Me.M60001.ToolTipText = "Da de alta usuarios para LORLERELi® Producción"
        '
        'M60002
        '
        Me.M60002.Name = "M60002"
        Me.M60002.Text = "Permisos"
        Me.M60002.ToolTipText = "Modifica permisos por usuario"
        '
        'M60003
        '
        Me.M60003.Name = "M60003"
        Me.M60003.Text = "Accesos directos"
        Me.M60003.ToolTipText = "Modifica barra de accesos directos"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        '
        'M10007
        '
        Me.M10007.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M10003, Me.M10005, Me.M41004, Me.M10004})
        Me.M10007.Name = "M10007"
        Me.M10007.Text = "Utilerías"
        '
        'M10003
        '
        Me.M10003.Name = "M10003"
        Me.M10003.Text = "Validación de movimientos"
        Me.M10003.ToolTipText = "Valida movimientos de entradas y salidas en el sistema administrativo realizados desde LORLERELi® Producción"
        '
        'M10005
        '
        Me.M10005.Name = "M10005"
        Me.M10005.Text = "Saldo cero"
        Me.M10005.ToolTipText = "Elimina movimientos y/o ingeniería generados en LORLERELi® Producción"
        '
        'M41004
        '
        Me.M41004.Name = "M41004"
        Me.M41004.Text = "Cargar inventario por lotes"
        Me.M41004.ToolTipText = "Da de alta lotes de producto terminado o componentes para reservado"
        '
        'M10004
        '
        Me.M10004.Name = "M10004"
        Me.M10004.Text = "Migración de catálogos"
        Me.M10004.ToolTipText = "Importa catálogos de ingeniería desde empresas creadas en Adminpaq"
        Me.M10004.Visible = False
        '
        'M10006
        '
        Me.M10006.Name = "M10006"
        Me.M10006.Text = "Importación de catálogos"
        Me.M10006.Visible = False
        '
        'M10008
        '
        Me.M10008.Name = "M10008"
        Me.M10008.Text = "Salir"
        Me.M10008.ToolTipText = "Cierra el sistema LORLERELi® Producción"
        Me.M10008.Visible = False
        '
        'M20000
        '
        Me.M20000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M21015, Me.M10001, Me.M50001, Me.M42003, Me.M50002, Me.M50003, Me.M50005, Me.M50007})
        Me.M20000.Name = "M20000"
        Me.M20000.Text = "Ver"
        '
        'M21015
        '
        Me.M21015.Name = "M21015"
        Me.M21015.Text = "Documentos adjuntos a estructura"
        Me.M21015.ToolTipText = "Consulta documentos asociados a las estructuras de productos"
        '
        'M10001
        '
        Me.M10001.Name = "M10001"
        Me.M10001.Text = "Consulta de lotes de producción"
        Me.M10001.ToolTipText = "Consulta existencia de lotes de producto terminado y componentes creados en LORLERELi® Producción"
        '
        'M50001
        '
        Me.M50001.Name = "M50001"
        Me.M50001.Text = "Existencias de producto"
        Me.M50001.ToolTipText = "Consulta comparativo de existencias de productos en el sistema administrativo y LORLERELi® Producción"
        '
        'M42003
        '
        Me.M42003.Name = "M42003"
        Me.M42003.Text = "Materia prima por estructura"
        Me.M42003.ToolTipText = "Consulta la relación entre materias primas y estructuras de productos"
        '
        'M50002
        '
        Me.M50002.Name = "M50002"
        Me.M50002.Text = "Pedidos pendientes por entregar"
        Me.M50002.ToolTipText = "Consulta pedidos pendientes con base en su fecha de entrega"
        '
        'M50003
        '
        Me.M50003.Name = "M50003"
        Me.M50003.Text = "Estado de pedidos"
        Me.M50003.ToolTipText = "Consulta el estado de pedidos y el área o departamento en el que se encuentran"
        '
        'M50005
        '
        Me.M50005.Name = "M50005"
        Me.M50005.Text = "Pizarron electrónico"
        Me.M50005.ToolTipText = "Consulta, de manera gráfica, la planeación de órdenes de producción y pedidos"
        '
        'M50007
        '
        Me.M50007.Name = "M50007"
        Me.M50007.Text = "Calendario de producción por pedidos"
        Me.M50007.ToolTipText = "Consulta la programación de pedidos por componente y producto terminado"
        '
        'M30000
        '
        Me.M30000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M21000, Me.M21006, Me.M41005, Me.M41006, Me.M20003, Me.M21007, Me.M20001, Me.M20002, Me.M38000, Me.M35000, Me.M30002})
        Me.M30000.Name = "M30000"
        Me.M30000.Text = "Catálogos"
        '
        'M21000
        '
        Me.M21000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M21001, Me.M21002, Me.M21003, Me.ToolStripSeparator15, Me.M42001, Me.M21004, Me.M21005, Me.M42002, Me.M21017, Me.ToolStripSeparator16, Me.M21008, Me.M21016})
        Me.M21000.Name = "M21000"
        Me.M21000.Text = "Ingeniería"
        '
        'M21001
        '
        Me.M21001.Name = "M21001"
        Me.M21001.Text = "Procesos"
        Me.M21001.ToolTipText = "Captura puntos de control del proceso productivo"
        '
        'M21002
        '
        Me.M21002.Name = "M21002"
        Me.M21002.Text = "Operaciones"
        Me.M21002.ToolTipText = "Captura herramientas o actividades con las que se llevan a cabo los procesos"
        '
        'M21003
        '
        Me.M21003.Name = "M21003"
        Me.M21003.Text = "Centros de trabajo"
        Me.M21003.ToolTipText = "Captura máquinas u operarios con los que cuenta la planta productiva"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'M42001
        '
        Me.M42001.Name = "M42001"
        Me.M42001.Text = "Estructuras de productos"
        Me.M42001.ToolTipText = "Captura estructuras de producto terminado y componentes"
        '
        'M21004
        '
        Me.M21004.Name = "M21004"
        Me.M21004.Text = "Jornadas productivas"
        Me.M21004.ToolTipText = "Captura jornadas por área productiva"
        '
        'M21005
        '
        Me.M21005.Name = "M21005"
        Me.M21005.Text = "Grupos"
        Me.M21005.ToolTipText = "Crea relaciones entre jornadas productivas, procesos y centros de trabajo"
        '
        'M42002
        '
        Me.M42002.Name = "M42002"
        Me.M42002.Text = "Ciclos de producción"
        Me.M42002.ToolTipText = "Asigna tiempos de producción por producto dependiendo la operación y el centro de trabajo utilizado"
        '
        'M21017
        '
        Me.M21017.Name = "M21017"
        Me.M21017.Text = "Fórmulas para la estructura"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Visible = False
        '
        'M21008
        '
        Me.M21008.Name = "M21008"
        Me.M21008.Text = "Docto Requerido"
        '
        'M21016
        '
        Me.M21016.Name = "M21016"
        Me.M21016.Text = "Factor distribución de gasto"
        Me.M21016.Visible = False
        '
        'M21006
        '
        Me.M21006.Name = "M21006"
        Me.M21006.Text = "Materia prima sustituta"
        Me.M21006.ToolTipText = "Da de alta sustitutos directos por materia prima"
        '
        'M41005
        '
        Me.M41005.Name = "M41005"
        Me.M41005.Text = "Sustitutos múltiples"
        Me.M41005.ToolTipText = "Da de alta catálogos de productos sustitutos"
        '
        'M41006
        '
        Me.M41006.Name = "M41006"
        Me.M41006.Text = "Subproductos"
        Me.M41006.ToolTipText = "Registra productos secundarios obtenidos del proceso productivo"
        '
        'M20003
        '
        Me.M20003.Name = "M20003"
        Me.M20003.Text = "Unidades de embarque  "
        Me.M20003.ToolTipText = "Captura los medios de transporte con los que cuenta la empresa"
        '
        'M21007
        '
        Me.M21007.Name = "M21007"
        Me.M21007.Text = "Factor de conversión"
        Me.M21007.ToolTipText = "Registra el factor de equivalencia en unidades por producto"
        '
        'M20001
        '
        Me.M20001.Name = "M20001"
        Me.M20001.Text = "Días no laborales"
        Me.M20001.ToolTipText = "Registra días en los que no estará disponible un centro de trabajo"
        '
        'M20002
        '
        Me.M20002.Name = "M20002"
        Me.M20002.Text = "Lista de Precios Cliente/Producto"
        Me.M20002.Visible = False
        '
        'M38000
        '
        Me.M38000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M21010, Me.M21011, Me.M21009, Me.M21013, Me.M21014, Me.M21012})
        Me.M38000.Name = "M38000"
        Me.M38000.Text = "Destajos"
        '
        'M21010
        '
        Me.M21010.Name = "M21010"
        Me.M21010.Text = "Actividades"
        Me.M21010.Visible = False
        '
        'M21011
        '
        Me.M21011.Name = "M21011"
        Me.M21011.Text = "Asignación de actividades"
        Me.M21011.Visible = False
        '
        'M21009
        '
        Me.M21009.Name = "M21009"
        Me.M21009.Text = "Operarios"
        Me.M21009.Visible = False
        '
        'M21013
        '
        Me.M21013.Name = "M21013"
        Me.M21013.Text = "Departamentos"
        Me.M21013.Visible = False
        '
        'M21014
        '
        Me.M21014.Name = "M21014"
        Me.M21014.Text = "Conceptos Improductivos"
        Me.M21014.Visible = False
        '
        'M21012
        '
        Me.M21012.Name = "M21012"
        Me.M21012.Text = "Captura de cupones por operarios"
        '
        'M35000
        '
        Me.M35000.Name = "M35000"
        Me.M35000.Text = "Orden de Producción"
        Me.M35000.Visible = False
        '
        'M30002
        '
        Me.M30002.Name = "M30002"
        Me.M30002.Text = "Modifica movimientos"
        Me.M30002.Visible = False
        '
        'M90000
        '
        Me.M90000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M31000, Me.M32000, Me.M93000, Me.M45000})
        Me.M90000.Name = "M90000"
        Me.M90000.Text = "Movimientos"
        '
        'M31000
        '
        Me.M31000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M31001, Me.M30001, Me.M31002, Me.M31003, Me.ToolStripSeparator17, Me.M31004, Me.M31005, Me.M31006})
        Me.M31000.Name = "M31000"
        Me.M31000.Text = "Ventas"
        '
        'M31001
        '
        Me.M31001.Name = "M31001"
        Me.M31001.Text = "Pedidos"
        Me.M31001.ToolTipText = "Elabora y libera pedidos al área de producción o embarque"
        '
        'M30001
        '
        Me.M30001.Name = "M30001"
        Me.M30001.Text = "Tesorería"
        Me.M30001.ToolTipText = "Autoriza o rechaza crédito a clientes"
        '
        'M31002
        '
        Me.M31002.Name = "M31002"
        Me.M31002.Text = "Envios Parciales de Productos"
        '
        'M31003
        '
        Me.M31003.Name = "M31003"
        Me.M31003.Text = "Cerrar Pedidos"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Visible = False
        '
        'M31004
        '
        Me.M31004.Name = "M31004"
        Me.M31004.Text = "Remisión"
        Me.M31004.Visible = False
        '
        'M31005
        '
        Me.M31005.Name = "M31005"
        Me.M31005.Text = "Factura"
        '
        'M31006
        '
        Me.M31006.Name = "M31006"
        Me.M31006.Text = "Factura Posfechada"
        '
        'M32000
        '
        Me.M32000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M32004, Me.M32001, Me.M32002, Me.ToolStripSeparator19})
        Me.M32000.Name = "M32000"
        Me.M32000.Text = "Producción"
        '
        'M32004
        '
        Me.M32004.Name = "M32004"
        Me.M32004.Text = "Orden de producción"
        Me.M32004.ToolTipText = "Elabora órdenes de producción"
        '
        'M32001
        '
        Me.M32001.Name = "M32001"
        Me.M32001.Text = "Lista de materiales"
        Me.M32001.ToolTipText = "Analiza y genera la explosión de materiales de órdenes de producción y pedidos"
        '
        'M32002
        '
        Me.M32002.Name = "M32002"
        Me.M32002.Text = "Planeación"
        Me.M32002.ToolTipText = "Asigna recursos y tiempos de trabajo a órdenes de producción y pedidos"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Visible = False
        '
        'M93000
        '
        Me.M93000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M33000, Me.M34000, Me.M37000, Me.M36000, Me.M32003})
        Me.M93000.Name = "M93000"
        Me.M93000.Text = "Inventarios "
        '
        'M33000
        '
        Me.M33000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M33002, Me.M33001})
        Me.M33000.Name = "M33000"
        Me.M33000.Text = "Insumos"
        '
        'M33002
        '
        Me.M33002.Name = "M33002"
        Me.M33002.Text = "Salidas"
        Me.M33002.ToolTipText = "Realiza consumos de materia prima o componentes requeridos para cubrir órdenes de producción y pedidos"
        '
        'M33001
        '
        Me.M33001.Name = "M33001"
        Me.M33001.Text = "Devoluciones"
        Me.M33001.ToolTipText = "Realiza devoluciones al almacén de materia prima o componentes consumidos"
        '
        'M34000
        '
        Me.M34000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M34001, Me.M34002, Me.M34003, Me.ToolStripSeparator21, Me.M34004, Me.M34005})
        Me.M34000.Name = "M34000"
        Me.M34000.Text = "Entregas de producción"
        '
        'M34001
        '
        Me.M34001.Name = "M34001"
        Me.M34001.Text = "Entradas"
        Me.M34001.ToolTipText = "Realiza entregas a almacén de producto terminado o componentes para cumplir con órdenes de producción y pedidos."
        '
        'M34002
        '
        Me.M34002.Name = "M34002"
        Me.M34002.Text = "Devoluciones"
        Me.M34002.ToolTipText = "Realiza devoluciones a piso de producción de producto terminado o componentes"
        '
        'M34003
        '
        Me.M34003.Name = "M34003"
        Me.M34003.Text = "Traspasos"
        Me.M34003.Visible = False
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Visible = False
        '
        'M34004
        '
        Me.M34004.Name = "M34004"
        Me.M34004.Text = "Salidas a Maquilas"
        Me.M34004.Visible = False
        '
        'M34005
        '
        Me.M34005.Name = "M34005"
        Me.M34005.Text = "Entradas Administrativas"
        '
        'M37000
        '
        Me.M37000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M37002, Me.M37001})
        Me.M37000.Name = "M37000"
        Me.M37000.Text = "Distribución de inventario"
        Me.M37000.Visible = False
        '
        'M37002
        '
        Me.M37002.Name = "M37002"
        Me.M37002.Text = "Consumos"
        Me.M37002.Visible = False
        '
        'M37001
        '
        Me.M37001.Name = "M37001"
        Me.M37001.Text = "Entradas por devolución"
        Me.M37001.Visible = False
        '
        'M36000
        '
        Me.M36000.Name = "M36000"
        Me.M36000.Text = "Movimientos en automático"
        Me.M36000.ToolTipText = "Realiza movimientos de salidas y entradas totales sobre órdenes de producción y pedidos de manera automática"
        '
        'M32003
        '
        Me.M32003.Name = "M32003"
        Me.M32003.Text = "Hoja de embarque"
        Me.M32003.ToolTipText = "Realiza hojas de liberación de embarques de producto terminado"
        '
        'M45000
        '
        Me.M45000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M45001})
        Me.M45000.Name = "M45000"
        Me.M45000.Text = "Compras"
        '
        'M45001
        '
        Me.M45001.Name = "M45001"
        Me.M45001.Text = "Orden de compra"
        Me.M45001.ToolTipText = "Solicita compras de materia prima o componentes con base en los requerimientos de órdenes de producción y pedidos"
        '
        'M40000
        '
        Me.M40000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M42004, Me.M41003, Me.M41001, Me.M42005, Me.M44000, Me.M42000, Me.M41000, Me.M43000})
        Me.M40000.Name = "M40000"
        Me.M40000.Text = "Procesos"
        '
        'M42004
        '
        Me.M42004.Name = "M42004"
        Me.M42004.Text = "Simulador de lista de materiales"
        Me.M42004.ToolTipText = "Simula la explosión de materiales por producto y determinada cantidad"
        '
        'M41003
        '
        Me.M41003.Name = "M41003"
        Me.M41003.Text = "Autorización de excedentes"
        Me.M41003.ToolTipText = "Autoriza excedentes de consumos de materia prima o componentes por orden de producción o pedido"
        '
        'M41001
        '
        Me.M41001.Name = "M41001"
        Me.M41001.Text = "Sustitución de materia prima"
        Me.M41001.ToolTipText = "Autoriza sustitución directa de materia prima por orden de producción o pedido"
        '
        'M42005
        '
        Me.M42005.Name = "M42005"
        Me.M42005.Text = "Marbetes"
        Me.M42005.ToolTipText = "Asigna códigos de control de productos por órdenes de producción y pedidos, sólo aplica para bebidas alcohólicas"
        '
        'M44000
        '
        Me.M44000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator7, Me.M44011, Me.M44006, Me.M44007, Me.M44008, Me.M44009, Me.M44010})
        Me.M44000.Name = "M44000"
        Me.M44000.Text = "Costos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Visible = False
        '
        'M44011
        '
        Me.M44011.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M44002, Me.M44003, Me.M44004, Me.M44005, Me.M44001})
        Me.M44011.Name = "M44011"
        Me.M44011.Text = "Simulación de costo unitario"
        Me.M44011.ToolTipText = "Asigna costo estandar por materia prima"
        '
        'M44002
        '
        Me.M44002.Name = "M44002"
        Me.M44002.Text = "Costo estándar de producción"
        Me.M44002.ToolTipText = "Asigna costo estándar por materia prima"
        '
        'M44003
        '
        Me.M44003.Name = "M44003"
        Me.M44003.Text = "Catálogo de indirectos"
        Me.M44003.ToolTipText = "Da de alta conceptos de gastos indirectos de la producción"
        '
        'M44004
        '
        Me.M44004.Name = "M44004"
        Me.M44004.Text = "Montos a indirectos"
        Me.M44004.ToolTipText = "Asigna un monto por gasto indirecto de la producción"
        '
        'M44005
        '
        Me.M44005.Name = "M44005"
        Me.M44005.Text = "Prorrateo de indirectos"
        Me.M44005.ToolTipText = "Obtén el factor para el cálculo del costo de los productos"
        '
        'M44001
        '
        Me.M44001.Name = "M44001"
        Me.M44001.Text = "Simulador"
        Me.M44001.ToolTipText = "Calcula el costo de un producto con base en su estructura y gastos indirectos"
        '
        'M44006
        '
        Me.M44006.Name = "M44006"
        Me.M44006.Text = "Gastos extras de producción"
        Me.M44006.ToolTipText = "Da de alta el catálogo de gastos extras de producción"
        '
        'M44007
        '
        Me.M44007.Name = "M44007"
        Me.M44007.Text = "Prorrateo de gastos extras y servicios"
        Me.M44007.ToolTipText = "Asigna gastos y servicios a órdenes de producción y pedidos"
        '
        'M44008
        '
        Me.M44008.Name = "M44008"
        Me.M44008.Text = "Cierre de órden de producción por recosteo"
        Me.M44008.ToolTipText = "Cierra (mediante recosteo), abre o termina (sin recosteo) órdenes de producción y pedidos"
        Me.M44008.Visible = False
        '
        'M44009
        '
        Me.M44009.Name = "M44009"
        Me.M44009.Text = "Distribución de gastos por factor"
        Me.M44009.Visible = False
        '
        'M44010
        '
        Me.M44010.Name = "M44010"
        Me.M44010.Text = "Cálculo del costo mensual por clasificación"
        Me.M44010.Visible = False
        '
        'M42000
        '
        Me.M42000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator24, Me.M42006, Me.M60007, Me.M60008})
        Me.M42000.Name = "M42000"
        Me.M42000.Text = "Destajos"
        Me.M42000.Visible = False
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        '
        'M42006
        '
        Me.M42006.Name = "M42006"
        Me.M42006.Text = "Cupones"
        '
        'M60007
        '
        Me.M60007.Name = "M60007"
        Me.M60007.Text = "Configuración de etiqueta"
        '
        'M60008
        '
        Me.M60008.Name = "M60008"
        Me.M60008.Text = "Calendario destajo"
        '
        'M41000
        '
        Me.M41000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M41002, Me.ToolStripSeparator22, Me.ToolStripSeparator23})
        Me.M41000.Name = "M41000"
        Me.M41000.Text = "Almacén"
        '
        'M41002
        '
        Me.M41002.Name = "M41002"
        Me.M41002.Text = "Sustitución de Mezclas"
        Me.M41002.Visible = False
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        '
        'M43000
        '
        Me.M43000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M43001, Me.M43002})
        Me.M43000.Name = "M43000"
        Me.M43000.Text = "Ventas"
        '
        'M43001
        '
        Me.M43001.Name = "M43001"
        Me.M43001.Text = "Reservado de Material"
        '
        'M43002
        '
        Me.M43002.Name = "M43002"
        Me.M43002.Text = "Etiquetas de Productos"
        '
        'M50000
        '
        Me.M50000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M50024, Me.M50025, Me.M50006, Me.ToolStripSeparator25, Me.M50018, Me.ToolStripSeparator26, Me.M50016, Me.M50013, Me.M50012, Me.M50008, Me.M50019, Me.M50010, Me.M50011, Me.ToolStripSeparator6, Me.M50026, Me.M50017, Me.M50020, Me.M50022, Me.M50021, Me.M50023, Me.M50014, Me.M50015})
        Me.M50000.Name = "M50000"
        Me.M50000.Text = "Reportes"
        '
        'M50024
        '
        Me.M50024.Name = "M50024"
        Me.M50024.Text = "Kardex global"
        Me.M50024.ToolTipText = "Consulta todos los movimientos en almacén realizados sobre órdenes de producción y pedidos (incluye capas)"
        '
        'M50025
        '
        Me.M50025.Name = "M50025"
        Me.M50025.Text = "Kardex global"
        Me.M50025.ToolTipText = "Consulta todos los movimientos en almacén realizados sobre órdenes de producción y pedidos (incluye capas)"
        '
        'M50006
        '
        Me.M50006.Name = "M50006"
        Me.M50006.Text = "Kardex de materia prima por OP"
        Me.M50006.ToolTipText = "Consulta todos los movimientos en almacén de materia prima y componentes realizados sobre órdenes de producción y pedidos"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'M50018
        '
        Me.M50018.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M50181, Me.M50182})
        Me.M50018.Name = "M50018"
        Me.M50018.Text = "Orden de producción"
        '
        'M50181
        '
        Me.M50181.Name = "M50181"
        Me.M50181.Text = "General"
        Me.M50181.ToolTipText = "Imprime órdenes de producción que no han sido planeadas"
        '
        'M50182
        '
        Me.M50182.Name = "M50182"
        Me.M50182.Text = "Detallada"
        Me.M50182.ToolTipText = "Imprime órdenes de producción que han sido planeadas, muestra el detalle de la estructura"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'M50016
        '
        Me.M50016.Name = "M50016"
        Me.M50016.Text = "Agrupación de requerimientos"
        Me.M50016.ToolTipText = "Consulta el consolidado de requerimientos de materia prima de órdenes de producción y pedidos seleccionados"
        '
        'M50013
        '
        Me.M50013.Name = "M50013"
        Me.M50013.Text = "Materia prima en proceso"
        Me.M50013.ToolTipText = "Consulta todos los movimientos de materia prima y componentes en piso de producción realizados sobre órdenes de producción y pedidos"
        '
        'M50012
        '
        Me.M50012.Name = "M50012"
        Me.M50012.Text = "Seguimiento de producción"
        Me.M50012.ToolTipText = "Consulta el proceso en el que se encuentran órdenes de producción y pedidos con base en los movimientos en almacén"
        '
        'M50008
        '
        Me.M50008.Name = "M50008"
        Me.M50008.Text = "Producción requerida contra real"
        Me.M50008.ToolTipText = "Consulta el comparativo de lo que se debió producir contra lo que realmente se produjo en órdenes de producción y pedidos"
        '
        'M50019
        '
        Me.M50019.Name = "M50019"
        Me.M50019.Text = "Estructuras de productos"
        Me.M50019.ToolTipText = "Imprime la estructura de producto terminado y componentes"
        '
        'M50010
        '
        Me.M50010.Name = "M50010"
        Me.M50010.Text = "Productos con estructuras"
        Me.M50010.ToolTipText = "Consulta el listado de productos que cuentan con estructura, y su información correspondiente a procesos, operaciones y centros de trabajos"
        '
        'M50011
        '
        Me.M50011.Name = "M50011"
        Me.M50011.Text = "Productos con y sin estructura"
        Me.M50011.ToolTipText = "Consulta el listado de productos con y sin estructura, y su información correspondiente a procesos, operaciones y centros de trabajos"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'M50026
        '
        Me.M50026.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M50004, Me.M50009})
        Me.M50026.Name = "M50026"
        Me.M50026.Text = "Planeación"
        '
        'M50004
        '
        Me.M50004.Name = "M50004"
        Me.M50004.Text = "Bitácora de producción"
        Me.M50004.ToolTipText = "Consulta la planeación de órdenes de producción y pedidos por centro de trabajo, consumo de materia prima o relación operación-centro de trabajo"
        '
        'M50009
        '
        Me.M50009.Name = "M50009"
        Me.M50009.Text = "Tiempos muertos"
        Me.M50009.ToolTipText = "Consulta los motivos por los cuales se registran tiempos muertos (no productivos) en la planeación de órdenes de producción y pedidos"
        '
        'M50017
        '
        Me.M50017.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M50171, Me.M50172, Me.M50173, Me.M50174, Me.M50175})
        Me.M50017.Name = "M50017"
        Me.M50017.Text = "Costos"
        '
        'M50171
        '
        Me.M50171.Name = "M50171"
        Me.M50171.Text = "Consumos por órdenes de producción"
        Me.M50171.ToolTipText = "Consulta el resumen de consumos generados sobre órdenes de producción y pedidos, y sus respectivos costos"
        '
        'M50172
        '
        Me.M50172.Name = "M50172"
        Me.M50172.Text = "Consumos reales vs estimados"
        Me.M50172.ToolTipText = "Consulta el comparativo de lo que se estimó consumir según estructura contra lo que realmente se consumió en órdenes de producción y pedidos, y sus respectivos costos"
        '
        'M50173
        '
        Me.M50173.Name = "M50173"
        Me.M50173.Text = "Entregas por órdenes de producción"
        Me.M50173.ToolTipText = "Consulta el resumen y/o detalle de entregas generadas sobre órdenes de producción y pedidos, y sus respectivos costos"
        '
        'M50174
        '
        Me.M50174.Name = "M50174"
        Me.M50174.Text = "Insumos faltantes"
        Me.M50174.ToolTipText = "Consulta materia prima y componentes que faltan por consumir (según estructura) por órdenes de producción y pedidos, y sus respectivos costos"
        '
        'M50175
        '
        Me.M50175.Name = "M50175"
        Me.M50175.Text = "Resumen de elementos de costos"
        Me.M50175.ToolTipText = "Consulta el resumen de movimientos generados sobre órdenes de producción y pedidos, y sus respectivos costos"
        '
        'M50020
        '
        Me.M50020.Name = "M50020"
        Me.M50020.Text = "Marbetes"
        Me.M50020.ToolTipText = "Consulta la asignación de marbetes por órdenes de producción y pedidos"
        '
        'M50022
        '
        Me.M50022.Name = "M50022"
        Me.M50022.Text = "Etiquetas de productos"
        Me.M50022.ToolTipText = "Imprime etiquetas genéricas para el empaque de los productos"
        '
        'M50021
        '
        Me.M50021.Name = "M50021"
        Me.M50021.Text = "Órdenes de compra"
        Me.M50021.ToolTipText = "Consulta las órdenes de producción generadas desde LORLERELi® Producción"
        '
        'M50023
        '
        Me.M50023.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M50231, Me.M50232, Me.M50233, Me.M50234, Me.M50235, Me.M50236})
        Me.M50023.Name = "M50023"
        Me.M50023.Text = "Destajos"
        Me.M50023.Visible = False
        '
        'M50231
        '
        Me.M50231.Name = "M50231"
        Me.M50231.Text = "Nómina General"
        Me.M50231.Visible = False
        '
        'M50232
        '
        Me.M50232.Name = "M50232"
        Me.M50232.Text = "Nómina por Operario"
        Me.M50232.Visible = False
        '
        'M50233
        '
        Me.M50233.Name = "M50233"
        Me.M50233.Text = "Nómina Diaria"
        Me.M50233.Visible = False
        '
        'M50234
        '
        Me.M50234.Name = "M50234"
        Me.M50234.Text = "Eficiencias y pagos"
        Me.M50234.Visible = False
        '
        'M50235
        '
        Me.M50235.Name = "M50235"
        Me.M50235.Text = "Tiempos improductivos"
        Me.M50235.Visible = False
        '
        'M50236
        '
        Me.M50236.Name = "M50236"
        Me.M50236.Text = "Seguimiento de Producción por Destajo"
        Me.M50236.Visible = False
        '
        'M50014
        '
        Me.M50014.Name = "M50014"
        Me.M50014.Text = "Capacidad de planta"
        Me.M50014.Visible = False
        '
        'M50015
        '
        Me.M50015.Name = "M50015"
        Me.M50015.Text = "Reportes por Proceso/Operación"
        '
        'M60000
        '
        Me.M60000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator5, Me.M60004, Me.M60005, Me.M60006})
        Me.M60000.Name = "M60000"
        Me.M60000.Text = "Configuración"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Visible = False
        '
        'M60004
        '
        Me.M60004.Name = "M60004"
        Me.M60004.Text = "Configuración general"
        Me.M60004.ToolTipText = "Define las reglas de negocio de la empresa que se aplicarán en el funcionamiento de LORLERELi® Producción"
        '
        'M60005
        '
        Me.M60005.Name = "M60005"
        Me.M60005.Text = "Configuraciones especiales"
        Me.M60005.ToolTipText = "Autoriza procesos especiales por usuario y configura las notificaciones por correo"
        '
        'M60006
        '
        Me.M60006.Name = "M60006"
        Me.M60006.Text = "Fecha del Servidor"
        '
        'M80000
        '
        Me.M80000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M80001, Me.ToolStripSeparator8, Me.M80002, Me.M80003, Me.ToolStripSeparator9, Me.M80004, Me.M80007, Me.M80005, Me.M80006, Me.M80011, Me.M80008, Me.M80009, Me.M80010})
        Me.M80000.Name = "M80000"
        Me.M80000.Text = "Producción"
        Me.M80000.Visible = False
        '
        'M80001
        '
        Me.M80001.Name = "M80001"
        Me.M80001.Text = "Tiempos Muertos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'M80002
        '
        Me.M80002.Name = "M80002"
        Me.M80002.Text = "Catálogo de Caracteristicas"
        '
        'M80003
        '
        Me.M80003.Name = "M80003"
        Me.M80003.Text = "Caracteristicas"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'M80004
        '
        Me.M80004.Name = "M80004"
        Me.M80004.Text = "Costos"
        '
        'M80007
        '
        Me.M80007.Name = "M80007"
        Me.M80007.Text = "Apartado de Costos"
        '
        'M80005
        '
        Me.M80005.Name = "M80005"
        Me.M80005.Text = "Cierre de Ordenes"
        '
        'M80006
        '
        Me.M80006.Name = "M80006"
        Me.M80006.Text = "Facturas sin Hoja de Embarque"
        '
        'M80011
        '
        Me.M80011.Name = "M80011"
        Me.M80011.Text = "Agrupación de Pedidos OP"
        '
        'M80008
        '
        Me.M80008.Name = "M80008"
        Me.M80008.Text = "Agrupación de Pedidos Pedido"
        '
        'M80009
        '
        Me.M80009.Name = "M80009"
        Me.M80009.Text = "MRP"
        '
        'M80010
        '
        Me.M80010.Name = "M80010"
        Me.M80010.Text = "Compras"
        '
        'M70000
        '
        Me.M70000.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M70001, Me.M70002})
        Me.M70000.Name = "M70000"
        Me.M70000.Text = "Ayuda"
        '
        'M70001
        '
        Me.M70001.Name = "M70001"
        Me.M70001.Text = "Acerca de..."
        Me.M70001.ToolTipText = "Consulta información referente a la licencia utilizada para el funcionamiento de LORLERELi® Producción"
        '
        'M70002
        '
        Me.M70002.Name = "M70002"
        Me.M70002.Text = "Registro de LORLERELi® Producción"
        Me.M70002.ToolTipText = "Activa la licencia de LORLERELi® Producción"
        '
        'tsmSalir
        '
        Me.tsmSalir.Name = "tsmSalir"
        Me.tsmSalir.Text = "Salir"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.Controls.Add(Me.pnlExpand)
        Me.Panel1.Controls.Add(Me.pnlFichaTec)
        Me.Panel1.Controls.Add(Me.flpTwitter)
        Me.Panel1.Controls.Add(Me.pnlTransac)
        Me.Panel1.Controls.Add(Me.DgvEntradas)
        Me.Panel1.Controls.Add(Me.Evaluación)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        '
        'pnlExpand
        '
        Me.pnlExpand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlExpand.Controls.Add(Me.Button2)
        Me.pnlExpand.Controls.Add(Me.btnExpan)
        Me.pnlExpand.Name = "pnlExpand"
        Me.pnlExpand.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.cross
        Me.Button2.Name = "Button2"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnExpan
        '
        Me.btnExpan.BackColor = System.Drawing.Color.Transparent
        Me.btnExpan.Image = My.Resources.Resources.ExpanderDown
        Me.btnExpan.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExpan.Name = "btnExpan"
        Me.btnExpan.TabStop = False
        '
        'pnlFichaTec
        '
        Me.pnlFichaTec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFichaTec.Controls.Add(Me.Panel9)
        Me.pnlFichaTec.Controls.Add(Me.GroupBox3)
        Me.pnlFichaTec.Location = New System.Drawing.Point(20, 40)
        Me.pnlFichaTec.Size = New System.Drawing.Size(620, 420)
        Me.pnlFichaTec.Name = "pnlFichaTec"
        Me.pnlFichaTec.Visible = False
        '
        'Panel9
        '
        Me.Panel9.AutoSize = True
        Me.Panel9.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Controls.Add(Me.btnAceptar)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Size = New System.Drawing.Size(618, 30)
        Me.Panel9.Name = "Panel9"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(3, 5)
        Me.Label11.Size = New System.Drawing.Size(450, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Documentos asociados al producto <<Ficha Técnica>>"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Image = My.Resources.Resources.cross
        Me.btnAceptar.Location = New System.Drawing.Point(588, 3)
        Me.btnAceptar.Size = New System.Drawing.Size(26, 24)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ListView1)
        Me.GroupBox3.Controls.Add(Me.btnOper1)
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Controls.Add(Me.txtDesProd)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtCodProd)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 36)
        Me.GroupBox3.Size = New System.Drawing.Size(606, 376)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(264, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Producto"
        '
        'ListView1
        '
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(10, 50)
        Me.ListView1.Size = New System.Drawing.Size(586, 316)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "mas.png")
        Me.ImageList1.Images.SetKeyName(1, "menos.png")
        '
        'btnOper1
        '
        Me.btnOper1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnOper1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOper1.Location = New System.Drawing.Point(206, 15)
        Me.btnOper1.Size = New System.Drawing.Size(52, 24)
        Me.btnOper1.Name = "btnOper1"
        Me.btnOper1.Text = " F3"
        Me.btnOper1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOper1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Location = New System.Drawing.Point(320, 35)
        Me.Panel4.Size = New System.Drawing.Size(276, 1)
        '
        'txtDesProd
        '
        Me.txtDesProd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtDesProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesProd.Location = New System.Drawing.Point(320, 20)
        Me.txtDesProd.Size = New System.Drawing.Size(276, 13)
        Me.txtDesProd.Name = "txtDesProd"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(60, 35)
        Me.Panel2.Size = New System.Drawing.Size(140, 1)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Código"
        '
        'txtCodProd
        '
        Me.txtCodProd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtCodProd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodProd.Location = New System.Drawing.Point(60, 20)
        Me.txtCodProd.Size = New System.Drawing.Size(140, 13)
        Me.txtCodProd.Name = "txtCodProd"
        '
        'flpTwitter
        '
        Me.flpTwitter.AutoScroll = True
        Me.flpTwitter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpTwitter.Controls.Add(Me.grb02)
        Me.flpTwitter.Name = "flpTwitter"
        Me.flpTwitter.Visible = False
        '
        'grb02
        '
        Me.grb02.Controls.Add(Me.WebInfo)
        Me.grb02.Controls.Add(Me.Panel3)
        Me.grb02.Name = "grb02"
        Me.grb02.TabStop = False
        '
        'WebInfo
        '
        Me.WebInfo.Name = "WebInfo"
        Me.WebInfo.Url = New System.Uri("http://startpage.example/pantallainicio/", System.UriKind.Absolute)
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.ptbOpc2)
        Me.Panel3.Name = "Panel3"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.cross
        Me.Button1.Name = "Button1"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Información General"
        '
        'ptbOpc2
        '
        Me.ptbOpc2.BackColor = System.Drawing.Color.Transparent
        Me.ptbOpc2.Image = My.Resources.Resources.ExpanderUp
        Me.ptbOpc2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ptbOpc2.Name = "ptbOpc2"
        Me.ptbOpc2.TabStop = False
        '
        'pnlTransac
        '
        Me.pnlTransac.BackColor = System.Drawing.Color.White
        Me.pnlTransac.Controls.Add(Me.pgbTransac)
        Me.pnlTransac.Controls.Add(Me.Label1)
        Me.pnlTransac.Name = "pnlTransac"
        Me.pnlTransac.Visible = False
        '
        'pgbTransac
        '
        Me.pgbTransac.Name = "pgbTransac"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Olive
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "  Recuperación de Transacciones"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DgvEntradas
        '
        Me.DgvEntradas.AllowUserToAddRows = False
        Me.DgvEntradas.AllowUserToDeleteRows = False
        Me.DgvEntradas.AllowUserToResizeColumns = False
        Me.DgvEntradas.AllowUserToResizeRows = False
        Me.DgvEntradas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DgvEntradas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvEntradas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.descrip, Me.almacen, Me.cant, Me.Column5, Me.idProd1, Me.idAlm1, Me.idUnidad1, Me.lote2, Me.DocExt, Me.cseries})
        Me.DgvEntradas.Name = "DgvEntradas"
        Me.DgvEntradas.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEntradas.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvEntradas.RowHeadersVisible = False
        Me.DgvEntradas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvEntradas.Visible = False
        '
        'codigo
        '
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        Me.codigo.ReadOnly = True
        '
        'descrip
        '
        Me.descrip.HeaderText = "Producto"
        Me.descrip.Name = "descrip"
        Me.descrip.ReadOnly = True
        '
        'almacen
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.almacen.DefaultCellStyle = DataGridViewCellStyle2
        Me.almacen.HeaderText = "Almacén"
        Me.almacen.Name = "almacen"
        Me.almacen.ReadOnly = True
        '
        'cant
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.cant.DefaultCellStyle = DataGridViewCellStyle3
        Me.cant.HeaderText = "Cantidad"
        Me.cant.Name = "cant"
        Me.cant.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Ord. Prod."
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'idProd1
        '
        Me.idProd1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.idProd1.HeaderText = "idProd"
        Me.idProd1.Name = "idProd1"
        Me.idProd1.ReadOnly = True
        '
        'idAlm1
        '
        Me.idAlm1.HeaderText = "idAlm"
        Me.idAlm1.Name = "idAlm1"
        Me.idAlm1.ReadOnly = True
        '
        'idUnidad1
        '
        Me.idUnidad1.HeaderText = "idUnidad"
        Me.idUnidad1.Name = "idUnidad1"
        Me.idUnidad1.ReadOnly = True
        '
        'lote2
        '
        Me.lote2.HeaderText = "Lote"
        Me.lote2.Name = "lote2"
        Me.lote2.ReadOnly = True
        '
        'DocExt
        '
        Me.DocExt.HeaderText = "DoctoExt"
        Me.DocExt.Name = "DocExt"
        Me.DocExt.ReadOnly = True
        '
        'cseries
        '
        Me.cseries.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.cseries.HeaderText = "Series"
        Me.cseries.Name = "cseries"
        Me.cseries.ReadOnly = True
        '
        'Evaluación
        '
        Me.Evaluación.AutoSize = True
        Me.Evaluación.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Evaluación.Name = "Evaluación"
        Me.Evaluación.Text = "Sistema de Evaluación Programación"
        Me.Evaluación.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tst1, Me.tst2, Me.tst3, Me.tst4, Me.tst5, Me.tst6, Me.tst7, Me.tst8})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tst1
        '
        Me.tst1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst1.Image = CType(resources.GetObject("tst1.Image"), System.Drawing.Image)
        Me.tst1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst1.Name = "tst1"
        Me.tst1.Text = "tst1"
        Me.tst1.Visible = False
        '
        'tst2
        '
        Me.tst2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst2.Image = CType(resources.GetObject("tst2.Image"), System.Drawing.Image)
        Me.tst2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst2.Name = "tst2"
        Me.tst2.Text = "tst2"
        Me.tst2.Visible = False
        '
        'tst3
        '
        Me.tst3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst3.Image = CType(resources.GetObject("tst3.Image"), System.Drawing.Image)
        Me.tst3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst3.Name = "tst3"
        Me.tst3.Text = "tst3"
        Me.tst3.Visible = False
        '
        'tst4
        '
        Me.tst4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst4.Image = CType(resources.GetObject("tst4.Image"), System.Drawing.Image)
        Me.tst4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst4.Name = "tst4"
        Me.tst4.Text = "tst4"
        Me.tst4.Visible = False
        '
        'tst5
        '
        Me.tst5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst5.Image = CType(resources.GetObject("tst5.Image"), System.Drawing.Image)
        Me.tst5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst5.Name = "tst5"
        Me.tst5.Text = "tst5"
        Me.tst5.Visible = False
        '
        'tst6
        '
        Me.tst6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst6.Image = CType(resources.GetObject("tst6.Image"), System.Drawing.Image)
        Me.tst6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst6.Name = "tst6"
        Me.tst6.Text = "tst6"
        Me.tst6.Visible = False
        '
        'tst7
        '
        Me.tst7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst7.Image = CType(resources.GetObject("tst7.Image"), System.Drawing.Image)
        Me.tst7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst7.Name = "tst7"
        Me.tst7.Text = "tst7"
        Me.tst7.Visible = False
        '
        'tst8
        '
        Me.tst8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tst8.Image = CType(resources.GetObject("tst8.Image"), System.Drawing.Image)
        Me.tst8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tst8.Name = "tst8"
        Me.tst8.Text = "tst8"
        Me.tst8.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Ord. Prod."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = "idProd"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "idAlm"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "idUnidad"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Lote"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DoctoExt"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.HeaderText = "Series"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'FrmPrincipal
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tsmPrincipal)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.tsmPrincipal
        Me.Name = "FrmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LORLEREL i® Producción>>"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsmPrincipal.ResumeLayout(False)
        Me.tsmPrincipal.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlExpand.ResumeLayout(False)
        CType(Me.btnExpan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFichaTec.ResumeLayout(False)
        Me.pnlFichaTec.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.flpTwitter.ResumeLayout(False)
        Me.grb02.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.ptbOpc2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTransac.ResumeLayout(False)
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
