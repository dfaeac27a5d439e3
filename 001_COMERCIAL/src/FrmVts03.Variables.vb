Imports System.ComponentModel
Imports System.Windows.Forms

Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    'VARIABLES GLOBALES
    '************************************************************************************************
    'CLASES COMPARTIDAS
    'CLASE PARA LLENAR COMBOS
    Dim ICLSLlenaControl As New CLSLlenaControl
    'CLASE PARA CARGAR LOS DATASETS
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    'CLASE QUE CONTROLA LA FUNCIONALIDAD DE LOS CONTROLES
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    'CLASE DONDE SE ENCUENTRA LOS PROCESOS PARA EL MANTENIMIENTO DE LAS TABLAS DE ALMACEN
    Dim ICLSManttoTablas As New ClsManttoTablas
    'IMPLEMENTACION DE LA LIBRERIA DE INTEROP OFFICE
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice


    'CONTROL PARA SABER SI SE MUESTRA EL MENSAJE DE ELIMINACION
    Dim pnlMensaje As Byte = 0

    'VARIABLE PARA SABER SI SE CARGAN LOS DATATABLES POR PRIMERA VES
    Dim datCargados As Byte = 0
    'VARIABLES PARA EL DETALLE DEL MOVIMIENTO
    Dim idMovimG As String = ""
    Dim STRUNIDADTOTAL As String = ""
    'VARIABLES PARA EL PORCENTAJE DE DESCUENTO Y LA FECHA ORIGINAL
    Dim porcentaje As Decimal = 0.0
    Dim fechaOriginal As String = ""
    'VARIABLE SI SE MUESTRA EL CONTROL DE FECHA
    Dim visibleDTPFecha As Byte = 0
    Dim decim As Integer = 0
    ''' <summary>
    ''' EACH FORM INSTANCE CREATES ITS OWN BINDINGSOURCE FOR ORDERS AND FOR DETAIL LINES.
    ''' </summary>
    Private Property bsPedidos As New BindingSource()
    Private Property bsDetalles As New BindingSource()

    ''' <summary>
    ''' THE FORM'S CONTROLS DO NOT EXIST UNTIL INITIALIZECOMPONENT RETURNS.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Rutinas Generales"
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Under Mono the grids clear their selection as they are disposed: at 0 their handlers load nothing.
        datCargados = 0
        Try
            ' COMPONENTS ARE ONLY DISPOSED ON AN EXPLICIT DISPOSE, NOT DURING FINALIZATION, AND
            ' THE CONTAINER MAY BE NOTHING IF NO COMPONENTS WERE CREATED.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' FINALLY ENSURES MYBASE.DISPOSE RUNS AND THE FORM'S OWN RESOURCES ARE RELEASED EVEN
            ' IF DISPOSING THE COMPONENTS THROWS.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region


End Class

End Namespace
