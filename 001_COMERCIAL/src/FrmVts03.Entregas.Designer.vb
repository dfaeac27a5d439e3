Namespace COMERCIAL
Partial Class FrmVts03
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvEntregasP As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker3 As System.ComponentModel.BackgroundWorker
    Friend WithEvents dtpFechaCam As System.Windows.Forms.DateTimePicker
    Friend WithEvents folioP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpDFechaEN As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker4 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker5 As System.ComponentModel.BackgroundWorker
    Friend WithEvents folio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigoD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nombreD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechaplan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtUMedida1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUMedida2 As System.Windows.Forms.TextBox
    Friend WithEvents tstEntregasP As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tstCrearEP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstEliminarEP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstGuardarCambiosEP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechanue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents observa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fechar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cantidadr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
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
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
