' Holds the field-level state of a Windows Forms form. The fields are control references (text
' boxes, check boxes, labels, panels, tool strips, a group box with two picture boxes, and a data
' grid with its columns), followed by working fields. Every control field is declared WithEvents,
' so a method in the class marked Handles on one of them is attached when the field is assigned
' and detached when it is replaced. The working fields start at their type defaults and keep
' values between events, so each event handler sees what earlier ones left behind. Friend and
' Public access lets code elsewhere in the assembly read and overwrite these fields directly.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Text.StringBuilder
Imports System.Math

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtobserv As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtRef As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dtpFech1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkFecha As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each check box in this block is declared next to a label and a text box with the same digit.
    ''' The declarations do not link the three, so enabling one from another has to name each
    ''' control explicitly.
    ''' </summary>
    Friend WithEvents chkImp3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtImp3 As System.Windows.Forms.TextBox
    Friend WithEvents chkImp2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtImp2 As System.Windows.Forms.TextBox
    Friend WithEvents chkImp1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtImp1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The names in this group follow no single pattern: the check box next to txtExt1 is
    ''' chkOrdComp, and casing varies. Refer to each control by its exact name rather than by a
    ''' naming rule.
    ''' </summary>
    Friend WithEvents chktxtext3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtExt3 As System.Windows.Forms.TextBox
    Friend WithEvents chkTxtExt2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtExt2 As System.Windows.Forms.TextBox
    Friend WithEvents chkOrdComp As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtExt1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAceptarRef As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlObserv As System.Windows.Forms.Panel
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAceptarObserv As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelarObserv As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtObservDet As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpNavegador As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' PictureBox raises Click, which WithEvents can bind, but it is not selectable by default.
    ''' These two cannot take keyboard focus or be reached with Tab the way a Button can.
    ''' </summary>
    Friend WithEvents ptbAdelante As System.Windows.Forms.PictureBox
    Friend WithEvents ptbAtras As System.Windows.Forms.PictureBox
    Friend WithEvents lblContDoctos As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblTotalDoctos As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblGenera As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgvResumen As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Declaring a column field does not place it in a grid. Which grid shows it depends on the
    ''' Columns collection it is added to, so these thirty names alone do not say which of them
    ''' appear in dgvResumen.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Materia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column displays its cell values as images, so code writing to it should assign an
    ''' Image, not text. cSelec2 below is a separate text column.
    ''' </summary>
    Friend WithEvents Cselec As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cSelec2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCodProv As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public fields can be changed by any code holding a reference to the form, and nothing here
    ''' validates what is written.
    ''' </summary>
    Public idDir    As String
    Public estado   As String
    ''' <summary>
    ''' Starts at 0, which is also a valid column index. A value of 0 cannot tell "not yet set"
    ''' apart from "first column".
    ''' </summary>
    Public ultimaCol As Integer

    ''' <summary>
    ''' Both names are DataTable, because one As clause applies to every name in the list. Both are
    ''' Nothing until assigned, so reading Rows before then throws.
    ''' </summary>
    Public dtPedido, dtPedido2 As DataTable

    ''' <summary>
    ''' Dim at class level makes the field Private. It is Nothing, not an empty string, until
    ''' assigned.
    ''' </summary>
    Dim sCodConcepto As String

    ''' <summary>
    ''' All four names are Integer through the shared As clause, and all start at 0.
    ''' </summary>
    Dim idProducto, idMoned2, idMoned1, idcliente As Integer

    ''' <summary>
    ''' Starts as False and iva as 0.0. A calculation run before either is set uses those values.
    ''' </summary>
    Dim listaPre As Boolean
    Dim iva As Double
    Dim textGrid As String

    ''' <summary>
    ''' An Object field can hold any type. Value types stored here are boxed, and = comparisons on
    ''' it follow VB's runtime comparison rules, not a fixed type's.
    ''' </summary>
    Dim LlaveD As Object
    ''' <summary>
    ''' Rectangle is a structure, so assigning r copies it, and changing the copy leaves r
    ''' unchanged. Its default has every coordinate at zero.
    ''' </summary>
    Dim r As Rectangle
    Dim idPedido As Integer
    ''' <summary>
    ''' These are Integer, so a fractional value assigned without Option Strict On is rounded to
    ''' even: 2.5 becomes 2 and 3.5 becomes 4. With Option Strict On, such an assignment does not
    ''' compile.
    ''' </summary>
    Dim decCantidad As Integer
    Dim decPrecio As Integer
    Dim decTipoCa As Integer
End Class
End Namespace
