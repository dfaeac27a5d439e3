Namespace COMERCIAL
Partial Class FrmCmp01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCmp01))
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.pnlOpciones = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblEdo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtMoneda = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.cmbConceptoCom = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtpFechaPed = New System.Windows.Forms.DateTimePicker()
        Me.bttnCodigo = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Txtserie = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpFechaEnt = New System.Windows.Forms.DateTimePicker()
        Me.dtpfechaVen = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFolio = New System.Windows.Forms.Button()
        Me.txtFolio = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TxtNombre = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grbDetalle = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.dtpFechaProd = New System.Windows.Forms.DateTimePicker()
        Me.PicCred = New System.Windows.Forms.PictureBox()
        Me.picDir = New System.Windows.Forms.PictureBox()
        Me.picRef = New System.Windows.Forms.PictureBox()
        Me.btnCred = New System.Windows.Forms.Button()
        Me.btnDir = New System.Windows.Forms.Button()
        Me.btnRef = New System.Windows.Forms.Button()
        Me.btnGrid = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DgvCompras = New System.Windows.Forms.DataGridView()
        Me.Ccodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cnombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Calmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ccantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cunidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cexistencias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cprecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cneto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cdescuento1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cdescuento2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CporcenIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ctotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CReferencia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CcomVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ctexto1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ctexto2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ctexto3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cfechaext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cimporte1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cimporte2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cimporte3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cimporte4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Csegcont = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cobserv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CidMov = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlTotales = New System.Windows.Forms.Panel()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.txtTotalProd = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtIva = New System.Windows.Forms.TextBox()
        Me.txtSub = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.bgwLlenar = New System.ComponentModel.BackgroundWorker()
        Me.pnlRef = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtobserv = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtRef = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dtpFech1 = New System.Windows.Forms.DateTimePicker()
        Me.chkFecha = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkImp3 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtImp3 = New System.Windows.Forms.TextBox()
        Me.chkImp2 = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtImp2 = New System.Windows.Forms.TextBox()
        Me.chkImp1 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtImp1 = New System.Windows.Forms.TextBox()
        Me.chktxtext3 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtExt3 = New System.Windows.Forms.TextBox()
        Me.chkTxtExt2 = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtExt2 = New System.Windows.Forms.TextBox()
        Me.chkOrdComp = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtExt1 = New System.Windows.Forms.TextBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tsbBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAceptarRef = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.tsbRefSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.pnlObserv = New System.Windows.Forms.Panel()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.tsbAceptarObserv = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelarObserv = New System.Windows.Forms.ToolStripButton()
        Me.txtObservDet = New System.Windows.Forms.TextBox()
        Me.grpNavegador = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTotalDoctos = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblContDoctos = New System.Windows.Forms.Label()
        Me.ptbAdelante = New System.Windows.Forms.PictureBox()
        Me.ptbAtras = New System.Windows.Forms.PictureBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgvResumen = New System.Windows.Forms.DataGridView()
        Me.lblGenera = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.Codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Materia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cselec = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cSelec2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCodProv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOpciones.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grbEncabezado.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grbDetalle.SuspendLayout()
        CType(Me.PicCred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.DgvCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.SuspendLayout()
        Me.pnlRef.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.pnlObserv.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.grpNavegador.SuspendLayout()
        CType(Me.ptbAdelante, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ptbAtras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.lblEstado)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(1310, 10)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(505, 35)
        Me.pnlMsg.TabIndex = 3
        '
        'lblEstado
        '
        Me.lblEstado.AutoSize = True
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstado.ForeColor = System.Drawing.Color.Black
        Me.lblEstado.Location = New System.Drawing.Point(209, 91)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(60, 19)
        Me.lblEstado.TabIndex = 12
        Me.lblEstado.Text = "Estado"
        Me.lblEstado.Visible = False
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(4, 4)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(30, 27)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMensajes.TabIndex = 1
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(38, 11)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(57, 17)
        Me.LblInfo.TabIndex = 6
        Me.LblInfo.Text = " "
        '
        'pnlOpciones
        '
        Me.pnlOpciones.AutoSize = True
        Me.pnlOpciones.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlOpciones.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlOpciones.Controls.Add(Me.Label11)
        Me.pnlOpciones.Controls.Add(Me.txtPwd)
        Me.pnlOpciones.Controls.Add(Me.Label12)
        Me.pnlOpciones.Controls.Add(Me.LblEdo)
        Me.pnlOpciones.Controls.Add(Me.ToolStrip1)
        Me.pnlOpciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlOpciones.Name = "pnlOpciones"
        Me.pnlOpciones.Size = New System.Drawing.Size(1300, 62)
        Me.pnlOpciones.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(919, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Acceso"
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPwd.Location = New System.Drawing.Point(979, 28)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(94)
        Me.txtPwd.Size = New System.Drawing.Size(84, 20)
        Me.txtPwd.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(924, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Estado"
        '
        'LblEdo
        '
        Me.LblEdo.BackColor = System.Drawing.Color.Transparent
        Me.LblEdo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEdo.ForeColor = System.Drawing.Color.Red
        Me.LblEdo.Location = New System.Drawing.Point(979, 2)
        Me.LblEdo.Name = "LblEdo"
        Me.LblEdo.Size = New System.Drawing.Size(187, 23)
        Me.LblEdo.TabIndex = 2
        Me.LblEdo.Text = "Label11"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbNuevo, Me.ToolStripSeparator1, Me.tsbEliminar, Me.tsbCancelar, Me.tsbPrint, Me.tsbGuardar, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.TsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(706, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1030, 58)
        Me.ToolStrip1.TabIndex = 573
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbNuevo
        '
        Me.TsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.TsbNuevo.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNuevo.Name = "TsbNuevo"
        Me.TsbNuevo.Size = New System.Drawing.Size(69, 55)
        Me.TsbNuevo.Text = "Nuevo"
        Me.TsbNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 58)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(62, 55)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.cancelar
        Me.tsbCancelar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 55)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCancelar.ToolTipText = "Cancelar"
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.print2
        Me.tsbPrint.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(74, 55)
        Me.tsbPrint.Text = "Imprimir"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPrint.Visible = False
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(69, 55)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 58)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.MatPri
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(97, 55)
        Me.ToolStripButton1.Text = "MRP"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton1.ToolTipText = "Obtener MRP"
        '
        'TsbSalir
        '
        Me.TsbSalir.Image = My.Resources.Resources.salir
        Me.TsbSalir.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSalir.Name = "TsbSalir"
        Me.TsbSalir.Size = New System.Drawing.Size(79, 55)
        Me.TsbSalir.Text = "  Salir "
        Me.TsbSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.Button2)
        Me.grbEncabezado.Controls.Add(Me.Panel1)
        Me.grbEncabezado.Controls.Add(Me.txtMoneda)
        Me.grbEncabezado.Controls.Add(Me.Label74)
        Me.grbEncabezado.Controls.Add(Me.cmbConceptoCom)
        Me.grbEncabezado.Controls.Add(Me.Label13)
        Me.grbEncabezado.Controls.Add(Me.txtTipo)
        Me.grbEncabezado.Controls.Add(Me.Panel13)
        Me.grbEncabezado.Controls.Add(Me.Label8)
        Me.grbEncabezado.Controls.Add(Me.dtpFechaPed)
        Me.grbEncabezado.Controls.Add(Me.bttnCodigo)
        Me.grbEncabezado.Controls.Add(Me.Panel6)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.Panel11)
        Me.grbEncabezado.Controls.Add(Me.TxtNombre)
        Me.grbEncabezado.Controls.Add(Me.TxtCodigo)
        Me.grbEncabezado.Controls.Add(Me.Panel10)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Controls.Add(Me.Label3)
        Me.grbEncabezado.Location = New System.Drawing.Point(0, 140)
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(1908, 164)
        Me.grbEncabezado.TabIndex = 11
        Me.grbEncabezado.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button2.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(205, 93)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 22)
        Me.Button2.TabIndex = 78
        Me.Button2.Text = "F3"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(1400, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(421, 510)
        Me.Panel1.TabIndex = 79
        '
        'txtMoneda
        '
        Me.txtMoneda.BackColor = System.Drawing.SystemColors.Control
        Me.txtMoneda.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMoneda.Location = New System.Drawing.Point(70, 95)
        Me.txtMoneda.Name = "txtMoneda"
        Me.txtMoneda.Size = New System.Drawing.Size(129, 17)
        Me.txtMoneda.TabIndex = 7
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label74.Location = New System.Drawing.Point(10, 22)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(45, 13)
        Me.Label74.TabIndex = 6
        Me.Label74.Text = "Concepto"
        '
        'cmbConceptoCom
        '
        Me.cmbConceptoCom.BackColor = System.Drawing.SystemColors.Control
        Me.cmbConceptoCom.DisplayMember = "Cnombrec01"
        Me.cmbConceptoCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConceptoCom.FormattingEnabled = True
        Me.cmbConceptoCom.ItemHeight = 13
        Me.cmbConceptoCom.Location = New System.Drawing.Point(70, 18)
        Me.cmbConceptoCom.Name = "cmbConceptoCom"
        Me.cmbConceptoCom.Size = New System.Drawing.Size(97, 21)
        Me.cmbConceptoCom.TabIndex = 5
        Me.cmbConceptoCom.ValueMember = "Ccodigoc01"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(525, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Tipo de Cambio"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(630, 90)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(151, 31)
        Me.Panel13.TabIndex = 573
        '
        'txtTipo
        '
        Me.txtTipo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTipo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTipo.Location = New System.Drawing.Point(635, 97)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.Size = New System.Drawing.Size(141, 17)
        Me.txtTipo.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(10, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Moneda"
        '
        'dtpFechaPed
        '
        Me.dtpFechaPed.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaPed.Location = New System.Drawing.Point(230, 18)
        Me.dtpFechaPed.Name = "dtpFechaPed"
        Me.dtpFechaPed.Size = New System.Drawing.Size(85, 20)
        Me.dtpFechaPed.TabIndex = 568
        '
        'bttnCodigo
        '
        Me.bttnCodigo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bttnCodigo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bttnCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bttnCodigo.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.bttnCodigo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bttnCodigo.Location = New System.Drawing.Point(340, 52)
        Me.bttnCodigo.Name = "bttnCodigo"
        Me.bttnCodigo.Size = New System.Drawing.Size(48, 26)
        Me.bttnCodigo.TabIndex = 569
        Me.bttnCodigo.Text = "F3"
        Me.bttnCodigo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bttnCodigo.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Location = New System.Drawing.Point(1642, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(178, 25)
        Me.Panel6.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(74, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Compra"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Txtserie)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dtpFechaEnt)
        Me.Panel3.Controls.Add(Me.dtpfechaVen)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtFolio)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.btnFolio)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(1033, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(355, 130)
        Me.Panel3.TabIndex = 25
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(69, 47)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(223, 21)
        Me.Panel4.TabIndex = 569
        '
        'Txtserie
        '
        Me.Txtserie.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txtserie.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtserie.Location = New System.Drawing.Point(75, 51)
        Me.Txtserie.Name = "Txtserie"
        Me.Txtserie.Size = New System.Drawing.Size(129, 17)
        Me.Txtserie.TabIndex = 537
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(21, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 536
        Me.Label21.Text = "Serie"
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(5, 78)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 18)
        Me.Label16.TabIndex = 250
        Me.Label16.Text = "F. Recepción"
        '
        'dtpFechaEnt
        '
        Me.dtpFechaEnt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaEnt.Location = New System.Drawing.Point(125, 76)
        Me.dtpFechaEnt.Name = "dtpFechaEnt"
        Me.dtpFechaEnt.Size = New System.Drawing.Size(108, 20)
        Me.dtpFechaEnt.TabIndex = 16
        '
        'dtpfechaVen
        '
        Me.dtpfechaVen.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpfechaVen.Location = New System.Drawing.Point(160, 101)
        Me.dtpfechaVen.Name = "dtpfechaVen"
        Me.dtpfechaVen.Size = New System.Drawing.Size(85, 20)
        Me.dtpfechaVen.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(80, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Folio"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(117, 13)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(175, 29)
        Me.Panel5.TabIndex = 534
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(5, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 19)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "F. Vencimiento"
        '
        'btnFolio
        '
        Me.btnFolio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFolio.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFolio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFolio.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolio.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolio.Location = New System.Drawing.Point(295, 14)
        Me.btnFolio.Name = "btnFolio"
        Me.btnFolio.Size = New System.Drawing.Size(48, 26)
        Me.btnFolio.TabIndex = 551
        Me.btnFolio.Text = "F3"
        Me.btnFolio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolio.UseVisualStyleBackColor = False
        '
        'txtFolio
        '
        Me.txtFolio.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFolio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolio.Location = New System.Drawing.Point(120, 17)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(166, 21)
        Me.txtFolio.TabIndex = 23
        Me.txtFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(1532, 55)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(46, 20)
        Me.Panel11.TabIndex = 572
        '
        'TxtNombre
        '
        Me.TxtNombre.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNombre.Enabled = False
        Me.TxtNombre.Location = New System.Drawing.Point(450, 57)
        Me.TxtNombre.Name = "TxtNombre"
        Me.TxtNombre.Size = New System.Drawing.Size(124, 15)
        Me.TxtNombre.TabIndex = 543
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(101, 49)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(233, 27)
        Me.Panel10.TabIndex = 569
        '
        'TxtCodigo
        '
        Me.TxtCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCodigo.Location = New System.Drawing.Point(109, 60)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(219, 17)
        Me.TxtCodigo.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(400, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Nombre"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(40, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(185, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Fecha"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(1830, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 26)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "F3"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'grbDetalle
        '
        Me.grbDetalle.Controls.Add(Me.Label65)
        Me.grbDetalle.Controls.Add(Me.dtpFechaProd)
        Me.grbDetalle.Controls.Add(Me.PicCred)
        Me.grbDetalle.Controls.Add(Me.picDir)
        Me.grbDetalle.Controls.Add(Me.picRef)
        Me.grbDetalle.Controls.Add(Me.btnCred)
        Me.grbDetalle.Controls.Add(Me.btnDir)
        Me.grbDetalle.Controls.Add(Me.btnRef)
        Me.grbDetalle.Controls.Add(Me.btnGrid)
        Me.grbDetalle.Controls.Add(Me.Panel8)
        Me.grbDetalle.Controls.Add(Me.DgvCompras)
        Me.grbDetalle.Enabled = False
        Me.grbDetalle.Location = New System.Drawing.Point(0, 310)
        Me.grbDetalle.Name = "grbDetalle"
        Me.grbDetalle.Size = New System.Drawing.Size(2190, 800)
        Me.grbDetalle.TabIndex = 1
        Me.grbDetalle.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(1900, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(128, 13)
        Me.Label65.TabIndex = 74
        Me.Label65.Text = "Supr. Elimina registro"
        '
        'dtpFechaProd
        '
        Me.dtpFechaProd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaProd.Location = New System.Drawing.Point(1313, 72)
        Me.dtpFechaProd.Name = "dtpFechaProd"
        Me.dtpFechaProd.Size = New System.Drawing.Size(177, 20)
        Me.dtpFechaProd.TabIndex = 77
        Me.dtpFechaProd.Visible = False
        '
        'PicCred
        '
        Me.PicCred.Image = My.Resources.Resources.tick_circle
        Me.PicCred.Location = New System.Drawing.Point(286, 157)
        Me.PicCred.Name = "PicCred"
        Me.PicCred.Size = New System.Drawing.Size(20, 20)
        Me.PicCred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicCred.TabIndex = 76
        Me.PicCred.TabStop = False
        Me.PicCred.Visible = False
        '
        'picDir
        '
        Me.picDir.Image = My.Resources.Resources.tick_circle
        Me.picDir.Location = New System.Drawing.Point(990, 12)
        Me.picDir.Name = "picDir"
        Me.picDir.Size = New System.Drawing.Size(35, 35)
        Me.picDir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir.TabIndex = 75
        Me.picDir.TabStop = False
        Me.picDir.Visible = False
        '
        'picRef
        '
        Me.picRef.Image = My.Resources.Resources.tick_circle
        Me.picRef.Location = New System.Drawing.Point(1525, 185)
        Me.picRef.Name = "picRef"
        Me.picRef.Size = New System.Drawing.Size(20, 12)
        Me.picRef.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRef.TabIndex = 74
        Me.picRef.TabStop = False
        Me.picRef.Visible = False
        '
        'btnCred
        '
        Me.btnCred.Enabled = False
        Me.btnCred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCred.Image = My.Resources.Resources.credit_card
        Me.btnCred.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCred.Location = New System.Drawing.Point(265, 140)
        Me.btnCred.Name = "btnCred"
        Me.btnCred.Size = New System.Drawing.Size(138, 54)
        Me.btnCred.TabIndex = 73
        Me.btnCred.UseVisualStyleBackColor = True
        Me.btnCred.Visible = False
        '
        'btnDir
        '
        Me.btnDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDir.Image = My.Resources.Resources.paper_bag_label
        Me.btnDir.Location = New System.Drawing.Point(837, 19)
        Me.btnDir.Name = "btnDir"
        Me.btnDir.Size = New System.Drawing.Size(135, 38)
        Me.btnDir.TabIndex = 70
        Me.btnDir.UseVisualStyleBackColor = True
        Me.btnDir.Visible = False
        '
        'btnRef
        '
        Me.btnRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRef.Image = My.Resources.Resources.edit_signiture
        Me.btnRef.Location = New System.Drawing.Point(1383, 4)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(139, 35)
        Me.btnRef.TabIndex = 72
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'btnGrid
        '
        Me.btnGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGrid.Image = CType(resources.GetObject("btnGrid.Image"), System.Drawing.Image)
        Me.btnGrid.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGrid.Location = New System.Drawing.Point(1595, 14)
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.Size = New System.Drawing.Size(107, 50)
        Me.btnGrid.TabIndex = 71
        Me.btnGrid.UseVisualStyleBackColor = False
        Me.btnGrid.Visible = False
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(672, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1388, 43)
        Me.Panel8.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(9, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 17)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Detalles de Documento"
        '
        'DgvCompras
        '
        Me.DgvCompras.AllowUserToAddRows = False
        Me.DgvCompras.AllowUserToDeleteRows = False
        Me.DgvCompras.AllowUserToResizeColumns = False
        Me.DgvCompras.AllowUserToResizeRows = False
        Me.DgvCompras.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvCompras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvCompras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvCompras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvCompras.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ccodigo, Me.Cnombre, Me.Calmacen, Me.Ccantidad, Me.Cunidad, Me.Cexistencias, Me.Cprecio, Me.Cneto, Me.Cdescuento1, Me.Cdescuento2, Me.CporcenIva, Me.CIva, Me.Ctotal, Me.CReferencia, Me.CcomVenta, Me.Ctexto1, Me.Ctexto2, Me.Ctexto3, Me.Cfechaext, Me.Cimporte1, Me.Cimporte2, Me.Cimporte3, Me.Cimporte4, Me.Csegcont, Me.Cobserv, Me.CidMov})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvCompras.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvCompras.Location = New System.Drawing.Point(60, 45)
        Me.DgvCompras.Name = "DgvCompras"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvCompras.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvCompras.RowHeadersVisible = False
        Me.DgvCompras.RowHeadersWidth = 64
        Me.DgvCompras.Size = New System.Drawing.Size(2100, 740)
        Me.DgvCompras.TabIndex = 16
        '
        'Ccodigo
        '
        Me.Ccodigo.HeaderText = "Código"
        Me.Ccodigo.Name = "Ccodigo"
        Me.Ccodigo.Width = 102
        '
        'Cnombre
        '
        Me.Cnombre.HeaderText = "Nombre"
        Me.Cnombre.Name = "Cnombre"
        Me.Cnombre.ReadOnly = True
        Me.Cnombre.Visible = False
        Me.Cnombre.Width = 298
        '
        'Calmacen
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Calmacen.DefaultCellStyle = DataGridViewCellStyle4
        Me.Calmacen.HeaderText = "Almacén"
        Me.Calmacen.Name = "Calmacen"
        Me.Calmacen.Visible = False
        Me.Calmacen.Width = 162
        '
        'Ccantidad
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ccantidad.DefaultCellStyle = DataGridViewCellStyle5
        Me.Ccantidad.HeaderText = "Cantidad"
        Me.Ccantidad.Name = "Ccantidad"
        Me.Ccantidad.Visible = False
        Me.Ccantidad.Width = 143
        '
        'Cunidad
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cunidad.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cunidad.HeaderText = "Unidad"
        Me.Cunidad.Name = "Cunidad"
        Me.Cunidad.ReadOnly = True
        Me.Cunidad.Visible = False
        Me.Cunidad.Width = 91
        '
        'Cexistencias
        '
        Me.Cexistencias.HeaderText = "Existencia"
        Me.Cexistencias.Name = "Cexistencias"
        Me.Cexistencias.Visible = False
        '
        'Cprecio
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cprecio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Cprecio.HeaderText = "Precio"
        Me.Cprecio.Name = "Cprecio"
        Me.Cprecio.Visible = False
        Me.Cprecio.Width = 90
        '
        'Cneto
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cneto.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cneto.HeaderText = "Neto"
        Me.Cneto.Name = "Cneto"
        Me.Cneto.ReadOnly = True
        Me.Cneto.Visible = False
        Me.Cneto.Width = 160
        '
        'Cdescuento1
        '
        Me.Cdescuento1.HeaderText = "%Descuento"
        Me.Cdescuento1.Name = "Cdescuento1"
        Me.Cdescuento1.Visible = False
        Me.Cdescuento1.Width = 105
        '
        'Cdescuento2
        '
        Me.Cdescuento2.HeaderText = "Descuento"
        Me.Cdescuento2.Name = "Cdescuento2"
        Me.Cdescuento2.Visible = False
        Me.Cdescuento2.Width = 150
        '
        'CporcenIva
        '
        Me.CporcenIva.HeaderText = "% IVA"
        Me.CporcenIva.Name = "CporcenIva"
        Me.CporcenIva.Visible = False
        Me.CporcenIva.Width = 60
        '
        'CIva
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CIva.DefaultCellStyle = DataGridViewCellStyle9
        Me.CIva.HeaderText = "Iva"
        Me.CIva.Name = "CIva"
        Me.CIva.ReadOnly = True
        Me.CIva.Visible = False
        Me.CIva.Width = 200
        '
        'Ctotal
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ctotal.DefaultCellStyle = DataGridViewCellStyle10
        Me.Ctotal.HeaderText = "Total"
        Me.Ctotal.Name = "Ctotal"
        Me.Ctotal.ReadOnly = True
        Me.Ctotal.Visible = False
        Me.Ctotal.Width = 233
        '
        'CReferencia
        '
        Me.CReferencia.HeaderText = "Referencia"
        Me.CReferencia.Name = "CReferencia"
        Me.CReferencia.Visible = False
        Me.CReferencia.Width = 118
        '
        'CcomVenta
        '
        Me.CcomVenta.HeaderText = "ComVenta"
        Me.CcomVenta.Name = "CcomVenta"
        Me.CcomVenta.Visible = False
        Me.CcomVenta.Width = 160
        '
        'Ctexto1
        '
        Me.Ctexto1.HeaderText = "Texto extra1"
        Me.Ctexto1.Name = "Ctexto1"
        Me.Ctexto1.Visible = False
        '
        'Ctexto2
        '
        Me.Ctexto2.HeaderText = "Texto extra2"
        Me.Ctexto2.Name = "Ctexto2"
        Me.Ctexto2.Visible = False
        '
        'Ctexto3
        '
        Me.Ctexto3.HeaderText = "Texto extra3"
        Me.Ctexto3.Name = "Ctexto3"
        Me.Ctexto3.Visible = False
        '
        'Cfechaext
        '
        Me.Cfechaext.HeaderText = "Fecha Cliente"
        Me.Cfechaext.Name = "Cfechaext"
        Me.Cfechaext.Visible = False
        '
        'Cimporte1
        '
        Me.Cimporte1.HeaderText = "Importe extra1"
        Me.Cimporte1.Name = "Cimporte1"
        Me.Cimporte1.Visible = False
        '
        'Cimporte2
        '
        Me.Cimporte2.HeaderText = "Importe extra2"
        Me.Cimporte2.Name = "Cimporte2"
        Me.Cimporte2.Visible = False
        '
        'Cimporte3
        '
        Me.Cimporte3.HeaderText = "Importe extra3"
        Me.Cimporte3.Name = "Cimporte3"
        Me.Cimporte3.Visible = False
        '
        'Cimporte4
        '
        Me.Cimporte4.HeaderText = "Importe extra4"
        Me.Cimporte4.Name = "Cimporte4"
        Me.Cimporte4.Visible = False
        '
        'Csegcont
        '
        Me.Csegcont.HeaderText = "Seg. Cont."
        Me.Csegcont.Name = "Csegcont"
        Me.Csegcont.Visible = False
        '
        'Cobserv
        '
        Me.Cobserv.HeaderText = "Observ."
        Me.Cobserv.Name = "Cobserv"
        Me.Cobserv.Visible = False
        '
        'CidMov
        '
        Me.CidMov.HeaderText = "idMov"
        Me.CidMov.Name = "CidMov"
        Me.CidMov.Visible = False
        '
        'pnlTotales
        '
        Me.pnlTotales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTotales.Controls.Add(Me.Label73)
        Me.pnlTotales.Controls.Add(Me.Label70)
        Me.pnlTotales.Controls.Add(Me.txtDesc)
        Me.pnlTotales.Controls.Add(Me.txtTotalProd)
        Me.pnlTotales.Controls.Add(Me.Panel36)
        Me.pnlTotales.Controls.Add(Me.Label60)
        Me.pnlTotales.Controls.Add(Me.Panel2)
        Me.pnlTotales.Controls.Add(Me.txtTotal)
        Me.pnlTotales.Controls.Add(Me.txtIva)
        Me.pnlTotales.Controls.Add(Me.txtSub)
        Me.pnlTotales.Controls.Add(Me.Label17)
        Me.pnlTotales.Controls.Add(Me.Label18)
        Me.pnlTotales.Controls.Add(Me.Label19)
        Me.pnlTotales.Controls.Add(Me.Label71)
        Me.pnlTotales.Location = New System.Drawing.Point(1020, 1112)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(1164, 185)
        Me.pnlTotales.TabIndex = 30
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label73.Location = New System.Drawing.Point(353, 30)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(23, 17)
        Me.Label73.TabIndex = 562
        Me.Label73.Text = "+"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(700, 29)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(105, 20)
        Me.Label70.TabIndex = 29
        Me.Label70.Text = "Total descuento"
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtDesc.Enabled = False
        Me.txtDesc.Location = New System.Drawing.Point(856, 27)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(277, 20)
        Me.txtDesc.TabIndex = 37
        Me.txtDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel36
        '
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel36.Location = New System.Drawing.Point(50, 23)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(263, 51)
        Me.Panel36.TabIndex = 60
        '
        'txtTotalProd
        '
        Me.txtTotalProd.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalProd.Enabled = False
        Me.txtTotalProd.Location = New System.Drawing.Point(57, 24)
        Me.txtTotalProd.Name = "txtTotalProd"
        Me.txtTotalProd.Size = New System.Drawing.Size(236, 21)
        Me.txtTotalProd.TabIndex = 61
        Me.txtTotalProd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(34, 3)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(115, 20)
        Me.Label60.TabIndex = 620
        Me.Label60.Text = "Total de productos"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(1111, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(47, 55)
        Me.Panel2.TabIndex = 63
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(856, 75)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(192, 23)
        Me.txtTotal.TabIndex = 49
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIva
        '
        Me.txtIva.BackColor = System.Drawing.SystemColors.Control
        Me.txtIva.Enabled = False
        Me.txtIva.Location = New System.Drawing.Point(856, 50)
        Me.txtIva.Name = "txtIva"
        Me.txtIva.Size = New System.Drawing.Size(237, 23)
        Me.txtIva.TabIndex = 36
        Me.txtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSub
        '
        Me.txtSub.BackColor = System.Drawing.SystemColors.Control
        Me.txtSub.Enabled = False
        Me.txtSub.Location = New System.Drawing.Point(856, 2)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(277, 23)
        Me.txtSub.TabIndex = 32
        Me.txtSub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(700, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(127, 26)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Total"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(700, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(149, 19)
        Me.Label18.TabIndex = 665
        Me.Label18.Text = "Total impuesto"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(700, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 22)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Subtotal"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label71.Location = New System.Drawing.Point(877, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(20, 17)
        Me.Label71.TabIndex = 656
        Me.Label71.Text = "-"
        '
        'pnlRef
        '
        Me.pnlRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRef.Controls.Add(Me.TabControl1)
        Me.pnlRef.Controls.Add(Me.Panel20)
        Me.pnlRef.Location = New System.Drawing.Point(244, 89)
        Me.pnlRef.Name = "pnlRef"
        Me.pnlRef.Size = New System.Drawing.Size(1864, 178)
        Me.pnlRef.TabIndex = 6
        Me.pnlRef.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(37, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1803, 119)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.txtobserv)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.txtRef)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1795, 93)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Ref.  y Observ."
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(1441, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Observación"
        '
        'txtobserv
        '
        Me.txtobserv.Location = New System.Drawing.Point(1445, 22)
        Me.txtobserv.Multiline = True
        Me.txtobserv.Name = "txtobserv"
        Me.txtobserv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtobserv.Size = New System.Drawing.Size(323, 67)
        Me.txtobserv.TabIndex = 11
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(615, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Referencia"
        '
        'txtRef
        '
        Me.txtRef.Location = New System.Drawing.Point(619, 22)
        Me.txtRef.Name = "txtRef"
        Me.txtRef.Size = New System.Drawing.Size(819, 20)
        Me.txtRef.TabIndex = 9
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dtpFech1)
        Me.TabPage2.Controls.Add(Me.chkFecha)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.chkImp3)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.txtImp3)
        Me.TabPage2.Controls.Add(Me.chkImp2)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.txtImp2)
        Me.TabPage2.Controls.Add(Me.chkImp1)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.txtImp1)
        Me.TabPage2.Controls.Add(Me.chktxtext3)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.txtExt3)
        Me.TabPage2.Controls.Add(Me.chkTxtExt2)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.txtExt2)
        Me.TabPage2.Controls.Add(Me.chkOrdComp)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.txtExt1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1795, 93)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Campos Extras"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dtpFech1
        '
        Me.dtpFech1.Enabled = False
        Me.dtpFech1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFech1.Location = New System.Drawing.Point(119, 60)
        Me.dtpFech1.Name = "dtpFech1"
        Me.dtpFech1.Size = New System.Drawing.Size(108, 20)
        Me.dtpFech1.TabIndex = 79
        '
        'chkFecha
        '
        Me.chkFecha.AutoSize = True
        Me.chkFecha.Location = New System.Drawing.Point(16, 61)
        Me.chkFecha.Name = "chkFecha"
        Me.chkFecha.Size = New System.Drawing.Size(15, 14)
        Me.chkFecha.TabIndex = 78
        Me.chkFecha.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(31, 59)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 13)
        Me.Label37.TabIndex = 77
        Me.Label37.Text = "Fecha ext."
        '
        'chkImp3
        '
        Me.chkImp3.AutoSize = True
        Me.chkImp3.Location = New System.Drawing.Point(1347, 52)
        Me.chkImp3.Name = "chkImp3"
        Me.chkImp3.Size = New System.Drawing.Size(15, 14)
        Me.chkImp3.TabIndex = 76
        Me.chkImp3.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(1364, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 13)
        Me.Label36.TabIndex = 75
        Me.Label36.Text = "Importe 03"
        '
        'txtImp3
        '
        Me.txtImp3.Enabled = False
        Me.txtImp3.Location = New System.Drawing.Point(1600, 50)
        Me.txtImp3.Name = "txtImp3"
        Me.txtImp3.Size = New System.Drawing.Size(188, 20)
        Me.txtImp3.TabIndex = 74
        Me.txtImp3.Text = "0"
        Me.txtImp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkImp2
        '
        Me.chkImp2.AutoSize = True
        Me.chkImp2.Location = New System.Drawing.Point(1347, 27)
        Me.chkImp2.Name = "chkImp2"
        Me.chkImp2.Size = New System.Drawing.Size(15, 14)
        Me.chkImp2.TabIndex = 73
        Me.chkImp2.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(1364, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 13)
        Me.Label35.TabIndex = 72
        Me.Label35.Text = "Importe 02"
        '
        'txtImp2
        '
        Me.txtImp2.Enabled = False
        Me.txtImp2.Location = New System.Drawing.Point(1600, 24)
        Me.txtImp2.Name = "txtImp2"
        Me.txtImp2.Size = New System.Drawing.Size(188, 20)
        Me.txtImp2.TabIndex = 71
        Me.txtImp2.Text = "0"
        Me.txtImp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkImp1
        '
        Me.chkImp1.AutoSize = True
        Me.chkImp1.Location = New System.Drawing.Point(1347, 3)
        Me.chkImp1.Name = "chkImp1"
        Me.chkImp1.Size = New System.Drawing.Size(15, 14)
        Me.chkImp1.TabIndex = 70
        Me.chkImp1.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(1364, 1)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 13)
        Me.Label34.TabIndex = 69
        Me.Label34.Text = "Importe 01"
        '
        'txtImp1
        '
        Me.txtImp1.Enabled = False
        Me.txtImp1.Location = New System.Drawing.Point(1600, 0)
        Me.txtImp1.Name = "txtImp1"
        Me.txtImp1.Size = New System.Drawing.Size(188, 20)
        Me.txtImp1.TabIndex = 68
        Me.txtImp1.Text = "0"
        Me.txtImp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chktxtext3
        '
        Me.chktxtext3.AutoSize = True
        Me.chktxtext3.Location = New System.Drawing.Point(647, 62)
        Me.chktxtext3.Name = "chktxtext3"
        Me.chktxtext3.Size = New System.Drawing.Size(15, 14)
        Me.chktxtext3.TabIndex = 67
        Me.chktxtext3.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(662, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Texto Ext. 3"
        '
        'txtExt3
        '
        Me.txtExt3.Enabled = False
        Me.txtExt3.Location = New System.Drawing.Point(904, 51)
        Me.txtExt3.Name = "txtExt3"
        Me.txtExt3.Size = New System.Drawing.Size(535, 17)
        Me.txtExt3.TabIndex = 65
        '
        'chkTxtExt2
        '
        Me.chkTxtExt2.AutoSize = True
        Me.chkTxtExt2.Location = New System.Drawing.Point(646, 27)
        Me.chkTxtExt2.Name = "chkTxtExt2"
        Me.chkTxtExt2.Size = New System.Drawing.Size(15, 14)
        Me.chkTxtExt2.TabIndex = 66
        Me.chkTxtExt2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(661, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Texto Ext. 2"
        '
        'txtExt2
        '
        Me.txtExt2.Enabled = False
        Me.txtExt2.Location = New System.Drawing.Point(903, 16)
        Me.txtExt2.Name = "txtExt2"
        Me.txtExt2.Size = New System.Drawing.Size(536, 17)
        Me.txtExt2.TabIndex = 64
        '
        'chkOrdComp
        '
        Me.chkOrdComp.AutoSize = True
        Me.chkOrdComp.Location = New System.Drawing.Point(645, 3)
        Me.chkOrdComp.Name = "chkOrdComp"
        Me.chkOrdComp.Size = New System.Drawing.Size(15, 14)
        Me.chkOrdComp.TabIndex = 63
        Me.chkOrdComp.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(660, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(67, 13)
        Me.Label25.TabIndex = 58
        Me.Label25.Text = "Ord. Compra"
        '
        'txtExt1
        '
        Me.txtExt1.Enabled = False
        Me.txtExt1.Location = New System.Drawing.Point(902, 2)
        Me.txtExt1.Name = "txtExt1"
        Me.txtExt1.Size = New System.Drawing.Size(537, 20)
        Me.txtExt1.TabIndex = 56
        '
        'Panel20
        '
        Me.Panel20.AutoSize = True
        Me.Panel20.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.Controls.Add(Me.Label22)
        Me.Panel20.Controls.Add(Me.ToolStrip2)
        Me.Panel20.Location = New System.Drawing.Point(1394, 12)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(458, 28)
        Me.Panel20.TabIndex = 619
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label22.Location = New System.Drawing.Point(35, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(409, 20)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Referencias, Observaciones y Campos extras del documento"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = True
        Me.ToolStrip2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBorrar, Me.ToolStripSeparator3, Me.tsbAceptarRef, Me.ToolStripButton3, Me.tsbRefSalir, Me.ToolStripSeparator6})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 2)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip2.Size = New System.Drawing.Size(441, 25)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tsbBorrar
        '
        Me.tsbBorrar.Image = My.Resources.Resources.eraser
        Me.tsbBorrar.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tsbBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBorrar.Name = "tsbBorrar"
        Me.tsbBorrar.Size = New System.Drawing.Size(72, 19)
        Me.tsbBorrar.Text = "Borrar"
        Me.tsbBorrar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tsbBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbBorrar.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 22)
        '
        'tsbAceptarRef
        '
        Me.tsbAceptarRef.Image = My.Resources.Resources.tick
        Me.tsbAceptarRef.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tsbAceptarRef.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarRef.Name = "tsbAceptarRef"
        Me.tsbAceptarRef.Size = New System.Drawing.Size(78, 22)
        Me.tsbAceptarRef.Text = "Aceptar"
        Me.tsbAceptarRef.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.cross
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(101, 19)
        Me.ToolStripButton3.Text = "Cancelar"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tsbRefSalir
        '
        Me.tsbRefSalir.Image = CType(resources.GetObject("tsbRefSalir.Image"), System.Drawing.Image)
        Me.tsbRefSalir.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tsbRefSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefSalir.Name = "tsbRefSalir"
        Me.tsbRefSalir.Size = New System.Drawing.Size(88, 22)
        Me.tsbRefSalir.Text = "  Salir "
        Me.tsbRefSalir.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.tsbRefSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbRefSalir.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 19)
        '
        'pnlObserv
        '
        Me.pnlObserv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlObserv.Controls.Add(Me.Label69)
        Me.pnlObserv.Controls.Add(Me.ToolStrip5)
        Me.pnlObserv.Controls.Add(Me.txtObservDet)
        Me.pnlObserv.Location = New System.Drawing.Point(1400, 126)
        Me.pnlObserv.Name = "pnlObserv"
        Me.pnlObserv.Size = New System.Drawing.Size(649, 133)
        Me.pnlObserv.TabIndex = 10
        Me.pnlObserv.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label69.Location = New System.Drawing.Point(285, 59)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(191, 12)
        Me.Label69.TabIndex = 566
        Me.Label69.Text = "Insert aceptar / Esc. cancelar"
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip5.BackgroundImage = My.Resources.Resources.degradado2
        Me.ToolStrip5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAceptarObserv, Me.tsbCancelarObserv})
        Me.ToolStrip5.Location = New System.Drawing.Point(54, 3)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.ToolStrip5.Size = New System.Drawing.Size(562, 57)
        Me.ToolStrip5.TabIndex = 565
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'tsbAceptarObserv
        '
        Me.tsbAceptarObserv.Image = CType(resources.GetObject("tsbAceptarObserv.Image"), System.Drawing.Image)
        Me.tsbAceptarObserv.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tsbAceptarObserv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAceptarObserv.Name = "tsbAceptarObserv"
        Me.tsbAceptarObserv.Size = New System.Drawing.Size(93, 53)
        Me.tsbAceptarObserv.Text = "Aceptar"
        Me.tsbAceptarObserv.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbCancelarObserv
        '
        Me.tsbCancelarObserv.Image = CType(resources.GetObject("tsbCancelarObserv.Image"), System.Drawing.Image)
        Me.tsbCancelarObserv.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.tsbCancelarObserv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelarObserv.Name = "tsbCancelarObserv"
        Me.tsbCancelarObserv.Size = New System.Drawing.Size(101, 53)
        Me.tsbCancelarObserv.Text = "Cancelar"
        Me.tsbCancelarObserv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbCancelarObserv.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'txtObservDet
        '
        Me.txtObservDet.Location = New System.Drawing.Point(39, 60)
        Me.txtObservDet.Multiline = True
        Me.txtObservDet.Name = "txtObservDet"
        Me.txtObservDet.Size = New System.Drawing.Size(566, 68)
        Me.txtObservDet.TabIndex = 38
        '
        'grpNavegador
        '
        Me.grpNavegador.Controls.Add(Me.Label15)
        Me.grpNavegador.Controls.Add(Me.lblTotalDoctos)
        Me.grpNavegador.Controls.Add(Me.Label7)
        Me.grpNavegador.Controls.Add(Me.lblContDoctos)
        Me.grpNavegador.Controls.Add(Me.ptbAdelante)
        Me.grpNavegador.Controls.Add(Me.ptbAtras)
        Me.grpNavegador.Location = New System.Drawing.Point(0, 65)
        Me.grpNavegador.Name = "grpNavegador"
        Me.grpNavegador.Size = New System.Drawing.Size(1923, 74)
        Me.grpNavegador.TabIndex = 543
        Me.grpNavegador.TabStop = False
        Me.grpNavegador.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label15.Location = New System.Drawing.Point(638, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(647, 42)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Documentos para orden de compras"
        '
        'lblTotalDoctos
        '
        Me.lblTotalDoctos.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalDoctos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDoctos.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTotalDoctos.Location = New System.Drawing.Point(1747, 26)
        Me.lblTotalDoctos.Name = "lblTotalDoctos"
        Me.lblTotalDoctos.Size = New System.Drawing.Size(101, 22)
        Me.lblTotalDoctos.TabIndex = 28
        Me.lblTotalDoctos.Text = "9999"
        Me.lblTotalDoctos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(1304, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 21)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "de"
        '
        'lblContDoctos
        '
        Me.lblContDoctos.BackColor = System.Drawing.Color.Transparent
        Me.lblContDoctos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContDoctos.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblContDoctos.Location = New System.Drawing.Point(1191, 21)
        Me.lblContDoctos.Name = "lblContDoctos"
        Me.lblContDoctos.Size = New System.Drawing.Size(107, 22)
        Me.lblContDoctos.TabIndex = 26
        Me.lblContDoctos.Text = "9999"
        Me.lblContDoctos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ptbAdelante
        '
        Me.ptbAdelante.Image = My.Resources.Resources.Forward
        Me.ptbAdelante.Location = New System.Drawing.Point(1746, 7)
        Me.ptbAdelante.Name = "ptbAdelante"
        Me.ptbAdelante.Size = New System.Drawing.Size(47, 50)
        Me.ptbAdelante.TabIndex = 24
        Me.ptbAdelante.TabStop = False
        '
        'ptbAtras
        '
        Me.ptbAtras.Image = My.Resources.Resources.Backward
        Me.ptbAtras.Location = New System.Drawing.Point(25, 13)
        Me.ptbAtras.Name = "ptbAtras"
        Me.ptbAtras.Size = New System.Drawing.Size(37, 40)
        Me.ptbAtras.TabIndex = 2
        Me.ptbAtras.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.dgvResumen)
        Me.Panel7.Controls.Add(Me.lblGenera)
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Location = New System.Drawing.Point(300, 203)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1521, 579)
        Me.Panel7.TabIndex = 586
        Me.Panel7.Visible = False
        '
        'dgvResumen
        '
        Me.dgvResumen.AllowUserToAddRows = False
        Me.dgvResumen.AllowUserToDeleteRows = True
        Me.dgvResumen.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvResumen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResumen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Codigo, Me.Materia, Me.Cantidad, Me.Cselec, Me.cSelec2, Me.cCodProv})
        Me.dgvResumen.Location = New System.Drawing.Point(31, 110)
        Me.dgvResumen.Name = "dgvResumen"
        Me.dgvResumen.RowHeadersVisible = False
        Me.dgvResumen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResumen.Size = New System.Drawing.Size(1462, 435)
        Me.dgvResumen.TabIndex = 582
        '
        'lblGenera
        '
        Me.lblGenera.BackColor = System.Drawing.Color.Transparent
        Me.lblGenera.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGenera.Location = New System.Drawing.Point(473, 59)
        Me.lblGenera.Name = "lblGenera"
        Me.lblGenera.Size = New System.Drawing.Size(535, 39)
        Me.lblGenera.TabIndex = 580
        Me.lblGenera.Text = "Los siguientes productos estan asociados con dos o más proveedores "
        '
        'Panel9
        '
        Me.Panel9.AutoSize = True
        Me.Panel9.BackgroundImage = My.Resources.Resources.degradado2
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel9.Controls.Add(Me.Label38)
        Me.Panel9.Controls.Add(Me.ToolStrip3)
        Me.Panel9.Location = New System.Drawing.Point(1165, 1)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(331, 45)
        Me.Panel9.TabIndex = 581
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label38.Location = New System.Drawing.Point(35, 19)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(256, 26)
        Me.Label38.TabIndex = 571
        Me.Label38.Text = "Generación de Orden de compra"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = True
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.BackgroundImage = My.Resources.Resources.degradado2
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator5})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(327, 38)
        Me.ToolStrip3.TabIndex = 570
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.eraser
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(67, 37)
        Me.ToolStripButton2.Text = "Borrar"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 41)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.tick
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(80, 37)
        Me.ToolStripButton4.Text = "Aceptar"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.cross
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(81, 37)
        Me.ToolStripButton5.Text = "Cancelar"
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(85, 37)
        Me.ToolStripButton6.Text = "  Salir "
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 19)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 102
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 298
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N3"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "Almacén"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 162
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn4.HeaderText = "Cantidad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 143
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn5.HeaderText = "Unidad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 91
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Existencia"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn7.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 90
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn8.HeaderText = "Neto"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 160
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "%Descuento"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 105
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Descuento"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewTextBoxColumn10.Width = 150
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "% IVA"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 60
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn12.HeaderText = "Iva"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 200
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn13.HeaderText = "Total"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 233
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Referencia"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 118
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "ComVenta"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 160
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Texto extra1"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Texto extra2"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Texto extra3"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Fecha Cliente"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Importe extra1"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Visible = False
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Importe extra2"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Visible = False
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Importe extra3"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Visible = False
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Importe extra4"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Visible = False
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Seg. Cont."
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Observ."
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Visible = False
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "idMov"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Proveedor"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Width = 272
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Producto"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn28.Width = 571
        '
        'DataGridViewTextBoxColumn29
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn29.HeaderText = "Precio"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Width = 232
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Seleccion"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.Visible = False
        '
        'Codigo
        '
        Me.Codigo.HeaderText = "Proveedor"
        Me.Codigo.Name = "Codigo"
        Me.Codigo.Width = 312
        '
        'Materia
        '
        Me.Materia.HeaderText = "Producto"
        Me.Materia.Name = "Materia"
        Me.Materia.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Materia.Width = 576
        '
        'Cantidad
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Cantidad.DefaultCellStyle = DataGridViewCellStyle19
        Me.Cantidad.HeaderText = "Precio"
        Me.Cantidad.Name = "Cantidad"
        Me.Cantidad.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cantidad.Width = 221
        '
        'Cselec
        '
        Me.Cselec.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cselec.HeaderText = "Selec."
        Me.Cselec.Name = "Cselec"
        Me.Cselec.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'cSelec2
        '
        Me.cSelec2.HeaderText = "Seleccion"
        Me.cSelec2.Name = "cSelec2"
        Me.cSelec2.Visible = False
        '
        'cCodProv
        '
        Me.cCodProv.HeaderText = "CodProv"
        Me.cCodProv.Name = "cCodProv"
        Me.cCodProv.Visible = False
        '
        'FrmCmp01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(2200, 1300)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.grpNavegador)
        Me.Controls.Add(Me.pnlObserv)
        Me.Controls.Add(Me.pnlRef)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Controls.Add(Me.pnlTotales)
        Me.Controls.Add(Me.grbDetalle)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.pnlOpciones)
        Me.Name = "FrmCmp01"
        Me.Text = "FrmCmp01"
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOpciones.ResumeLayout(False)
        Me.pnlOpciones.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grbEncabezado.ResumeLayout(False)
        Me.grbEncabezado.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grbDetalle.ResumeLayout(False)
        Me.grbDetalle.PerformLayout()
        CType(Me.PicCred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.DgvCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.pnlRef.ResumeLayout(False)
        Me.pnlRef.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.pnlObserv.ResumeLayout(False)
        Me.pnlObserv.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.grpNavegador.ResumeLayout(False)
        CType(Me.ptbAdelante, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ptbAtras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
