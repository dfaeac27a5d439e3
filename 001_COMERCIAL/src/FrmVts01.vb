Imports System.Data.Sql
Imports TreeViewMS

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Txtserie As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TxtNoPedido As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LblEdo As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Idprod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrdCli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idAlmacen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

#Region "Declaracion de Variables"

    ''' <summary>
    ''' Each form instance gets its own helper objects, created before the constructor body runs
    ''' InitializeComponent.
    ''' </summary>
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private IClsDevuelveDts As New CLSdevuelveDts
    Private IClsLlenaControl As New CLSLlenaControl
    Private IClsManttoTablas As New ClsManttoTablas
    Private IClsFuncionesTk As New ClsFuncionesTK
    Private IClsAutomatizacionOffice As New ClsAutomatizacionOffice

    Dim estatusPedido As Integer     'Determina el estatus del pedido
    Dim tipoDocto As Integer         'Determina el tipo de Documento
    Dim idDetalle As Integer         'Guarda el Id del Detalle del Pedido 
    Dim idCli As Integer             'Guarda el Idcliete del Cliente o Provedor
    Dim ordCli1 As String            'Define la orden de compra del proveedor      

    Dim estado As Byte               'Determina si el formulario se muestra
    Dim campo As String              'Determina la llave principal
    Dim tablas As String             'Determina la tabla que se desea manipular

    ''' <summary>
    ''' Both tables are Nothing until assigned, so they must be checked before their rows are read.
    ''' </summary>
    Dim dtDocumento As DataTable     'Almacena los documentos
    Dim dtProducto As DataTable

    ''' <summary>
    ''' Stays Nothing until a key is captured.
    ''' </summary>
    Dim claveUser As String = Nothing

    ''' <summary>
    ''' Public so code outside this form can read or set it; it starts at 0.
    ''' </summary>
    Public bandera As Byte = 0
    ''' <summary>
    ''' The form's state in bandera: 0 once the tables are loaded, 1 while they reload.
    ''' </summary>
    Private Enum TipoOperacion As Byte
        Nuevo = 0
        Actualiza = 1
    End Enum
    ''' <summary>
    ''' The host's document type of the orders this form releases (ciddocum02 = 2, sales orders).
    ''' </summary>
    Private Enum DocumentosMgw
        PedidoVtas = 2
    End Enum
    ''' <summary>
    ''' These arrays have no bounds until sized with ReDim or assigned; reading them before that
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim arreglo() As existencias
    Dim arregloEstruct() As estructura1

#End Region

    ''' <summary>
    ''' InitializeComponent must run before anything reads these controls; until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws,
        ' so the window handle and child controls are still released.
        Try
            ' Managed components are only disposed when called through Dispose(); during
            ' finalization only the base class cleans up.
            If disposing Then
                ' components stays Nothing when no designer component needed a container, so this
                ' check avoids a NullReferenceException.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
