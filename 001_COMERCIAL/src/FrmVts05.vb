' Holds the state of a Windows Forms form: grid column fields (text and check box), helper class
' instances, scalar state fields, the constructor and the Dispose override. The constructor calls
' InitializeComponent first, so the control fields are assigned as the form is built. Dispose
' frees the component container and then always passes disposal on to the base form.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridViewCellStyle
Imports Interop.MSScriptControl
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail
Imports System.Drawing.Printing

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVts05
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any handler written with Handles on one of these columns is attached
    ''' when the field is assigned and follows the field if it is reassigned.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCODIGOP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNOMBREP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CPRECIO1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLIENTEPRO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIMPORTE01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA_MOD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REVISION As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These four are check box columns, so their cells hold check states rather than text.
    ''' </summary>
    Friend WithEvents DOLARES As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CARTA_A As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents MICROBIO As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FLUORINADO As System.Windows.Forms.DataGridViewCheckBoxColumn

#Region "Variables"

    ''' <summary>
    ''' Each helper is created when the form is constructed, before the constructor body runs
    ''' InitializeComponent, with one instance per form.
    ''' </summary>
    Private ICLSLlenaControl As New CLSLlenaControl 'para llenar los datagrid
    Private ICLSDevuelveDts As New CLSdevuelveDts 'para devolver un datatable
    Private ICLSConfiguraControl As New CLSConfiguraControl 'para configurar los grid
    Private ICLSManttoTablas As New ClsManttoTablas
    Private IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    Private IClsFuncionesAdminPAQ As New ClsFuncionesAdminPAQ


    Private dttClienteLista As New System.Data.DataTable ''Para llenar el grid sin filtros
    Private idClien As String
    Private idProd As String
    Private codigoProd As String
    Private uEmpaque As Decimal = 0
    Private descuentoAnterior As Decimal = 0

    Private BbanderaF3 As Byte = 0 ''para saber si se abrio la lista
    Private datCargados As Byte = 0

    Private rutactual As String ''Para guardar la configuracion
    Private rutatemp As String


    '''''''''''''Variables para el generador tickets
    Private contarfilas As Integer
    Private ajuste As Double
    Private valor As String

    Private MUdP As Integer = 0
    Private edoCost As Integer = 0
    Private decim As Integer = 0
    Private ndig As Integer = 0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form still disposes its own resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
