Namespace COMERCIAL
''' <summary>
''' FRMPLN04's values: the background task that Operacion names (Carga_Pedido_Agrupado, 26,
''' loads an existing grouped order), the on/off and checked states, and the delete prompt.
''' </summary>
Public NotInheritable Class Constantes
    Public Const Llena_Detalles As Byte = 21
    Public Const Agrupa_Pedidos As Byte = 22
    Public Const Modifica_Agrupamiento As Byte = 23
    Public Const Elimina_Pedido As Byte = 24
    Public Const Nuevo_Pedido As Byte = 25
    Public Const Carga_Pedido_Agrupado As Byte = 26

    Public Const Habilitar As Integer = 1
    Public Const Deshabilitar As Integer = 0
    Public Const Seleccionar As Integer = CheckState.Checked

    Public Const SinRetornoDeCarro As MsgBoxStyle = MsgBoxStyle.YesNo
    Public Const SiBoton As MsgBoxResult = MsgBoxResult.Yes
End Class

''' <summary>
''' Yes and no as DevuelveBand and the checks of FrmVts01 return them.
''' </summary>
Public Module Respuestas
    Public Const DevSi As Byte = 1
    Public Const DevNo As Byte = 0
End Module

''' <summary>
''' State of the range check of FrmRptIng22: 0 nothing to correct, 1 the range is inverted.
''' </summary>
Public Enum TipoIncidencia
    NoControl = 0
    Validacion = 1
End Enum

''' <summary>
''' State of the folio range of FrmPln03: 0 not yet checked, 1 ready to run, 2 inverted.
''' </summary>
Public Enum eTablas3
    Guardar = 1
    Advertencia = 2
End Enum

''' <summary>
''' Return code of the SDK calls.
''' </summary>
Public Enum WS_SERVICIO
    SIN_ERROR = 0
End Enum

''' <summary>
''' Flags that FrmVts11 hands to ClsFuncionesSDK.documentoAltonivel for a postdated invoice: a charge
''' to the customer, still to be received, with no reception document and no date prompt.
''' </summary>
Public Enum IDMA_C_Cargos_Abonos As Byte
    CARGO = 1
End Enum

Public Enum IDMA_C_PorRecibir As Byte
    SI_POR_RECIBIR = 1
End Enum

Public Enum DOC_GenerarRecepcion As Byte
    NO = 0
End Enum

Public Enum IDMA_C_PreguntarFechaMovimientos As Byte
    NO = 0
End Enum

''' <summary>
''' The estatus argument of DevuelveDTS under the names some callers use.
''' </summary>
Public Enum OpcionOrder As Byte
    ASC = 0
End Enum

Public Enum eTipoBase As Byte
    Erp = 0
    Comercial = 1
    CntVB = 2
End Enum

Public Module ConstantesConsulta
    Public Const tpDTab As Byte = 0
End Module

''' <summary>
''' Starting values of FrmGen09: nothing loaded, nothing exported, first tab.
''' </summary>
Public NotInheritable Class UTILIDADES
    Public NotInheritable Class CONTSTANTES
        Public Const _POSCARGADOS As Byte = 0
        Public Const _POSEXPORTADOS As Byte = 0
        Public Const _POSFRMGEN09FICHADATOS As Short = 0
    End Class
End Class

''' <summary>
''' Starting values of FrmCmp01's fields, read from CTE0 by the key that names each: the grid
''' column last visited (none yet) and the stock-customer switch (off).
''' </summary>
Public NotInheritable Class cte
    Public Enum ACTUALIZAPRECIOS
        columna = 0
    End Enum
    Public Const ChkCliStk As Integer = 1
    Public Shared ReadOnly CTE0() As Byte = {0, 0}
End Class
End Namespace
