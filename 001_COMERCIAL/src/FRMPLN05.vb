' Holds the form-level state for a Windows Forms window: grid column, checkbox and panel fields,
' four helper-class instances, a set of DataTables, and flags and lists shared by the form's
' methods. The constructor calls InitializeComponent first, so the controls exist before any other
' form code uses them. Dispose releases the components container before handing off to the base
' Form.
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMPLN05
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are declared WithEvents so that Handles clauses can attach to their events.
    ''' </summary>
    Friend WithEvents UnidadesAgrupadas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClientesAgrupados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoComponente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetalleComponente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnidadesComponentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProcesosComponentes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbPedidos As System.Windows.Forms.CheckBox
    Friend WithEvents Folio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FechaDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Agregar As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Each helper is created once per form instance, when the fields initialize, and every method
    ''' of the form shares it.
    ''' </summary>
    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSdevuelveDTS As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' Each table starts empty rather than Nothing, so code that reads one before it is filled sees
    ''' zero rows.
    ''' </summary>
    Dim dttDatos As New DataTable
    Dim dttPedidos As New DataTable
    Dim dttTodosPedidos As New DataTable
    Dim dttComponentes As New DataTable
    Dim dttMaterial As New DataTable
    Dim dttBusqueda As New DataTable
    Dim dttProductosAgrupados As New DataTable
    Dim dttPedidoAgrupado As New DataTable
    Dim dttPlaneaProduccion As New DataTable

    Dim Operacion As Byte = 0
    Dim documentosQuery As String

    Dim isNewPedido As Boolean = False
    Dim isEdited As Boolean = False
    Dim productosAgrupados As New List(Of Integer)
    Dim listaPadres As New List(Of String)
    ''' <summary>
    ''' This has no initializer, so it stays Nothing until assigned, and enumerating it earlier
    ''' throws.
    ''' </summary>
    Dim componentesAgrupados As IEnumerable(Of componenteAgrupado)
    Dim folioPedido As String = ""
    Private BbanderaF3 As Byte = 0

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the container throws.
        Try
            ' A False disposing means a finalizer call, so managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
