' One part of the partial FrmCos08 form, holding per-instance helper objects, a constructor that
' builds the form's controls, and disposal that releases the component container before the base
' form.
Imports Microsoft.Office.Interop.Excel

Imports EXCEL = Microsoft.Office.Interop.Excel

Imports LORLEREL.Distribución.Tablas
Imports LORLEREL.Distribución.Comercial
Imports LORLEREL.Distribución.Bancos
Imports LORLEREL.Distribución.Inventarios
Imports LORLEREL.Importaciones
Imports LORLEREL.Importaciones.DAGE
Imports LORLEREL.Importaciones.System


Namespace COMERCIAL
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private expanded As New List(Of Boolean)
    Private grSize As New List(Of Size)


#Region "Declaraciones"
    ''' <summary>
    ''' Field initializers run before the constructor body, so every helper already exists when
    ''' InitializeComponent runs, and each form instance gets its own set.
    ''' </summary>
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts                         'CLASE DEVUELVE DTS
    Dim iClsFuncionesTK As New ClsFuncionesTK
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iclsFuncionesSDK As New ClsFuncionesSDK
#End Region

    ''' <summary>
    ''' Without this call the form's designed controls are never created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing components throws.
        Try
            ' Components are released only on explicit disposal, not from a finalizer, and the
            ' Nothing check skips a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
