Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCos12
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbCalcular = New System.Windows.Forms.ToolStripButton()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpMes = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbClasificacion = New System.Windows.Forms.ComboBox()
        Me.dgvCostos = New System.Windows.Forms.DataGridView()
        Me.tsMenu.SuspendLayout()
        CType(Me.dgvCostos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenu
        '
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCalcular, Me.tsbSalir})
        Me.tsMenu.Name = "tsMenu"
        '
        'tsbCalcular
        '
        Me.tsbCalcular.Name = "tsbCalcular"
        Me.tsbCalcular.Text = "Calcular"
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
        Me.Label1.Text = "Mes:"
        '
        'dtpMes
        '
        Me.dtpMes.CustomFormat = "MM/yyyy"
        Me.dtpMes.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMes.Location = New System.Drawing.Point(60, 32)
        Me.dtpMes.Name = "dtpMes"
        Me.dtpMes.Size = New System.Drawing.Size(90, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Clasificación:"
        '
        'cmbClasificacion
        '
        Me.cmbClasificacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClasificacion.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cmbClasificacion.Location = New System.Drawing.Point(250, 32)
        Me.cmbClasificacion.Name = "cmbClasificacion"
        Me.cmbClasificacion.Size = New System.Drawing.Size(60, 21)
        '
        'dgvCostos
        '
        Me.dgvCostos.AllowUserToAddRows = False
        Me.dgvCostos.AllowUserToDeleteRows = False
        Me.dgvCostos.ReadOnly = True
        Me.dgvCostos.Location = New System.Drawing.Point(12, 62)
        Me.dgvCostos.Name = "dgvCostos"
        Me.dgvCostos.Size = New System.Drawing.Size(600, 300)
        '
        'FrmCos12
        '
        Me.ClientSize = New System.Drawing.Size(624, 374)
        Me.Controls.Add(Me.dgvCostos)
        Me.Controls.Add(Me.cmbClasificacion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpMes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tsMenu)
        Me.Name = "FrmCos12"
        Me.Text = "FrmCos12"
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        CType(Me.dgvCostos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpMes As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbClasificacion As System.Windows.Forms.ComboBox
    Friend WithEvents dgvCostos As System.Windows.Forms.DataGridView
End Class
End Namespace
