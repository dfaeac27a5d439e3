Namespace COMERCIAL
Partial Class FrmIng22
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlEtiqueta As System.Windows.Forms.Panel
    Friend WithEvents lblCol11 As System.Windows.Forms.Label
    Friend WithEvents lblCol10 As System.Windows.Forms.Label
    Friend WithEvents lblCol8 As System.Windows.Forms.Label
    Friend WithEvents lblCol9 As System.Windows.Forms.Label
    Friend WithEvents lblCol6 As System.Windows.Forms.Label
    Friend WithEvents lblCol7 As System.Windows.Forms.Label
    Friend WithEvents lblCol5 As System.Windows.Forms.Label
    Friend WithEvents lblCol4 As System.Windows.Forms.Label
    Friend WithEvents lblCol3 As System.Windows.Forms.Label
    Friend WithEvents lblCol2 As System.Windows.Forms.Label
    Friend WithEvents lblCol1 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents cbTipoCupon As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblIdTipoCupon As System.Windows.Forms.Label
    Friend WithEvents btnTiempoImp As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMinutosImp As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtNoCupones As System.Windows.Forms.TextBox
    Friend WithEvents txtCodTiempoImp As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlCI As System.Windows.Forms.Panel
    Friend WithEvents pnlCE As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtDescActExt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCodActExt As System.Windows.Forms.TextBox
    Friend WithEvents btnActExt As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtIdTiempoImp As System.Windows.Forms.TextBox
    Friend WithEvents txtIdActExt As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDescripcion As System.Windows.Forms.Label
    Friend WithEvents lblNombreCupon As System.Windows.Forms.Label
    Friend WithEvents txtIdProcesoCE As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtDescripcionProcesoCE As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoProcesoCE As System.Windows.Forms.TextBox
    Friend WithEvents btnProcesoCE As System.Windows.Forms.Button
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIdProceso As System.Windows.Forms.TextBox
    Friend WithEvents txtCodProceso As System.Windows.Forms.TextBox
    Friend WithEvents btnProceso As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
End Namespace
