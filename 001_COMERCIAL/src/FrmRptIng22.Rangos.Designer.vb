Namespace COMERCIAL
Partial Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Private WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLoteComFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtLoteComIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnLoteComFin As System.Windows.Forms.Button
    Friend WithEvents btnLoteComIni As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txtLoteComFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtLoteComIni As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkLoteCom As System.Windows.Forms.CheckBox
    Private WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLoteProdFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtLoteProdIniId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnLoteProdFin As System.Windows.Forms.Button
    Friend WithEvents btnLoteProdIni As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtLoteProdFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtLoteProdIni As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkLoteProd As System.Windows.Forms.CheckBox
    Private WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtProdPadreFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtProdPadreIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnProdPadreFin As System.Windows.Forms.Button
    Friend WithEvents btnProdPadreIni As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtProdPadreFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtProdPadreIni As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkProdPadre As System.Windows.Forms.CheckBox
    Private WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaOpFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaOPIni As System.Windows.Forms.DateTimePicker
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkFechaOP As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
End Class
End Namespace
