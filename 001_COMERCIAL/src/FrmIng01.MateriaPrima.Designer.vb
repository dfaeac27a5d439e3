Namespace COMERCIAL
Partial Class FrmIng01
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TxtNombreMP As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdF3MP As System.Windows.Forms.Button
    Friend WithEvents TxtCodigoMP As System.Windows.Forms.TextBox
    Friend WithEvents CboUnidad As System.Windows.Forms.ComboBox
    Friend WithEvents CboSeccion As System.Windows.Forms.ComboBox
    Friend WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtIdMolde As System.Windows.Forms.TextBox
    Friend WithEvents txtIdProd As System.Windows.Forms.TextBox
    Friend WithEvents txtcve_Molde As System.Windows.Forms.TextBox
    Friend WithEvents chkEstructuraExistente As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkBEstruc As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnidadP As System.Windows.Forms.ComboBox
    Friend WithEvents lblunidad As System.Windows.Forms.Label
    Friend WithEvents bkwEstructura As System.ComponentModel.BackgroundWorker
    Friend WithEvents chkDuplicaEstruc As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tstAdjuntar As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlArchivos As System.Windows.Forms.Panel
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtValidar As System.Windows.Forms.TextBox
    Friend WithEvents txtidMP As System.Windows.Forms.TextBox
    Friend WithEvents l4 As System.Windows.Forms.Panel
    Friend WithEvents txtNivelOptimo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TstEstruc As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lstEstructuras As System.Windows.Forms.ListBox
End Class
End Namespace
