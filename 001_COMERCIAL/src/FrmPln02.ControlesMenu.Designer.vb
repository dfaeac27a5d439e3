Namespace COMERCIAL
Partial Class FrmPln02
    Inherits System.Windows.Forms.Form


#Region "Windows Form Designer generated code "
    Public WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tstBOrden As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tstSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents l12 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents lblEstadoM As System.Windows.Forms.Label
    Friend WithEvents mskAcceso As System.Windows.Forms.MaskedTextBox
    Friend WithEvents bgwPedidos As System.ComponentModel.BackgroundWorker
    Friend WithEvents tstPlanear As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstSerie As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mensaje As System.Windows.Forms.PictureBox
    Friend WithEvents Mensajes As System.Windows.Forms.Label
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    Friend WithEvents tstFormatos As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents pnlArchivos As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents TstEVirtual As System.Windows.Forms.ToolStripButton
    Friend WithEvents tabOP As System.Windows.Forms.TabPage
    Friend WithEvents rbtBuscar As System.Windows.Forms.Button
    Friend WithEvents txtobservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txtCantidadp_Ant As System.Windows.Forms.TextBox
    Friend WithEvents txtRH As System.Windows.Forms.TextBox
    Friend WithEvents txtDiaAdicional As System.Windows.Forms.TextBox
    Friend WithEvents txtIdGTurnos As System.Windows.Forms.TextBox
    Friend WithEvents txtMRP As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblRequerimientos As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rbtEmbarque As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlSerie As System.Windows.Forms.Panel
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents txtSufijo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
#End Region
End Class
End Namespace
