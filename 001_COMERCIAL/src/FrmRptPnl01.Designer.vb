Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptPnl01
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tstConsultar = New System.Windows.Forms.ToolStripButton()
        Me.tstExcel = New System.Windows.Forms.ToolStripButton()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.pnlFiltro = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDesde = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHasta = New System.Windows.Forms.TextBox()
        Me.DgvReporte = New System.Windows.Forms.DataGridView()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstConsultar, Me.tstExcel, Me.tstSalir})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tstConsultar.Name = "tstConsultar"
        Me.tstConsultar.Text = "Consultar"
        Me.tstExcel.Name = "tstExcel"
        Me.tstExcel.Text = "Excel"
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'lblTitulo
        '
        Me.lblTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(760, 28)
        Me.lblTitulo.Text = "Agrupación de requerimientos"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlFiltro
        '
        Me.pnlFiltro.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtDesde, Me.Label2, Me.txtHasta})
        Me.pnlFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltro.Name = "pnlFiltro"
        Me.pnlFiltro.Size = New System.Drawing.Size(760, 36)
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Orden de producción desde"
        Me.txtDesde.Location = New System.Drawing.Point(140, 8)
        Me.txtDesde.Name = "txtDesde"
        Me.txtDesde.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Location = New System.Drawing.Point(290, 10)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "hasta"
        Me.txtHasta.Location = New System.Drawing.Point(422, 8)
        Me.txtHasta.Name = "txtHasta"
        Me.txtHasta.Size = New System.Drawing.Size(130, 20)
        '
        'DgvReporte
        '
        Me.DgvReporte.AllowUserToAddRows = False
        Me.DgvReporte.AllowUserToDeleteRows = False
        Me.DgvReporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvReporte.Name = "DgvReporte"
        Me.DgvReporte.ReadOnly = True
        '
        'pnlMsg
        '
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.PictureBox2)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(760, 24)
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo.Name = "LblInfo"
        '
        'FrmRptPnl01
        '
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.DgvReporte)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlFiltro)
        Me.Controls.Add(Me.lblTitulo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmRptPnl01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agrupación de requerimientos"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents pnlFiltro As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDesde As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHasta As System.Windows.Forms.TextBox
    Friend WithEvents DgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
End Class
End Namespace
