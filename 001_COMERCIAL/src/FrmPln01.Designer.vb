Namespace COMERCIAL
Partial Class FrmPln01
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPln01))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtDesConcep = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnProd = New System.Windows.Forms.Button()
        Me.txtCodConcep = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grdFolios = New System.Windows.Forms.DataGridView()
        Me.grdFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdcliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CTEXTOEX01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUNIDADE01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCODIGOC01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDDOCUM01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSerie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtcliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grdPartidas = New System.Windows.Forms.DataGridView()
        Me.GrdOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdUnidades = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdFechaE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDPRODU01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDMOVIM01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdExp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CIDDOCUM012 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COBSERVA01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIDUNIDA01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtReservado = New System.Windows.Forms.TextBox()
        Me.grdExplosion = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSuspender = New System.Windows.Forms.Button()
        Me.CboMotivoS = New System.Windows.Forms.ComboBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.bgwExplosion = New System.ComponentModel.BackgroundWorker()
        Me.bgwExplosionRe = New System.ComponentModel.BackgroundWorker()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.mskAcceso = New System.Windows.Forms.MaskedTextBox()
        Me.l12 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblEstadoM = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstprogramar = New System.Windows.Forms.ToolStripButton()
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstExcel = New System.Windows.Forms.ToolStripButton()
        Me.tstReactiva = New System.Windows.Forms.ToolStripButton()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.Mensajes = New System.Windows.Forms.Label()
        Me.Mensaje = New System.Windows.Forms.PictureBox()
        Me.pnlMovCapas = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotalLote = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCapa = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvCapas = New System.Windows.Forms.DataGridView()
        Me.C01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C04 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdCapa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlReactiva = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvReactiva = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn64 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSeleccion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cFolio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSerieDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPartida = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIdMovim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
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
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn49 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn62 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdProceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCodigo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdNombreP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdDisponible = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdReservado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdSaldo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdIdprodu01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grd_Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCantidad_u = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdComp_mt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grd_unidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdRH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdSufijo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdProducto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCimporte02 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MPRESERVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SALIDA_ACT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNIDADADMIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTipoServ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cLoteRes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cContSecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cSubSec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.grdFolios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdExplosion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel19.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMovCapas.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReactiva.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvReactiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel13)
        Me.Panel1.Controls.Add(Me.txtDesConcep)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.btnProd)
        Me.Panel1.Controls.Add(Me.txtCodConcep)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.grdFolios)
        Me.Panel1.Location = New System.Drawing.Point(-1, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1029, 100)
        Me.Panel1.TabIndex = 1
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(-1, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(569, 20)
        Me.Panel13.TabIndex = 2
        '
        'txtDesConcep
        '
        Me.txtDesConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesConcep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesConcep.Location = New System.Drawing.Point(564, 36)
        Me.txtDesConcep.Name = "txtDesConcep"
        Me.txtDesConcep.Size = New System.Drawing.Size(265, 17)
        Me.txtDesConcep.TabIndex = 12
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(959, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(73, 20)
        Me.Panel3.TabIndex = 8
        '
        'btnProd
        '
        Me.btnProd.Image = Global.My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProd.Location = New System.Drawing.Point(831, 31)
        Me.btnProd.Name = "btnProd"
        Me.btnProd.Size = New System.Drawing.Size(33, 23)
        Me.btnProd.TabIndex = 5
        Me.btnProd.Text = "F3"
        Me.btnProd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProd.UseVisualStyleBackColor = True
        '
        'txtCodConcep
        '
        Me.txtCodConcep.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodConcep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodConcep.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodConcep.Location = New System.Drawing.Point(358, 33)
        Me.txtCodConcep.Name = "txtCodConcep"
        Me.txtCodConcep.Size = New System.Drawing.Size(205, 21)
        Me.txtCodConcep.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(85, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Concepto"
        '
        'grdFolios
        '
        Me.grdFolios.AllowUserToAddRows = False
        Me.grdFolios.AllowUserToDeleteRows = False
        Me.grdFolios.AllowUserToOrderColumns = True
        Me.grdFolios.AllowUserToResizeColumns = False
        Me.grdFolios.AllowUserToResizeRows = False
        Me.grdFolios.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdFolios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFolios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFolios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdFolios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdFolio, Me.grdcliente, Me.CTEXTOEX01, Me.CUNIDADE01, Me.CCODIGOC01, Me.CIDDOCUM01, Me.cSerie})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFolios.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdFolios.Location = New System.Drawing.Point(2, 17)
        Me.grdFolios.MultiSelect = False
        Me.grdFolios.Name = "grdFolios"
        Me.grdFolios.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFolios.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFolios.RowHeadersVisible = False
        Me.grdFolios.RowHeadersWidth = 20
        Me.grdFolios.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdFolios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFolios.Size = New System.Drawing.Size(906, 80)
        Me.grdFolios.StandardTab = True
        Me.grdFolios.TabIndex = 1
        '
        'grdFolio
        '
        Me.grdFolio.DataPropertyName = "Cfolio"
        Me.grdFolio.HeaderText = "Folio Ped/OP"
        Me.grdFolio.Name = "grdFolio"
        Me.grdFolio.ReadOnly = True
        Me.grdFolio.Width = 80
        '
        'grdcliente
        '
        Me.grdcliente.DataPropertyName = "CRAZONSO01"
        Me.grdcliente.FillWeight = 247.2549!
        Me.grdcliente.HeaderText = "Cliente"
        Me.grdcliente.Name = "grdcliente"
        Me.grdcliente.ReadOnly = True
        Me.grdcliente.Width = 650
        '
        'CTEXTOEX01
        '
        Me.CTEXTOEX01.DataPropertyName = "CTEXTOEX01"
        Me.CTEXTOEX01.HeaderText = "CTEXTOEX01"
        Me.CTEXTOEX01.Name = "CTEXTOEX01"
        Me.CTEXTOEX01.ReadOnly = True
        Me.CTEXTOEX01.Visible = False
        '
        'CUNIDADE01
        '
        Me.CUNIDADE01.DataPropertyName = "CUNIDADE01"
        Me.CUNIDADE01.HeaderText = "CUNIDADE01"
        Me.CUNIDADE01.Name = "CUNIDADE01"
        Me.CUNIDADE01.ReadOnly = True
        Me.CUNIDADE01.Visible = False
        '
        'CCODIGOC01
        '
        Me.CCODIGOC01.DataPropertyName = "CCODIGOC01"
        Me.CCODIGOC01.HeaderText = "CCODIGOC01"
        Me.CCODIGOC01.Name = "CCODIGOC01"
        Me.CCODIGOC01.ReadOnly = True
        Me.CCODIGOC01.Visible = False
        '
        'CIDDOCUM01
        '
        Me.CIDDOCUM01.DataPropertyName = "CIDDOCUM01"
        Me.CIDDOCUM01.HeaderText = "CIDDOCUM01"
        Me.CIDDOCUM01.Name = "CIDDOCUM01"
        Me.CIDDOCUM01.ReadOnly = True
        Me.CIDDOCUM01.Visible = False
        '
        'cSerie
        '
        Me.cSerie.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cSerie.DataPropertyName = "cseriedo01"
        Me.cSerie.FillWeight = 12.7451!
        Me.cSerie.HeaderText = "Serie"
        Me.cSerie.Name = "cSerie"
        Me.cSerie.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(1, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(647, 4)
        Me.Panel4.TabIndex = 13
        '
        'txtcliente
        '
        Me.txtcliente.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtcliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcliente.Enabled = False
        Me.txtcliente.ForeColor = System.Drawing.Color.Black
        Me.txtcliente.Location = New System.Drawing.Point(79, 8)
        Me.txtcliente.Name = "txtcliente"
        Me.txtcliente.Size = New System.Drawing.Size(468, 21)
        Me.txtcliente.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Razón Social"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtObservaciones)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.txtcliente)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(273, 131)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(756, 71)
        Me.Panel5.TabIndex = 3
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Enabled = False
        Me.txtObservaciones.ForeColor = System.Drawing.Color.Black
        Me.txtObservaciones.Location = New System.Drawing.Point(645, 20)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(108, 46)
        Me.txtObservaciones.TabIndex = 31
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(573, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 39)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Observaciones"
        '
        'grdPartidas
        '
        Me.grdPartidas.AllowUserToAddRows = False
        Me.grdPartidas.AllowUserToDeleteRows = False
        Me.grdPartidas.AllowUserToResizeColumns = False
        Me.grdPartidas.AllowUserToResizeRows = False
        Me.grdPartidas.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdPartidas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPartidas.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPartidas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPartidas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GrdOrden, Me.GrdCodigo, Me.GrdNombre, Me.GrdUnidades, Me.GrdFechaE, Me.CIDPRODU01, Me.CIDMOVIM01, Me.GrdExp, Me.CIDDOCUM012, Me.COBSERVA01, Me.CIDUNIDA01})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdPartidas.Location = New System.Drawing.Point(1, 205)
        Me.grdPartidas.Name = "grdPartidas"
        Me.grdPartidas.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPartidas.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPartidas.RowHeadersVisible = False
        Me.grdPartidas.RowHeadersWidth = 20
        Me.grdPartidas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdPartidas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPartidas.Size = New System.Drawing.Size(1027, 100)
        Me.grdPartidas.StandardTab = False
        Me.grdPartidas.TabIndex = 7
        '
        'GrdOrden
        '
        Me.GrdOrden.DataPropertyName = "Cfolio"
        Me.GrdOrden.HeaderText = "Orden de Prod"
        Me.GrdOrden.Name = "GrdOrden"
        Me.GrdOrden.ReadOnly = True
        '
        'GrdCodigo
        '
        Me.GrdCodigo.DataPropertyName = "CCODIGOP01"
        Me.GrdCodigo.HeaderText = "Código"
        Me.GrdCodigo.Name = "GrdCodigo"
        Me.GrdCodigo.ReadOnly = True
        Me.GrdCodigo.Width = 120
        '
        'GrdNombre
        '
        Me.GrdNombre.DataPropertyName = "CNOMBREP01"
        Me.GrdNombre.HeaderText = "Nombre"
        Me.GrdNombre.Name = "GrdNombre"
        Me.GrdNombre.ReadOnly = True
        Me.GrdNombre.Width = 240
        '
        'GrdUnidades
        '
        Me.GrdUnidades.DataPropertyName = "CUNIDADE03"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.GrdUnidades.DefaultCellStyle = DataGridViewCellStyle7
        Me.GrdUnidades.HeaderText = "Unidades"
        Me.GrdUnidades.Name = "GrdUnidades"
        Me.GrdUnidades.ReadOnly = True
        '
        'GrdFechaE
        '
        Me.GrdFechaE.DataPropertyName = "CFECHAEX01"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.GrdFechaE.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrdFechaE.HeaderText = "Fecha Entrega"
        Me.GrdFechaE.Name = "GrdFechaE"
        Me.GrdFechaE.ReadOnly = True
        Me.GrdFechaE.Width = 130
        '
        'CIDPRODU01
        '
        Me.CIDPRODU01.DataPropertyName = "CIDPRODU01"
        Me.CIDPRODU01.HeaderText = "CIDPRODU01"
        Me.CIDPRODU01.Name = "CIDPRODU01"
        Me.CIDPRODU01.ReadOnly = True
        Me.CIDPRODU01.Visible = False
        '
        'CIDMOVIM01
        '
        Me.CIDMOVIM01.DataPropertyName = "CIDMOVIM01"
        Me.CIDMOVIM01.HeaderText = "CIDMOVIM01"
        Me.CIDMOVIM01.Name = "CIDMOVIM01"
        Me.CIDMOVIM01.ReadOnly = True
        Me.CIDMOVIM01.Visible = False
        '
        'GrdExp
        '
        Me.GrdExp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.GrdExp.DataPropertyName = "EXPLOSION"
        Me.GrdExp.HeaderText = "Exp"
        Me.GrdExp.Name = "GrdExp"
        Me.GrdExp.ReadOnly = True
        Me.GrdExp.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdExp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'CIDDOCUM012
        '
        Me.CIDDOCUM012.DataPropertyName = "CIDDOCUM01"
        Me.CIDDOCUM012.HeaderText = "CIDDOCUM01"
        Me.CIDDOCUM012.Name = "CIDDOCUM012"
        Me.CIDDOCUM012.ReadOnly = True
        Me.CIDDOCUM012.Visible = False
        '
        'COBSERVA01
        '
        Me.COBSERVA01.DataPropertyName = "COBSERVA01"
        Me.COBSERVA01.HeaderText = "COBSERVA01"
        Me.COBSERVA01.Name = "COBSERVA01"
        Me.COBSERVA01.ReadOnly = True
        Me.COBSERVA01.Visible = False
        '
        'CIDUNIDA01
        '
        Me.CIDUNIDA01.DataPropertyName = "COBSERVA01"
        Me.CIDUNIDA01.HeaderText = "CIDUNIDA01"
        Me.CIDUNIDA01.Name = "CIDUNIDA01"
        Me.CIDUNIDA01.ReadOnly = True
        Me.CIDUNIDA01.Visible = False
        '
        'txtReservado
        '
        Me.txtReservado.Enabled = False
        Me.txtReservado.Location = New System.Drawing.Point(859, 455)
        Me.txtReservado.Name = "txtReservado"
        Me.txtReservado.Size = New System.Drawing.Size(164, 20)
        Me.txtReservado.TabIndex = 18
        Me.txtReservado.Visible = False
        '
        'grdExplosion
        '
        Me.grdExplosion.AllowUserToAddRows = False
        Me.grdExplosion.AllowUserToDeleteRows = False
        Me.grdExplosion.AllowUserToResizeColumns = False
        Me.grdExplosion.AllowUserToResizeRows = False
        Me.grdExplosion.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.grdExplosion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdExplosion.CausesValidation = False
        Me.grdExplosion.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdExplosion.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdExplosion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdExplosion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdProceso, Me.grdCodigo2, Me.grdNombreP, Me.grdUnidad, Me.grdCantidad, Me.GrdDisponible, Me.GrdReservado, Me.GrdSaldo, Me.GrdIdprodu01, Me.GrdPadre, Me.Grd_Codigo, Me.GrdCantidad_u, Me.GrdComp_mt, Me.Grd_unidad, Me.GrdRH, Me.GrdSufijo, Me.GrdProducto, Me.GrdCimporte02, Me.MPRESERVA, Me.SALIDA_ACT, Me.ident, Me.UNIDADADMIN, Me.cTipoServ, Me.cLoteRes, Me.cContSecuencia, Me.cSubSec})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdExplosion.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdExplosion.Location = New System.Drawing.Point(1, 308)
        Me.grdExplosion.Name = "grdExplosion"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdExplosion.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdExplosion.RowHeadersVisible = False
        Me.grdExplosion.RowHeadersWidth = 25
        Me.grdExplosion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdExplosion.ShowCellErrors = False
        Me.grdExplosion.Size = New System.Drawing.Size(1027, 140)
        Me.grdExplosion.StandardTab = True
        Me.grdExplosion.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1594, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Motivo de Suspensión"
        '
        'cmdSuspender
        '
        Me.cmdSuspender.Location = New System.Drawing.Point(1587, 26)
        Me.cmdSuspender.Name = "cmdSuspender"
        Me.cmdSuspender.Size = New System.Drawing.Size(133, 42)
        Me.cmdSuspender.TabIndex = 22
        Me.cmdSuspender.Text = "Suspender Pedido"
        Me.cmdSuspender.UseVisualStyleBackColor = True
        '
        'CboMotivoS
        '
        Me.CboMotivoS.DisplayMember = "Descrip"
        Me.CboMotivoS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMotivoS.Location = New System.Drawing.Point(1539, 91)
        Me.CboMotivoS.Name = "CboMotivoS"
        Me.CboMotivoS.Size = New System.Drawing.Size(41, 21)
        Me.CboMotivoS.TabIndex = 23
        Me.CboMotivoS.ValueMember = "ident"
        '
        'BackgroundWorker1
        '
        '
        'bgwExplosion
        '
        '
        'bgwExplosionRe
        '
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(0, 452)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(172, 25)
        Me.Panel8.TabIndex = 24
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(-13, 184)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(11, 75)
        Me.Panel12.TabIndex = 25
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(504, 93)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(522, 2)
        Me.Panel10.TabIndex = 26
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(1030, 197)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1, 252)
        Me.Panel11.TabIndex = 27
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(1553, -86)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(149, 15)
        Me.Panel9.TabIndex = 29
        '
        'Panel19
        '
        Me.Panel19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel19.BackgroundImage = Global.My.Resources.Resources.pestana
        Me.Panel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel19.Controls.Add(Me.Label5)
        Me.Panel19.Location = New System.Drawing.Point(226, 18)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(181, 20)
        Me.Panel19.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(26, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Análisis de Requerimientos"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = Global.My.Resources.Resources.BarraM
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.Controls.Add(Me.mskAcceso)
        Me.Panel6.Controls.Add(Me.l12)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.lblEstadoM)
        Me.Panel6.Controls.Add(Me.lblEstado)
        Me.Panel6.Controls.Add(Me.ToolStrip1)
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1597, 101)
        Me.Panel6.TabIndex = 4
        '
        'mskAcceso
        '
        Me.mskAcceso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mskAcceso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.mskAcceso.Location = New System.Drawing.Point(1189, 60)
        Me.mskAcceso.Name = "mskAcceso"
        Me.mskAcceso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(164)
        Me.mskAcceso.Size = New System.Drawing.Size(174, 13)
        Me.mskAcceso.TabIndex = 45
        Me.mskAcceso.UseSystemPasswordChar = True
        '
        'l12
        '
        Me.l12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.l12.Location = New System.Drawing.Point(133, 2)
        Me.l12.Name = "l12"
        Me.l12.Size = New System.Drawing.Size(596, 96)
        Me.l12.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(718, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Acceso"
        '
        'lblEstadoM
        '
        Me.lblEstadoM.AutoSize = True
        Me.lblEstadoM.BackColor = System.Drawing.Color.Transparent
        Me.lblEstadoM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadoM.ForeColor = System.Drawing.Color.Red
        Me.lblEstadoM.Location = New System.Drawing.Point(1190, 1)
        Me.lblEstadoM.Name = "lblEstadoM"
        Me.lblEstadoM.Size = New System.Drawing.Size(173, 55)
        Me.lblEstadoM.TabIndex = 39
        Me.lblEstadoM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Blue
        Me.lblEstado.Location = New System.Drawing.Point(953, 28)
        Me.lblEstado.MaximumSize = New System.Drawing.Size(217, 70)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(41, 13)
        Me.lblEstado.TabIndex = 36
        Me.lblEstado.Text = "Estado"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstprogramar, Me.tstEliminar, Me.ToolStripSeparator1, Me.tstExcel, Me.tstReactiva, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 50)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(144, 51)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = Global.My.Resources.Resources.cargar
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(68, 48)
        Me.tstAnalizar.Text = "Analizar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tstprogramar
        '
        Me.tstprogramar.BackColor = System.Drawing.Color.Transparent
        Me.tstprogramar.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstprogramar.Image = Global.My.Resources.Resources.listaMt2
        Me.tstprogramar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstprogramar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstprogramar.Name = "tstprogramar"
        Me.tstprogramar.Size = New System.Drawing.Size(82, 48)
        Me.tstprogramar.Text = "Generar"
        Me.tstprogramar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstprogramar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tstEliminar
        '
        Me.tstEliminar.Image = Global.My.Resources.Resources.eliminar2
        Me.tstEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Size = New System.Drawing.Size(63, 48)
        Me.tstEliminar.Text = "Eliminar"
        Me.tstEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 48)
        '
        'tstExcel
        '
        Me.tstExcel.Image = Global.My.Resources.Resources.expExcel
        Me.tstExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstExcel.Name = "tstExcel"
        Me.tstExcel.Size = New System.Drawing.Size(47, 48)
        Me.tstExcel.Text = "Excel"
        Me.tstExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tstReactiva
        '
        Me.tstReactiva.BackColor = System.Drawing.Color.Transparent
        Me.tstReactiva.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstReactiva.Image = Global.My.Resources.Resources.ACTIVAR
        Me.tstReactiva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstReactiva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstReactiva.Name = "tstReactiva"
        Me.tstReactiva.Size = New System.Drawing.Size(70, 48)
        Me.tstReactiva.Text = "Reactivar"
        Me.tstReactiva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstReactiva.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = Global.My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(48, 48)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = Global.My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.Mensaje)
        Me.pnlMsg.Location = New System.Drawing.Point(1, 87)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(1594, 13)
        Me.pnlMsg.TabIndex = 37
        '
        'Mensajes
        '
        Me.Mensajes.AutoSize = True
        Me.Mensajes.BackColor = System.Drawing.Color.Transparent
        Me.Mensajes.Location = New System.Drawing.Point(40, 1)
        Me.Mensajes.Name = "Mensajes"
        Me.Mensajes.Size = New System.Drawing.Size(1555, 13)
        Me.Mensajes.TabIndex = 8
        '
        'Mensaje
        '
        Me.Mensaje.BackColor = System.Drawing.Color.Transparent
        Me.Mensaje.Image = Global.My.Resources.Resources.information_white
        Me.Mensaje.Location = New System.Drawing.Point(9, 1)
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(26, 12)
        Me.Mensaje.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Mensaje.TabIndex = 3
        Me.Mensaje.TabStop = False
        Me.Mensaje.Visible = False
        '
        'pnlMovCapas
        '
        Me.pnlMovCapas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMovCapas.Controls.Add(Me.Label6)
        Me.pnlMovCapas.Controls.Add(Me.txtTotalLote)
        Me.pnlMovCapas.Controls.Add(Me.Panel2)
        Me.pnlMovCapas.Controls.Add(Me.GroupBox1)
        Me.pnlMovCapas.Location = New System.Drawing.Point(327, 201)
        Me.pnlMovCapas.Name = "pnlMovCapas"
        Me.pnlMovCapas.Size = New System.Drawing.Size(400, 139)
        Me.pnlMovCapas.TabIndex = 38
        Me.pnlMovCapas.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(313, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Total"
        '
        'txtTotalLote
        '
        Me.txtTotalLote.Enabled = False
        Me.txtTotalLote.Location = New System.Drawing.Point(41, 111)
        Me.txtTotalLote.Name = "txtTotalLote"
        Me.txtTotalLote.Size = New System.Drawing.Size(258, 20)
        Me.txtTotalLote.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.lblCapa)
        Me.Panel2.Controls.Add(Me.ToolStrip2)
        Me.Panel2.Location = New System.Drawing.Point(-1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(394, 27)
        Me.Panel2.TabIndex = 37
        '
        'lblCapa
        '
        Me.lblCapa.BackColor = System.Drawing.Color.Transparent
        Me.lblCapa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCapa.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCapa.Location = New System.Drawing.Point(50, 4)
        Me.lblCapa.Name = "lblCapa"
        Me.lblCapa.Size = New System.Drawing.Size(319, 20)
        Me.lblCapa.TabIndex = 38
        Me.lblCapa.Text = "Asignación de Lotes para Reservar"
        Me.lblCapa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator5, Me.ToolStripButton3})
        Me.ToolStrip2.Location = New System.Drawing.Point(1552, 5)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(125, 25)
        Me.ToolStrip2.TabIndex = 13
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = Global.My.Resources.Resources.si
        Me.ToolStripButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(66, 21)
        Me.ToolStripButton1.Text = "Aceptar"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.My.Resources.Resources.cross
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripButton2.Text = "Cancelar"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 21)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(27, 20)
        Me.ToolStripButton3.Text = "  Salir"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.ToolStripButton3.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvCapas)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(361, 76)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = True
        '
        'dgvCapas
        '
        Me.dgvCapas.AllowUserToAddRows = False
        Me.dgvCapas.AllowUserToDeleteRows = False
        Me.dgvCapas.AllowUserToResizeColumns = False
        Me.dgvCapas.AllowUserToResizeRows = False
        Me.dgvCapas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCapas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCapas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvCapas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCapas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C01, Me.C02, Me.C03, Me.C04, Me.cIdCapa})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCapas.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvCapas.Location = New System.Drawing.Point(8, 13)
        Me.dgvCapas.Name = "dgvCapas"
        Me.dgvCapas.RowHeadersVisible = False
        Me.dgvCapas.RowHeadersWidth = 17
        Me.dgvCapas.Size = New System.Drawing.Size(343, 52)
        Me.dgvCapas.TabIndex = 0
        '
        'C01
        '
        Me.C01.HeaderText = "Lote"
        Me.C01.Name = "C01"
        Me.C01.ReadOnly = True
        Me.C01.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.C01.Width = 150
        '
        'C02
        '
        Me.C02.HeaderText = "Almacén"
        Me.C02.Name = "C02"
        Me.C02.ReadOnly = True
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.C02.Visible = False
        Me.C02.Width = 120
        '
        'C03
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.C03.DefaultCellStyle = DataGridViewCellStyle14
        Me.C03.HeaderText = "Existencias"
        Me.C03.Name = "C03"
        Me.C03.ReadOnly = True
        '
        'C04
        '
        Me.C04.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.C04.DefaultCellStyle = DataGridViewCellStyle15
        Me.C04.HeaderText = "Cantidad"
        Me.C04.Name = "C04"
        '
        'cIdCapa
        '
        Me.cIdCapa.HeaderText = "idCapa"
        Me.cIdCapa.Name = "cIdCapa"
        Me.cIdCapa.Visible = False
        '
        'pnlReactiva
        '
        Me.pnlReactiva.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlReactiva.Controls.Add(Me.Panel7)
        Me.pnlReactiva.Controls.Add(Me.GroupBox2)
        Me.pnlReactiva.Location = New System.Drawing.Point(1, 74)
        Me.pnlReactiva.Name = "pnlReactiva"
        Me.pnlReactiva.Size = New System.Drawing.Size(1037, 372)
        Me.pnlReactiva.TabIndex = 11
        Me.pnlReactiva.Visible = False
        '
        'Panel7
        '
        Me.Panel7.AutoSize = True
        Me.Panel7.BackgroundImage = Global.My.Resources.Resources.degradado2
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.ToolStrip3)
        Me.Panel7.Location = New System.Drawing.Point(1, -1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1031, 26)
        Me.Panel7.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(-8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(854, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Orden de Producción fuera del estado de Asisgnación de recursos"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator2, Me.ToolStripButton6})
        Me.ToolStrip3.Location = New System.Drawing.Point(897, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.Size = New System.Drawing.Size(133, 24)
        Me.ToolStrip3.TabIndex = 13
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = Global.My.Resources.Resources.si
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton4.Text = "Aceptar"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = Global.My.Resources.Resources.cross
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(71, 20)
        Me.ToolStripButton5.Text = "Cancelar"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(31, 20)
        Me.ToolStripButton6.Text = "  Salir"
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.ToolStripButton6.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvReactiva)
        Me.GroupBox2.Location = New System.Drawing.Point(34, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(969, 255)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = True
        '
        'dgvReactiva
        '
        Me.dgvReactiva.AllowUserToAddRows = False
        Me.dgvReactiva.AllowUserToDeleteRows = False
        Me.dgvReactiva.AllowUserToResizeColumns = False
        Me.dgvReactiva.AllowUserToResizeRows = False
        Me.dgvReactiva.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvReactiva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReactiva.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvReactiva.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReactiva.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn64, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.cSeleccion, Me.cFolio, Me.cTipo, Me.cSerieDoc, Me.cPartida, Me.cIdMovim})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReactiva.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvReactiva.Location = New System.Drawing.Point(7, 12)
        Me.dgvReactiva.Name = "dgvReactiva"
        Me.dgvReactiva.RowHeadersVisible = False
        Me.dgvReactiva.RowHeadersWidth = 20
        Me.dgvReactiva.Size = New System.Drawing.Size(955, 225)
        Me.dgvReactiva.TabIndex = 2
        '
        'DataGridViewTextBoxColumn64
        '
        Me.DataGridViewTextBoxColumn64.HeaderText = "Orden de Prod."
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.ReadOnly = True
        Me.DataGridViewTextBoxColumn64.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn64.Width = 80
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.ReadOnly = True
        Me.DataGridViewTextBoxColumn65.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn65.Width = 90
        '
        'DataGridViewTextBoxColumn66
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn66.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.ReadOnly = True
        Me.DataGridViewTextBoxColumn66.Width = 710
        '
        'cSeleccion
        '
        Me.cSeleccion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = False
        Me.cSeleccion.DefaultCellStyle = DataGridViewCellStyle19
        Me.cSeleccion.FalseValue = "0"
        Me.cSeleccion.HeaderText = "Selec."
        Me.cSeleccion.Name = "cSeleccion"
        Me.cSeleccion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cSeleccion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.cSeleccion.TrueValue = "1"
        '
        'cFolio
        '
        Me.cFolio.HeaderText = "folio"
        Me.cFolio.Name = "cFolio"
        Me.cFolio.Visible = False
        '
        'cTipo
        '
        Me.cTipo.HeaderText = "Tipo"
        Me.cTipo.Name = "cTipo"
        Me.cTipo.Visible = False
        '
        'cSerieDoc
        '
        Me.cSerieDoc.HeaderText = "Serie Documento"
        Me.cSerieDoc.Name = "cSerieDoc"
        Me.cSerieDoc.Visible = False
        '
        'cPartida
        '
        Me.cPartida.HeaderText = "Partida"
        Me.cPartida.Name = "cPartida"
        Me.cPartida.Visible = False
        '
        'cIdMovim
        '
        Me.cIdMovim.HeaderText = "idMovimiento"
        Me.cIdMovim.Name = "cIdMovim"
        Me.cIdMovim.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(175, 624)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(206, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "UMB --> Unidad de Medida Base"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(409, 624)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(223, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "UMF --> Unidad de Medida Factor"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Cfolio"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Folio"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 100
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CRAZONSO01"
        Me.DataGridViewTextBoxColumn2.FillWeight = 247.2549!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CTEXTOEX01"
        Me.DataGridViewTextBoxColumn3.HeaderText = "CTEXTOEX01"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CUNIDADE01"
        Me.DataGridViewTextBoxColumn4.HeaderText = "CUNIDADE01"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "CCODIGOC01"
        Me.DataGridViewTextBoxColumn5.HeaderText = "CCODIGOC01"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CIDDOCUM01"
        Me.DataGridViewTextBoxColumn6.HeaderText = "CIDDOCUM01"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Cfolio"
        Me.DataGridViewTextBoxColumn7.FillWeight = 12.7451!
        Me.DataGridViewTextBoxColumn7.HeaderText = "Orden"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "CCODIGOP01"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 100
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "CNOMBREP01"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 708
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "CUNIDADE03"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N3"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn10.HeaderText = "Unidades"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 90
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "CFECHAEX01"
        DataGridViewCellStyle21.Format = "d"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn11.HeaderText = "Fecha Entrega"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 130
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CIDPRODU01"
        DataGridViewCellStyle22.Format = "d"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn12.HeaderText = "CIDPRODU01"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 100
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "CIDMOVIM01"
        Me.DataGridViewTextBoxColumn13.HeaderText = "CIDMOVIM01"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "CIDDOCUM01"
        Me.DataGridViewTextBoxColumn14.HeaderText = "CIDDOCUM01"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "COBSERVA01"
        Me.DataGridViewTextBoxColumn15.HeaderText = "COBSERVA01"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "COBSERVA01"
        Me.DataGridViewTextBoxColumn16.HeaderText = "CIDUNIDA01"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "PROCESO"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Proc"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Visible = False
        Me.DataGridViewTextBoxColumn17.Width = 44
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "CCODIGOP01"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Width = 100
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "CNOMBREP01"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 190
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "CDESPLIE01"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Width = 76
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "N5"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn21.HeaderText = "Requerido"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Width = 85
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "DISPONIBLE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "N5"
        DataGridViewCellStyle24.NullValue = Nothing
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn22.HeaderText = "Disponible"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "RESERVADO"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N5"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn23.HeaderText = "Reservado"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.NotSet
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "SALDO"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.Format = "N5"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn24.HeaderText = "Saldo"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.NotSet
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "IDPRODU01"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.Format = "N5"
        DataGridViewCellStyle27.NullValue = Nothing
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn25.HeaderText = "Idprodu01"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "PADRE"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Padre"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "CODIGO"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Visible = False
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "CANTIDAD_U"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Cantidad_u"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Visible = False
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "COMP_MT"
        Me.DataGridViewTextBoxColumn29.HeaderText = "Comp_mt"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.Visible = False
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "UNIDAD"
        Me.DataGridViewTextBoxColumn30.HeaderText = "unidad"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "RH"
        Me.DataGridViewTextBoxColumn31.HeaderText = "RH"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.Visible = False
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "SUFIJO"
        Me.DataGridViewTextBoxColumn32.HeaderText = "Sufijo"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.Visible = False
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "PRODUCTO"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "Cimporte02"
        Me.DataGridViewTextBoxColumn34.HeaderText = "Cimporte02"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "Cimporte02"
        DataGridViewCellStyle28.Format = "N0"
        DataGridViewCellStyle28.NullValue = "0"
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn35.HeaderText = "MPRESERVA"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.Visible = False
        Me.DataGridViewTextBoxColumn35.Width = 120
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "SALIDA_ACT"
        DataGridViewCellStyle29.Format = "N0"
        DataGridViewCellStyle29.NullValue = "0"
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn36.HeaderText = "SALIDA_ACT"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.Visible = False
        Me.DataGridViewTextBoxColumn36.Width = 120
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "IDENT"
        DataGridViewCellStyle30.Format = "N0"
        DataGridViewCellStyle30.NullValue = "0"
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn37.HeaderText = "Ident"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.Visible = False
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "UNIDADADMIN"
        Me.DataGridViewTextBoxColumn38.HeaderText = "UNIDADADMIN"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.Visible = False
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "SERVICIO"
        Me.DataGridViewTextBoxColumn39.HeaderText = "Tipo Serv"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.Visible = False
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "SERVICIO"
        Me.DataGridViewTextBoxColumn40.HeaderText = "Proc"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.DataGridViewTextBoxColumn40.Visible = False
        Me.DataGridViewTextBoxColumn40.Width = 41
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.DataGridViewTextBoxColumn41.Visible = False
        Me.DataGridViewTextBoxColumn41.Width = 78
        '
        'DataGridViewTextBoxColumn42
        '
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn42.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.DataGridViewTextBoxColumn42.Width = 137
        '
        'DataGridViewTextBoxColumn43
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn43.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.DataGridViewTextBoxColumn43.Width = 120
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn44.HeaderText = "Requerido"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        '
        'DataGridViewTextBoxColumn45
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn45.HeaderText = "Disponible"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.Visible = False
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn46.HeaderText = "Reservado"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.Visible = False
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn47.HeaderText = "Saldo"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewTextBoxColumn47.Visible = False
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.HeaderText = "idprodu01"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Visible = False
        '
        'DataGridViewTextBoxColumn49
        '
        Me.DataGridViewTextBoxColumn49.HeaderText = "Padre"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.Visible = False
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Programmatic]
        Me.DataGridViewTextBoxColumn50.Visible = False
        Me.DataGridViewTextBoxColumn50.Width = 82
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "Cantidad_u"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn51.Visible = False
        Me.DataGridViewTextBoxColumn51.Width = 103
        '
        'DataGridViewTextBoxColumn52
        '
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridViewTextBoxColumn52.HeaderText = "Comp_mt"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Visible = False
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn53.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.Visible = False
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "RH"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.Visible = False
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Sufijo"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.Visible = False
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.Visible = False
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Cimporte02"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.Visible = False
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "MPRESERVA"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.Visible = False
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "SALIDA_ACT"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.Visible = False
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "Ident"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.Visible = False
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "UNIDADADMIN"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.Visible = False
        '
        'DataGridViewTextBoxColumn62
        '
        Me.DataGridViewTextBoxColumn62.HeaderText = "TipoServ"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.Visible = False
        '
        'DataGridViewTextBoxColumn63
        '
        Me.DataGridViewTextBoxColumn63.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        '
        'grdProceso
        '
        Me.grdProceso.DataPropertyName = "PROCESO"
        Me.grdProceso.HeaderText = "Proc"
        Me.grdProceso.Name = "grdProceso"
        Me.grdProceso.ReadOnly = True
        Me.grdProceso.Width = 35
        '
        'grdCodigo2
        '
        Me.grdCodigo2.DataPropertyName = "CCODIGOP01"
        Me.grdCodigo2.HeaderText = "Código"
        Me.grdCodigo2.Name = "grdCodigo2"
        Me.grdCodigo2.ReadOnly = True
        Me.grdCodigo2.Width = 60
        '
        'grdNombreP
        '
        Me.grdNombreP.DataPropertyName = "CNOMBREP01"
        Me.grdNombreP.HeaderText = "Nombre"
        Me.grdNombreP.Name = "grdNombreP"
        Me.grdNombreP.ReadOnly = True
        Me.grdNombreP.Width = 280
        '
        'grdUnidad
        '
        Me.grdUnidad.DataPropertyName = "CDESPLIE01"
        Me.grdUnidad.HeaderText = "UMB/UMF"
        Me.grdUnidad.Name = "grdUnidad"
        Me.grdUnidad.ReadOnly = True
        Me.grdUnidad.Width = 115
        '
        'grdCantidad
        '
        Me.grdCantidad.DataPropertyName = "CANTIDAD"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.Format = "N5"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.grdCantidad.DefaultCellStyle = DataGridViewCellStyle37
        Me.grdCantidad.HeaderText = "Requerido"
        Me.grdCantidad.Name = "grdCantidad"
        Me.grdCantidad.ReadOnly = True
        '
        'GrdDisponible
        '
        Me.GrdDisponible.DataPropertyName = "DISPONIBLE"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle38.Format = "N5"
        DataGridViewCellStyle38.NullValue = Nothing
        Me.GrdDisponible.DefaultCellStyle = DataGridViewCellStyle38
        Me.GrdDisponible.HeaderText = "Disponible"
        Me.GrdDisponible.Name = "GrdDisponible"
        Me.GrdDisponible.ReadOnly = True
        '
        'GrdReservado
        '
        Me.GrdReservado.DataPropertyName = "RESERVADO"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "N5"
        DataGridViewCellStyle39.NullValue = Nothing
        Me.GrdReservado.DefaultCellStyle = DataGridViewCellStyle39
        Me.GrdReservado.HeaderText = "Reservado"
        Me.GrdReservado.Name = "GrdReservado"
        '
        'GrdSaldo
        '
        Me.GrdSaldo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.GrdSaldo.DataPropertyName = "SALDO"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.Format = "N5"
        DataGridViewCellStyle40.NullValue = Nothing
        Me.GrdSaldo.DefaultCellStyle = DataGridViewCellStyle40
        Me.GrdSaldo.HeaderText = "Saldo"
        Me.GrdSaldo.Name = "GrdSaldo"
        Me.GrdSaldo.ReadOnly = True
        '
        'GrdIdprodu01
        '
        Me.GrdIdprodu01.DataPropertyName = "IDPRODU01"
        Me.GrdIdprodu01.HeaderText = "Idprodu01"
        Me.GrdIdprodu01.Name = "GrdIdprodu01"
        Me.GrdIdprodu01.Visible = False
        '
        'GrdPadre
        '
        Me.GrdPadre.DataPropertyName = "PADRE"
        Me.GrdPadre.HeaderText = "Padre"
        Me.GrdPadre.Name = "GrdPadre"
        Me.GrdPadre.Visible = False
        '
        'Grd_Codigo
        '
        Me.Grd_Codigo.DataPropertyName = "CODIGO"
        Me.Grd_Codigo.HeaderText = "Codigo"
        Me.Grd_Codigo.Name = "Grd_Codigo"
        Me.Grd_Codigo.Visible = False
        '
        'GrdCantidad_u
        '
        Me.GrdCantidad_u.DataPropertyName = "CANTIDAD_U"
        Me.GrdCantidad_u.HeaderText = "Cantidad_u"
        Me.GrdCantidad_u.Name = "GrdCantidad_u"
        Me.GrdCantidad_u.Visible = False
        '
        'GrdComp_mt
        '
        Me.GrdComp_mt.DataPropertyName = "COMP_MT"
        Me.GrdComp_mt.HeaderText = "Comp_mt"
        Me.GrdComp_mt.Name = "GrdComp_mt"
        Me.GrdComp_mt.Visible = False
        '
        'Grd_unidad
        '
        Me.Grd_unidad.DataPropertyName = "UNIDAD"
        Me.Grd_unidad.HeaderText = "unidad"
        Me.Grd_unidad.Name = "Grd_unidad"
        Me.Grd_unidad.Visible = False
        '
        'GrdRH
        '
        Me.GrdRH.DataPropertyName = "RH"
        Me.GrdRH.HeaderText = "RH"
        Me.GrdRH.Name = "GrdRH"
        Me.GrdRH.Visible = False
        '
        'GrdSufijo
        '
        Me.GrdSufijo.DataPropertyName = "SUFIJO"
        Me.GrdSufijo.HeaderText = "Sufijo"
        Me.GrdSufijo.Name = "GrdSufijo"
        Me.GrdSufijo.Visible = False
        '
        'GrdProducto
        '
        Me.GrdProducto.DataPropertyName = "PRODUCTO"
        Me.GrdProducto.HeaderText = "Producto"
        Me.GrdProducto.Name = "GrdProducto"
        Me.GrdProducto.Visible = False
        '
        'GrdCimporte02
        '
        Me.GrdCimporte02.DataPropertyName = "Cimporte02"
        Me.GrdCimporte02.HeaderText = "Cimporte02"
        Me.GrdCimporte02.Name = "GrdCimporte02"
        Me.GrdCimporte02.Visible = False
        '
        'MPRESERVA
        '
        Me.MPRESERVA.DataPropertyName = "Cimporte02"
        DataGridViewCellStyle41.Format = "N0"
        DataGridViewCellStyle41.NullValue = "0"
        Me.MPRESERVA.DefaultCellStyle = DataGridViewCellStyle41
        Me.MPRESERVA.HeaderText = "MPRESERVA"
        Me.MPRESERVA.Name = "MPRESERVA"
        Me.MPRESERVA.Visible = False
        Me.MPRESERVA.Width = 126
        '
        'SALIDA_ACT
        '
        Me.SALIDA_ACT.DataPropertyName = "SALIDA_ACT"
        DataGridViewCellStyle42.Format = "N0"
        DataGridViewCellStyle42.NullValue = "0"
        Me.SALIDA_ACT.DefaultCellStyle = DataGridViewCellStyle42
        Me.SALIDA_ACT.HeaderText = "SALIDA_ACT"
        Me.SALIDA_ACT.Name = "SALIDA_ACT"
        Me.SALIDA_ACT.Visible = False
        '
        'ident
        '
        Me.ident.DataPropertyName = "IDENT"
        Me.ident.HeaderText = "Ident"
        Me.ident.Name = "ident"
        Me.ident.Visible = False
        '
        'UNIDADADMIN
        '
        Me.UNIDADADMIN.DataPropertyName = "UNIDADADMIN"
        Me.UNIDADADMIN.HeaderText = "UNIDADADMIN"
        Me.UNIDADADMIN.Name = "UNIDADADMIN"
        Me.UNIDADADMIN.Visible = False
        '
        'cTipoServ
        '
        Me.cTipoServ.DataPropertyName = "SERVICIO"
        Me.cTipoServ.HeaderText = "Tipo Serv"
        Me.cTipoServ.Name = "cTipoServ"
        Me.cTipoServ.Visible = False
        '
        'cLoteRes
        '
        Me.cLoteRes.HeaderText = "Lotes Resevados"
        Me.cLoteRes.Name = "cLoteRes"
        Me.cLoteRes.Visible = False
        '
        'cContSecuencia
        '
        Me.cContSecuencia.HeaderText = "secuencia"
        Me.cContSecuencia.Name = "cContSecuencia"
        Me.cContSecuencia.Visible = False
        '
        'cSubSec
        '
        Me.cSubSec.HeaderText = "Subsecuencia"
        Me.cSubSec.Name = "cSubSec"
        Me.cSubSec.Visible = False
        '
        'FrmPln01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1595, 649)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.pnlMovCapas)
        Me.Controls.Add(Me.pnlReactiva)
        Me.Controls.Add(Me.txtReservado)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.CboMotivoS)
        Me.Controls.Add(Me.cmdSuspender)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdExplosion)
        Me.Controls.Add(Me.grdPartidas)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmPln01"
        Me.Text = "FrmLista"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdFolios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.grdPartidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdExplosion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.Mensaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMovCapas.ResumeLayout(False)
        Me.pnlMovCapas.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvCapas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReactiva.ResumeLayout(False)
        Me.pnlReactiva.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvReactiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
