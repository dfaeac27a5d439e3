' Holds the form's shared state: helper objects for data access, control setup and table
' maintenance, and the DataTables the form's other partial files fill and read. Dispose releases
' designer components before the base form.
Imports LORLEREL.Distribuidores
Imports System.Data.SqlClient
Imports Bradalin.Librerias
Imports Excel = Microsoft.Office.Interop.Excel
Imports Bradalin.Librerias.Tablero

Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    '---Manejador de datos
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSLlenaControl As New CLSLlenaControl
    Private IClsFuncionesTK As New ClsFuncionesTK
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private IClsManttoTablas As New ClsManttoTablas

    '---Dataset y tablas
    Private dttProductos As New DataTable
    Private dttPlaneaProd As New DataTable
    Private dttPlaneaProdOA As New DataTable
    Private DTTM26 As New DataTable
    Private dttMoldesNomb As New DataTable
    Private dttMaquinasNomb As New DataTable

    ''' <summary>
    ''' Field initializers run when the form is constructed, so FTPP33 is read once per form
    ''' instance.
    ''' </summary>
    Dim bTiempoME As Byte = FTPP33

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally makes base disposal happen even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
