Namespace COMERCIAL
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlTransac As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pgbTransac As System.Windows.Forms.ProgressBar
    Friend WithEvents M50012 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50013 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50014 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M10002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M35000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44007 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M44008 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M70002 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50016 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50017 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50171 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50172 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50173 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50174 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50175 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50018 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50181 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50182 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50019 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents flpTwitter As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents grb02 As System.Windows.Forms.GroupBox
    Friend WithEvents WebInfo As System.Windows.Forms.WebBrowser
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents ptbOpc2 As System.Windows.Forms.PictureBox
    Friend WithEvents M50020 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50021 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50022 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M42006 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50023 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50231 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50232 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50233 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50024 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50234 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50025 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50235 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M50236 As ToolStripMenuItem
End Class
End Namespace
