Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbpPlaneacion As System.Windows.Forms.TabPage
    Private WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents btnF3CA As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnF3CS As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtNCS As System.Windows.Forms.TextBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents txtCS As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents chkObligarDiasLT As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtDiasLT As System.Windows.Forms.TextBox
    Friend WithEvents dgvCatPlaneacion As System.Windows.Forms.DataGridView
    Friend WithEvents Pdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents txtFinLinea As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents txtIniLinea As System.Windows.Forms.TextBox
    Friend WithEvents tbpVentas As System.Windows.Forms.TabPage
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents rdbLorrelin As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkOrdenCompra As System.Windows.Forms.CheckBox
    Friend WithEvents chkValStock As System.Windows.Forms.CheckBox
    Friend WithEvents dgvCatVCierreP As System.Windows.Forms.DataGridView
    Friend WithEvents VCPdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VCPident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VCPdepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCatVentas As System.Windows.Forms.DataGridView
    Friend WithEvents Vdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vdepto As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
