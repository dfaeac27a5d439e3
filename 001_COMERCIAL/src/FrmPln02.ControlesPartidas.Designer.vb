Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents dgvFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvHoras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvidentpp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvidenttc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvtipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTotalTME As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdPartidas As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dtpTiempoME As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtRecursoHumano As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TsmEtiquetasDeProductos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tstbitacora As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsmEtiqueta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboOrdenP As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerieDoc As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents btnProd As System.Windows.Forms.Button
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CCODIGOP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNOMBREP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ASIGNA_T As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FINICIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TINICIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FFINAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TFINAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SERIE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDPRODU01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANTIDAD_U As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RESERVADO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRODUCIR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTALPROD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MOLDE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MAQUINA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTCAMBIOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUFIJO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDENT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ORDEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FOLIO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
