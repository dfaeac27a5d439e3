Namespace COMERCIAL
Partial Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    Friend WithEvents PnlRango As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarMovEnl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents gb1 As System.Windows.Forms.GroupBox
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Private WithEvents gb3 As System.Windows.Forms.GroupBox
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chkActividad As System.Windows.Forms.CheckBox
    Private WithEvents gb2 As System.Windows.Forms.GroupBox
    Private WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkOperario As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaFin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkProceso As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtOperarioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtOperarioIni As System.Windows.Forms.TextBox
    Friend WithEvents btnProcesoFin As System.Windows.Forms.Button
    Friend WithEvents btnProcesoIni As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txtProcesoFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents txtProcesoIni As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnActividadFin As System.Windows.Forms.Button
    Friend WithEvents btnActividadIni As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtActividadFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtActividadIni As System.Windows.Forms.TextBox
    Friend WithEvents btnOperarioFin As System.Windows.Forms.Button
    Friend WithEvents btnOperarioIni As System.Windows.Forms.Button
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents txtProcesoFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtProcesoIniId As System.Windows.Forms.TextBox
    Friend WithEvents txtActividadFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtActividadIniId As System.Windows.Forms.TextBox
End Class
End Namespace
