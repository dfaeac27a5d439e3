Namespace COMERCIAL
Partial Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents gb6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaMovFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaMovIni As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents chkFechaMov As System.Windows.Forms.CheckBox
    Private WithEvents gb5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMPFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtMPIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnMPFin As System.Windows.Forms.Button
    Friend WithEvents btnMPIni As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtMPFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents txtMPIni As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents chkMP As System.Windows.Forms.CheckBox
    Private WithEvents gb0 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnFolioFin As System.Windows.Forms.Button
    Friend WithEvents btnFolioIni As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents chkFolioOP As System.Windows.Forms.CheckBox
    Friend WithEvents dgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents C01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C07 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C08 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C09 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C18 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
