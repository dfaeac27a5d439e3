' Declares the controls and helper objects of a Windows Forms report screen. Its fields take an
' operator id range, a folio range and a concept code, with a grid for results and a checkbox. The
' constructor runs the instance field initializers, which create the four helper objects, and then
' calls InitializeComponent to build the controls. Dispose releases the designer's component
' container before the base form cleans up.
#Region " Librerias "
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

#End Region

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's cleanup run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents txtOperarioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtOperarioIniId As System.Windows.Forms.TextBox
    Friend WithEvents grb00 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtDesConcep As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCodConcep As System.Windows.Forms.TextBox
    Friend WithEvents btnConcep As System.Windows.Forms.Button
    Friend WithEvents DgvReporte As System.Windows.Forms.DataGridView
    Friend WithEvents txtFolioFinId As System.Windows.Forms.TextBox
    Friend WithEvents txtFolioIniId As System.Windows.Forms.TextBox
    Friend WithEvents btnFolioFin As System.Windows.Forms.Button
    Friend WithEvents btnFolioIni As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioFin As System.Windows.Forms.TextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtFolioIni As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkOP As System.Windows.Forms.CheckBox

#Region "Variables"
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts     ''aqui hago una instancia a la clase CLSdevuelvedts
    Dim iclsFuncionesTK As New ClsFuncionesTK
    Dim iCLSLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' The shared value is read as each form is constructed, so a new form starts with whatever
    ''' incidenciaM holds at that moment.
    ''' </summary>
    Dim incidencia As Integer = incidenciaM
    ''' <summary>
    ''' The value every new form starts with: 0, no range check has failed.
    ''' </summary>
    Private Shared incidenciaM As Integer = 0
    Dim sIdConcep As Integer
#End Region

    ''' <summary>
    ''' The field initializers above run before InitializeComponent, so the helper instances already
    ''' exist while the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
