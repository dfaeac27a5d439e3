Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlFechaE As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents lblFechaE As System.Windows.Forms.Label
    Friend WithEvents txtFechaE As System.Windows.Forms.TextBox
    Friend WithEvents pnlpxhl As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlproduccion As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTMuerto As System.Windows.Forms.TextBox
    Friend WithEvents lblHExtras As System.Windows.Forms.Label
    Friend WithEvents txtHTotales As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents cboMotivoHE As System.Windows.Forms.ComboBox
    Friend WithEvents txtTAdicional As System.Windows.Forms.TextBox
    Friend WithEvents lblHTotales As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtDTotales As System.Windows.Forms.TextBox
    Friend WithEvents lblTDiarios As System.Windows.Forms.Label
    Friend WithEvents lblDtotales As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents pnlpxh As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtpxHora As System.Windows.Forms.TextBox
    Friend WithEvents pnlObservacionesl As System.Windows.Forms.Panel
    Friend WithEvents lblObservaciones As System.Windows.Forms.Label
    Friend WithEvents CboMotivoS As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSuspender As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlRecursos As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblmaquina As System.Windows.Forms.Label
    Friend WithEvents lblmolde As System.Windows.Forms.Label
    Friend WithEvents cboMolde As System.Windows.Forms.ComboBox
    Friend WithEvents txtMolde As System.Windows.Forms.TextBox
    Friend WithEvents txtMaquina As System.Windows.Forms.TextBox
    Friend WithEvents cboMaquina As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSemana As System.Windows.Forms.Panel
    Friend WithEvents txtGturnos As System.Windows.Forms.TextBox
    Friend WithEvents lblHorasT As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkNoLaboral As System.Windows.Forms.CheckBox
    Friend WithEvents txtTurnoE As System.Windows.Forms.TextBox
    Friend WithEvents txtturnos As System.Windows.Forms.TextBox
    Friend WithEvents lblTExtra As System.Windows.Forms.Label
    Friend WithEvents txtdSemana As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblTurnos As System.Windows.Forms.Label
    Friend WithEvents lblDias As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlOrden As System.Windows.Forms.Panel
    Friend WithEvents lblorden As System.Windows.Forms.Label
    Friend WithEvents pnlEstado As System.Windows.Forms.Panel
    Friend WithEvents rbtAceptado As System.Windows.Forms.RadioButton
End Class
End Namespace
