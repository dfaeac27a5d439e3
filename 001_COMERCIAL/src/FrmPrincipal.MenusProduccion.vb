' Adds three menu item fields to the main form's partial class; WithEvents lets Handles clauses
' bind their events.
Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form
  Friend WithEvents ReservadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ListasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ProduccionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
