Namespace COMERCIAL
Partial Class FrmCos01
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblMatEmp As System.Windows.Forms.Label
    Friend WithEvents lblMatPri As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCostoProd As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents txtGastoOp As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCostoDir As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtPorVariable As System.Windows.Forms.TextBox
    Friend WithEvents tsbExporta As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents dgvComodin As System.Windows.Forms.DataGridView
    Friend WithEvents tsbCatGastos As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGrafico As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAfecta As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvMO As System.Windows.Forms.DataGridView
    Friend WithEvents cProceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cME06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbOrdPro As System.Windows.Forms.ComboBox
    Friend WithEvents dtvPlanea As AdvancedDataGridView.TreeGridView
    Friend WithEvents CcodigoMp As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents CnombreMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CuniMedMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Csalida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CcostoMp As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
