' Declares, as a designer-generated partial of a Windows Forms class, the controls of one form
' together with a small amount of private state. The controls are Friend fields typed to standard
' WinForms classes. The state is two Integer fields and three fields that each hold one control
' reference. The class inherits Form, so it gets the standard form lifecycle and its members from
' that base type.
Imports System.Data.SqlClient
Imports Comercial.Conexion
Imports Interop.MSScriptControl
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers in this class can attach with a Handles
    ''' clause. Renaming or removing a field here breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents pnlMsg As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or change these controls directly, not
    ''' only code inside this form.
    ''' </summary>
    Friend WithEvents PicMsg As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents grbDocto As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnConcepto As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents TxtDescrip As System.Windows.Forms.TextBox
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripSeparator only divides the neighbouring buttons visually in the strip and carries
    ''' no command of its own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RadioButton with default AutoCheck unchecks only siblings that share its parent container,
    ''' so which of these buttons exclude each other depends on the parent each is added to.
    ''' </summary>
    Friend WithEvents rdbCostoProd As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCostoAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblAm As System.Windows.Forms.Label
    Friend WithEvents txtCodAlm As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblNomAlm As System.Windows.Forms.Label
    Friend WithEvents txtDesAlm As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCodMaq As System.Windows.Forms.TextBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDesMaq As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount is held as text, so any arithmetic on it must parse it first and deal with an
    ''' empty or non-numeric entry.
    ''' </summary>
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This pair is a separate choice from the two cost-type buttons above only if the two pairs
    ''' sit in different parent containers.
    ''' </summary>
    Friend WithEvents rdbCantidad As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCosto As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime that carries a time part, so date-only comparisons or
    ''' stored dates depend on taking its Date component.
    ''' </summary>
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents grbProrra As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DataGridView raises CellValueChanged, CellEndEdit and similar events per cell, so handlers
    ''' bound to this field run once for each edited cell.
    ''' </summary>
    Friend WithEvents dgvProrrateo As System.Windows.Forms.DataGridView
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblMatPri As System.Windows.Forms.Label
    ''' <summary>
    ''' Keeping each column as a field lets code address cells through the column object or its Name
    ''' instead of a numeric index, so reordering the columns does not shift those references.
    ''' </summary>
    Friend WithEvents cMP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP03 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCostoTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP05 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMP06 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIdMovi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFolio As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' This starts at zero until it is assigned, so any rounding or formatting that reads it before
    ''' then uses no decimal places.
    ''' </summary>
    Dim iNumDecimal As Integer


    ''' <summary>
    ''' These hold single control references and start as Nothing.
    ''' </summary>
    Private pic As PictureBox
    ''' <summary>
    ''' Being Private, these references are reachable only from code in this class, unlike the
    ''' Friend control fields above.
    ''' </summary>
    Private expanderPanel As Panel
    Private expanderGroup As GroupBox
    ''' <summary>
    ''' This starts at zero until it is assigned.
    ''' </summary>
    Private iIdServicio As Integer

End Class
End Namespace
