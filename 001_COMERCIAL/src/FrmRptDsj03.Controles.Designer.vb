Namespace COMERCIAL
Partial Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Private WithEvents grb01 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOper2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtDesOper2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCodOpe2 As System.Windows.Forms.TextBox
    Friend WithEvents btnOper1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtDesOper1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCodOpe1 As System.Windows.Forms.TextBox
    Private WithEvents Panel30 As System.Windows.Forms.Panel
    Private WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaF As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaI As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents grb03 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCostoMovimiento As System.Windows.Forms.RadioButton
    Friend WithEvents rdbUltimoCosto As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPromedio As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCostoSistema As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEstandar As System.Windows.Forms.RadioButton
    Private WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents btnProc2 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtDesProc2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodProc2 As System.Windows.Forms.TextBox
    Friend WithEvents btnProc1 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtDesProc1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodProc1 As System.Windows.Forms.TextBox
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
End Class
End Namespace
