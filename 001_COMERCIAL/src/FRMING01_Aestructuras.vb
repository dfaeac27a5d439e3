Imports System.Data.SqlClient


Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

#Region "COMENTARIOS"
    '*************************************************************************************************************
    'PROGRAMA:          FRMING001_Aestructuras
    'COMPILADOR:        VISUAL BASIC .NET
    'FUNCIONAMIENTO:    De esta forma creo (con niveles) los codigos de Productos
    '
    '*************************************************************************************************************
#End Region

#Region "VARIABLES DE CONTROL"
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSManttoTablas As New ClsManttoTablas
    Private Property bdsDatos As New BindingSource
    'variables especiales para configurar la consulta de disponibilidad
    '.      <sdk>
    Dim sdk_pro As New SDK_PRO
    '	    </sdk>

    Dim r As Rectangle = New Rectangle()
    ''' <summary>
    ''' Byte limits this flag to values 0 to 255.
    ''' </summary>
    Dim BbanderaF3 As Byte = 0
    '   NIVEL DE ALTA DE OPERACIONES EN LA TABLA PERMISOS------------------
    '    0=CANCELA      1=COMPRA      2=VENTA      3=TRASPASO
    '    4=RECEPCION    5=ENTREGA     6=PEDIDO     7=APARTADO
    '    8=FACTURA      9=DEVOLUCION  10=UNIDADES  11=PRODUCTOS
    '    12=SUSTITUCION 13=ENGANCHE   14=CLIENTES  15=PROVEEDORES
    '****************************************************************** 
    Dim iNivelOp As Integer = 0
    Dim nodoP As New AdvancedDataGridView.TreeGridNode
    Dim ctMenu As New System.Windows.Forms.ContextMenuStrip
#End Region

    ''' <summary>
    ''' InitializeComponent has to run before any code touches the designer's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path (disposing False) managed components must not be touched, and
        ' components stays Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own handle and controls are released.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms

End Class
End Namespace
