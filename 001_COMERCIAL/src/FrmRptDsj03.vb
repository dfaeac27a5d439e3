' Declares the fields of a Windows Forms form class: text columns for data grids, a summary grid,
' check boxes and labels, plus helper objects and per-form state. The controls are Friend
' WithEvents, so code in the same assembly can reach them and Handles clauses in the class can
' subscribe to their events. No control is constructed here, and each control field stays Nothing
' until it is assigned. The four helper objects are built by field initializers whenever the form
' is constructed, so each form instance owns its own set.
Imports Core.Win.Valor

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Eleven columns, C11 through C21. Because they are WithEvents fields, assigning a new column
    ''' to one moves any Handles-bound event wiring to that new column.
    ''' </summary>
    Friend WithEvents C11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkDetalle As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The grid and its columns are separate fields. A column only appears once it is added to a
    ''' grid's Columns collection.
    ''' </summary>
    Friend WithEvents dgvReporteResumen As System.Windows.Forms.DataGridView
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
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Field initializers run during construction, right after the base Form constructor, so these
    ''' helpers exist before the rest of the constructor body runs.
    ''' </summary>
    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iCLSLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' Dim at class level makes this field Private, the same as the fields around it.
    ''' </summary>
    Dim iClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Declared without a size, so it is Nothing until an array is assigned. Indexing it before
    ''' then throws a NullReferenceException.
    ''' </summary>
    Private sDia() As String
    ' Name of the table that devuelveDts fills.
    Private Const sTabla As String = "Tabla"
    ''' <summary>
    ''' Like sDia, this is Nothing until an array is assigned to it.
    ''' </summary>
    Private sCol() As String
    ''' <summary>
    ''' These four Integer fields hold 0 until code sets them, so any read before assignment sees 0.
    ''' </summary>
    Private iIdOper1 As Integer
    Private iIdOper2 As Integer
    Private iIdProc1 As Integer
    Private iIdProc2 As Integer

End Class
End Namespace
