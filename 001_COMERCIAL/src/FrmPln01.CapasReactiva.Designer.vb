Namespace COMERCIAL
Partial Class FrmPln01
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlMovCapas As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCapa As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvCapas As System.Windows.Forms.DataGridView
    Friend WithEvents tstReactiva As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlReactiva As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvReactiva As System.Windows.Forms.DataGridView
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotalLote As System.Windows.Forms.TextBox
    Friend WithEvents grdFolio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdcliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTEXTOEX01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUNIDADE01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCODIGOC01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDDOCUM01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdCapa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnProd As System.Windows.Forms.Button
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
