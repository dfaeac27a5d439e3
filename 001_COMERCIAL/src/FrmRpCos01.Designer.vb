Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents grb01 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbFolioFin As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbFolioInicio As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents rdbFolio As System.Windows.Forms.RadioButton
    Private WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaF As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaI As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents rdbFecha As System.Windows.Forms.RadioButton
    Private WithEvents grb03 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbCostoMovimiento As System.Windows.Forms.RadioButton
    Friend WithEvents rdbUltimoCosto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPromedio As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCostoSistema As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEstandar As System.Windows.Forms.RadioButton
    Private WithEvents Panel32 As System.Windows.Forms.Panel
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvDestino As System.Windows.Forms.DataGridView
    Friend WithEvents dgvFuente As System.Windows.Forms.DataGridView
    Friend WithEvents btnRegresaTodo As System.Windows.Forms.Button
    Friend WithEvents btnRegresaUno As System.Windows.Forms.Button
    Friend WithEvents btnAgregaTodo As System.Windows.Forms.Button
    Friend WithEvents btnAgregaUno As System.Windows.Forms.Button
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdbLibre As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents chkDetallado As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
