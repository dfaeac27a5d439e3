Namespace COMERCIAL
Partial Class FrmVts04
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
    Public WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstprogramar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtcliente As System.Windows.Forms.TextBox
    Friend WithEvents l12 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents grdPartidas As System.Windows.Forms.DataGridView
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents grdExplosion As System.Windows.Forms.DataGridView
    Friend WithEvents lblEstadoM As System.Windows.Forms.Label
    Friend WithEvents grdFolios As System.Windows.Forms.DataGridView
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents mskAcceso As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwExplosion As System.ComponentModel.BackgroundWorker
    Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
    Friend WithEvents bgwExplosionRe As System.ComponentModel.BackgroundWorker
    Friend WithEvents txtReservado As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPedidos As System.Windows.Forms.Label
    Friend WithEvents GrdOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdNombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdUnidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdFechaE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDPRODU01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDMOVIM01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdExp As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CIDDOCUM012 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COBSERVA01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDUNIDA01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdFolio As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
