Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng03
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
        Me.tstNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tstGuardar = New System.Windows.Forms.ToolStripButton()
        Me.tstEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tstSalir = New System.Windows.Forms.ToolStripButton()
        Me.pnlDatos = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboProceso = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCavidades = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTCambio = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtObserv = New System.Windows.Forms.TextBox()
        Me.DgvOperacion = New System.Windows.Forms.DataGridView()
        Me.pnlMsg = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstNuevo, Me.tstGuardar, Me.tstEliminar, Me.tstSalir})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tstNuevo.Name = "tstNuevo"
        Me.tstNuevo.Text = "Nuevo"
        Me.tstGuardar.Name = "tstGuardar"
        Me.tstGuardar.Text = "Guardar"
        Me.tstEliminar.Name = "tstEliminar"
        Me.tstEliminar.Text = "Eliminar"
        Me.tstSalir.Name = "tstSalir"
        Me.tstSalir.Text = "Salir"
        '
        'pnlDatos
        '
        Me.pnlDatos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtClave, Me.Label2, Me.txtNombre, Me.Label3, Me.cboProceso, Me.Label4, Me.txtCavidades, Me.Label5, Me.txtTCambio, Me.Label6, Me.txtObserv})
        Me.pnlDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatos.Name = "pnlDatos"
        Me.pnlDatos.Size = New System.Drawing.Size(640, 90)
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Clave"
        Me.txtClave.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtClave.Location = New System.Drawing.Point(80, 8)
        Me.txtClave.MaxLength = 20
        Me.txtClave.Name = "txtClave"
        Me.txtClave.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Location = New System.Drawing.Point(220, 10)
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "Nombre"
        Me.txtNombre.Location = New System.Drawing.Point(282, 8)
        Me.txtNombre.MaxLength = 50
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(340, 20)
        Me.Label3.Location = New System.Drawing.Point(8, 36)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "Proceso"
        Me.cboProceso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProceso.Location = New System.Drawing.Point(80, 34)
        Me.cboProceso.Name = "cboProceso"
        Me.cboProceso.Size = New System.Drawing.Size(200, 21)
        Me.Label4.Location = New System.Drawing.Point(290, 36)
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.Text = "Cavidades"
        Me.txtCavidades.Location = New System.Drawing.Point(362, 34)
        Me.txtCavidades.Name = "txtCavidades"
        Me.txtCavidades.Size = New System.Drawing.Size(60, 20)
        Me.Label5.Location = New System.Drawing.Point(432, 36)
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.Text = "Tiempo de cambio"
        Me.txtTCambio.Location = New System.Drawing.Point(554, 34)
        Me.txtTCambio.Name = "txtTCambio"
        Me.txtTCambio.Size = New System.Drawing.Size(68, 20)
        Me.Label6.Location = New System.Drawing.Point(8, 62)
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.Text = "Observación"
        Me.txtObserv.Location = New System.Drawing.Point(80, 60)
        Me.txtObserv.MaxLength = 100
        Me.txtObserv.Name = "txtObserv"
        Me.txtObserv.Size = New System.Drawing.Size(542, 20)
        '
        'DgvOperacion
        '
        Me.DgvOperacion.AllowUserToAddRows = False
        Me.DgvOperacion.AllowUserToDeleteRows = False
        Me.DgvOperacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvOperacion.MultiSelect = False
        Me.DgvOperacion.Name = "DgvOperacion"
        Me.DgvOperacion.ReadOnly = True
        Me.DgvOperacion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'pnlMsg
        '
        Me.pnlMsg.Controls.Add(Me.LblInfo)
        Me.pnlMsg.Controls.Add(Me.PictureBox2)
        Me.pnlMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMsg.Name = "pnlMsg"
        Me.pnlMsg.Size = New System.Drawing.Size(640, 24)
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.LblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblInfo.Name = "LblInfo"
        '
        'FrmIng03
        '
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.DgvOperacion)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlDatos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmIng03"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operaciones"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlDatos As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtClave As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboProceso As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCavidades As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtObserv As System.Windows.Forms.TextBox
    Friend WithEvents DgvOperacion As System.Windows.Forms.DataGridView
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
End Class
End Namespace
