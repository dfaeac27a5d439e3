Namespace COMERCIAL
Partial Class FrmIng13
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
    Public WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdExplosion As System.Windows.Forms.DataGridView
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EncProducto As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bgwExplosion As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtIdProd As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tstExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The layout of the simulator: product, quantity and cost on top, the exploded structure as a
    ''' tree (tgvListaMat), the flat explosion grid behind it (grdExplosion) and the message line.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstAnalizar = New System.Windows.Forms.ToolStripButton()
        Me.tstExcel = New System.Windows.Forms.ToolStripButton()
        Me.tstGrafico = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.EncProducto = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCodigoP = New System.Windows.Forms.TextBox()
        Me.cmdF3P = New System.Windows.Forms.Button()
        Me.txtNombreP = New System.Windows.Forms.TextBox()
        Me.txtIdProd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCantidad = New System.Windows.Forms.TextBox()
        Me.lblCosto = New System.Windows.Forms.Label()
        Me.txtCosto = New System.Windows.Forms.TextBox()
        Me.tgvListaMat = New AdvancedDataGridView.TreeGridView()
        Me.cCodProd = New AdvancedDataGridView.TreeGridColumn()
        Me.cNomProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cProce = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cUnid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cReque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoUni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoTot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCodigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.grdExplosion = New System.Windows.Forms.DataGridView()
        Me.grdProceso = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdCodPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCodigo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdNombreP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdUnidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdCantidad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrdPadre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cCostoTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.Mensaje = New System.Windows.Forms.PictureBox()
        Me.Mensajes = New System.Windows.Forms.Label()
        Me.bgwExplosion = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAnalizar, Me.tstExcel, Me.tstGrafico, Me.ToolStripSeparator1, Me.tstSalir})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tstAnalizar.Name = "tstAnalizar"
        Me.tstAnalizar.Text = "Analizar"
        Me.tstExcel.Name = "tstExcel"
        Me.tstExcel.Text = "Excel"
        Me.tstGrafico.Name = "tstGrafico"
        Me.tstGrafico.Text = "Gráfico"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'EncProducto
        '
        Me.EncProducto.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.txtCodigoP, Me.cmdF3P, Me.txtNombreP, Me.txtIdProd, Me.Label1, Me.txtCantidad, Me.lblCosto, Me.txtCosto})
        Me.EncProducto.Dock = System.Windows.Forms.DockStyle.Top
        Me.EncProducto.Name = "EncProducto"
        Me.EncProducto.Size = New System.Drawing.Size(984, 60)
        Me.Label3.Location = New System.Drawing.Point(8, 10)
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "Producto"
        Me.txtCodigoP.Location = New System.Drawing.Point(72, 8)
        Me.txtCodigoP.Name = "txtCodigoP"
        Me.txtCodigoP.Size = New System.Drawing.Size(130, 20)
        Me.txtCodigoP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmdF3P.Location = New System.Drawing.Point(206, 7)
        Me.cmdF3P.Name = "cmdF3P"
        Me.cmdF3P.Size = New System.Drawing.Size(30, 22)
        Me.cmdF3P.Text = "F3"
        Me.txtNombreP.Location = New System.Drawing.Point(240, 8)
        Me.txtNombreP.Name = "txtNombreP"
        Me.txtNombreP.ReadOnly = True
        Me.txtNombreP.Size = New System.Drawing.Size(400, 20)
        Me.txtIdProd.Name = "txtIdProd"
        Me.txtIdProd.Visible = False
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "Cantidad"
        Me.txtCantidad.Location = New System.Drawing.Point(72, 34)
        Me.txtCantidad.Name = "txtCantidad"
        Me.txtCantidad.Size = New System.Drawing.Size(130, 20)
        Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblCosto.Location = New System.Drawing.Point(240, 36)
        Me.lblCosto.Size = New System.Drawing.Size(60, 20)
        Me.lblCosto.Text = "Costo"
        Me.txtCosto.Location = New System.Drawing.Point(304, 34)
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.ReadOnly = True
        Me.txtCosto.Size = New System.Drawing.Size(130, 20)
        Me.txtCosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tgvListaMat
        '
        Me.tgvListaMat.AllowUserToAddRows = False
        Me.tgvListaMat.AllowUserToDeleteRows = False
        Me.tgvListaMat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cCodProd, Me.cNomProd, Me.cProce, Me.cUnid, Me.cReque, Me.cCostoUni, Me.cCostoTot, Me.cPadre, Me.cCodigo})
        Me.tgvListaMat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgvListaMat.ImageList = Me.ImageList1
        Me.tgvListaMat.Name = "tgvListaMat"
        Me.tgvListaMat.ReadOnly = True
        Me.cCodProd.HeaderText = "Código"
        Me.cCodProd.Name = "cCodProd"
        Me.cNomProd.HeaderText = "Nombre"
        Me.cNomProd.Name = "cNomProd"
        Me.cProce.HeaderText = "Proceso"
        Me.cProce.Name = "cProce"
        Me.cUnid.HeaderText = "Unidad"
        Me.cUnid.Name = "cUnid"
        Me.cReque.HeaderText = "Requerido"
        Me.cReque.Name = "cReque"
        Me.cCostoUni.HeaderText = "Costo unitario"
        Me.cCostoUni.Name = "cCostoUni"
        Me.cCostoTot.HeaderText = "Costo total"
        Me.cCostoTot.Name = "cCostoTot"
        Me.cPadre.HeaderText = "Padre"
        Me.cPadre.Name = "cPadre"
        Me.cPadre.Visible = False
        Me.cCodigo.HeaderText = "Id"
        Me.cCodigo.Name = "cCodigo"
        Me.cCodigo.Visible = False
        '
        'grdExplosion
        '
        Me.grdExplosion.AllowUserToAddRows = False
        Me.grdExplosion.AllowUserToDeleteRows = False
        Me.grdExplosion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdProceso, Me.GrdCodPadre, Me.grdCodigo2, Me.grdNombreP, Me.grdUnidad, Me.grdCantidad, Me.GrdPadre, Me.cCostoProd, Me.cCostoTotal})
        Me.grdExplosion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdExplosion.Name = "grdExplosion"
        Me.grdExplosion.Visible = False
        Me.grdProceso.Name = "grdProceso"
        Me.grdProceso.DataPropertyName = "grdProceso"
        Me.grdProceso.HeaderText = "Proceso"
        Me.GrdCodPadre.Name = "GrdCodPadre"
        Me.GrdCodPadre.DataPropertyName = "GrdCodPadre"
        Me.GrdCodPadre.HeaderText = "Código padre"
        Me.grdCodigo2.Name = "grdCodigo2"
        Me.grdCodigo2.DataPropertyName = "grdCodigo2"
        Me.grdCodigo2.HeaderText = "Código"
        Me.grdNombreP.Name = "grdNombreP"
        Me.grdNombreP.DataPropertyName = "grdNombreP"
        Me.grdNombreP.HeaderText = "Nombre"
        Me.grdUnidad.Name = "grdUnidad"
        Me.grdUnidad.DataPropertyName = "grdUnidad"
        Me.grdUnidad.HeaderText = "Unidad"
        Me.grdCantidad.Name = "grdCantidad"
        Me.grdCantidad.DataPropertyName = "grdCantidad"
        Me.grdCantidad.HeaderText = "Cantidad"
        Me.GrdPadre.Name = "GrdPadre"
        Me.GrdPadre.DataPropertyName = "GrdPadre"
        Me.GrdPadre.HeaderText = "Padre"
        Me.cCostoProd.Name = "cCostoProd"
        Me.cCostoProd.DataPropertyName = "cCostoProd"
        Me.cCostoProd.HeaderText = "Costo"
        Me.cCostoTotal.Name = "cCostoTotal"
        Me.cCostoTotal.DataPropertyName = "cCostoTotal"
        Me.cCostoTotal.HeaderText = "Costo total"
        '
        'pnlMsg
        '
        Me.pnlMsg.Controls.Add(Me.Mensajes)
        Me.pnlMsg.Controls.Add(Me.Mensaje)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(984, 24)
        Me.Mensaje.Dock = System.Windows.Forms.DockStyle.Left
        Me.Mensaje.Name = "Mensaje"
        Me.Mensaje.Size = New System.Drawing.Size(24, 24)
        Me.Mensajes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mensajes.Name = "Mensajes"
        '
        'FrmIng13
        '
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.tgvListaMat)
        Me.Controls.Add(Me.grdExplosion)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.EncProducto)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmIng13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simulador de lista de materiales"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
