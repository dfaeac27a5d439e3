Namespace COMERCIAL
Partial Class FrmCos01
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlOpciones As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TsbCalcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEstandar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOtroGasto As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProrrateo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbGastos As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents picMensajes As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents TabCostos As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents EncProducto As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlBuscaProd As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtNombreP As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdF3P As System.Windows.Forms.Button
    Friend WithEvents txtCodigoP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Ccodigo As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents Cdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cfactor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Copera As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Crh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rdbCostotekno As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCostoAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbProyectado As System.Windows.Forms.RadioButton
    Friend WithEvents rdbComercial As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbVariable As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEstructura As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DgvComponentes As System.Windows.Forms.DataGridView
    Friend WithEvents dgvMateriaPrima As System.Windows.Forms.DataGridView
    Friend WithEvents dgvEmpaque As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblComponentes As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
End Namespace
