Namespace COMERCIAL
    Partial Class FrmPln01
        Inherits System.Windows.Forms.Form

        Friend WithEvents pnlMsg As System.Windows.Forms.Panel
        Friend WithEvents Mensajes As System.Windows.Forms.Label
        Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
        Public WithEvents Panel6 As System.Windows.Forms.Panel
        Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
        Friend WithEvents tstEliminar As System.Windows.Forms.ToolStripButton
        Friend WithEvents tstprogramar As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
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
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents cmdSuspender As System.Windows.Forms.Button
        Friend WithEvents CboMotivoS As System.Windows.Forms.ComboBox
        Friend WithEvents mskAcceso As System.Windows.Forms.MaskedTextBox
        Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
        Friend WithEvents bgwExplosion As System.ComponentModel.BackgroundWorker
        Friend WithEvents tstAnalizar As System.Windows.Forms.ToolStripButton
        Friend WithEvents bgwExplosionRe As System.ComponentModel.BackgroundWorker
        Friend WithEvents txtReservado As System.Windows.Forms.TextBox
        Friend WithEvents Panel8 As System.Windows.Forms.Panel
        Friend WithEvents Panel12 As System.Windows.Forms.Panel
        Friend WithEvents Panel10 As System.Windows.Forms.Panel
        Friend WithEvents Panel11 As System.Windows.Forms.Panel
        Friend WithEvents Panel9 As System.Windows.Forms.Panel
        Friend WithEvents Panel19 As System.Windows.Forms.Panel
        Friend WithEvents Label5 As System.Windows.Forms.Label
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
    End Class
End Namespace
