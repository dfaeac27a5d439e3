Namespace COMERCIAL
Partial Class FrmAmp01
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCapa As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAgregaCapa As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCapas As System.Windows.Forms.DataGridView
    Friend WithEvents dtpfechaMov As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlSeries As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAgregarSerie As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCantidadSerie As System.Windows.Forms.TextBox
    Friend WithEvents dgvSeries As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSelecTodo As System.Windows.Forms.Button
    Friend WithEvents dtpFechaProd As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbAduana As System.Windows.Forms.ComboBox
    Friend WithEvents lblSerieSupr As System.Windows.Forms.Label
    Friend WithEvents lblCapaSupr As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtObservDoc As System.Windows.Forms.TextBox
    Friend WithEvents lblSerieDoc As System.Windows.Forms.Label
    Friend WithEvents txtSerieDoc As System.Windows.Forms.TextBox
    Friend WithEvents txtUnidMed As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnProd As System.Windows.Forms.Button
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSeriePla As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pnlDevLotes As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
End Namespace
