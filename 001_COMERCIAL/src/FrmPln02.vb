Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BMANTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNOLABORAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PXHORA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PROCESO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SECCION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNIDAD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PADRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RECHUMANO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MRP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CTEXTOEX01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIMPORTE01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CANCEL_VIR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDPRODU01B As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PRODUCTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CFECHAEX01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DURHORAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Horas_ext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDVALOR04 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIDMOVIM01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TURNOS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TURNO_EX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SALIDA_ACT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Secuencia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MovDestino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TMuerto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TIPODOC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlAsigFech As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents txtTurnI2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents txtTurnF2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The same time-of-day rule as the pickers above applies to these two.
    ''' </summary>
    Friend WithEvents dtpFechF2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechI2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label

    '****************************Tablas productos

    ''' <summary>
    ''' This field is a DataTable like the ones above it, so it also starts as Nothing.
    ''' </summary>
    Private sEstadoPedido As DataTable

    Private dttProcesos As DataTable

    ''' <summary>
    ''' Int16 holds -32768 to 32767. Assigning an Integer outside that range, such as 40000, throws
    ''' OverflowException, so widen the type before larger values are stored here.
    ''' </summary>
    Private iEstadoComp As Int16
    'Declaro el índice del formulario 
    Private iIndice As Integer
    ''' <summary>
    ''' This starts as Nothing. The = operator and Len treat Nothing as an empty string, but calling
    ''' .Length or .Trim on it before assignment throws NullReferenceException.
    ''' </summary>
    Private sLote As String
    ''' <summary>
    ''' The same Nothing rule as the field above applies here.
    ''' </summary>
    Private sIdConcep As String

    ''' <summary>
    ''' This starts at 0 until the form assigns it, so the field alone cannot tell 0 apart from "no
    ''' earlier value".
    ''' </summary>
    Private iTurnoAnt As Integer

    ''' <summary>
    ''' The table of the structures the access check is made for; empty, the check reads the
    ''' users of the program's own folder.
    ''' </summary>
    Private cstruc As String = ""

    'Tipo de registro de tiempome que abre el panel por omisión: 1 tiempo muerto, 2 tiempo extra
    Private Const FTPP33 As Byte = 1

    'Tabla del DataSet que devuelve DevuelveDTS y su estatus
    Private Const [CSTR] As Integer = 0
    Private Const LOTE As Byte = 0
    Private Const PARTIDA As Byte = 0

    'CARGARFOLIOS: CFalse (ESTADO_NINGUNO) limpia los datos y la rejilla; ESTADO_LOTE los deja
    Private Const CFalse As Byte = 0
    Private Const ESTADO_NINGUNO As Byte = 0
    Private Const ESTADO_LOTE As Byte = 1
    'mtoSeguimientoLog: 1 actualiza el seguimiento de la partida
    Private Const ESTADO_SUSPENDIDO As Byte = 1

    'Estados de seguimiento (tblconceptostk ctipodoc=10) de las órdenes que se planean
    Private Const ICOMPROMETIDOM1 As Integer = 21
    Private Const IINICIOSURTIDO As Integer = 22
    'Las órdenes de folio X se toman como comprometidas con el estado que les da cargarDatos
    Private Const IDCOMPROMETIDO As Integer = 22

    'Columnas de grdPartidas
    Private Const CLOTE As String = "Secuencia"
    Private Const CSUFIJO As String = "SUFIJO"
    Private Const COrden As String = "ORDEN"
    Private Const CFINICIAL As String = "FINICIAL"
    Private Const CTINICIAL As String = "TINICIAL"
    Private Const CFFINAL As String = "FFINAL"

    'Nivel de permiso con el que Load bloquea la forma mientras carga
    Private Class PermisosModulos
        Public Enum VerModulo As Integer
            Si = 1
        End Enum
    End Class
End Class
End Namespace
