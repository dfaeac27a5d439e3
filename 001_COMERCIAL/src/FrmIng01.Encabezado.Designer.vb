Namespace COMERCIAL
Partial Class FrmIng01
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents l3 As System.Windows.Forms.Panel
    Friend WithEvents l6 As System.Windows.Forms.Panel
    Friend WithEvents l5 As System.Windows.Forms.Panel
    Friend WithEvents txtLineasP As System.Windows.Forms.TextBox
    Friend WithEvents l7 As System.Windows.Forms.Panel
    Friend WithEvents l8 As System.Windows.Forms.Panel
    Friend WithEvents pnlContCondiciones As System.Windows.Forms.Panel
    Friend WithEvents txtNombreM As System.Windows.Forms.TextBox
    Friend WithEvents l12 As System.Windows.Forms.Panel
    Friend WithEvents txtCodigoM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents l13 As System.Windows.Forms.Panel
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdF3M As System.Windows.Forms.Button
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents picMsj As System.Windows.Forms.PictureBox
    Public WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents tlsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents tstGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboProcesos As System.Windows.Forms.ComboBox
    Friend WithEvents tstNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdContDatos As System.Windows.Forms.DataGridView
    Friend WithEvents pnlEstructura As System.Windows.Forms.Panel
    Friend WithEvents txtPesoUnitario As System.Windows.Forms.TextBox
    Friend WithEvents txtRangoD As System.Windows.Forms.TextBox
    Friend WithEvents txtPesoColada As System.Windows.Forms.TextBox
    Friend WithEvents txtRH As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
End Class
End Namespace
