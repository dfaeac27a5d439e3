Namespace COMERCIAL
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents tst5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tst8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents M70001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M50006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bak As System.Windows.Forms.Label
    Friend WithEvents M30002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M80002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M80003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M80004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M50010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DgvEntradas As System.Windows.Forms.DataGridView
    Friend WithEvents codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents almacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idProd1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlm1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idUnidad1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lote2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocExt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cseries As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
