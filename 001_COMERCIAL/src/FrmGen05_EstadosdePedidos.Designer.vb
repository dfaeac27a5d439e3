Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen05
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
        Me.dgvReporte = New System.Windows.Forms.DataGridView()
        Me.CFOLIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCODIGOC01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CRAZONSO01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CCODIGOP01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CNOMBREP01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DEPTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clave = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CIMPORTE01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CFECHAEX01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUNIDADES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CUNIDADE03 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctotalun01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cunidade01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dtpFFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rdoFVentas = New System.Windows.Forms.RadioButton()
        Me.rdoFPlaneacion = New System.Windows.Forms.RadioButton()
        Me.rdoFTesoreria = New System.Windows.Forms.RadioButton()
        Me.rdoFEmbarques = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.dgvRepFolio = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tstConsultar = New System.Windows.Forms.ToolStripButton()
        Me.tstExportar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.picMensajes = New System.Windows.Forms.PictureBox()
        Me.lblMensajes = New System.Windows.Forms.Label()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.MTBM = New System.Windows.Forms.MaskedTextBox()
        Me.txtEdoA = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtdepto = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rbNF = New System.Windows.Forms.RadioButton()
        Me.rbDA = New System.Windows.Forms.RadioButton()
        Me.MTBE = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUS = New System.Windows.Forms.TextBox()
        Me.txtUP = New System.Windows.Forms.TextBox()
        Me.txtUE = New System.Windows.Forms.TextBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.txtFFolio = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnFolio = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRepFolio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMenu.SuspendLayout()
        Me.tstMenu.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvReporte
        '
        Me.dgvReporte.AllowUserToAddRows = False
        Me.dgvReporte.AllowUserToDeleteRows = False
        Me.dgvReporte.AllowUserToResizeColumns = False
        Me.dgvReporte.AllowUserToResizeRows = False
        Me.dgvReporte.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvReporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReporte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvReporte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReporte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CFOLIO, Me.CCODIGOC01, Me.CRAZONSO01, Me.CCODIGOP01, Me.CNOMBREP01, Me.DEPTO, Me.clave, Me.FECHA, Me.CIMPORTE01, Me.CFECHAEX01, Me.CUNIDADES, Me.CUNIDADE03, Me.ctotalun01, Me.cunidade01})
        Me.dgvReporte.Location = New System.Drawing.Point(2, 125)
        Me.dgvReporte.Name = "dgvReporte"
        Me.dgvReporte.ReadOnly = True
        Me.dgvReporte.RowHeadersVisible = False
        Me.dgvReporte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReporte.Size = New System.Drawing.Size(1420, 449)
        Me.dgvReporte.StandardTab = True
        Me.dgvReporte.TabIndex = 12
        '
        'CFOLIO
        '
        Me.CFOLIO.DataPropertyName = "CFOLIO"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = "0"
        Me.CFOLIO.DefaultCellStyle = DataGridViewCellStyle2
        Me.CFOLIO.HeaderText = "Folio"
        Me.CFOLIO.Name = "CFOLIO"
        Me.CFOLIO.ReadOnly = True
        Me.CFOLIO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CFOLIO.Width = 70
        '
        'CCODIGOC01
        '
        Me.CCODIGOC01.DataPropertyName = "CCODIGOC01"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CCODIGOC01.DefaultCellStyle = DataGridViewCellStyle3
        Me.CCODIGOC01.HeaderText = "Codigo Cliente"
        Me.CCODIGOC01.Name = "CCODIGOC01"
        Me.CCODIGOC01.ReadOnly = True
        Me.CCODIGOC01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CCODIGOC01.Width = 120
        '
        'CRAZONSO01
        '
        Me.CRAZONSO01.DataPropertyName = "CRAZONSO01"
        Me.CRAZONSO01.HeaderText = "Cliente"
        Me.CRAZONSO01.Name = "CRAZONSO01"
        Me.CRAZONSO01.ReadOnly = True
        Me.CRAZONSO01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CRAZONSO01.Width = 180
        '
        'CCODIGOP01
        '
        Me.CCODIGOP01.DataPropertyName = "CCODIGOP01"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CCODIGOP01.DefaultCellStyle = DataGridViewCellStyle4
        Me.CCODIGOP01.HeaderText = "Codigo Producto"
        Me.CCODIGOP01.Name = "CCODIGOP01"
        Me.CCODIGOP01.ReadOnly = True
        Me.CCODIGOP01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CCODIGOP01.Width = 70
        '
        'CNOMBREP01
        '
        Me.CNOMBREP01.DataPropertyName = "CNOMBREP01"
        Me.CNOMBREP01.HeaderText = "Producto"
        Me.CNOMBREP01.Name = "CNOMBREP01"
        Me.CNOMBREP01.ReadOnly = True
        Me.CNOMBREP01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CNOMBREP01.Width = 150
        '
        'DEPTO
        '
        Me.DEPTO.DataPropertyName = "DEPTO"
        Me.DEPTO.HeaderText = "Departamento"
        Me.DEPTO.Name = "DEPTO"
        Me.DEPTO.ReadOnly = True
        Me.DEPTO.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DEPTO.Visible = False
        Me.DEPTO.Width = 130
        '
        'clave
        '
        Me.clave.DataPropertyName = "clave"
        Me.clave.HeaderText = "Edo. Actual"
        Me.clave.Name = "clave"
        Me.clave.ReadOnly = True
        Me.clave.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.clave.Visible = False
        '
        'FECHA
        '
        Me.FECHA.DataPropertyName = "FECHA"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FECHA.DefaultCellStyle = DataGridViewCellStyle5
        Me.FECHA.HeaderText = "Fecha Mov."
        Me.FECHA.Name = "FECHA"
        Me.FECHA.ReadOnly = True
        Me.FECHA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FECHA.Visible = False
        '
        'CIMPORTE01
        '
        Me.CIMPORTE01.DataPropertyName = "CIMPORTE01"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CIMPORTE01.DefaultCellStyle = DataGridViewCellStyle6
        Me.CIMPORTE01.HeaderText = "Uds Emp"
        Me.CIMPORTE01.Name = "CIMPORTE01"
        Me.CIMPORTE01.ReadOnly = True
        Me.CIMPORTE01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CIMPORTE01.Visible = False
        Me.CIMPORTE01.Width = 70
        '
        'CFECHAEX01
        '
        Me.CFECHAEX01.DataPropertyName = "CFECHAEX01"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CFECHAEX01.DefaultCellStyle = DataGridViewCellStyle7
        Me.CFECHAEX01.HeaderText = "Fecha E"
        Me.CFECHAEX01.Name = "CFECHAEX01"
        Me.CFECHAEX01.ReadOnly = True
        Me.CFECHAEX01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CFECHAEX01.Visible = False
        Me.CFECHAEX01.Width = 80
        '
        'CUNIDADES
        '
        Me.CUNIDADES.DataPropertyName = "CUNIDADES"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CUNIDADES.DefaultCellStyle = DataGridViewCellStyle8
        Me.CUNIDADES.HeaderText = "Uds Solic"
        Me.CUNIDADES.Name = "CUNIDADES"
        Me.CUNIDADES.ReadOnly = True
        Me.CUNIDADES.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CUNIDADES.Visible = False
        Me.CUNIDADES.Width = 70
        '
        'CUNIDADE03
        '
        Me.CUNIDADE03.DataPropertyName = "CUNIDADE03"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CUNIDADE03.DefaultCellStyle = DataGridViewCellStyle9
        Me.CUNIDADE03.HeaderText = "Uds Pend"
        Me.CUNIDADE03.Name = "CUNIDADE03"
        Me.CUNIDADE03.ReadOnly = True
        Me.CUNIDADE03.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CUNIDADE03.Visible = False
        Me.CUNIDADE03.Width = 70
        '
        'ctotalun01
        '
        Me.ctotalun01.DataPropertyName = "ctotalun01"
        Me.ctotalun01.HeaderText = "ctotalun01"
        Me.ctotalun01.Name = "ctotalun01"
        Me.ctotalun01.ReadOnly = True
        Me.ctotalun01.Visible = False
        '
        'cunidade01
        '
        Me.cunidade01.DataPropertyName = "cunidade01"
        Me.cunidade01.HeaderText = "cunidade01"
        Me.cunidade01.Name = "cunidade01"
        Me.cunidade01.ReadOnly = True
        Me.cunidade01.Visible = False
        '
        'dtpFFecha
        '
        Me.dtpFFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtpFFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFFecha.Location = New System.Drawing.Point(173, 1)
        Me.dtpFFecha.Name = "dtpFFecha"
        Me.dtpFFecha.Size = New System.Drawing.Size(121, 20)
        Me.dtpFFecha.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(170, -6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Fecha"
        '
        'rdoFVentas
        '
        Me.rdoFVentas.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFVentas.Image = My.Resources.Resources.VentasT
        Me.rdoFVentas.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoFVentas.Location = New System.Drawing.Point(294, 22)
        Me.rdoFVentas.Name = "rdoFVentas"
        Me.rdoFVentas.Size = New System.Drawing.Size(121, 21)
        Me.rdoFVentas.TabIndex = 1
        Me.rdoFVentas.Text = "    Ventas"
        Me.rdoFVentas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdoFVentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoFVentas.UseVisualStyleBackColor = True
        '
        'rdoFPlaneacion
        '
        Me.rdoFPlaneacion.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFPlaneacion.Image = My.Resources.Resources.planea
        Me.rdoFPlaneacion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoFPlaneacion.Location = New System.Drawing.Point(424, 60)
        Me.rdoFPlaneacion.Name = "rdoFPlaneacion"
        Me.rdoFPlaneacion.Size = New System.Drawing.Size(118, 24)
        Me.rdoFPlaneacion.TabIndex = 18
        Me.rdoFPlaneacion.Text = " Planeación"
        Me.rdoFPlaneacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdoFPlaneacion.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoFPlaneacion.UseVisualStyleBackColor = True
        '
        'rdoFTesoreria
        '
        Me.rdoFTesoreria.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFTesoreria.Image = My.Resources.Resources.credito
        Me.rdoFTesoreria.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoFTesoreria.Location = New System.Drawing.Point(7, 60)
        Me.rdoFTesoreria.Name = "rdoFTesoreria"
        Me.rdoFTesoreria.Size = New System.Drawing.Size(121, 21)
        Me.rdoFTesoreria.TabIndex = 13
        Me.rdoFTesoreria.Text = "  Tesorería"
        Me.rdoFTesoreria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdoFTesoreria.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoFTesoreria.UseVisualStyleBackColor = True
        '
        'rdoFEmbarques
        '
        Me.rdoFEmbarques.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoFEmbarques.Image = My.Resources.Resources.tranporte1
        Me.rdoFEmbarques.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoFEmbarques.Location = New System.Drawing.Point(150, 22)
        Me.rdoFEmbarques.Name = "rdoFEmbarques"
        Me.rdoFEmbarques.Size = New System.Drawing.Size(144, 22)
        Me.rdoFEmbarques.TabIndex = 17
        Me.rdoFEmbarques.Text = " Embarques"
        Me.rdoFEmbarques.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rdoFEmbarques.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdoFEmbarques.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        '
        'dgvRepFolio
        '
        Me.dgvRepFolio.AllowUserToAddRows = False
        Me.dgvRepFolio.AllowUserToDeleteRows = False
        Me.dgvRepFolio.AllowUserToResizeColumns = False
        Me.dgvRepFolio.AllowUserToResizeRows = False
        Me.dgvRepFolio.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRepFolio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRepFolio.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvRepFolio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRepFolio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn15})
        Me.dgvRepFolio.Location = New System.Drawing.Point(2, 124)
        Me.dgvRepFolio.Name = "dgvRepFolio"
        Me.dgvRepFolio.ReadOnly = True
        Me.dgvRepFolio.RowHeadersVisible = False
        Me.dgvRepFolio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvRepFolio.Size = New System.Drawing.Size(1418, 451)
        Me.dgvRepFolio.StandardTab = True
        Me.dgvRepFolio.TabIndex = 2
        Me.dgvRepFolio.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "CFOLIO"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = "0"
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn13.HeaderText = "Folio"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.Width = 70
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "DEPTO"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn14.HeaderText = "Depto. Origen"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.Width = 120
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "clave"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn16.HeaderText = "Estado"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.Width = 180
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "FECHA"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn17.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.Width = 110
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "CRAZONSO01"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Cliente"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'pnlMenu
        '
        Me.pnlMenu.AutoSize = True
        Me.pnlMenu.BackgroundImage = My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMenu.Controls.Add(Me.tstMenu)
        Me.pnlMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pnlMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(1423, 35)
        Me.pnlMenu.TabIndex = 23
        '
        'tstMenu
        '
        Me.tstMenu.BackColor = System.Drawing.Color.Transparent
        Me.tstMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tstMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tstMenu.ImageScalingSize = New System.Drawing.Size(24, 21)
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstConsultar, Me.tstExportar, Me.ToolStripSeparator6, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(576, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(269, 33)
        Me.tstMenu.TabIndex = 2
        Me.tstMenu.TabStop = True
        Me.tstMenu.Text = "ToolStrip1"
        '
        'tstConsultar
        '
        Me.tstConsultar.AutoToolTip = False
        Me.tstConsultar.Image = My.Resources.Resources.busca1
        Me.tstConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstConsultar.Name = "tstConsultar"
        Me.tstConsultar.Size = New System.Drawing.Size(81, 30)
        Me.tstConsultar.Text = "Consultar"
        Me.tstConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tstExportar
        '
        Me.tstExportar.AutoToolTip = False
        Me.tstExportar.Image = My.Resources.Resources.tranporte1
        Me.tstExportar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstExportar.Name = "tstExportar"
        Me.tstExportar.Size = New System.Drawing.Size(91, 30)
        Me.tstExportar.Text = "Exportar"
        Me.tstExportar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tstExportar.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(91, 6)
        '
        'tstSalir
        '
        Me.tstSalir.AutoToolTip = False
        Me.tstSalir.Image = My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(69, 30)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.BackgroundImage = My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Controls.Add(Me.lblMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(1, 1573)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(887, 35)
        Me.pnlMsg.TabIndex = 24
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = My.Resources.Resources.Info
        Me.picMensajes.Location = New System.Drawing.Point(3, -91)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(57, 22)
        Me.picMensajes.TabIndex = 8
        Me.picMensajes.TabStop = False
        '
        'lblMensajes
        '
        Me.lblMensajes.AutoSize = True
        Me.lblMensajes.BackColor = System.Drawing.Color.Transparent
        Me.lblMensajes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensajes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMensajes.Location = New System.Drawing.Point(60, -82)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(9, 19)
        Me.lblMensajes.TabIndex = 11
        Me.lblMensajes.Text = "a"
        '
        'BackgroundWorker2
        '
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.dtpFFecha)
        Me.Panel3.Controls.Add(Me.rdoFVentas)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.rdoFTesoreria)
        Me.Panel3.Controls.Add(Me.rdoFPlaneacion)
        Me.Panel3.Controls.Add(Me.rdoFEmbarques)
        Me.Panel3.Location = New System.Drawing.Point(477, 43)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(544, 85)
        Me.Panel3.TabIndex = 22
        '
        'MTBM
        '
        Me.MTBM.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.MTBM.Location = New System.Drawing.Point(159, 42)
        Me.MTBM.Mask = "00/00/0000 00:00"
        Me.MTBM.Name = "MTBM"
        Me.MTBM.Size = New System.Drawing.Size(124, 20)
        Me.MTBM.TabIndex = 35
        Me.MTBM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MTBM.ValidatingType = GetType(Date)
        '
        'txtEdoA
        '
        Me.txtEdoA.BackColor = System.Drawing.SystemColors.Control
        Me.txtEdoA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEdoA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEdoA.Enabled = False
        Me.txtEdoA.Location = New System.Drawing.Point(106, 24)
        Me.txtEdoA.Name = "txtEdoA"
        Me.txtEdoA.Size = New System.Drawing.Size(377, 21)
        Me.txtEdoA.TabIndex = 64
        Me.txtEdoA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Location = New System.Drawing.Point(143, 34)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(149, 37)
        Me.Panel11.TabIndex = 72
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(7, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Fecha Movimiento:"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Location = New System.Drawing.Point(338, 20)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(145, 1)
        Me.Panel10.TabIndex = 71
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(7, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Estado Actual:"
        '
        'txtdepto
        '
        Me.txtdepto.BackColor = System.Drawing.SystemColors.Control
        Me.txtdepto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtdepto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdepto.Enabled = False
        Me.txtdepto.Location = New System.Drawing.Point(141, 19)
        Me.txtdepto.Name = "txtdepto"
        Me.txtdepto.Size = New System.Drawing.Size(340, 21)
        Me.txtdepto.TabIndex = 63
        Me.txtdepto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Location = New System.Drawing.Point(82, 13)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(401, 27)
        Me.Panel9.TabIndex = 69
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(7, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Departamento:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.rbNF)
        Me.Panel8.Controls.Add(Me.rbDA)
        Me.Panel8.Location = New System.Drawing.Point(84, 41)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(454, 17)
        Me.Panel8.TabIndex = 17
        '
        'rbNF
        '
        Me.rbNF.AutoSize = True
        Me.rbNF.BackColor = System.Drawing.Color.White
        Me.rbNF.Location = New System.Drawing.Point(2, 1)
        Me.rbNF.Name = "rbNF"
        Me.rbNF.Size = New System.Drawing.Size(80, 17)
        Me.rbNF.TabIndex = 2
        Me.rbNF.TabStop = True
        Me.rbNF.Text = "No. Folio"
        Me.rbNF.UseVisualStyleBackColor = False
        '
        'rbDA
        '
        Me.rbDA.AutoSize = True
        Me.rbDA.BackColor = System.Drawing.Color.White
        Me.rbDA.Location = New System.Drawing.Point(86, 2)
        Me.rbDA.Name = "rbDA"
        Me.rbDA.Size = New System.Drawing.Size(210, 17)
        Me.rbDA.TabIndex = 5
        Me.rbDA.TabStop = True
        Me.rbDA.Text = "Departamentos o Areas"
        Me.rbDA.UseVisualStyleBackColor = False
        '
        'MTBE
        '
        Me.MTBE.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.MTBE.Location = New System.Drawing.Point(161, 4)
        Me.MTBE.Mask = "00/00/0000 00:00"
        Me.MTBE.Name = "MTBE"
        Me.MTBE.Size = New System.Drawing.Size(122, 20)
        Me.MTBE.TabIndex = 36
        Me.MTBE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.MTBE.ValidatingType = GetType(Date)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(2, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Fecha Entrega:"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.Label5)
        Me.Panel12.Controls.Add(Me.MTBE)
        Me.Panel12.Controls.Add(Me.MTBM)
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Location = New System.Drawing.Point(1179, 43)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(287, 67)
        Me.Panel12.TabIndex = 21
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.Control
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.Label10)
        Me.Panel15.Controls.Add(Me.Label9)
        Me.Panel15.Controls.Add(Me.txtUS)
        Me.Panel15.Controls.Add(Me.txtUP)
        Me.Panel15.Controls.Add(Me.txtUE)
        Me.Panel15.Controls.Add(Me.Panel19)
        Me.Panel15.Controls.Add(Me.Panel18)
        Me.Panel15.Controls.Add(Me.Label8)
        Me.Panel15.Controls.Add(Me.Panel11)
        Me.Panel15.Location = New System.Drawing.Point(339, 77)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(831, 41)
        Me.Panel15.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(614, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "U. Pendientes:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(441, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "U. Solicitadas"
        '
        'txtUS
        '
        Me.txtUS.BackColor = System.Drawing.SystemColors.Control
        Me.txtUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUS.Enabled = False
        Me.txtUS.Location = New System.Drawing.Point(530, 4)
        Me.txtUS.Name = "txtUS"
        Me.txtUS.Size = New System.Drawing.Size(78, 21)
        Me.txtUS.TabIndex = 74
        Me.txtUS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUP
        '
        Me.txtUP.BackColor = System.Drawing.SystemColors.Control
        Me.txtUP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUP.Enabled = False
        Me.txtUP.Location = New System.Drawing.Point(617, 25)
        Me.txtUP.Name = "txtUP"
        Me.txtUP.Size = New System.Drawing.Size(216, 21)
        Me.txtUP.TabIndex = 81
        Me.txtUP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUE
        '
        Me.txtUE.BackColor = System.Drawing.SystemColors.Control
        Me.txtUE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUE.Enabled = False
        Me.txtUE.Location = New System.Drawing.Point(5, 1)
        Me.txtUE.Name = "txtUE"
        Me.txtUE.Size = New System.Drawing.Size(132, 22)
        Me.txtUE.TabIndex = 76
        Me.txtUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Location = New System.Drawing.Point(141, 19)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(170, 1)
        Me.Panel19.TabIndex = 80
        '
        'Panel18
        '
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel18.Location = New System.Drawing.Point(313, 19)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(274, 1)
        Me.Panel18.TabIndex = 79
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(142, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "U. Empaquetadas"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.Control
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label3)
        Me.Panel16.Controls.Add(Me.txtdepto)
        Me.Panel16.Controls.Add(Me.txtEdoA)
        Me.Panel16.Controls.Add(Me.Panel9)
        Me.Panel16.Controls.Add(Me.Label4)
        Me.Panel16.Controls.Add(Me.Panel10)
        Me.Panel16.Location = New System.Drawing.Point(509, 43)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(489, 48)
        Me.Panel16.TabIndex = 41
        '
        'txtFFolio
        '
        Me.txtFFolio.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFFolio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFFolio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFFolio.Location = New System.Drawing.Point(13, 15)
        Me.txtFFolio.Name = "txtFFolio"
        Me.txtFFolio.Size = New System.Drawing.Size(113, 25)
        Me.txtFFolio.TabIndex = 0
        Me.txtFFolio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Location = New System.Drawing.Point(8, 11)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(131, 32)
        Me.Panel14.TabIndex = 44
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnFolio)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtFFolio)
        Me.Panel2.Controls.Add(Me.Panel14)
        Me.Panel2.Location = New System.Drawing.Point(112, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(225, 49)
        Me.Panel2.TabIndex = 1
        '
        'btnFolio
        '
        Me.btnFolio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFolio.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnFolio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnFolio.Image = My.Resources.Resources.magnifier_zoom_actual_equal
        Me.btnFolio.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFolio.Location = New System.Drawing.Point(133, 1)
        Me.btnFolio.Name = "btnFolio"
        Me.btnFolio.Size = New System.Drawing.Size(87, 43)
        Me.btnFolio.TabIndex = 45
        Me.btnFolio.Text = "F3"
        Me.btnFolio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFolio.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(8, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "No. Folio:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(113, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 18)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Departamentos o Áreas"
        '
        'FrmGen05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1423, 589)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.dgvRepFolio)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.dgvReporte)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.Panel16)
        Me.Name = "FrmGen05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estado de Pedidos"
        CType(Me.dgvReporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRepFolio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdoFTesoreria As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFEmbarques As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFPlaneacion As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFVentas As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents dgvRepFolio As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents rbDA As System.Windows.Forms.RadioButton
    Friend WithEvents rbNF As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdepto As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEdoA As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MTBM As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents MTBE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUS As System.Windows.Forms.TextBox
    Friend WithEvents txtUP As System.Windows.Forms.TextBox
    Friend WithEvents txtUE As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtFFolio As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCODIGOC01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CRAZONSO01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCODIGOP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNOMBREP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DEPTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIMPORTE01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHAEX01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUNIDADES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUNIDADE03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ctotalun01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cunidade01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFolio As System.Windows.Forms.Button
End Class
End Namespace
