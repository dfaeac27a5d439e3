' Declares the controls and form-level state of a Windows Forms form, as a Partial class marked
' DesignerGenerated whose other parts share these fields. Each WithEvents control can be wired to
' handlers through Handles clauses. The controls include a grid with parts columns, a quantity
' box, two radio buttons and an accept button named for division, plus a shift combo box and a
' sample check box. The fields under Declaraciones hold private ids, grid position, status and a
' shifts table, all starting at their type defaults.
Imports VB = Microsoft.VisualBasic
Imports VelrilorWin
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these grid columns reachable from anywhere in the assembly; WithEvents means
    ''' that reassigning one of these fields detaches Handles-based handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtObservOp As System.Windows.Forms.TextBox
    Friend WithEvents pnlDivCap As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip8 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCanDiv As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAcepDiv As System.Windows.Forms.Button
    ''' <summary>
    ''' When these two radio buttons share a container, checking one clears the other, so only one
    ''' division mode can be chosen at a time.
    ''' </summary>
    Friend WithEvents rdbDivOrd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPzaOrd As System.Windows.Forms.RadioButton
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtDivCant As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtDivPart As System.Windows.Forms.TextBox
    Friend WithEvents dgvDivPart As System.Windows.Forms.DataGridView
    Friend WithEvents Iclave As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idescrip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDivProd As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents comboTurnos As System.Windows.Forms.ComboBox
    Friend WithEvents chkMuestra As System.Windows.Forms.CheckBox
    Friend WithEvents Ccodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cnombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Calmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ccantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cunidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Csegcont As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cobserv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CidMov As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cObserv1 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Declaraciones"

    ''' <summary>
    ''' Class-level Dim fields are Private, so these are visible only within FrmPln06's partial
    ''' parts; numeric fields start at 0 and strings at Nothing until assigned.
    ''' </summary>
    Dim columna, idPedido, renglon As Integer
    Dim textGrid As String
    Dim ultimaCol As Integer
    Dim iEstado As Integer
    Private sOperacion As String
    ''' <summary>
    ''' These three fields are declared Integer, so any value assigned to them is stored as a whole
    ''' number.
    ''' </summary>
    Dim decCantidad As Integer
    Dim decPrecio As Integer
    Dim decTipoCa As Integer
    Private tienePlaneacion As Boolean

    ''' <summary>
    ''' tablaTurnos is Nothing until a DataTable is assigned, so reading its rows before then throws
    ''' a NullReferenceException.
    ''' </summary>
    Dim tablaTurnos As DataTable
#End Region

End Class
End Namespace
