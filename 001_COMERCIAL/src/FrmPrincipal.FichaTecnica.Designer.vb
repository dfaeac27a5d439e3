Namespace COMERCIAL
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlFichaTec As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOper1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtDesProd As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodProd As System.Windows.Forms.TextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents M44009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M60003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M10006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M42003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M21002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M21008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21016 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21017 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M42001 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
