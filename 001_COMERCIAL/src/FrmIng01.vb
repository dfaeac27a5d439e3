' Declares the controls and per-instance state of a Windows Forms form, split across partial class
' parts in the COMERCIAL namespace, and imports System.Math so its members can be called without
' the Math prefix. The form holds ten numbered text boxes with matching lblVal and lblIgual
' labels, a toolbar with two buttons, and sixteen grid column objects that mix text, combo box and
' check box columns. Every control is declared WithEvents, so handlers in the class can attach
' with Handles clauses. A binding source and a few private fields hold state shared between those
' handlers.
Imports System.Math

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVal10 As System.Windows.Forms.Label
    Friend WithEvents lblVal09 As System.Windows.Forms.Label
    Friend WithEvents lblVal08 As System.Windows.Forms.Label
    Friend WithEvents lblVal07 As System.Windows.Forms.Label
    Friend WithEvents lblVal06 As System.Windows.Forms.Label
    Friend WithEvents txtVal10 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal09 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal08 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal07 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal06 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal05 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal04 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal03 As System.Windows.Forms.TextBox
    Friend WithEvents txtVal02 As System.Windows.Forms.TextBox
    Friend WithEvents lblVal05 As System.Windows.Forms.Label
    Friend WithEvents lblVal04 As System.Windows.Forms.Label
    Friend WithEvents txtVal01 As System.Windows.Forms.TextBox
    Friend WithEvents lblVal03 As System.Windows.Forms.Label
    Friend WithEvents lblVal02 As System.Windows.Forms.Label
    Friend WithEvents lblVal01 As System.Windows.Forms.Label
    Friend WithEvents grdMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdNombreMP As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Combo box column: each cell value must match an item in the column's list, or the grid
    ''' raises DataError when it formats the cell.
    ''' </summary>
    Friend WithEvents grdSeccion As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents grdComp_mt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdUnidad As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents grdidunidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdcodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdidprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents intGravado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Padre As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box column: its cells hold Boolean values, or null on a new row, rather than text, so
    ''' reading them needs a conversion.
    ''' </summary>
    Friend WithEvents RetirarMP As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NivelOp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTipoServ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFormula As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblIgual10 As System.Windows.Forms.Label
    Friend WithEvents lblIgual09 As System.Windows.Forms.Label
    Friend WithEvents lblIgual07 As System.Windows.Forms.Label
    Friend WithEvents lblIgual08 As System.Windows.Forms.Label
    Friend WithEvents lblIgual06 As System.Windows.Forms.Label
    Friend WithEvents lblIgual05 As System.Windows.Forms.Label
    Friend WithEvents lblIgual04 As System.Windows.Forms.Label
    Friend WithEvents lblIgual03 As System.Windows.Forms.Label
    Friend WithEvents lblIgual02 As System.Windows.Forms.Label
    Friend WithEvents lblIgual01 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label

#Region " Variables "


    ''' <summary>
    ''' Declared WithEvents so its events can be handled with Handles clauses. Assigning a new
    ''' BindingSource to this field moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents bdsDatos As BindingSource

    Private padreL As String
    ''' <summary>
    ''' Public, so code outside the form can set or read it directly.
    ''' </summary>
    Public Gcodigo As String

    ''' <summary>
    ''' Holds a node of a TreeListView tree. It is Nothing until it is assigned.
    ''' </summary>
    Dim Nodo As TreeListView.Node
    ''' <summary>
    ''' At class level, Dim declares a Private field. This field and the ones after it are visible
    ''' only inside the form, and they keep their values between event handler calls.
    ''' </summary>
    Dim columna As Integer
    Dim textGrid As String
    Dim sCodAnt As String
    Dim sValorAnt As String
    Dim sFormulaEstruc As String

#End Region

End Class
End Namespace
