Namespace COMERCIAL
Partial Class FrmGen08
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents txtCodConcepSal As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Panel67 As System.Windows.Forms.Panel
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Panel61 As System.Windows.Forms.Panel
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Panel70 As System.Windows.Forms.Panel
    Friend WithEvents txtDesAlmEnt As System.Windows.Forms.TextBox
    Friend WithEvents Panel71 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents txtCodAlmEnt As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Panel62 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcepEnt As System.Windows.Forms.TextBox
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtCodConcepEnt As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Panel60 As System.Windows.Forms.Panel
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Private WithEvents Panel59 As System.Windows.Forms.Panel
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Private WithEvents ptbOpc12 As System.Windows.Forms.PictureBox
    Private WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Panel41 As System.Windows.Forms.Panel
    Friend WithEvents txtDesUser As System.Windows.Forms.TextBox
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents btnUsuario As System.Windows.Forms.Button
    Friend WithEvents txtCodUser As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbpGenerales As System.Windows.Forms.TabPage
    Private WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIdEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents dgvCatGDNLaborales As System.Windows.Forms.DataGridView
    Friend WithEvents DNclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DNident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCatGenerales As System.Windows.Forms.DataGridView
    Friend WithEvents Gclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gdescrip As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
