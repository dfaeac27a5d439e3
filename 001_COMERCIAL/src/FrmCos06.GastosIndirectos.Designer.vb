Namespace COMERCIAL
Partial Class FrmCos06
    Inherits System.Windows.Forms.Form

    Public WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
    Private WithEvents stackPanel1 As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents grbInd01 As System.Windows.Forms.GroupBox
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents pic1 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd01 As System.Windows.Forms.Label
    Private WithEvents grbInd02 As System.Windows.Forms.GroupBox
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents pic2 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd02 As System.Windows.Forms.Label
    Private WithEvents grbInd03 As System.Windows.Forms.GroupBox
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents pic3 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd03 As System.Windows.Forms.Label
    Friend WithEvents DgvInd01 As System.Windows.Forms.DataGridView
    Friend WithEvents DgvInd02 As System.Windows.Forms.DataGridView
    Friend WithEvents DgvInd03 As System.Windows.Forms.DataGridView
    Private WithEvents stackPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents grbInd04 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd04 As System.Windows.Forms.DataGridView
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Private WithEvents Pic4 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd04 As System.Windows.Forms.Label
    Private WithEvents grbInd05 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd05 As System.Windows.Forms.DataGridView
    Private WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Private WithEvents Pic5 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd05 As System.Windows.Forms.Label
    Private WithEvents grbInd06 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd06 As System.Windows.Forms.DataGridView
    Private WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Private WithEvents Pic6 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd06 As System.Windows.Forms.Label
    Private WithEvents grbInd07 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd07 As System.Windows.Forms.DataGridView
    Private WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Private WithEvents Pic7 As System.Windows.Forms.PictureBox
    Private WithEvents lblInd07 As System.Windows.Forms.Label
    Private WithEvents grbInd08 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvInd08 As System.Windows.Forms.DataGridView
    Private WithEvents Panel14 As System.Windows.Forms.Panel
End Class
End Namespace
