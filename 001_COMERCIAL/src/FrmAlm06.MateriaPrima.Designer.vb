Namespace COMERCIAL
Partial Class FrmAlm06
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvMateriaPrima As System.Windows.Forms.DataGridView
    Private WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents rdbLibre As System.Windows.Forms.RadioButton
    Private WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents rdbFecha As System.Windows.Forms.RadioButton
    Private WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents rdbFolio As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cAlmacen As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cExisten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cidProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvTotales As System.Windows.Forms.DataGridView
    Friend WithEvents rdbExplosion As System.Windows.Forms.RadioButton
    Friend WithEvents rdbConsumo As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ctipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cseries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReserv2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdMovi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConsumos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cAlmacfen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMateriaPrima As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCantidadADist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cId04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cId01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cLote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUnidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fcaducidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cPlaneacion As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
