' Declares the controls of a Windows Forms report window (a grid, two week combo boxes with a
' checkbox and labels) and one instance of each of four helper classes. The constructor calls
' InitializeComponent, so the controls exist once New returns. Dispose releases the component
' container before the base form.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields let event handlers attach through Handles clauses and are visible
    ''' across the assembly.
    ''' </summary>
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents cbSemanaFin As System.Windows.Forms.ComboBox
    Friend WithEvents cbSemanaIni As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSemana As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Field initializers run inside New before InitializeComponent, so each form instance gets its
    ''' own helper objects.
    ''' </summary>
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iclsFuncionesTK As New ClsFuncionesTK
    Private iCLSLlenaControl As New CLSLlenaControl

    ''' <summary>
    ''' Starts at VentaConCaja, whose value is 0.
    ''' </summary>
    Private incidencia As Integer = Incidencias.VentaConCaja

    ''' <summary>
    ''' The form's starting state: no range check has failed yet (0), the value the report asks for.
    ''' </summary>
    Private Enum Incidencias
        VentaConCaja = 0
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                ' components stays Nothing when no container was created, so it is checked before
                ' disposing.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Finally makes the base form run its own disposal even if disposing the container
            ' throws; when disposing is False, only this call runs.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
