Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private iclsDevuelveDts As New CLSdevuelveDts
    Private iclsLlenaControl As New CLSLlenaControl
    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iclsFuncionesSDK As New ClsFuncionesSDK
    Private iclsManttoTablas As New ClsManttoTablas
    Private iClsFuncionesTK As New ClsFuncionesTK
    Private IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    Private sdk_pro As New SDK_PRO
    Private dtF3 As DataTable = New DataTable
    Private dCostoGI As Double = 0
    Private dCostoGA As Double = 0
    ''' <summary>
    ''' Starts at -1, below any valid row index, so a value of 0 or more marks an actual selection.
    ''' </summary>
    Public renSelec As Integer = -1
    Private r As Rectangle = New Rectangle
    Dim sTipoCapa As String = ""

    Private nodoP As New AdvancedDataGridView.TreeGridNode

#Region "Pasar folios a Agregar"

    Public ldatos As New List(Of datosCorreo)

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose; a finalizer call
            ' arrives with disposing False and must not touch them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base cleanup runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
