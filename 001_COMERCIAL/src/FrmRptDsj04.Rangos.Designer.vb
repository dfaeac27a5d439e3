Namespace COMERCIAL
Partial Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Private WithEvents gb0 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnFolioFin As System.Windows.Forms.Button
    Friend WithEvents btnFolioIni As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents chkOP As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Private WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTipoFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoIniId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTipoFin As System.Windows.Forms.Button
    Friend WithEvents btnTipoIni As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtTipoFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtTipoIni As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkTipo As System.Windows.Forms.CheckBox
    Private WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUsuarioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuarioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnUsuarioFin As System.Windows.Forms.Button
    Friend WithEvents btnUsuarioIni As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtUsuarioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtUsuarioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkUsuario As System.Windows.Forms.CheckBox
    Private WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
End Class
End Namespace
