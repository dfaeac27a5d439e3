Namespace COMERCIAL
Partial Class FrmGen22
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNomProd As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtOrdProd As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNumBto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodBarra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipoCup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cVPM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents folio_captura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cActividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSecuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdOpe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdAsig As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdProd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdCupon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cEstatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTiempAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFechaCap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFechaLab As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdentCap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cOrden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMinAct As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlCerrar As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtOperCerr As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtFolCerr As System.Windows.Forms.TextBox
    Friend WithEvents rdbFolio As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSemana As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSemanas As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton

End Class
End Namespace
