Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCos04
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

    'Requerido por el diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.pnlMsg = New System.Windows.Forms.Panel
        Me.LblInfo = New System.Windows.Forms.Label
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.pnlBuscaProd = New System.Windows.Forms.Panel
        Me.chkFactor = New System.Windows.Forms.CheckBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtCant = New System.Windows.Forms.TextBox
        Me.lblEstado = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbTipoGasto = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbGastos = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbproceso = New System.Windows.Forms.ComboBox
        Me.DgvdetalleCostos = New System.Windows.Forms.DataGridView
        Me.Cconcepto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cproceso = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cporcentaje = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cgasto = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ccant = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cfactor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtMonto = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtPorcent = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.pnlMenu.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMsg.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBuscaProd.SuspendLayout()
        CType(Me.DgvdetalleCostos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.BackgroundImage = Global.My.Resources.Resources.BarraM
        Me.pnlMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlMenu.Controls.Add(Me.ToolStrip1)
        Me.pnlMenu.Location = New System.Drawing.Point(-1, 0)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(534, 24)
        Me.pnlMenu.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstGrafico, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(300, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tstAnalizar
        '
        Me.tstAnalizar.Image = Global.My.Resources.Resources.guardar1
        Me.tstAnalizar.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tstAnalizar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Size = New System.Drawing.Size(77, 22)
        Me.tstAnalizar.Text = "Guardar"
        Me.tstAnalizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstAnalizar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'tstGrafico
        '
        Me.tstGrafico.Image = Global.My.Resources.Resources.eliminar2
        Me.tstGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Size = New System.Drawing.Size(77, 22)
        Me.tstGrafico.Text = "Eliminar"
        Me.tstGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tstSalir
        '
        Me.tstSalir.BackColor = System.Drawing.Color.Transparent
        Me.tstSalir.ForeColor = System.Drawing.SystemColors.InfoText
        Me.tstSalir.Image = Global.My.Resources.Resources.salir
        Me.tstSalir.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.tstSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Size = New System.Drawing.Size(53, 22)
        Me.tstSalir.Text = "Salir"
        Me.tstSalir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tstSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pnlMsg
        '
        Me.pnlMsg.AutoSize = True
        Me.pnlMsg.BackgroundImage = Global.My.Resources.Resources.BarraI
        Me.pnlMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.picMensajes)
        Me.pnlMsg.Location = New System.Drawing.Point(0, 446)
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(532, 24)
        Me.pnlMsg.TabIndex = 3
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.Location = New System.Drawing.Point(28, 6)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(0, 13)
        Me.LblInfo.TabIndex = 2
        '
        'picMensajes
        '
        Me.picMensajes.BackColor = System.Drawing.Color.Transparent
        Me.picMensajes.Image = Global.My.Resources.Resources.information_white
        Me.picMensajes.Location = New System.Drawing.Point(4, 2)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 20)
        Me.picMensajes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMensajes.TabIndex = 1
        Me.picMensajes.TabStop = False
        Me.picMensajes.Visible = False
        '
        'pnlBuscaProd
        '
        Me.pnlBuscaProd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlBuscaProd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBuscaProd.Controls.Add(Me.chkFactor)
        Me.pnlBuscaProd.Controls.Add(Me.Panel4)
        Me.pnlBuscaProd.Controls.Add(Me.txtCant)
        Me.pnlBuscaProd.Controls.Add(Me.lblEstado)
        Me.pnlBuscaProd.Controls.Add(Me.Label6)
        Me.pnlBuscaProd.Controls.Add(Me.cmbTipoGasto)
        Me.pnlBuscaProd.Controls.Add(Me.Panel3)
        Me.pnlBuscaProd.Controls.Add(Me.txtTotal)
        Me.pnlBuscaProd.Controls.Add(Me.Label1)
        Me.pnlBuscaProd.Controls.Add(Me.Label3)
        Me.pnlBuscaProd.Controls.Add(Me.cmbGastos)
        Me.pnlBuscaProd.Controls.Add(Me.Label5)
        Me.pnlBuscaProd.Controls.Add(Me.cmbproceso)
        Me.pnlBuscaProd.Controls.Add(Me.DgvdetalleCostos)
        Me.pnlBuscaProd.Controls.Add(Me.Panel2)
        Me.pnlBuscaProd.Controls.Add(Me.txtMonto)
        Me.pnlBuscaProd.Controls.Add(Me.Label2)
        Me.pnlBuscaProd.Controls.Add(Me.Panel1)
        Me.pnlBuscaProd.Controls.Add(Me.txtPorcent)
        Me.pnlBuscaProd.Controls.Add(Me.Label4)
        Me.pnlBuscaProd.Controls.Add(Me.Label21)
        Me.pnlBuscaProd.Location = New System.Drawing.Point(4, 30)
        Me.pnlBuscaProd.Name = "pnlBuscaProd"
        Me.pnlBuscaProd.Size = New System.Drawing.Size(524, 410)
        Me.pnlBuscaProd.TabIndex = 1
        '
        'chkFactor
        '
        Me.chkFactor.AutoSize = True
        Me.chkFactor.Location = New System.Drawing.Point(150, 132)
        Me.chkFactor.Name = "chkFactor"
        Me.chkFactor.Size = New System.Drawing.Size(95, 17)
        Me.chkFactor.TabIndex = 13
        Me.chkFactor.Text = "Factor manual"
        Me.chkFactor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkFactor.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(8, 158)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(506, 1)
        Me.Panel4.TabIndex = 14
        '
        'txtCant
        '
        Me.txtCant.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCant.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCant.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCant.Location = New System.Drawing.Point(8, 130)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(120, 21)
        Me.txtCant.TabIndex = 12
        Me.txtCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEstado
        '
        Me.lblEstado.BackColor = System.Drawing.Color.Transparent
        Me.lblEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEstado.Location = New System.Drawing.Point(8, 112)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(330, 16)
        Me.lblEstado.TabIndex = 11
        Me.lblEstado.Text = "Cantidad de elementos (Centros de Trabajo o Personal)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(216, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Centro de Gasto"
        '
        'cmbTipoGasto
        '
        Me.cmbTipoGasto.BackColor = System.Drawing.SystemColors.Control
        Me.cmbTipoGasto.DisplayMember = "Nomconcep"
        Me.cmbTipoGasto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoGasto.FormattingEnabled = True
        Me.cmbTipoGasto.ItemHeight = 13
        Me.cmbTipoGasto.Location = New System.Drawing.Point(216, 76)
        Me.cmbTipoGasto.Name = "cmbTipoGasto"
        Me.cmbTipoGasto.Size = New System.Drawing.Size(180, 21)
        Me.cmbTipoGasto.TabIndex = 7
        Me.cmbTipoGasto.ValueMember = "idConcepto"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(8, 398)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(506, 1)
        Me.Panel3.TabIndex = 19
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTotal.Location = New System.Drawing.Point(414, 372)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(100, 14)
        Me.txtTotal.TabIndex = 18
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(280, 374)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 19)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Total concepto de gasto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(8, 374)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "<<Supr>> Elimina registro"
        '
        'cmbGastos
        '
        Me.cmbGastos.BackColor = System.Drawing.SystemColors.Control
        Me.cmbGastos.DisplayMember = "nomcosto"
        Me.cmbGastos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGastos.FormattingEnabled = True
        Me.cmbGastos.ItemHeight = 13
        Me.cmbGastos.Location = New System.Drawing.Point(8, 24)
        Me.cmbGastos.Name = "cmbGastos"
        Me.cmbGastos.Size = New System.Drawing.Size(300, 21)
        Me.cmbGastos.TabIndex = 1
        Me.cmbGastos.ValueMember = "idcosto"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Concepto de gastos"
        '
        'cmbproceso
        '
        Me.cmbproceso.BackColor = System.Drawing.SystemColors.Control
        Me.cmbproceso.DisplayMember = "Nombre"
        Me.cmbproceso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbproceso.FormattingEnabled = True
        Me.cmbproceso.ItemHeight = 13
        Me.cmbproceso.Location = New System.Drawing.Point(8, 76)
        Me.cmbproceso.Name = "cmbproceso"
        Me.cmbproceso.Size = New System.Drawing.Size(200, 21)
        Me.cmbproceso.TabIndex = 5
        Me.cmbproceso.ValueMember = "id_pross"
        '
        'DgvdetalleCostos
        '
        Me.DgvdetalleCostos.AllowUserToAddRows = False
        Me.DgvdetalleCostos.AllowUserToDeleteRows = False
        Me.DgvdetalleCostos.AllowUserToResizeColumns = False
        Me.DgvdetalleCostos.AllowUserToResizeRows = False
        Me.DgvdetalleCostos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DgvdetalleCostos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DgvdetalleCostos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvdetalleCostos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cconcepto, Me.Cproceso, Me.Cporcentaje, Me.Cgasto, Me.Ccant, Me.Cfactor})
        Me.DgvdetalleCostos.Location = New System.Drawing.Point(8, 166)
        Me.DgvdetalleCostos.Name = "DgvdetalleCostos"
        Me.DgvdetalleCostos.RowHeadersVisible = False
        Me.DgvdetalleCostos.RowHeadersWidth = 20
        Me.DgvdetalleCostos.Size = New System.Drawing.Size(506, 200)
        Me.DgvdetalleCostos.TabIndex = 15
        '
        'Cconcepto
        '
        Me.Cconcepto.DataPropertyName = "nomcosto"
        Me.Cconcepto.HeaderText = "Concepto de gastos"
        Me.Cconcepto.Name = "Cconcepto"
        Me.Cconcepto.ReadOnly = True
        Me.Cconcepto.Width = 130
        '
        'Cproceso
        '
        Me.Cproceso.DataPropertyName = "nombre"
        Me.Cproceso.HeaderText = "Proceso"
        Me.Cproceso.Name = "Cproceso"
        Me.Cproceso.ReadOnly = True
        Me.Cproceso.Width = 110
        '
        'Cporcentaje
        '
        Me.Cporcentaje.DataPropertyName = "porcentaje"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cporcentaje.DefaultCellStyle = DataGridViewCellStyle1
        Me.Cporcentaje.HeaderText = "% Concep. gtos"
        Me.Cporcentaje.Name = "Cporcentaje"
        Me.Cporcentaje.Width = 80
        '
        'Cgasto
        '
        Me.Cgasto.DataPropertyName = "Nomconcep"
        Me.Cgasto.HeaderText = "Centro de Gasto"
        Me.Cgasto.Name = "Cgasto"
        Me.Cgasto.Width = 110
        '
        'Ccant
        '
        Me.Ccant.DataPropertyName = "cantidad"
        Me.Ccant.HeaderText = "Cant. Elementos"
        Me.Ccant.MinimumWidth = 5
        Me.Ccant.Name = "Ccant"
        Me.Ccant.Width = 80
        '
        'Cfactor
        '
        Me.Cfactor.DataPropertyName = "Factor"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Cfactor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Cfactor.HeaderText = "Factor"
        Me.Cfactor.Name = "Cfactor"
        Me.Cfactor.Width = 80
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(8, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(506, 1)
        Me.Panel2.TabIndex = 4
        '
        'txtMonto
        '
        Me.txtMonto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMonto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMonto.Enabled = False
        Me.txtMonto.Location = New System.Drawing.Point(320, 24)
        Me.txtMonto.Name = "txtMonto"
        Me.txtMonto.Size = New System.Drawing.Size(190, 20)
        Me.txtMonto.TabIndex = 3
        Me.txtMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(320, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Monto concepto de gastos"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(8, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(506, 1)
        Me.Panel1.TabIndex = 10
        '
        'txtPorcent
        '
        Me.txtPorcent.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtPorcent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPorcent.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPorcent.Location = New System.Drawing.Point(404, 76)
        Me.txtPorcent.Name = "txtPorcent"
        Me.txtPorcent.Size = New System.Drawing.Size(110, 20)
        Me.txtPorcent.TabIndex = 9
        Me.txtPorcent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(404, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "% Concepto Gastos"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(8, 60)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Proceso"
        '
        'FrmCos04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 472)
        Me.Controls.Add(Me.pnlBuscaProd)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlMsg)
        Me.Name = "FrmCos04"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCos04"
        Me.pnlMenu.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMsg.ResumeLayout(False)
        Me.pnlMsg.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBuscaProd.ResumeLayout(False)
        Me.pnlBuscaProd.PerformLayout()
        CType(Me.DgvdetalleCostos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents DgvdetalleCostos As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtMonto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPorcent As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbGastos As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbproceso As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoGasto As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtCant As System.Windows.Forms.TextBox
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents chkFactor As System.Windows.Forms.CheckBox
    Friend WithEvents Cconcepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cproceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cporcentaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cgasto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ccant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cfactor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
