Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCapa As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCapas As System.Windows.Forms.DataGridView
    Friend WithEvents dtpfechaMov As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlSeries As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSeries As System.Windows.Forms.DataGridView
    Friend WithEvents pnlGenMasi As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip7 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSerieIni As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCanSerie As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mktAlmacen As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnAlmacen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAlm As System.Windows.Forms.TextBox
    Friend WithEvents pnlSubProd As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip8 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSubProd As System.Windows.Forms.DataGridView
    Friend WithEvents cSubCod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSubProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSubCos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSubCant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSubSel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cIdSel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtObservDoc As System.Windows.Forms.TextBox
    Friend WithEvents lblUnid1 As System.Windows.Forms.Label
    Friend WithEvents lblUnid2 As System.Windows.Forms.Label
    Friend WithEvents lblUnid3 As System.Windows.Forms.Label
    Friend WithEvents txtSerieDoc As System.Windows.Forms.TextBox
    Friend WithEvents lblSerie As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
End Class
End Namespace
