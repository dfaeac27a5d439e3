Namespace COMERCIAL
Partial Class FrmApt01
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents C01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLoteProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLoteComer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C04 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents C05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCapasDev As System.Windows.Forms.DataGridView
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents pnlMovCapasDev As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip9 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarDev As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarDev As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents pnlSeriesDev As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip10 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarSerieDev As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarSerieDev As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAgregarSerie As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelecTodo As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCantidadSerie As System.Windows.Forms.TextBox
    Friend WithEvents dgvSeriesDev As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSelec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cfolioDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSeguimiento As System.Windows.Forms.Button
    Friend WithEvents pnlSeguimiento As System.Windows.Forms.Panel
    Friend WithEvents TreeGridView1 As AdvancedDataGridView.TreeGridView
End Class
End Namespace
