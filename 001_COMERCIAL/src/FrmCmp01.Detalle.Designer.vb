Namespace COMERCIAL
Partial Class FrmCmp01
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicCred As System.Windows.Forms.PictureBox
    Friend WithEvents picDir As System.Windows.Forms.PictureBox
    Friend WithEvents picRef As System.Windows.Forms.PictureBox
    Friend WithEvents btnCred As System.Windows.Forms.Button
    Friend WithEvents btnDir As System.Windows.Forms.Button
    Friend WithEvents btnRef As System.Windows.Forms.Button
    Friend WithEvents btnGrid As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DgvCompras As System.Windows.Forms.DataGridView
    Friend WithEvents Ccodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cnombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Calmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ccantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cunidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cexistencias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cprecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cneto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cdescuento1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cdescuento2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CporcenIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ctotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CReferencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CcomVenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ctexto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ctexto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ctexto3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cfechaext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cimporte1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cimporte2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cimporte3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cimporte4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Csegcont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cobserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CidMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlTotales As System.Windows.Forms.Panel
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalProd As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtIva As System.Windows.Forms.TextBox
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents bgwLlenar As System.ComponentModel.BackgroundWorker
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents pnlRef As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
End Namespace
