Imports Core.Comun.Extensiones.Controles

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRMPLN04
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IDM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ciddocum01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ciddocum02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CNOMBREP01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cunidades As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each form instance creates its own helper objects, so opening the form twice gives two
    ''' independent sets of helpers.
    ''' </summary>
    Private ICLSLlenaControl As CLSLlenaControl = New CLSLlenaControl()
    Private ICLSdevuelveDTS As CLSdevuelveDts = New CLSdevuelveDts()
    Private ICLSConfiguraControl As CLSConfiguraControl = New CLSConfiguraControl()
    Private ICLSManttoTablas As ClsManttoTablas = New ClsManttoTablas()
    ''' <summary>
    ''' The tables start empty, so code that reads them before data is loaded sees zero rows instead
    ''' of a null reference.
    ''' </summary>
    Private dttDatos As DataTable = New DataTable()
    Private dttPedidos As DataTable = New DataTable()
    Private dttTodosPedidos As DataTable = New DataTable()
    Private dttPedidosAgrupados As DataTable = New DataTable()
    ''' <summary>
    ''' These lists are Friend so other forms in the assembly can read them. They start empty rather
    ''' than Nothing, so a caller never needs a null check.
    ''' </summary>
    Friend PedidosAgrupados As List(Of agrupaPedido) = New List(Of agrupaPedido)()
    Friend PedidosAgrupadosActualizados As List(Of agrupaPedido) = New List(Of agrupaPedido)()
    Private PedidoAgrupado As agrupaPedido = New agrupaPedido()
    Private PedidoAgrupadoActualizado As agrupaPedido = New agrupaPedido()
    Private iCLSDocumento As CLSDocumento = New CLSDocumento()
    Private folios As List(Of String) = New List(Of String)()
    ''' <summary>
    ''' Operacion is a Byte, so whatever value DataGridViewStandard.dgvNumeric holds must fit
    ''' between 0 and 255.
    ''' </summary>
    Private Operacion As Byte = DataGridViewStandard.dgvNumeric
    ''' <summary>
    ''' isNewPedido starts False until something sets it.
    ''' </summary>
    Private isNewPedido As Boolean
    ''' <summary>
    ''' inivalue, finvalue and LongLinevalue all start at 0 until assigned.
    ''' </summary>
    Private inivalue As Integer
    Private finvalue As Integer
    Private LongLinevalue As Integer
    Private CodStock As String = ""
    ''' <summary>
    ''' The user is read once, when the form is built. If FrmPrincipal.Usuario is reassigned later,
    ''' this form keeps the earlier reference.
    ''' </summary>
    Private usuario As Object = FrmPrincipal.Usuario
    Private ExError As Object = ""
    ''' <summary>
    ''' 0 until the first load has ended: the form opens locked.
    ''' </summary>
    Private miinifin As Byte = 0
    ''' <summary>
    ''' Where the numbering of a new grouping starts: documents and movements are counted from 0,
    ''' the position of each line in the new order's movement list that AgrupaPedidos reads back.
    ''' </summary>
    Private IDP As Integer = 0
    Private numIDM As Integer = 0
    ''' <summary>
    ''' The search (BuscaF3) lists the table it is given, the grouped orders, not a query of its own.
    ''' </summary>
    Private Temporada As Byte = 1

    ''' <summary>
    ''' Field initializers run before this call, so they must not touch any control, which is still
    ''' Nothing until InitializeComponent creates it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still releases its handle and child controls
        ' even if disposing the designer components throws.
        Try
            ' components stays Nothing when the designer added no non-visual components, so it is
            ' checked before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
