Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bgwPedidos = New System.ComponentModel.BackgroundWorker
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.mskAcceso = New System.Windows.Forms.MaskedTextBox
        Me.l12 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblEstadoM = New System.Windows.Forms.Label
        Me.lblEstado = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tstPlanear = New System.Windows.Forms.ToolStripButton
        Me.tstSerie = New System.Windows.Forms.ToolStripButton
        Me.TstEVirtual = New System.Windows.Forms.ToolStripButton
        Me.tstBOrden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tstMapa = New System.Windows.Forms.ToolStripButton
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton
        Me.tstDocumentos = New System.Windows.Forms.ToolStripSplitButton
        Me.TsmPorProducto = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmAgrupado = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmAgrupadoComponentes = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmEtiquetasDeProductos = New System.Windows.Forms.ToolStripMenuItem
        Me.TsmEtiqueta = New System.Windows.Forms.ToolStripMenuItem
        Me.tstFormatos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tstbitacora = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.Mensaje = New System.Windows.Forms.PictureBox
        Me.Mensajes = New System.Windows.Forms.Label
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.Label67 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.pnlArchivos = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.tabOP = New System.Windows.Forms.TabPage
        Me.txtSerieDoc = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.rbtBuscar = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtRecursoHumano = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtobservaciones = New System.Windows.Forms.TextBox
        Me.txtCantidadp_Ant = New System.Windows.Forms.TextBox
        Me.txtRH = New System.Windows.Forms.TextBox
        Me.txtDiaAdicional = New System.Windows.Forms.TextBox
        Me.txtIdGTurnos = New System.Windows.Forms.TextBox
        Me.txtMRP = New System.Windows.Forms.TextBox
        Me.cboMotivoHE = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblRequerimientos = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.rbtEmbarque = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.pnlSerie = New System.Windows.Forms.Panel
        Me.txtSerie = New System.Windows.Forms.TextBox
        Me.Panel27 = New System.Windows.Forms.Panel
        Me.txtSufijo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlFechaE = New System.Windows.Forms.Panel
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.lblFechaE = New System.Windows.Forms.Label
        Me.txtFechaE = New System.Windows.Forms.TextBox
        Me.pnlpxhl = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlproduccion = New System.Windows.Forms.Panel
        Me.cmdF3TE = New System.Windows.Forms.Button
        Me.txtextra = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cmdF3TM = New System.Windows.Forms.Button
        Me.txtTMuerto = New System.Windows.Forms.TextBox
        Me.lblHExtras = New System.Windows.Forms.Label
        Me.txtHTotales = New System.Windows.Forms.TextBox
        Me.Panel17 = New System.Windows.Forms.Panel
        Me.txtTAdicional = New System.Windows.Forms.TextBox
        Me.lblHTotales = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.txtDTotales = New System.Windows.Forms.TextBox
        Me.lblTDiarios = New System.Windows.Forms.Label
        Me.lblDtotales = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.pnlpxh = New System.Windows.Forms.Panel
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.txtpxHora = New System.Windows.Forms.TextBox
        Me.pnlObservacionesl = New System.Windows.Forms.Panel
        Me.lblObservaciones = New System.Windows.Forms.Label
        Me.CboMotivoS = New System.Windows.Forms.ComboBox
        Me.cmdSuspender = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.grdPartidas = New System.Windows.Forms.DataGridView
        Me.CCODIGOP01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CNOMBREP01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ASIGNA_T = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.FINICIAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TINICIAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FFINAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TFINAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SERIE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDPRODU01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANTIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANTIDAD_U = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RESERVADO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PRODUCIR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTALPROD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MOLDE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MAQUINA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BTCAMBIOM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SUFIJO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDENT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ORDEN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BMANTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BNOLABORAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PXHORA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PROCESO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SECCION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UNIDAD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PADRE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RECHUMANO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MRP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CTEXTOEX01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIMPORTE01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CANCEL_VIR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDPRODU01B = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PRODUCTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CFECHAEX01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DURHORAS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Horas_ext = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIDVALOR04 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIDMOVIM01 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DIAS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TURNOS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TURNO_EX = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SALIDA_ACT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GOP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Secuencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MovDestino = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TMuerto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TIPODOC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlRecursos = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblmaquina = New System.Windows.Forms.Label
        Me.lblmolde = New System.Windows.Forms.Label
        Me.cboMolde = New System.Windows.Forms.ComboBox
        Me.txtMolde = New System.Windows.Forms.TextBox
        Me.txtMaquina = New System.Windows.Forms.TextBox
        Me.cboMaquina = New System.Windows.Forms.ComboBox
        Me.pnlSemana = New System.Windows.Forms.Panel
        Me.txtGturnos = New System.Windows.Forms.TextBox
        Me.lblHorasT = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkNoLaboral = New System.Windows.Forms.CheckBox
        Me.txtTurnoE = New System.Windows.Forms.TextBox
        Me.txtturnos = New System.Windows.Forms.TextBox
        Me.lblTExtra = New System.Windows.Forms.Label
        Me.txtdSemana = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblTurnos = New System.Windows.Forms.Label
        Me.lblDias = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlOrden = New System.Windows.Forms.Panel
        Me.cboOrdenP = New System.Windows.Forms.ComboBox
        Me.lblorden = New System.Windows.Forms.Label
        Me.pnlEstado = New System.Windows.Forms.Panel
        Me.rbtAceptado = New System.Windows.Forms.RadioButton
        Me.rbtAsignar = New System.Windows.Forms.RadioButton
        Me.pnlfechas = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.txtCantidadP = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.txtTurnoI = New System.Windows.Forms.TextBox
        Me.txtProducir = New System.Windows.Forms.TextBox
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.lblProducir = New System.Windows.Forms.Label
        Me.txtReservados = New System.Windows.Forms.TextBox
        Me.lblTProducir = New System.Windows.Forms.Label
        Me.txtTurnoF = New System.Windows.Forms.TextBox
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.dtpFechaF = New System.Windows.Forms.DateTimePicker
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.dtpFechaI = New System.Windows.Forms.DateTimePicker
        Me.lblTurnoF = New System.Windows.Forms.Label
        Me.Panel20 = New System.Windows.Forms.Panel
        Me.lblTurnoI = New System.Windows.Forms.Label
        Me.lblReservados = New System.Windows.Forms.Label
        Me.lblFechaF = New System.Windows.Forms.Label
        Me.lblTOrden = New System.Windows.Forms.Label
        Me.lblFechaI = New System.Windows.Forms.Label
        Me.chkTCambioM = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.pnlTiemposMuertos = New System.Windows.Forms.Panel
        Me.dtpTiempoME = New System.Windows.Forms.DateTimePicker
        Me.txtTotalTME = New System.Windows.Forms.TextBox
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboTiempoMuerto = New System.Windows.Forms.ComboBox
        Me.txtTiempoME = New System.Windows.Forms.TextBox
        Me.lblTituloTME = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.dgvTiemposMuertos = New System.Windows.Forms.DataGridView
        Me.dgvFecha = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvHoras = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvMotivo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvident = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvidentpp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvidenttc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvtipo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.tstMenuTM = New System.Windows.Forms.ToolStrip
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton
        Me.tstborrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalirTM = New System.Windows.Forms.ToolStripButton
        Me.tabprincipal = New System.Windows.Forms.TabControl
        Me.Panel19 = New System.Windows.Forms.Panel
        Me.txtDesConcep = New System.Windows.Forms.TextBox
        Me.Panel26 = New System.Windows.Forms.Panel
        Me.btnProd = New System.Windows.Forms.Button
        Me.txtCodConcep = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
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
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlAsigFech = New System.Windows.Forms.Panel
        Me.Panel28 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel29 = New System.Windows.Forms.Panel
        Me.txtTurnI2 = New System.Windows.Forms.TextBox
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.txtTurnF2 = New System.Windows.Forms.TextBox
        Me.dtpFechF2 = New System.Windows.Forms.DateTimePicker
        Me.dtpFechI2 = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMsg.SuspendLayout()
        Me.pnlArchivos.SuspendLayout()
        Me.tabOP.SuspendLayout()
        Me.pnlSerie.SuspendLayout()
        Me.pnlFechaE.SuspendLayout()
        Me.pnlpxhl.SuspendLayout()
        Me.pnlproduccion.SuspendLayout()
        Me.pnlpxh.SuspendLayout()
        Me.pnlObservacionesl.SuspendLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRecursos.SuspendLayout()
        Me.pnlSemana.SuspendLayout()
        Me.pnlOrden.SuspendLayout()
        Me.pnlEstado.SuspendLayout()
        Me.pnlfechas.SuspendLayout()
        Me.pnlTiemposMuertos.SuspendLayout()
        CType(Me.dgvTiemposMuertos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.tstMenuTM.SuspendLayout()
        Me.tabprincipal.SuspendLayout()
        Me.pnlAsigFech.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.mskAcceso)
        Me.pnlMenu.Controls.Add(Me.l12)
        Me.pnlMenu.Controls.Add(Me.Label4)
        Me.pnlMenu.Controls.Add(Me.lblEstadoM)
        Me.pnlMenu.Controls.Add(Me.lblEstado)
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(3, 2)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(979, 32)
        Me.pnlMenu.TabIndex = 12
        '
        'mskAcceso
        '
        Me.mskAcceso.BackColor = System.Drawing.SystemColors.Control
        Me.mskAcceso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskAcceso.Location = New System.Drawing.Point(574, 12)
        Me.mskAcceso.Name = "mskAcceso"
        Me.mskAcceso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.mskAcceso.Size = New System.Drawing.Size(22, 16)
        Me.mskAcceso.TabIndex = 0
        Me.mskAcceso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mskAcceso.UseSystemPasswordChar = True
        '
        'l12
        '
        Me.l12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.l12.Location = New System.Drawing.Point(-220, -2)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(107, 5)
        Me.l12.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(426, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Acceso"
        '
        'lblEstadoM
        '
        Me.lblEstadoM.AutoSize = True
        Me.lblEstadoM.BackColor = System.Drawing.Color.Transparent
        Me.lblEstadoM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoM.ForeColor = System.Drawing.Color.Red
        Me.lblEstadoM.Location = New System.Drawing.Point(347, 10)
        Me.lblEstadoM.Name = "lblEstadoM"
        Me.lblEstadoM.Size = New System.Drawing.Size(22, 20)
        Me.lblEstadoM.TabIndex = 3
        Me.lblEstadoM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Blue
        Me.lblEstado.Location = New System.Drawing.Point(22274435, 12)
        Me.lblEstado.MaximumSize = New System.Drawing.Size(325, 13)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(91682764, 13)
        Me.lblEstado.TabIndex = 1
        Me.lblEstado.Text = "Estado"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstPlanear, Me.tstSerie, Me.TstEVirtual, Me.tstBOrden, Me.ToolStripSeparator1, Me.tstMapa, Me.tstGrafico, Me.tstDocumentos, Me.tstFormatos, Me.ToolStripSeparator2, Me.Tstbitacora, Me.ToolStripButton1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(86, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(449, 30)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstPlanear
        '
        Me.tstPlanear.Image = My.Resources.Resources.planear
        Me.tstPlanear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstPlanear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstPlanear.Name = "tstPlanear"
        Me.tstPlanear.Size = New System.Drawing.Size(63, 24)
        Me.tstPlanear.Text = "Planear"
        Me.tstPlanear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstPlanear.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstSerie
        '
        Me.tstSerie.Image = My.Resources.Resources.insertar
        Me.tstSerie.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSerie.Name = "tstSerie"
        Me.tstSerie.Size = New System.Drawing.Size(75, 24)
        Me.tstSerie.Text = "Parc. Plan."
        Me.tstSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstSerie.ToolTipText = "Parcialidades Planeación"
        '
        'TstEVirtual
        '
        Me.TstEVirtual.Image = My.Resources.Resources.Can_Pedido
        Me.TstEVirtual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TstEVirtual.Name = "TstEVirtual"
        Me.TstEVirtual.Size = New System.Drawing.Size(55, 24)
        Me.TstEVirtual.Text = "Virtual"
        Me.TstEVirtual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TstEVirtual.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.TstEVirtual.ToolTipText = "Eliminación Virtual"
        Me.TstEVirtual.Visible = False
        '
        'tstBOrden
        '
        Me.tstBOrden.BackColor = System.Drawing.Color.Transparent
        Me.tstBOrden.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstBOrden.Image = My.Resources.Resources.eliminar2
        Me.tstBOrden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstBOrden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstBOrden.Name = "tstBOrden"
        Me.tstBOrden.Size = New System.Drawing.Size(83, 24)
        Me.tstBOrden.Text = "Orden"
        Me.tstBOrden.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstBOrden.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstBOrden.ToolTipText = "Borrar Orden"
        Me.tstBOrden.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'tstMapa
        '
        Me.tstMapa.Image = My.Resources.Resources.calendario
        Me.tstMapa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstMapa.Name = "tstMapa"
        Me.tstMapa.Size = New System.Drawing.Size(52, 24)
        Me.tstMapa.Text = "Mapa"
        Me.tstMapa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstMapa.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstMapa.Visible = False
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = My.Resources.Resources.nodo
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(79, 17)
        Me.tstGrafico.Text = "Estructura"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstGrafico.ToolTipText = "Estructura Gráfica del Producto"
        '
        'tstDocumentos
        '
        Me.tstDocumentos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmPorProducto, Me.TsmAgrupado, Me.TsmAgrupadoComponentes, Me.TsmEtiquetasDeProductos, Me.TsmEtiqueta})
        Me.tstDocumentos.Image = My.Resources.Resources.print2
        Me.tstDocumentos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstDocumentos.Name = "tstDocumentos"
        Me.tstDocumentos.Size = New System.Drawing.Size(37, 24)
        Me.tstDocumentos.Text = "OP"
        Me.tstDocumentos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TsmPorProducto
        '
        Me.TsmPorProducto.Name = "TsmPorProducto"
        Me.TsmPorProducto.Size = New System.Drawing.Size(174, 22)
        Me.TsmPorProducto.Text = "Por Producto"
        '
        'TsmAgrupado
        '
        Me.TsmAgrupado.Name = "TsmAgrupado"
        Me.TsmAgrupado.Size = New System.Drawing.Size(139, 22)
        Me.TsmAgrupado.Text = "Agrupado Con MP"
        '
        'TsmAgrupadoComponentes
        '
        Me.TsmAgrupadoComponentes.Name = "TsmAgrupadoComponentes"
        Me.TsmAgrupadoComponentes.Size = New System.Drawing.Size(204, 22)
        Me.TsmAgrupadoComponentes.Text = "Agrupado Componentes"
        '
        'TsmEtiquetasDeProductos
        '
        Me.TsmEtiquetasDeProductos.Name = "TsmEtiquetasDeProductos"
        Me.TsmEtiquetasDeProductos.Size = New System.Drawing.Size(174, 22)
        Me.TsmEtiquetasDeProductos.Text = "Etiqueta de Producto 1"
        '
        'TsmEtiqueta
        '
        Me.TsmEtiqueta.Name = "TsmEtiqueta"
        Me.TsmEtiqueta.Size = New System.Drawing.Size(174, 22)
        Me.TsmEtiqueta.Text = "Etiqueta de Producto 2"
        '
        'tstFormatos
        '
        Me.tstFormatos.Image = My.Resources.Resources.busca1
        Me.tstFormatos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstFormatos.Name = "tstFormatos"
        Me.tstFormatos.Size = New System.Drawing.Size(84, 24)
        Me.tstFormatos.Text = "Doc. Estruc"
        Me.tstFormatos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstFormatos.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tstFormatos.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Tstbitacora
        '
        Me.Tstbitacora.Image = My.Resources.Resources.cargar
        Me.Tstbitacora.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tstbitacora.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tstbitacora.Name = "Tstbitacora"
        Me.Tstbitacora.Size = New System.Drawing.Size(61, 24)
        Me.Tstbitacora.Text = "Bitácora"
        Me.Tstbitacora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tstbitacora.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.eliminar
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(77, 24)
        Me.ToolStripButton1.Text = "Asig. Fecha"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(60, 24)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'Mensaje
        '
        Me.Mensaje.BackColor = System.Drawing.Color.Transparent
        Me.Mensaje.Image = My.Resources.Resources.information_white
        Me.Mensaje.Location = New System.Drawing.Point(-205, 6)
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(18, 24)
        Me.Mensaje.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Mensaje.TabIndex = 2
        Me.Mensaje.TabStop = False
        Me.Mensaje.Visible = False
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(255, Byte))
        Me.Mensajes.Location = New System.Drawing.Point(2086, 9)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(2086, 14353)
        Me.Mensajes.TabIndex = 11
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.Mensaje)
        Me.pnlMsg.Location = New System.Drawing.Point(3, -1)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(979, 36)
        Me.pnlMsg.TabIndex = 7
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label67.Location = New System.Drawing.Point(3, -2089288206)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(199, 13)
        Me.Label67.TabIndex = 35
        Me.Label67.Text = "Documentos Asociados al Pedido"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button5.Location = New System.Drawing.Point(-1800841534, -1865509150)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(12, 11)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "X"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'ListView1
        '
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(-1448108618, -1527991299)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1, 44)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label26.Location = New System.Drawing.Point(-1744090673, 1811446253)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(256, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Documentos Asociados al Pedido"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.Location = New System.Drawing.Point(844701642, -102329667)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(11, 11)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "X"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ListView2
        '
        Me.ListView2.LargeImageList = Me.ImageList1
        Me.ListView2.Location = New System.Drawing.Point(-100519676, -2068012476)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(1, 44)
        Me.ListView2.TabIndex = 34
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'pnlArchivos
        '
        Me.pnlArchivos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArchivos.Controls.Add(Me.Label27)
        Me.pnlArchivos.Controls.Add(Me.Button2)
        Me.pnlArchivos.Controls.Add(Me.ListView3)
        Me.pnlArchivos.Location = New System.Drawing.Point(843655275, 2144064580)
        Me.pnlArchivos.Name = "pnlArchivos"
        Me.pnlArchivos.Size = New System.Drawing.Size(1509, 144)
        Me.pnlArchivos.TabIndex = 140
        Me.pnlArchivos.Visible = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(200, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label27.Location = New System.Drawing.Point(597, -1532)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 1)
        Me.Label27.TabIndex = 142
        Me.Label27.Text = "Documentos Asociados al Pedido"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button2.Location = New System.Drawing.Point(-1896013559, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(512, 9)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "X"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListView3
        '
        Me.ListView3.LargeImageList = Me.ImageList1
        Me.ListView3.Location = New System.Drawing.Point(-1582271166, -668817659)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(136731290, 2144064580)
        Me.ListView3.TabIndex = 3
        Me.ListView3.UseCompatibleStateImageBehavior = False
        '
        'tabOP
        '
        Me.tabOP.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tabOP.Controls.Add(Me.txtSerieDoc)
        Me.tabOP.Controls.Add(Me.Label23)
        Me.tabOP.Controls.Add(Me.rbtBuscar)
        Me.tabOP.Controls.Add(Me.Label19)
        Me.tabOP.Controls.Add(Me.TxtRecursoHumano)
        Me.tabOP.Controls.Add(Me.Label21)
        Me.tabOP.Controls.Add(Me.Label10)
        Me.tabOP.Controls.Add(Me.txtobservaciones)
        Me.tabOP.Controls.Add(Me.txtCantidadp_Ant)
        Me.tabOP.Controls.Add(Me.txtRH)
        Me.tabOP.Controls.Add(Me.txtDiaAdicional)
        Me.tabOP.Controls.Add(Me.txtIdGTurnos)
        Me.tabOP.Controls.Add(Me.txtMRP)
        Me.tabOP.Controls.Add(Me.cboMotivoHE)
        Me.tabOP.Controls.Add(Me.Label17)
        Me.tabOP.Controls.Add(Me.Label9)
        Me.tabOP.Controls.Add(Me.lblRequerimientos)
        Me.tabOP.Controls.Add(Me.Label8)
        Me.tabOP.Controls.Add(Me.Label13)
        Me.tabOP.Controls.Add(Me.Label7)
        Me.tabOP.Controls.Add(Me.Label16)
        Me.tabOP.Controls.Add(Me.Label15)
        Me.tabOP.Controls.Add(Me.Label12)
        Me.tabOP.Controls.Add(Me.rbtEmbarque)
        Me.tabOP.Controls.Add(Me.Label3)
        Me.tabOP.Controls.Add(Me.Label6)
        Me.tabOP.Controls.Add(Me.Label14)
        Me.tabOP.Controls.Add(Me.pnlSerie)
        Me.tabOP.Controls.Add(Me.pnlFechaE)
        Me.tabOP.Controls.Add(Me.pnlpxhl)
        Me.tabOP.Controls.Add(Me.pnlproduccion)
        Me.tabOP.Controls.Add(Me.pnlpxh)
        Me.tabOP.Controls.Add(Me.pnlObservacionesl)
        Me.tabOP.Controls.Add(Me.CboMotivoS)
        Me.tabOP.Controls.Add(Me.cmdSuspender)
        Me.tabOP.Controls.Add(Me.Label2)
        Me.tabOP.Controls.Add(Me.grdPartidas)
        Me.tabOP.Controls.Add(Me.pnlRecursos)
        Me.tabOP.Controls.Add(Me.pnlSemana)
        Me.tabOP.Controls.Add(Me.pnlOrden)
        Me.tabOP.Controls.Add(Me.pnlEstado)
        Me.tabOP.Controls.Add(Me.pnlfechas)
        Me.tabOP.Location = New System.Drawing.Point(476, -1314)
        Me.tabOP.Name = "tabOP"
        Me.tabOP.Padding = New System.Windows.Forms.Padding(5)
        Me.tabOP.Size = New System.Drawing.Size(1110, 843)
        Me.tabOP.TabIndex = 0
        Me.tabOP.Text = "Orden de Producción"
        '
        'txtSerieDoc
        '
        Me.txtSerieDoc.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtSerieDoc.Location = New System.Drawing.Point(-323861832, -1287726003)
        Me.txtSerieDoc.Name = "txtSerieDoc"
        Me.txtSerieDoc.Size = New System.Drawing.Size(609, 17)
        Me.txtSerieDoc.TabIndex = 699
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(921, 487)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 17)
        Me.Label23.TabIndex = 700
        Me.Label23.Text = "Serie documento"
        '
        'rbtBuscar
        '
        Me.rbtBuscar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rbtBuscar.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.rbtBuscar.Location = New System.Drawing.Point(-323862006, 1127472008)
        Me.rbtBuscar.Name = "rbtBuscar"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
