' Declares, as fields of a designer-marked partial form, the grid columns, radio buttons, combo
' boxes, panels, labels and toolbar button that other parts of the class create and handle, plus
' two integer fields. Each control field is Friend WithEvents, so a handler elsewhere in the class
' with a Handles clause stays attached even when the field is reassigned, and code in the same
' assembly can reach the control directly.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCmp02
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are only declarations: each column exists once an instance is assigned and added to a
    ''' grid's Columns collection, and a column can belong to just one grid at a time.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idcomp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents finicial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Consumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A RadioButton with AutoCheck on clears its siblings in the same parent control, so these two
    ''' exclude each other only when they share a container.
    ''' </summary>
    Friend WithEvents rdbFolio As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFecha As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbOrdProdFin As System.Windows.Forms.ComboBox
    Friend WithEvents CmbOrdProdIni As System.Windows.Forms.ComboBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedItem and SelectedValue are Nothing while no item is selected, so code that reads
    ''' this combo box has to handle that case.
    ''' </summary>
    Friend WithEvents cmbAlmacen As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Materia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConsumidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cExisten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMaximo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cMinimos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTransito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSugerido As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cselec is the one check-box column declared here; its cells hold Boolean values, or
    ''' CheckState when ThreeState is set, rather than text.
    ''' </summary>
    Friend WithEvents Cselec As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' As a ToolStripButton it raises Click, which a Handles tstExcel.Click clause can catch
    ''' because the field is WithEvents.
    ''' </summary>
    Friend WithEvents tstExcel As System.Windows.Forms.ToolStripButton

    '*********** Las siguientes declaraciones son para los datos que no se repiten

    '************* Campos para el ID de almacen inicial y almacen final
    Dim iIdentIni, iIdentFin As Integer

End Class
End Namespace
