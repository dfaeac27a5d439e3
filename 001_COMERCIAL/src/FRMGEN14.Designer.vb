Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMGEN14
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
        Me.tstMenu = New System.Windows.Forms.ToolStrip
        Me.tstConsultar = New System.Windows.Forms.ToolStripButton
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpDel = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpAl = New System.Windows.Forms.DateTimePicker
        Me.dgvTiempos = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.tstMenu.SuspendLayout()
        CType(Me.dgvTiempos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstConsultar, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(640, 25)
        '
        'tstConsultar
        '
        Me.tstConsultar.Name = "tstConsultar"
        Me.tstConsultar.Text = "Consultar"
        '
        'tstSalir
        '
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Del"
        '
        'dtpDel
        '
        Me.dtpDel.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDel.Location = New System.Drawing.Point(45, 36)
        Me.dtpDel.Name = "dtpDel"
        Me.dtpDel.Size = New System.Drawing.Size(110, 20)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Al"
        '
        'dtpAl
        '
        Me.dtpAl.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpAl.Location = New System.Drawing.Point(195, 36)
        Me.dtpAl.Name = "dtpAl"
        Me.dtpAl.Size = New System.Drawing.Size(110, 20)
        '
        'dgvTiempos
        '
        Me.dgvTiempos.AllowUserToAddRows = False
        Me.dgvTiempos.AllowUserToDeleteRows = False
        Me.dgvTiempos.Location = New System.Drawing.Point(12, 66)
        Me.dgvTiempos.Name = "dgvTiempos"
        Me.dgvTiempos.ReadOnly = True
        Me.dgvTiempos.Size = New System.Drawing.Size(616, 300)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 378)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Total (Horas)"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(508, 374)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(120, 20)
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picMensajes
        '
        Me.picMensajes.Location = New System.Drawing.Point(12, 374)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 20)
        '
        'lblMensajes
        '
        Me.lblMensajes.Location = New System.Drawing.Point(36, 378)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(370, 16)
        '
        'FRMGEN14
        '
        Me.ClientSize = New System.Drawing.Size(640, 404)
        Me.Controls.Add(Me.lblMensajes)
        Me.Controls.Add(Me.picMensajes)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvTiempos)
        Me.Controls.Add(Me.dtpAl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpDel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tstMenu)
        Me.Name = "FRMGEN14"
        Me.Text = "Tiempos muertos"
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.dgvTiempos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpDel As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpAl As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvTiempos As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
End Class
End Namespace
