' Holds the field declarations of a Windows Forms form: its labels, panels, text boxes, a radio
' button, a check box, two tool-strip buttons and eighteen grid column objects, plus three data
' fields. Every control is a Friend WithEvents field, so any code in the same assembly can reach
' it and Handles clauses can attach to its events. The data fields hold Nothing until they are
' assigned, so they must be set before any of their members are used.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this field is WithEvents, assigning a different RadioButton to it detaches
    ''' Handles-based handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents rdoTiempoUser As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents txtCMaq As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents txtCMolde As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents txtNM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    ''' <summary>
    ''' tstBaja and tstActivar are ToolStripButton items, which are only shown once they are added
    ''' to a ToolStrip's Items collection.
    ''' </summary>
    Friend WithEvents tstBaja As System.Windows.Forms.ToolStripButton
    Friend WithEvents tstActivar As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkVerDesactivados As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The nine numbered text columns here and the nine named columns after them are separate
    ''' objects, and a DataGridViewColumn can belong to only one grid at a time.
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
    Friend WithEvents cprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nmol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmaq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nmaq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nivel_maq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ciclo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the columns before it, activo is a check-box column, so its cells show a check state
    ''' instead of text.
    ''' </summary>
    Friend WithEvents activo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtPzaFab As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is Private here, and the table holds Nothing until code assigns it, so
    ''' reading Rows or Columns before then throws NullReferenceException.
    ''' </summary>
    Dim dtDatosMolMaq As DataTable

    ''' <summary>
    ''' This table is a separate field from dtDatosMolMaq and also starts as Nothing.
    ''' </summary>
    Dim dttReNivelMaq As DataTable

    ''' <summary>
    ''' This starts as Nothing rather than an empty string. Calling a member such as Length on it
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim prodCod As String

End Class
End Namespace
