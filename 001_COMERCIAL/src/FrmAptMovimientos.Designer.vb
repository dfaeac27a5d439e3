Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAptMovimientos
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtConcepto = New System.Windows.Forms.TextBox()
        Me.btnConcepto = New System.Windows.Forms.Button()
        Me.txtDesConcepto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.tstMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.DgvEntradas = New System.Windows.Forms.DataGridView()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.picMsg = New System.Windows.Forms.PictureBox()
        Me.codigo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.almacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cseries = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cReserv2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cObserv1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idalmacen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idalmacenD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idProd1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idAlm1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idUnidad1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lote2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbGuardar, Me.tsbSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(784, 25)
        Me.tstMenu.TabIndex = 0
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbGuardar
        '
        Me.tsbGuardar.Name = "tsbGuardar"
        Me.tsbGuardar.Text = "Guardar"
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Concepto"
        '
        'txtConcepto
        '
        Me.txtConcepto.Location = New System.Drawing.Point(80, 33)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.ReadOnly = True
        Me.txtConcepto.Size = New System.Drawing.Size(100, 20)
        Me.txtConcepto.TabIndex = 1
        '
        'btnConcepto
        '
        Me.btnConcepto.Location = New System.Drawing.Point(184, 32)
        Me.btnConcepto.Name = "btnConcepto"
        Me.btnConcepto.Size = New System.Drawing.Size(32, 22)
        Me.btnConcepto.TabIndex = 2
        Me.btnConcepto.Text = "F3"
        Me.btnConcepto.UseVisualStyleBackColor = True
        '
        'txtDesConcepto
        '
        Me.txtDesConcepto.Location = New System.Drawing.Point(222, 33)
        Me.txtDesConcepto.Name = "txtDesConcepto"
        Me.txtDesConcepto.ReadOnly = True
        Me.txtDesConcepto.Size = New System.Drawing.Size(260, 20)
        Me.txtDesConcepto.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(500, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Fecha"
        '
        'dtpFecha
        '
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFecha.Location = New System.Drawing.Point(545, 33)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(100, 20)
        Me.dtpFecha.TabIndex = 4
        '
        'DgvEntradas
        '
        Me.DgvEntradas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvEntradas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codigo, Me.descrip, Me.cant, Me.Column4, Me.Column5, Me.Column6, Me.Column18, Me.almacen, Me.Column23, Me.ctipo, Me.cseries, Me.cReserv2, Me.cObserv1, Me.idalmacen, Me.idalmacenD, Me.Column1, Me.idProd1, Me.idAlm1, Me.idUnidad1, Me.lote2, Me.DocExt})
        Me.DgvEntradas.Location = New System.Drawing.Point(12, 62)
        Me.DgvEntradas.Name = "DgvEntradas"
        Me.DgvEntradas.Size = New System.Drawing.Size(760, 340)
        Me.DgvEntradas.TabIndex = 5
        '
        'codigo
        '
        Me.codigo.HeaderText = "Código"
        Me.codigo.Name = "codigo"
        '
        'descrip
        '
        Me.descrip.HeaderText = "Producto"
        Me.descrip.Name = "descrip"
        '
        'cant
        '
        Me.cant.HeaderText = "Cantidad"
        Me.cant.Name = "cant"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Id Externo"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Ord. Prod."
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "IdProd"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column18
        '
        Me.Column18.HeaderText = "Unidad"
        Me.Column18.Name = "Column18"
        Me.Column18.Visible = False
        '
        'almacen
        '
        Me.almacen.HeaderText = "Almacén"
        Me.almacen.Name = "almacen"
        '
        'Column23
        '
        Me.Column23.HeaderText = "Lote"
        Me.Column23.Name = "Column23"
        Me.Column23.Visible = False
        '
        'ctipo
        '
        Me.ctipo.HeaderText = "Tipo"
        Me.ctipo.Name = "ctipo"
        Me.ctipo.Visible = False
        '
        'cseries
        '
        Me.cseries.HeaderText = "Series"
        Me.cseries.Name = "cseries"
        Me.cseries.Visible = False
        '
        'cReserv2
        '
        Me.cReserv2.HeaderText = "Reservado"
        Me.cReserv2.Name = "cReserv2"
        Me.cReserv2.Visible = False
        '
        'cObserv1
        '
        Me.cObserv1.HeaderText = "Observaciones"
        Me.cObserv1.Name = "cObserv1"
        '
        'idalmacen
        '
        Me.idalmacen.HeaderText = "idAlm"
        Me.idalmacen.Name = "idalmacen"
        Me.idalmacen.Visible = False
        '
        'idalmacenD
        '
        Me.idalmacenD.HeaderText = "Destino"
        Me.idalmacenD.Name = "idalmacenD"
        Me.idalmacenD.Visible = False
        '
        'Column1
        '
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'idProd1
        '
        Me.idProd1.Name = "idProd1"
        Me.idProd1.Visible = False
        '
        'idAlm1
        '
        Me.idAlm1.Name = "idAlm1"
        Me.idAlm1.Visible = False
        '
        'idUnidad1
        '
        Me.idUnidad1.Name = "idUnidad1"
        Me.idUnidad1.Visible = False
        '
        'lote2
        '
        Me.lote2.Name = "lote2"
        Me.lote2.Visible = False
        '
        'DocExt
        '
        Me.DocExt.Name = "DocExt"
        Me.DocExt.Visible = False
        '
        'picMsg
        '
        Me.picMsg.Location = New System.Drawing.Point(12, 410)
        Me.picMsg.Name = "picMsg"
        Me.picMsg.Size = New System.Drawing.Size(20, 20)
        Me.picMsg.TabStop = False
        Me.picMsg.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(38, 412)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(730, 18)
        '
        'FrmAptMovimientos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 440)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.picMsg)
        Me.Controls.Add(Me.DgvEntradas)
        Me.Controls.Add(Me.dtpFecha)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDesConcepto)
        Me.Controls.Add(Me.btnConcepto)
        Me.Controls.Add(Me.txtConcepto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tstMenu)
        Me.Name = "FrmAptMovimientos"
        CType(Me.DgvEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents btnConcepto As System.Windows.Forms.Button
    Friend WithEvents txtDesConcepto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents picMsg As System.Windows.Forms.PictureBox
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ctipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cseries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReserv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idalmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idalmacenD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lote2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocExt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
