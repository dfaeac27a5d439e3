Namespace COMERCIAL
Partial Class FrmIng22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIng22))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grbEncabezado = New System.Windows.Forms.GroupBox()
        Me.pnlCE = New System.Windows.Forms.Panel()
        Me.txtIdProcesoCE = New System.Windows.Forms.TextBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.txtDescripcionProcesoCE = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCodigoProcesoCE = New System.Windows.Forms.TextBox()
        Me.btnProcesoCE = New System.Windows.Forms.Button()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtIdActExt = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtDescActExt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCodActExt = New System.Windows.Forms.TextBox()
        Me.btnActExt = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlCI = New System.Windows.Forms.Panel()
        Me.txtIdActividad = New System.Windows.Forms.TextBox()
        Me.txtIdProceso = New System.Windows.Forms.TextBox()
        Me.txtCodActividad = New System.Windows.Forms.TextBox()
        Me.btnActividad = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCodProceso = New System.Windows.Forms.TextBox()
        Me.txtIdTiempoImp = New System.Windows.Forms.TextBox()
        Me.btnProceso = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtCodTiempoImp = New System.Windows.Forms.TextBox()
        Me.btnTiempoImp = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtNoCupones = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMinutosImp = New System.Windows.Forms.TextBox()
        Me.lblIdTipoCupon = New System.Windows.Forms.Label()
        Me.cbTipoCupon = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtTotalBultos = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtIdProd = New System.Windows.Forms.TextBox()
        Me.TxtIdDocto = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TxtPzaxBulto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TxtTotalProducir = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtCodigoProducto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFolio = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TxtNombreProducto = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TxtFolio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.grbDetalle = New System.Windows.Forms.GroupBox()
        Me.pnlEtiqueta = New System.Windows.Forms.Panel()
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbColumnas = New System.Windows.Forms.ComboBox()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.DgvCupones = New System.Windows.Forms.DataGridView()
        Me.cod_barra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_proc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_proc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cod_act = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_act = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nombre_act = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_bulto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.num_piezas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.impreso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_cupon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo_cupon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_proceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_conimp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idCupon1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCantImp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.lblDescripcion = New System.Windows.Forms.Label()
        Me.lblNombreCupon = New System.Windows.Forms.Label()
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
        Me.lblEdicion = New System.Windows.Forms.Label()
        Me.btnImprimirPartida = New System.Windows.Forms.Button()
        Me.btnCancelarPartida = New System.Windows.Forms.Button()
        Me.rbImpLineal = New System.Windows.Forms.RadioButton()
        Me.rbImpPlantilla = New System.Windows.Forms.RadioButton()
        Me.grbEncabezado.SuspendLayout()
        Me.pnlCE.SuspendLayout()
        Me.pnlCI.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDetalle.SuspendLayout()
        Me.pnlEtiqueta.SuspendLayout()
        CType(Me.DgvCupones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbEncabezado
        '
        Me.grbEncabezado.Controls.Add(Me.pnlCE)
        Me.grbEncabezado.Controls.Add(Me.pnlCI)
        Me.grbEncabezado.Controls.Add(Me.lblIdTipoCupon)
        Me.grbEncabezado.Controls.Add(Me.cbTipoCupon)
        Me.grbEncabezado.Controls.Add(Me.Label7)
        Me.grbEncabezado.Controls.Add(Me.Panel2)
        Me.grbEncabezado.Controls.Add(Me.txtTotalBultos)
        Me.grbEncabezado.Controls.Add(Me.Label2)
        Me.grbEncabezado.Controls.Add(Me.TxtIdProd)
        Me.grbEncabezado.Controls.Add(Me.TxtIdDocto)
        Me.grbEncabezado.Controls.Add(Me.Panel4)
        Me.grbEncabezado.Controls.Add(Me.TxtPzaxBulto)
        Me.grbEncabezado.Controls.Add(Me.Label8)
        Me.grbEncabezado.Controls.Add(Me.Panel3)
        Me.grbEncabezado.Controls.Add(Me.TxtTotalProducir)
        Me.grbEncabezado.Controls.Add(Me.Label6)
        Me.grbEncabezado.Controls.Add(Me.Panel1)
        Me.grbEncabezado.Controls.Add(Me.TxtCodigoProducto)
        Me.grbEncabezado.Controls.Add(Me.Label1)
        Me.grbEncabezado.Controls.Add(Me.btnFolio)
        Me.grbEncabezado.Controls.Add(Me.Panel11)
        Me.grbEncabezado.Controls.Add(Me.TxtNombreProducto)
        Me.grbEncabezado.Controls.Add(Me.Panel10)
        Me.grbEncabezado.Controls.Add(Me.TxtFolio)
        Me.grbEncabezado.Controls.Add(Me.Label5)
        Me.grbEncabezado.Controls.Add(Me.Label4)
        Me.grbEncabezado.Location = New System.Drawing.Point(217, 140)
        Me.grbEncabezado.Name = "grbEncabezado"
        Me.grbEncabezado.Size = New System.Drawing.Size(1134, 343)
        Me.grbEncabezado.TabIndex = 0
        Me.grbEncabezado.TabStop = False
        '
        'pnlCE
        '
        Me.pnlCE.Controls.Add(Me.txtIdProcesoCE)
        Me.pnlCE.Controls.Add(Me.Panel16)
        Me.pnlCE.Controls.Add(Me.txtDescripcionProcesoCE)
        Me.pnlCE.Controls.Add(Me.Label19)
        Me.pnlCE.Controls.Add(Me.txtCodigoProcesoCE)
        Me.pnlCE.Controls.Add(Me.btnProcesoCE)
        Me.pnlCE.Controls.Add(Me.Panel17)
        Me.pnlCE.Controls.Add(Me.Label20)
        Me.pnlCE.Controls.Add(Me.txtIdActExt)
        Me.pnlCE.Controls.Add(Me.Panel12)
        Me.pnlCE.Controls.Add(Me.txtDescActExt)
        Me.pnlCE.Controls.Add(Me.Label15)
        Me.pnlCE.Controls.Add(Me.txtCodActExt)
        Me.pnlCE.Controls.Add(Me.btnActExt)
        Me.pnlCE.Controls.Add(Me.Panel13)
        Me.pnlCE.Controls.Add(Me.Label16)
        Me.pnlCE.Location = New System.Drawing.Point(475, 182)
        Me.pnlCE.Name = "pnlCE"
        Me.pnlCE.Size = New System.Drawing.Size(492, 152)
        Me.pnlCE.TabIndex = 72
        Me.pnlCE.Visible = False
        '
        'txtIdProcesoCE
        '
        Me.txtIdProcesoCE.Location = New System.Drawing.Point(384, 3)
        Me.txtIdProcesoCE.Name = "txtIdProcesoCE"
        Me.txtIdProcesoCE.Size = New System.Drawing.Size(105, 20)
        Me.txtIdProcesoCE.TabIndex = 239
        Me.txtIdProcesoCE.Visible = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Location = New System.Drawing.Point(2, -5)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(322, 1)
        Me.Panel16.TabIndex = 2
        '
        'txtDescripcionProcesoCE
        '
        Me.txtDescripcionProcesoCE.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescripcionProcesoCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescripcionProcesoCE.Enabled = False
        Me.txtDescripcionProcesoCE.Location = New System.Drawing.Point(1, 47)
        Me.txtDescripcionProcesoCE.Name = "txtDescripcionProcesoCE"
        Me.txtDescripcionProcesoCE.Size = New System.Drawing.Size(316, 19)
        Me.txtDescripcionProcesoCE.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(83, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 13)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "Descripción"
        '
        'txtCodigoProcesoCE
        '
        Me.txtCodigoProcesoCE.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodigoProcesoCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodigoProcesoCE.Enabled = False
        Me.txtCodigoProcesoCE.Location = New System.Drawing.Point(1, 5)
        Me.txtCodigoProcesoCE.Name = "txtCodigoProcesoCE"
        Me.txtCodigoProcesoCE.Size = New System.Drawing.Size(78, 13)
        Me.txtCodigoProcesoCE.TabIndex = 0
        '
        'btnProcesoCE
        '
        Me.btnProcesoCE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnProcesoCE.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnProcesoCE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnProcesoCE.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProcesoCE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProcesoCE.Location = New System.Drawing.Point(928, 14)
        Me.btnProcesoCE.Name = "btnProcesoCE"
        Me.btnProcesoCE.Size = New System.Drawing.Size(461, 31)
        Me.btnProcesoCE.TabIndex = 47
        Me.btnProcesoCE.Text = "F3"
        Me.btnProcesoCE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProcesoCE.UseVisualStyleBackColor = False
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Location = New System.Drawing.Point(2, -2)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(322, 1)
        Me.Panel17.TabIndex = 51
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(2, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Cod. Proceso"
        '
        'txtIdActExt
        '
        Me.txtIdActExt.Location = New System.Drawing.Point(383, 49)
        Me.txtIdActExt.Name = "txtIdActExt"
        Me.txtIdActExt.Size = New System.Drawing.Size(104, 20)
        Me.txtIdActExt.TabIndex = 4
        Me.txtIdActExt.Visible = False
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Location = New System.Drawing.Point(804, 46)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(585, 1)
        Me.Panel12.TabIndex = 62
        '
        'txtDescActExt
        '
        Me.txtDescActExt.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescActExt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescActExt.Enabled = False
        Me.txtDescActExt.Location = New System.Drawing.Point(805, 64)
        Me.txtDescActExt.Name = "txtDescActExt"
        Me.txtDescActExt.Size = New System.Drawing.Size(580, 13)
        Me.txtDescActExt.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(803, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 13)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Descripción"
        '
        'txtCodActExt
        '
        Me.txtCodActExt.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodActExt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodActExt.Enabled = False
        Me.txtCodActExt.Location = New System.Drawing.Point(494, 69)
        Me.txtCodActExt.Name = "txtCodActExt"
        Me.txtCodActExt.Size = New System.Drawing.Size(308, 13)
        Me.txtCodActExt.TabIndex = 8
        '
        'btnActExt
        '
        Me.btnActExt.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnActExt.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnActExt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnActExt.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnActExt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActExt.Location = New System.Drawing.Point(928, 116)
        Me.btnActExt.Name = "btnActExt"
        Me.btnActExt.Size = New System.Drawing.Size(461, 31)
        Me.btnActExt.TabIndex = 47
        Me.btnActExt.Text = "F3"
        Me.btnActExt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActExt.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Location = New System.Drawing.Point(495, 15)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(433, 1)
        Me.Panel13.TabIndex = 16
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(803, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Cod. Act extra"
        '
        'pnlCI
        '
        Me.pnlCI.Controls.Add(Me.txtIdActividad)
        Me.pnlCI.Controls.Add(Me.txtIdProceso)
        Me.pnlCI.Controls.Add(Me.txtCodActividad)
        Me.pnlCI.Controls.Add(Me.btnActividad)
        Me.pnlCI.Controls.Add(Me.Panel9)
        Me.pnlCI.Controls.Add(Me.Label14)
        Me.pnlCI.Controls.Add(Me.txtCodProceso)
        Me.pnlCI.Controls.Add(Me.txtIdTiempoImp)
        Me.pnlCI.Controls.Add(Me.btnProceso)
        Me.pnlCI.Controls.Add(Me.Panel15)
        Me.pnlCI.Controls.Add(Me.Label18)
        Me.pnlCI.Controls.Add(Me.Label10)
        Me.pnlCI.Controls.Add(Me.Panel5)
        Me.pnlCI.Controls.Add(Me.txtCodTiempoImp)
        Me.pnlCI.Controls.Add(Me.btnTiempoImp)
        Me.pnlCI.Controls.Add(Me.Panel6)
        Me.pnlCI.Controls.Add(Me.Panel7)
        Me.pnlCI.Controls.Add(Me.txtNoCupones)
        Me.pnlCI.Controls.Add(Me.Label13)
        Me.pnlCI.Controls.Add(Me.Label12)
        Me.pnlCI.Controls.Add(Me.txtMinutosImp)
        Me.pnlCI.Location = New System.Drawing.Point(215, 181)
        Me.pnlCI.Name = "pnlCI"
        Me.pnlCI.Size = New System.Drawing.Size(490, 153)
        Me.pnlCI.TabIndex = 17
        '
        'txtIdActividad
        '
        Me.txtIdActividad.Location = New System.Drawing.Point(1139, 3)
        Me.txtIdActividad.Name = "txtIdActividad"
        Me.txtIdActividad.Size = New System.Drawing.Size(31, 20)
        Me.txtIdActividad.TabIndex = 71
        Me.txtIdActividad.Visible = False
        '
        'txtIdProceso
        '
        Me.txtIdProceso.Location = New System.Drawing.Point(119, 3)
        Me.txtIdProceso.Name = "txtIdProceso"
        Me.txtIdProceso.Size = New System.Drawing.Size(67, 20)
        Me.txtIdProceso.TabIndex = 45
        Me.txtIdProceso.Visible = False
        '
        'txtCodActividad
        '
        Me.txtCodActividad.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodActividad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodActividad.Enabled = False
        Me.txtCodActividad.Location = New System.Drawing.Point(496, 71)
        Me.txtCodActividad.Name = "txtCodActividad"
        Me.txtCodActividad.Size = New System.Drawing.Size(634, 13)
        Me.txtCodActividad.TabIndex = 69
        '
        'btnActividad
        '
        Me.btnActividad.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnActividad.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnActividad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnActividad.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnActividad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActividad.Location = New System.Drawing.Point(1131, 118)
        Me.btnActividad.Name = "btnActividad"
        Me.btnActividad.Size = New System.Drawing.Size(339, 31)
        Me.btnActividad.TabIndex = 72
        Me.btnActividad.Text = "F3"
        Me.btnActividad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnActividad.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(497, 48)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(634, 1)
        Me.Panel9.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(833, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 13)
        Me.Label14.TabIndex = 70
        Me.Label14.Text = "Cod. Actividad"
        '
        'txtCodProceso
        '
        Me.txtCodProceso.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodProceso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodProceso.Enabled = False
        Me.txtCodProceso.Location = New System.Drawing.Point(395, 91)
        Me.txtCodProceso.Name = "txtCodProceso"
        Me.txtCodProceso.Size = New System.Drawing.Size(93, 13)
        Me.txtCodProceso.TabIndex = 64
        '
        'txtIdTiempoImp
        '
        Me.txtIdTiempoImp.Location = New System.Drawing.Point(19, 129)
        Me.txtIdTiempoImp.Name = "txtIdTiempoImp"
        Me.txtIdTiempoImp.Size = New System.Drawing.Size(59, 20)
        Me.txtIdTiempoImp.TabIndex = 43
        Me.txtIdTiempoImp.Visible = False
        '
        'btnProceso
        '
        Me.btnProceso.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnProceso.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnProceso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnProceso.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnProceso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProceso.Location = New System.Drawing.Point(345, 14)
        Me.btnProceso.Name = "btnProceso"
        Me.btnProceso.Size = New System.Drawing.Size(143, 31)
        Me.btnProceso.TabIndex = 336
        Me.btnProceso.Text = "F3"
        Me.btnProceso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnProceso.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Location = New System.Drawing.Point(90, 11)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(397, 1)
        Me.Panel15.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(95, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Cod. Proceso"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(89, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "No. Cupones"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(810, 11)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(322, 1)
        Me.Panel5.TabIndex = 33
        '
        'txtCodTiempoImp
        '
        Me.txtCodTiempoImp.BackColor = System.Drawing.SystemColors.Control
        Me.txtCodTiempoImp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCodTiempoImp.Enabled = False
        Me.txtCodTiempoImp.Location = New System.Drawing.Point(90, 47)
        Me.txtCodTiempoImp.Name = "txtCodTiempoImp"
        Me.txtCodTiempoImp.Size = New System.Drawing.Size(397, 14)
        Me.txtCodTiempoImp.TabIndex = 59
        '
        'btnTiempoImp
        '
        Me.btnTiempoImp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnTiempoImp.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnTiempoImp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnTiempoImp.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnTiempoImp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTiempoImp.Location = New System.Drawing.Point(1131, 14)
        Me.btnTiempoImp.Name = "btnTiempoImp"
        Me.btnTiempoImp.Size = New System.Drawing.Size(339, 31)
        Me.btnTiempoImp.TabIndex = 55
        Me.btnTiempoImp.Text = "F3"
        Me.btnTiempoImp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTiempoImp.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(85, 122)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(324, 1)
        Me.Panel6.TabIndex = 19
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(88, 66)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(321, 49)
        Me.Panel7.TabIndex = 24
        '
        'txtNoCupones
        '
        Me.txtNoCupones.BackColor = System.Drawing.SystemColors.Control
        Me.txtNoCupones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNoCupones.Location = New System.Drawing.Point(106, 91)
        Me.txtNoCupones.Name = "txtNoCupones"
        Me.txtNoCupones.Size = New System.Drawing.Size(296, 19)
        Me.txtNoCupones.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(90, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "No. Minutos"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(810, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "Cod. Tiempo imp"
        '
        'txtMinutosImp
        '
        Me.txtMinutosImp.BackColor = System.Drawing.SystemColors.Control
        Me.txtMinutosImp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMinutosImp.Location = New System.Drawing.Point(90, 134)
        Me.txtMinutosImp.Name = "txtMinutosImp"
        Me.txtMinutosImp.Size = New System.Drawing.Size(321, 16)
        Me.txtMinutosImp.TabIndex = 48
        '
        'lblIdTipoCupon
        '
        Me.lblIdTipoCupon.AutoSize = True
        Me.lblIdTipoCupon.Location = New System.Drawing.Point(513, 12)
        Me.lblIdTipoCupon.Name = "lblIdTipoCupon"
        Me.lblIdTipoCupon.Size = New System.Drawing.Size(40, 13)
        Me.lblIdTipoCupon.TabIndex = 66
        Me.lblIdTipoCupon.Text = "Label10"
        Me.lblIdTipoCupon.Visible = False
        '
        'cbTipoCupon
        '
        Me.cbTipoCupon.FormattingEnabled = True
        Me.cbTipoCupon.Location = New System.Drawing.Point(948, 8)
        Me.cbTipoCupon.Name = "cbTipoCupon"
        Me.cbTipoCupon.Size = New System.Drawing.Size(176, 21)
        Me.cbTipoCupon.TabIndex = 65
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(947, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Tipo de cupón:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(619, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(186, 1)
        Me.Panel2.TabIndex = 56
        '
        'txtTotalBultos
        '
        Me.txtTotalBultos.BackColor = System.Drawing.SystemColors.Control
        Me.txtTotalBultos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotalBultos.Enabled = False
        Me.txtTotalBultos.Location = New System.Drawing.Point(620, 45)
        Me.txtTotalBultos.Name = "txtTotalBultos"
        Me.txtTotalBultos.Size = New System.Drawing.Size(184, 13)
        Me.txtTotalBultos.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(625, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Total bultos"
        '
        'TxtIdProd
        '
        Me.TxtIdProd.Location = New System.Drawing.Point(234, 67)
        Me.TxtIdProd.Name = "TxtIdProd"
        Me.TxtIdProd.Size = New System.Drawing.Size(82, 20)
        Me.TxtIdProd.TabIndex = 57
        Me.TxtIdProd.Visible = False
        '
        'TxtIdDocto
        '
        Me.TxtIdDocto.Location = New System.Drawing.Point(345, 19)
        Me.TxtIdDocto.Name = "TxtIdDocto"
        Me.TxtIdDocto.Size = New System.Drawing.Size(73, 20)
        Me.TxtIdDocto.TabIndex = 45
        Me.TxtIdDocto.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(336, 44)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(88, 1)
        Me.Panel4.TabIndex = 83
        '
        'TxtPzaxBulto
        '
        Me.TxtPzaxBulto.BackColor = System.Drawing.SystemColors.Control
        Me.TxtPzaxBulto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPzaxBulto.Location = New System.Drawing.Point(337, 70)
        Me.TxtPzaxBulto.Name = "TxtPzaxBulto"
        Me.TxtPzaxBulto.Size = New System.Drawing.Size(86, 13)
        Me.TxtPzaxBulto.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(335, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Piezas x bulto"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(1080, 84)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(50, 1)
        Me.Panel3.TabIndex = 81
        '
        'TxtTotalProducir
        '
        Me.TxtTotalProducir.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTotalProducir.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTotalProducir.Enabled = False
        Me.TxtTotalProducir.Location = New System.Drawing.Point(999, 109)
        Me.TxtTotalProducir.Name = "TxtTotalProducir"
        Me.TxtTotalProducir.Size = New System.Drawing.Size(125, 13)
        Me.TxtTotalProducir.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(998, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Total a producir"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(217, 108)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(111, 1)
        Me.Panel1.TabIndex = 67
        '
        'TxtCodigoProducto
        '
        Me.TxtCodigoProducto.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCodigoProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCodigoProducto.Enabled = False
        Me.TxtCodigoProducto.Location = New System.Drawing.Point(217, 132)
        Me.TxtCodigoProducto.Name = "TxtCodigoProducto"
        Me.TxtCodigoProducto.Size = New System.Drawing.Size(108, 13)
        Me.TxtCodigoProducto.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(216, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Código producto"
        '
        'btnFolio
        '
        Me.btnFolio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFolio.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFolio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFolio.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolio.Location = New System.Drawing.Point(17, 14)
        Me.btnFolio.Name = "btnFolio"
        Me.btnFolio.Size = New System.Drawing.Size(163, 30)
        Me.btnFolio.TabIndex = 1
        Me.btnFolio.Text = "F3"
        Me.btnFolio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolio.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Location = New System.Drawing.Point(336, 108)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(655, 1)
        Me.Panel11.TabIndex = 79
        '
        'TxtNombreProducto
        '
        Me.TxtNombreProducto.BackColor = System.Drawing.SystemColors.Control
        Me.TxtNombreProducto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtNombreProducto.Enabled = False
        Me.TxtNombreProducto.Location = New System.Drawing.Point(339, 132)
        Me.TxtNombreProducto.Name = "TxtNombreProducto"
        Me.TxtNombreProducto.Size = New System.Drawing.Size(622, 13)
        Me.TxtNombreProducto.TabIndex = 9
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(17, 43)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(312, 1)
        Me.Panel10.TabIndex = 76
        '
        'TxtFolio
        '
        Me.TxtFolio.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFolio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtFolio.Enabled = False
        Me.TxtFolio.Location = New System.Drawing.Point(136, 67)
        Me.TxtFolio.Name = "TxtFolio"
        Me.TxtFolio.Size = New System.Drawing.Size(193, 19)
        Me.TxtFolio.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(216, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Nombre producto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(18, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Folio OP/P"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsbNuevo, Me.ToolStripSeparator1, Me.tsbEliminar, Me.tsbCancelar, Me.tsbGuardar, Me.tsbPrint, Me.ToolStripSeparator2, Me.TsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1513, 25)
        Me.ToolStrip1.TabIndex = 108
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TsbNuevo
        '
        Me.TsbNuevo.Image = My.Resources.Resources.nuevo1
        Me.TsbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbNuevo.Name = "TsbNuevo"
        Me.TsbNuevo.Size = New System.Drawing.Size(64, 22)
        Me.TsbNuevo.Text = "Nuevo"
        Me.TsbNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TsbNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.eliminar2
        Me.tsbEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(73, 22)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbEliminar.Visible = False
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.cancelar
        Me.tsbCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(76, 22)
        Me.tsbCancelar.Text = "Cancelar"
        Me.tsbCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbCancelar.ToolTipText = "Cancelar"
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Image = My.Resources.Resources.guardar1
        Me.tsbGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Size = New System.Drawing.Size(65, 22)
        Me.tsbGuardar.Text = "Guardar"
        Me.tsbGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.print2
        Me.tsbPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(64, 22)
        Me.tsbPrint.Text = "Imprimir"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TsbSalir
        '
        Me.TsbSalir.Image = My.Resources.Resources.salir
        Me.TsbSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbSalir.Name = "TsbSalir"
        Me.TsbSalir.Size = New System.Drawing.Size(57, 22)
        Me.TsbSalir.Text = "  Salir "
        Me.TsbSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TsbSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'pnlMsg
        '
        Me.pnlMsg.BackColor = System.Drawing.Color.Transparent
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Location = New System.Drawing.Point(1401, 37)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(328, 26)
        Me.pnlMsg.TabIndex = 53
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMensajes.Image = My.Resources.Resources.loading
        Me.picMensajes.Location = New System.Drawing.Point(0, 2)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(22, 20)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMensajes.TabIndex = 6
        Me.picMensajes.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Tomato
        Me.LblInfo.Location = New System.Drawing.Point(18, 7)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(1, 16)
        Me.LblInfo.TabIndex = 5
        Me.LblInfo.Text = " "
        '
        'grbDetalle
        '
        Me.grbDetalle.Controls.Add(Me.pnlEtiqueta)
        Me.grbDetalle.Controls.Add(Me.Label3)
        Me.grbDetalle.Controls.Add(Me.cmbColumnas)
        Me.grbDetalle.Controls.Add(Me.txtFiltro)
        Me.grbDetalle.Controls.Add(Me.DgvCupones)
        Me.grbDetalle.Controls.Add(Me.Panel8)
        Me.grbDetalle.Location = New System.Drawing.Point(212, 479)
        Me.grbDetalle.Name = "grbDetalle"
        Me.grbDetalle.Size = New System.Drawing.Size(1138, 418)
        Me.grbDetalle.TabIndex = 54
        Me.grbDetalle.TabStop = False
        '
        'pnlEtiqueta
        '
        Me.pnlEtiqueta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlEtiqueta.BackColor = System.Drawing.Color.White
        Me.pnlEtiqueta.Controls.Add(Me.lblCol11)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol10)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol8)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol9)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol6)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol5)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol7)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol4)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol3)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol2)
        Me.pnlEtiqueta.Controls.Add(Me.lblCol1)
        Me.pnlEtiqueta.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.pnlEtiqueta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pnlEtiqueta.Location = New System.Drawing.Point(409, 7)
        Me.pnlEtiqueta.MaximumSize = New System.Drawing.Size(880, 60)
        Me.pnlEtiqueta.MinimumSize = New System.Drawing.Size(511, 76)
        Me.pnlEtiqueta.Name = "pnlEtiqueta"
        Me.pnlEtiqueta.Size = New System.Drawing.Size(727, 76)
        Me.pnlEtiqueta.TabIndex = 39
        '
        'lblCol11
        '
        Me.lblCol11.AutoSize = True
        Me.lblCol11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol11.Location = New System.Drawing.Point(547, 28)
        Me.lblCol11.Name = "lblCol11"
        Me.lblCol11.Size = New System.Drawing.Size(52, 12)
        Me.lblCol11.TabIndex = 10
        Me.lblCol11.Text = "lblCol11"
        '
        'lblCol10
        '
        Me.lblCol10.AutoSize = True
        Me.lblCol10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol10.Location = New System.Drawing.Point(182, 53)
        Me.lblCol10.Name = "lblCol10"
        Me.lblCol10.Size = New System.Drawing.Size(52, 12)
        Me.lblCol10.TabIndex = 9
        Me.lblCol10.Text = "lblCol10"
        '
        'lblCol8
        '
        Me.lblCol8.AutoSize = True
        Me.lblCol8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol8.Location = New System.Drawing.Point(335, 0)
        Me.lblCol8.Name = "lblCol8"
        Me.lblCol8.Size = New System.Drawing.Size(41, 12)
        Me.lblCol8.TabIndex = 7
        Me.lblCol8.Text = "lblCol8"
        '
        'lblCol9
        '
        Me.lblCol9.AutoSize = True
        Me.lblCol9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol9.Location = New System.Drawing.Point(106, 46)
        Me.lblCol9.Name = "lblCol9"
        Me.lblCol9.Size = New System.Drawing.Size(41, 12)
        Me.lblCol9.TabIndex = 4
        Me.lblCol9.Text = "lblCol9"
        '
        'lblCol6
        '
        Me.lblCol6.AutoSize = True
        Me.lblCol6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol6.Location = New System.Drawing.Point(262, 8)
        Me.lblCol6.Name = "lblCol6"
        Me.lblCol6.Size = New System.Drawing.Size(41, 12)
        Me.lblCol6.TabIndex = 2
        Me.lblCol6.Text = "lblCol6"
        '
        'lblCol5
        '
        Me.lblCol5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol5.Location = New System.Drawing.Point(3, 15)
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.Size = New System.Drawing.Size(98, 12)
        Me.lblCol5.TabIndex = 1
        Me.lblCol5.Text = "lblCol5"
        '
        'lblCol7
        '
        Me.lblCol7.AutoSize = True
        Me.lblCol7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol7.Location = New System.Drawing.Point(302, 19)
        Me.lblCol7.Name = "lblCol7"
        Me.lblCol7.Size = New System.Drawing.Size(38, 12)
        Me.lblCol7.TabIndex = 1
        Me.lblCol7.Text = "lblCol7"
        '
        'lblCol4
        '
        Me.lblCol4.AutoSize = True
        Me.lblCol4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol4.Location = New System.Drawing.Point(170, 9)
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.Size = New System.Drawing.Size(41, 12)
        Me.lblCol4.TabIndex = 6
        Me.lblCol4.Text = "lblCol4"
        '
        'lblCol3
        '
        Me.lblCol3.AutoSize = True
        Me.lblCol3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol3.Location = New System.Drawing.Point(8, 38)
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.Size = New System.Drawing.Size(41, 12)
        Me.lblCol3.TabIndex = 0
        Me.lblCol3.Text = "lblCol3"
        '
        'lblCol2
        '
        Me.lblCol2.AutoSize = True
        Me.lblCol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol2.Location = New System.Drawing.Point(318, 50)
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.Size = New System.Drawing.Size(41, 12)
        Me.lblCol2.TabIndex = 0
        Me.lblCol2.Text = "lblCol2"
        '
        'lblCol1
        '
        Me.lblCol1.AutoSize = True
        Me.lblCol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol1.Location = New System.Drawing.Point(320, 3)
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.Size = New System.Drawing.Size(41, 12)
        Me.lblCol1.TabIndex = 0
        Me.lblCol1.Text = "lblCol1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(729, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Filtrar por:"
        '
        'cmbColumnas
        '
        Me.cmbColumnas.FormattingEnabled = True
        Me.cmbColumnas.Location = New System.Drawing.Point(855, 19)
        Me.cmbColumnas.Name = "cmbColumnas"
        Me.cmbColumnas.Size = New System.Drawing.Size(264, 21)
        Me.cmbColumnas.TabIndex = 36
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(729, 45)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(390, 20)
        Me.txtFiltro.TabIndex = 37
        '
        'DgvCupones
        '
        Me.DgvCupones.AllowUserToAddRows = False
        Me.DgvCupones.AllowUserToDeleteRows = False
        Me.DgvCupones.AllowUserToResizeRows = False
        Me.DgvCupones.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvCupones.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvCupones.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvCupones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvCupones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cod_barra, Me.cod_proc, Me.nombre_proc, Me.cod_act, Me.id_act, Me.nombre_act, Me.num_bulto, Me.num_piezas, Me.impreso, Me.id_cupon, Me.tipo_cupon, Me.id_proceso, Me.id_conimp, Me.idCupon1, Me.cCantImp})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvCupones.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvCupones.Location = New System.Drawing.Point(6, 71)
        Me.DgvCupones.Name = "DgvCupones"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvCupones.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvCupones.RowHeadersVisible = False
        Me.DgvCupones.RowHeadersWidth = 30
        Me.DgvCupones.Size = New System.Drawing.Size(1113, 338)
        Me.DgvCupones.TabIndex = 79
        '
        'cod_barra
        '
        Me.cod_barra.DataPropertyName = "cod_barra"
        Me.cod_barra.HeaderText = "Código de Barras"
        Me.cod_barra.Name = "cod_barra"
        Me.cod_barra.ReadOnly = True
        Me.cod_barra.Width = 75
        '
        'cod_proc
        '
        Me.cod_proc.DataPropertyName = "cod_proc"
        Me.cod_proc.HeaderText = "Código del Proceso"
        Me.cod_proc.Name = "cod_proc"
        Me.cod_proc.ReadOnly = True
        Me.cod_proc.Width = 75
        '
        'nombre_proc
        '
        Me.nombre_proc.DataPropertyName = "nombre_proc"
        Me.nombre_proc.HeaderText = "Nombre del Porceso"
        Me.nombre_proc.Name = "nombre_proc"
        Me.nombre_proc.ReadOnly = True
        Me.nombre_proc.Width = 90
        '
        'cod_act
        '
        Me.cod_act.DataPropertyName = "cod_act"
        Me.cod_act.HeaderText = "Código de Actividad"
        Me.cod_act.Name = "cod_act"
        Me.cod_act.ReadOnly = True
        Me.cod_act.Width = 75
        '
        'id_act
        '
        Me.id_act.DataPropertyName = "id_act"
        Me.id_act.HeaderText = "id_act"
        Me.id_act.Name = "id_act"
        Me.id_act.Visible = False
        '
        'nombre_act
        '
        Me.nombre_act.DataPropertyName = "nombre_act"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.nombre_act.DefaultCellStyle = DataGridViewCellStyle4
        Me.nombre_act.HeaderText = "Nombre de Actividad"
        Me.nombre_act.Name = "nombre_act"
        Me.nombre_act.ReadOnly = True
        Me.nombre_act.Width = 90
        '
        'num_bulto
        '
        Me.num_bulto.DataPropertyName = "num_bulto"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.num_bulto.DefaultCellStyle = DataGridViewCellStyle5
        Me.num_bulto.HeaderText = "Número de Bulto"
        Me.num_bulto.Name = "num_bulto"
        Me.num_bulto.Width = 90
        '
        'num_piezas
        '
        Me.num_piezas.DataPropertyName = "num_piezas"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.num_piezas.DefaultCellStyle = DataGridViewCellStyle6
        Me.num_piezas.HeaderText = "Piezas por Bulto"
        Me.num_piezas.Name = "num_piezas"
        Me.num_piezas.ReadOnly = True
        Me.num_piezas.Width = 90
        '
        'impreso
        '
        Me.impreso.DataPropertyName = "impreso"
        Me.impreso.HeaderText = "Impreso"
        Me.impreso.Name = "impreso"
        Me.impreso.ReadOnly = True
        Me.impreso.Width = 60
        '
        'id_cupon
        '
        Me.id_cupon.DataPropertyName = "id_cupon"
        Me.id_cupon.HeaderText = "id_cupon"
        Me.id_cupon.Name = "id_cupon"
        Me.id_cupon.Visible = False
        '
        'tipo_cupon
        '
        Me.tipo_cupon.DataPropertyName = "tipo_cupon"
        Me.tipo_cupon.HeaderText = "Tipo Cupón"
        Me.tipo_cupon.Name = "tipo_cupon"
        Me.tipo_cupon.Width = 100
        '
        'id_proceso
        '
        Me.id_proceso.DataPropertyName = "id_proceso"
        Me.id_proceso.HeaderText = "id_proceso"
        Me.id_proceso.Name = "id_proceso"
        Me.id_proceso.Visible = False
        '
        'id_conimp
        '
        Me.id_conimp.DataPropertyName = "id_conimp"
        Me.id_conimp.HeaderText = "id_conimp"
        Me.id_conimp.Name = "id_conimp"
        Me.id_conimp.Visible = False
        '
        'idCupon1
        '
        Me.idCupon1.DataPropertyName = "idCupon1"
        Me.idCupon1.HeaderText = "IdCupon"
        Me.idCupon1.Name = "idCupon1"
        Me.idCupon1.Visible = False
        '
        'cCantImp
        '
        Me.cCantImp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.cCantImp.DataPropertyName = "Min_CI"
        Me.cCantImp.HeaderText = "Min_Imp"
        Me.cCantImp.Name = "cCantImp"
        '
        'Panel8
        '
        Me.Panel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel8.BackgroundImage = CType(resources.GetObject("Panel8.BackgroundImage"), System.Drawing.Image)
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Location = New System.Drawing.Point(9, 6)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1115, 58)
        Me.Panel8.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label9.Location = New System.Drawing.Point(7, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Detalle de Cupones"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(537, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "Acceso"
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPwd.Location = New System.Drawing.Point(618, 90)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(140, 20)
        Me.txtPwd.TabIndex = 79
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = False
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'lblDescripcion
        '
        Me.lblDescripcion.AutoSize = True
        Me.lblDescripcion.BackColor = System.Drawing.Color.Transparent
        Me.lblDescripcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescripcion.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDescripcion.Location = New System.Drawing.Point(558, 71)
        Me.lblDescripcion.Name = "lblDescripcion"
        Me.lblDescripcion.Size = New System.Drawing.Size(230, 20)
        Me.lblDescripcion.TabIndex = 38
        Me.lblDescripcion.Text = "Captura de "
        '
        'lblNombreCupon
        '
        Me.lblNombreCupon.AutoSize = True
        Me.lblNombreCupon.BackColor = System.Drawing.Color.Transparent
        Me.lblNombreCupon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombreCupon.ForeColor = System.Drawing.Color.Red
        Me.lblNombreCupon.Location = New System.Drawing.Point(794, 71)
        Me.lblNombreCupon.Name = "lblNombreCupon"
        Me.lblNombreCupon.Size = New System.Drawing.Size(160, 20)
        Me.lblNombreCupon.TabIndex = 39
        Me.lblNombreCupon.Text = "Cupon"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "cod_barra"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Código de Barras"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 105
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "cod_proc"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Código del Proceso"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 84
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "nombre_proc"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nombre del Porceso"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 68
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "cod_act"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Código de Actividad"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 105
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "nombre_act"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nombre de Actividad"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 69
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "num_bulto"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn6.HeaderText = "Numero de Bulto"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 92
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "num_piezas"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn7.HeaderText = "Piezas por Bulto"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 103
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "impreso"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn8.HeaderText = "Impreso"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "tipo_cupon"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tipo Cupón"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "id_cupon"
        Me.DataGridViewTextBoxColumn10.HeaderText = "id_cupon"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "tipo_cupon"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tipo Cupón"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "id_proceso"
        Me.DataGridViewTextBoxColumn12.HeaderText = "id_proceso"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "id_conimp"
        Me.DataGridViewTextBoxColumn13.HeaderText = "id_conimp"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'lblEdicion
        '
        Me.lblEdicion.AutoSize = True
        Me.lblEdicion.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdicion.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblEdicion.Location = New System.Drawing.Point(951, 314)
        Me.lblEdicion.Name = "lblEdicion"
        Me.lblEdicion.Size = New System.Drawing.Size(30, 25)
        Me.lblEdicion.TabIndex = 219
        Me.lblEdicion.Text = "#"
        Me.lblEdicion.Visible = False
        '
        'btnImprimirPartida
        '
        Me.btnImprimirPartida.Location = New System.Drawing.Point(210, 128)
        Me.btnImprimirPartida.Name = "btnImprimirPartida"
        Me.btnImprimirPartida.Size = New System.Drawing.Size(203, 34)
        Me.btnImprimirPartida.TabIndex = 249
        Me.btnImprimirPartida.Text = "Imprimir partida"
        Me.btnImprimirPartida.UseVisualStyleBackColor = True
        '
        'btnCancelarPartida
        '
        Me.btnCancelarPartida.Location = New System.Drawing.Point(420, 127)
        Me.btnCancelarPartida.Name = "btnCancelarPartida"
        Me.btnCancelarPartida.Size = New System.Drawing.Size(147, 37)
        Me.btnCancelarPartida.TabIndex = 250
        Me.btnCancelarPartida.Text = "Cancelar partida"
        Me.btnCancelarPartida.UseVisualStyleBackColor = True
        '
        'rbImpLineal
        '
        Me.rbImpLineal.AutoSize = True
        Me.rbImpLineal.Checked = True
        Me.rbImpLineal.Location = New System.Drawing.Point(214, 490)
        Me.rbImpLineal.Name = "rbImpLineal"
        Me.rbImpLineal.Size = New System.Drawing.Size(106, 17)
        Me.rbImpLineal.TabIndex = 269
        Me.rbImpLineal.TabStop = True
        Me.rbImpLineal.Text = "Impresión lineal"
        Me.rbImpLineal.UseVisualStyleBackColor = True
        '
        'rbImpPlantilla
        '
        Me.rbImpPlantilla.AutoSize = True
        Me.rbImpPlantilla.Location = New System.Drawing.Point(1062, 432)
        Me.rbImpPlantilla.Name = "rbImpPlantilla"
        Me.rbImpPlantilla.Size = New System.Drawing.Size(155, 17)
        Me.rbImpPlantilla.TabIndex = 270
        Me.rbImpPlantilla.Text = "Impresión en plantilla"
        Me.rbImpPlantilla.UseVisualStyleBackColor = True
        '
        'FrmIng22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1733, 909)
        Me.Controls.Add(Me.rbImpPlantilla)
        Me.Controls.Add(Me.rbImpLineal)
        Me.Controls.Add(Me.btnCancelarPartida)
        Me.Controls.Add(Me.btnImprimirPartida)
        Me.Controls.Add(Me.lblEdicion)
        Me.Controls.Add(Me.lblDescripcion)
        Me.Controls.Add(Me.lblNombreCupon)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.grbDetalle)
        Me.Controls.Add(Me.grbEncabezado)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmIng22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmIng22"
        Me.grbEncabezado.ResumeLayout(False)
        Me.grbEncabezado.PerformLayout()
        Me.pnlCE.ResumeLayout(False)
        Me.pnlCE.PerformLayout()
        Me.pnlCI.ResumeLayout(False)
        Me.pnlCI.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDetalle.ResumeLayout(False)
        Me.grbDetalle.PerformLayout()
        Me.pnlEtiqueta.ResumeLayout(False)
        Me.pnlEtiqueta.PerformLayout()
        CType(Me.DgvCupones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
