' Declares the form's shared state: helper objects and three DataTables created once per form
' instance, shared by the form's other methods, plus construction through InitializeComponent and
' disposal of the components container.
Imports excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
Partial Public Class FrmCmp02
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSdevuelveDTS As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas
    Private iclsFuncionesTk As New ClsFuncionesTK
    ''' <summary>
    ''' Each table starts as an empty DataTable rather than Nothing.
    ''' </summary>
    Private dttMateriasPrimas As DataTable = New DataTable
    Private dttMateriasPrimasM As DataTable = New DataTable
    Private dttProcesos As DataTable = New DataTable
    Private procesos As Object = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base disposal even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
