Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEti01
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
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.dgvEtiquetas = New System.Windows.Forms.DataGridView
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.tstMenu.SuspendLayout()
        CType(Me.dgvEtiquetas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstGuardar, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(720, 25)
        '
        'tstGuardar
        '
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Text = "Guardar"
        '
        'tstSalir
        '
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'dgvEtiquetas
        '
        Me.dgvEtiquetas.AllowUserToAddRows = False
        Me.dgvEtiquetas.AllowUserToDeleteRows = False
        Me.dgvEtiquetas.Location = New System.Drawing.Point(12, 34)
        Me.dgvEtiquetas.Name = "dgvEtiquetas"
        Me.dgvEtiquetas.Size = New System.Drawing.Size(696, 300)
        '
        'picMensajes
        '
        Me.picMensajes.Location = New System.Drawing.Point(12, 342)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 20)
        '
        'lblMensajes
        '
        Me.lblMensajes.Location = New System.Drawing.Point(36, 346)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(672, 16)
        '
        'FrmEti01
        '
        Me.ClientSize = New System.Drawing.Size(720, 372)
        Me.Controls.Add(Me.lblMensajes)
        Me.Controls.Add(Me.picMensajes)
        Me.Controls.Add(Me.dgvEtiquetas)
        Me.Controls.Add(Me.tstMenu)
        Me.Name = "FrmEti01"
        Me.Text = "Configuración de etiqueta"
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.dgvEtiquetas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvEtiquetas As System.Windows.Forms.DataGridView
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
End Class
End Namespace
