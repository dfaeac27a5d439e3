' Declares part of a Windows Forms form class: grid column controls held in WithEvents fields,
' plus private strings, data tables, a Long and an Integer that any member of the class can read
' and change.
Imports LORLEREL_i_Producción.Librerias
Imports System.Data.SqlClient

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being Friend, these column fields are reachable from any code in the same assembly, and
    ''' WithEvents lets methods of this class bind to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipodocto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite the TextBox in its name, this field is a DataGridViewCheckBoxColumn, so its cells
    ''' show check boxes rather than editable text.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region ".::Declaraiones::."

    ''' <summary>
    ''' Fields declared with Dim inside a class are Private; these strings hold Nothing until
    ''' assigned.
    ''' </summary>
    Dim campo As String
    Dim tablas As String
    Dim letra As String

    ''' <summary>
    ''' These tables hold Nothing until assigned, so reading their rows before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim dtDocumento As DataTable
    Dim dtDirecion As DataTable
    Dim dtProducto As DataTable
    Dim dtEmbarque As DataTable

    Dim idCliente As String
    Dim idProducto As String
    Dim dirEnv As String
    Dim operacion As String
    ''' <summary>
    ''' Holds 0 until assigned; as a Long it stores 64-bit whole numbers.
    ''' </summary>
    Dim nuevoFolio As Long

    Dim dtLote2 As DataTable

    ''' <summary>
    ''' Holds 0 until assigned.
    ''' </summary>
    Dim iDecimal As Integer
#End Region
End Class
End Namespace
