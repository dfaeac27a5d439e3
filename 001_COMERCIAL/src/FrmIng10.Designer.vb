Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIng10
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
        Me.txtNombreGrupo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDiasSemana = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTurnosDia = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDiaAdicional = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTurnosAdic = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHoraIni = New System.Windows.Forms.TextBox()
        Me.DgvJornada = New System.Windows.Forms.DataGridView()
        Me.lstHoras = New System.Windows.Forms.CheckedListBox()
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
        Me.pnlDatos.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtNombreGrupo, Me.Label2, Me.txtDiasSemana, Me.Label3, Me.txtTurnosDia, Me.Label4, Me.txtDiaAdicional, Me.Label5, Me.txtTurnosAdic, Me.Label6, Me.txtHoraIni})
        Me.pnlDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDatos.Name = "pnlDatos"
        Me.pnlDatos.Size = New System.Drawing.Size(640, 90)
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Nombre"
        Me.txtNombreGrupo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombreGrupo.Location = New System.Drawing.Point(100, 8)
        Me.txtNombreGrupo.MaxLength = 20
        Me.txtNombreGrupo.Name = "txtNombreGrupo"
        Me.txtNombreGrupo.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Location = New System.Drawing.Point(220, 10)
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Días por semana"
        Me.txtDiasSemana.Location = New System.Drawing.Point(322, 8)
        Me.txtDiasSemana.MaxLength = 3
        Me.txtDiasSemana.Name = "txtDiasSemana"
        Me.txtDiasSemana.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Location = New System.Drawing.Point(8, 36)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "Turnos por día"
        Me.txtTurnosDia.Location = New System.Drawing.Point(100, 34)
        Me.txtTurnosDia.Name = "txtTurnosDia"
        Me.txtTurnosDia.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Location = New System.Drawing.Point(290, 36)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.Text = "Día adicional"
        Me.txtDiaAdicional.Location = New System.Drawing.Point(382, 34)
        Me.txtDiaAdicional.Name = "txtDiaAdicional"
        Me.txtDiaAdicional.Size = New System.Drawing.Size(60, 20)
        Me.Label5.Location = New System.Drawing.Point(432, 36)
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.Text = "Turnos día adic."
        Me.txtTurnosAdic.Location = New System.Drawing.Point(554, 34)
        Me.txtTurnosAdic.Name = "txtTurnosAdic"
        Me.txtTurnosAdic.Size = New System.Drawing.Size(68, 20)
        Me.Label6.Location = New System.Drawing.Point(8, 62)
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.Text = "Hora de inicio"
        Me.txtHoraIni.Location = New System.Drawing.Point(100, 60)
        Me.txtHoraIni.MaxLength = 5
        Me.txtHoraIni.Name = "txtHoraIni"
        Me.txtHoraIni.Size = New System.Drawing.Size(60, 20)
        '
        'lstHoras: the 24 hours of the day, checked when worked (Horat1 to Horat24)
        '
        Me.lstHoras.CheckOnClick = True
        Me.lstHoras.Dock = System.Windows.Forms.DockStyle.Right
        Me.lstHoras.Name = "lstHoras"
        Me.lstHoras.Size = New System.Drawing.Size(90, 300)
        For h As Integer = 0 To 23
            Me.lstHoras.Items.Add(h.ToString("00") & ":00")
        Next
        '
        'DgvJornada
        '
        Me.DgvJornada.AllowUserToAddRows = False
        Me.DgvJornada.AllowUserToDeleteRows = False
        Me.DgvJornada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvJornada.MultiSelect = False
        Me.DgvJornada.Name = "DgvJornada"
        Me.DgvJornada.ReadOnly = True
        Me.DgvJornada.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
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
        'FrmIng10
        '
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.DgvJornada)
        Me.Controls.Add(Me.lstHoras)
        Me.Controls.Add(Me.pnlMsg)
        Me.Controls.Add(Me.pnlDatos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FrmIng10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jornadas productivas"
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
    Friend WithEvents txtNombreGrupo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDiasSemana As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTurnosDia As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDiaAdicional As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTurnosAdic As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHoraIni As System.Windows.Forms.TextBox
    Friend WithEvents DgvJornada As System.Windows.Forms.DataGridView
    Friend WithEvents lstHoras As System.Windows.Forms.CheckedListBox
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
End Class
End Namespace
