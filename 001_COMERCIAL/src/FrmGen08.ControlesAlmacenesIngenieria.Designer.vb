Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Friend WithEvents Gident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbpTesoreria As System.Windows.Forms.TabPage
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvCatTesoreria As System.Windows.Forms.DataGridView
    Friend WithEvents Tdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tdepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbpAlmacenes As System.Windows.Forms.TabPage
    Friend WithEvents btnConcepto As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtAlm As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Private WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents chkEntradaLotesCompletos As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlmAdmon As System.Windows.Forms.CheckBox
    Friend WithEvents chkFechaMov As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTiempoTolerancia As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkFacEmpaque As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dgvCatAlmacenes As System.Windows.Forms.DataGridView
    Friend WithEvents Adescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCatAConcep As System.Windows.Forms.DataGridView
    Friend WithEvents ACdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ACselec As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tbpIngenieria As System.Windows.Forms.TabPage
    Private WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lblTexto As System.Windows.Forms.Label
    Friend WithEvents chkDecimalProd As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkRangoDesv As System.Windows.Forms.CheckBox
    Friend WithEvents nuddecimales As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbldecimal As System.Windows.Forms.Label
    Friend WithEvents chkCartaAprob As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkEstructura As System.Windows.Forms.CheckBox
    Friend WithEvents dgvCatIngenieria As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCatIMoldes As System.Windows.Forms.DataGridView
    Friend WithEvents IMclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMident As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region

End Class
End Namespace
