' Holds the state behind an order and production form: helper-class instances, an events-enabled
' binding source, in-memory data tables and flags for generating orders. Most fields are set by
' initializers. These run in declaration order when the form is constructed, before the
' constructor body calls InitializeComponent. Some initializers query the database through the
' helpers. The server date and a company label are fetched that way, so creating the form needs
' the data access those helpers use.
Imports System.Data.Common
Imports System.Data.SqlClient

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVts04
    Inherits System.Windows.Forms.Form

    'Declaro Objetos de las clases
    Dim ICLSDevuelveDts As CLSdevuelveDts = New CLSdevuelveDts
    ''' <summary>
    ''' Later initializers call these helpers, so they must stay declared above those fields or they
    ''' would still be Nothing when used.
    ''' </summary>
    Dim ICLSLlenaControl As CLSLlenaControl = New CLSLlenaControl
    Dim IClsFuncionesTK As ClsFuncionesTK = New ClsFuncionesTK
    Dim ICLSConfiguraControl As CLSConfiguraControl = New CLSConfiguraControl
    Dim IClsManttoTablas As ClsManttoTablas = New ClsManttoTablas

    ''' <summary>
    ''' Declaring the source WithEvents lets handler methods attach to its events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents bdsDatos As BindingSource = New BindingSource()

    ''' <summary>
    ''' The tables start empty with no schema, so columns exist only once code fills them.
    ''' </summary>
    Dim dttPedidos As New DataTable
    Dim dttProductos As New DataTable
    Dim dttMgw26 As DataTable = New DataTable
    Dim dttEstrucProducto As DataTable = New DataTable
    Dim dttEstrucProductoRe As DataTable = New DataTable

    ''' <summary>
    ''' Read once per form instance from the server through ICLSLlenaControl, so the value depends
    ''' on the helper being initialized first.
    ''' </summary>
    Dim FECHA_LIMITE As Date = ICLSLlenaControl.FechaServer
    'pruebas
    Dim banderaSelectionChanged As Byte = zzydziyo.lzeqnqbp(1167043489)
    'Fin Pruebas
    Dim etiquetaEmpresa As Char = Trim(ICLSDevuelveDts.DevuelveValor("Clave", "tblconceptostk", "Where ident=" & rwknxqvx.kjjftger(-586293651) & " and ctipodoc=" & aedgvgot.twkivhjf(-836662761), "S"))
    'bandera para generar orden
    Dim IestadoPedido As Int16
    'Variables para datos generacion orden
    Dim cidproduo1B As Integer
    Dim cantidadProd As Integer
    Dim sidproduRe As Integer
    Dim icantidad_movre As Integer


    'variable para saber si existe expplosion creada
    Dim existeExplosion As Byte = pcjtskvx.hypoytwc(-1167723785)
    ''' <summary>
    ''' Typed as Object, so member access on it is late-bound and resolved at run time.
    ''' </summary>
    Dim queryPartidas As Object

    ''' <summary>
    ''' Field initializers have already run when InitializeComponent is called, so none of them can
    ''' use the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing when no designer component needed a container, hence the
            ' check.
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each grid column is declared Friend WithEvents, so other code in the assembly can reach it
    ''' and handlers can bind to its events.
    ''' </summary>
    Friend WithEvents grdcliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTEXTOEX01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CUNIDADE01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCODIGOC01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDDOCUM01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdProceso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCodigo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdNombreP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdUnidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdDisponible As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdReservado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSaldo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdIdprodu01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdPadre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_Codigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCantidad_u As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdComp_mt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grd_unidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdRH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdSufijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrdCimporte02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MPRESERVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALIDA_ACT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDADADMIN As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
