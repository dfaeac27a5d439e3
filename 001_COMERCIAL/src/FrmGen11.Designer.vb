Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGen11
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
        Me.tstImprimir = New System.Windows.Forms.ToolStripButton
        Me.tstSalir = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtProd = New System.Windows.Forms.TextBox
        Me.lblNombre = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCant = New System.Windows.Forms.TextBox
        Me.picMensajes = New System.Windows.Forms.PictureBox
        Me.lblMensajes = New System.Windows.Forms.Label
        Me.pdEtiquetas = New System.Drawing.Printing.PrintDocument
        Me.tstMenu.SuspendLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tstMenu
        '
        Me.tstMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstImprimir, Me.tstSalir})
        Me.tstMenu.Location = New System.Drawing.Point(0, 0)
        Me.tstMenu.Name = "tstMenu"
        Me.tstMenu.Size = New System.Drawing.Size(460, 25)
        '
        'tstImprimir
        '
        Me.tstImprimir.Name = "tstImprimir"
        Me.tstImprimir.Text = "Imprimir"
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
        Me.Label1.Text = "Producto"
        '
        'TxtProd
        '
        Me.TxtProd.Location = New System.Drawing.Point(80, 36)
        Me.TxtProd.Name = "TxtProd"
        Me.TxtProd.Size = New System.Drawing.Size(120, 20)
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(210, 40)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(240, 16)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Etiquetas"
        '
        'txtCant
        '
        Me.txtCant.Location = New System.Drawing.Point(80, 66)
        Me.txtCant.Name = "txtCant"
        Me.txtCant.Size = New System.Drawing.Size(60, 20)
        Me.txtCant.Text = "1"
        Me.txtCant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picMensajes
        '
        Me.picMensajes.Location = New System.Drawing.Point(12, 100)
        Me.picMensajes.Name = "picMensajes"
        Me.picMensajes.Size = New System.Drawing.Size(20, 20)
        '
        'lblMensajes
        '
        Me.lblMensajes.Location = New System.Drawing.Point(36, 104)
        Me.lblMensajes.Name = "lblMensajes"
        Me.lblMensajes.Size = New System.Drawing.Size(414, 16)
        '
        'pdEtiquetas
        '
        Me.pdEtiquetas.DocumentName = "Etiquetas de productos"
        '
        'FrmGen11
        '
        Me.ClientSize = New System.Drawing.Size(460, 130)
        Me.Controls.Add(Me.lblMensajes)
        Me.Controls.Add(Me.picMensajes)
        Me.Controls.Add(Me.txtCant)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.TxtProd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tstMenu)
        Me.Name = "FrmGen11"
        Me.Text = "Etiquetas de productos"
        Me.tstMenu.ResumeLayout(False)
        Me.tstMenu.PerformLayout()
        CType(Me.picMensajes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtProd As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCant As System.Windows.Forms.TextBox
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents lblMensajes As System.Windows.Forms.Label
    Friend WithEvents pdEtiquetas As System.Drawing.Printing.PrintDocument
End Class
End Namespace
