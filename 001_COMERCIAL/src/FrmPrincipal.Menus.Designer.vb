Namespace COMERCIAL
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form


    Friend WithEvents M42002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M41006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M20003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M20001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M20002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M38000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21011 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21009 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21013 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M21014 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M90000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M31004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M31006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M30001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M32000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M32001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M32002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M32004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M93000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M33000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M33001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M33002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M34000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M34001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M34002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M34003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents M34004 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M34005 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M36000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M37000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M37001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M37002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M32003 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M45000 As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
