Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbpFuncionalidad As System.Windows.Forms.TabPage
    Private WithEvents stackPanel1 As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents grb01 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMp As System.Windows.Forms.Button
    Friend WithEvents rdbEstruMisProd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEstruDifProd As System.Windows.Forms.RadioButton
    Private WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Private WithEvents ptbOpc1 As System.Windows.Forms.PictureBox
    Private WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbOrdProd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPedido As System.Windows.Forms.RadioButton
    Private WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Private WithEvents ptbOpc2 As System.Windows.Forms.PictureBox
    Private WithEvents grb03 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSeries As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSeries As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents rdbEntTotal As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAutomatico As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbOpc3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOpc2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOpc1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbManual As System.Windows.Forms.RadioButton
    Private WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents ptbOpc3 As System.Windows.Forms.PictureBox
    Private WithEvents grb04 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbSinPlaneacion As System.Windows.Forms.RadioButton
    Friend WithEvents rdbConPlaneacion As System.Windows.Forms.RadioButton
    Private WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Private WithEvents ptbOpc4 As System.Windows.Forms.PictureBox
    Private WithEvents grb05 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCierreCosto As System.Windows.Forms.CheckBox
    Private WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Private WithEvents ptbOpc5 As System.Windows.Forms.PictureBox
    Private WithEvents grb06 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAnexo20 As System.Windows.Forms.CheckBox
    Private WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Private WithEvents ptbOpc6 As System.Windows.Forms.PictureBox
    Private WithEvents grb07 As System.Windows.Forms.GroupBox
End Class
End Namespace
