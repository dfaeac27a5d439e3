Namespace COMERCIAL
Partial Class FrmGen22
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbActividad As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotPza As System.Windows.Forms.TextBox
    Friend WithEvents picCodigo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaLab As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nudMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHora As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbMeri As System.Windows.Forms.ComboBox
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTotalMin As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTotalJor As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlEti2 As System.Windows.Forms.Panel
    Friend WithEvents pnlEtiContent As System.Windows.Forms.Panel
    Friend WithEvents pnlEti3 As System.Windows.Forms.Panel
    Friend WithEvents pnlEti1 As System.Windows.Forms.Panel
    Friend WithEvents pnlEti0 As System.Windows.Forms.Panel
    Friend WithEvents lblCol11 As System.Windows.Forms.Label
    Friend WithEvents lblCol10 As System.Windows.Forms.Label
    Friend WithEvents lblCol8 As System.Windows.Forms.Label
    Friend WithEvents lblCol9 As System.Windows.Forms.Label
    Friend WithEvents lblCol6 As System.Windows.Forms.Label
    Friend WithEvents lblCol5 As System.Windows.Forms.Label
    Friend WithEvents lblCol7 As System.Windows.Forms.Label
    Friend WithEvents lblCol4 As System.Windows.Forms.Label
    Friend WithEvents lblCol3 As System.Windows.Forms.Label
    Friend WithEvents lblCol2 As System.Windows.Forms.Label
    Friend WithEvents lblCol1 As System.Windows.Forms.Label
    Friend WithEvents lblP311 As System.Windows.Forms.Label
    Friend WithEvents lblP310 As System.Windows.Forms.Label
    Friend WithEvents lblP38 As System.Windows.Forms.Label
    Friend WithEvents lblP39 As System.Windows.Forms.Label
    Friend WithEvents lblP36 As System.Windows.Forms.Label
    Friend WithEvents lblP35 As System.Windows.Forms.Label
    Friend WithEvents lblP37 As System.Windows.Forms.Label
    Friend WithEvents lblP34 As System.Windows.Forms.Label
    Friend WithEvents lblP33 As System.Windows.Forms.Label
    Friend WithEvents lblP32 As System.Windows.Forms.Label
    Friend WithEvents lblP31 As System.Windows.Forms.Label
    Friend WithEvents lblP111 As System.Windows.Forms.Label
    Friend WithEvents lblP110 As System.Windows.Forms.Label
    Friend WithEvents lblP18 As System.Windows.Forms.Label
    Friend WithEvents lblP19 As System.Windows.Forms.Label
    Friend WithEvents lblP16 As System.Windows.Forms.Label
    Friend WithEvents lblP15 As System.Windows.Forms.Label
    Friend WithEvents lblP17 As System.Windows.Forms.Label
    Friend WithEvents lblP14 As System.Windows.Forms.Label
    Friend WithEvents lblP13 As System.Windows.Forms.Label
    Friend WithEvents lblP12 As System.Windows.Forms.Label
    Friend WithEvents lblP11 As System.Windows.Forms.Label
    Friend WithEvents lblP211 As System.Windows.Forms.Label
    Friend WithEvents lblP210 As System.Windows.Forms.Label
    Friend WithEvents lblP28 As System.Windows.Forms.Label
    Friend WithEvents lblP29 As System.Windows.Forms.Label
    Friend WithEvents lblP26 As System.Windows.Forms.Label
End Class
End Namespace
