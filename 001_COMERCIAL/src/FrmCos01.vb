' Declares one part of a designer-generated Windows Form: the controls and grid columns it shows,
' plus public fields that any code holding the form instance can read or set directly.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports interfazXml
Imports Microsoft.Office.Interop
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handler methods attach to these controls through Handles clauses, and
    ''' the Windows Form Designer creates and places them, so renaming one means updating every
    ''' Handles clause and designer reference that uses it.
    ''' </summary>
    Friend WithEvents CimportMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDecimal As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chkUltimo As System.Windows.Forms.CheckBox
    Friend WithEvents chkPromedio As System.Windows.Forms.CheckBox
    Friend WithEvents chkEstandar As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtTotalProd As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtUnid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpFechaCorte As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkRango As System.Windows.Forms.CheckBox
    Friend WithEvents CmbOrd2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAsignado As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These grid columns keep designer default names, so code that addresses cells by column name
    ''' must use the names exactly as they stand here.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cnombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Calmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ccantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cunidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cexistencias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cprecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cneto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cdescuento1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cdescuento2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cproceso2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public fields carry no property logic, so any assignment from outside the form takes effect
    ''' immediately with no range or format check; Integer fields start at zero until assigned.
    ''' </summary>
    Public idProd As Integer
    ''' <summary>
    ''' Cost values are held as String, so any arithmetic on them needs an explicit conversion,
    ''' which fails on empty or non-numeric text.
    ''' </summary>
    Public costoDirec As String
    Public costoProd1 As String
    Public renExcel As Integer
    ''' <summary>
    ''' Held as String rather than as a date, so its format depends on whoever assigns it.
    ''' </summary>
    Public sFechaCorte As String
    Public sOrdProdG As String

End Class

End Namespace
