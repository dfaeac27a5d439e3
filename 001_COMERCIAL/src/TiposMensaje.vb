' Gives the few Short message codes many interchangeable names: several enums whose members repeat
' a value, and plain constants in ConstantesMensaje. Any two names with the same number behave the
' same wherever only the number is passed on, so each form can keep its own words. The value 3
' occurs only in EnumTiposMensaje and among the constants.
Namespace COMERCIAL
' The message kinds that the forms pass to CLSLlenaControl.Mensaje under their own names. Every
' name stands for one of Mensaje's values: 0 information, 1 alert, 2 error, 3 loading (an empty
' text clears the message whatever the kind).

Public Enum TipoMensaje As Short
    ''' <summary>
    ''' Visual Basic accepts repeated values in an enum, so these five members are one value, and
    ''' turning 0 back into text gives a single name, not necessarily the one written in the code.
    ''' </summary>
    Info = 0
    Informacion = 0
    Guardado = 0
    Ninguno = 0
    SinMensaje = 0
    Alerta = 1
    Mensaje = 1
    Validacion = 1
    Precaucion = 1
    Requerido = 1
    Actualizar = 1
    An_Error = 2
    ErrorConACK = 2
    msgError = 2
End Enum

''' <summary>
''' TiposMensaje differs from TipoMensaje by one letter and holds only Informacion, which is 0.
''' </summary>
Public Enum TiposMensaje As Short
    Informacion = 0
End Enum

Public Enum Tipo_Mensaje As Short
    Bueno = 0
    Exito = 0
    Informacion = 0
    Informacion_Clara = 0
    Modificado = 0
    Alerta = 1
    Advertencia = 1
    Error_base = 2
End Enum

Public Enum mensajeUsuario As Short
    sinMensaje = 0
    siguiente = 0
    correcto = 0
    Informativo = 0
    Alerta = 1
    Omision = 1
    [Error] = 2
End Enum

Public Enum code As Short
    ninguno = 0
    advertencia = 1
End Enum

Public Enum eRutinas As Short
    iNulo = 0
    iInfo = 0
    iExito = 0
    iOk = 0
    iAtencion = 1
    iConf = 1
    iError = 2
End Enum

Public Enum MensajeMsgBox As Short
    NUM_NULO = 0
    NUM_INFORMACION = 0
    NUM_ADVERTENCIA = 1
    NUM_ERROR = 2
End Enum

Public Enum MENSAJES As Short
    INFORMATIVO = 0
    AVISO = 1
    ERRORES = 2
End Enum

''' <summary>
''' All four members are 0, so they cannot be told apart at run time, and each gives the information
''' kind.
''' </summary>
Public Enum MsgCodes As Short
    A_PrintCLIENTES = 0
    A_FiltroFOLIO = 0
    A_FiltroALMACEN = 0
    A_FiltroTipoCupon = 0
End Enum

Public Enum eMsg As Short
    Alerta = 1
End Enum

Public Enum EnumTiposMensaje As Short
    PROCESOACTIVO = 3
End Enum

Public Enum Mensaje As Short
    Exito = 0
    Alerta = 1
End Enum

''' <summary>
''' Members of a Module can be used without the module name, so code in the namespace can write
''' MSG_ERROR or Alerta directly.
''' </summary>
Public Module ConstantesMensaje
    Public Const MSG_DEFAULT As Short = 0
    Public Const MSG_OK As Short = 0
    Public Const MSG_INFO As Short = 0
    Public Const MSG_SIN_ERROR As Short = 0
    Public Const MSG_MODULO_OK As Short = 0
    Public Const MSG_Servicio_Guardado As Short = 0
    Public Const MSG_WARNING As Short = 1
    Public Const MSG_LDS_WARNING As Short = 1
    Public Const MSG_SIN_MOVIMIENTO As Short = 1
    Public Const MSG_ENTRADA_INV As Short = 1
    Public Const MSG_LOTESDISP As Short = 1
    Public Const MSG_DESCARGAR As Short = 1
    Public Const MSG_DESCARGAR_ADM As Short = 1
    Public Const MSG_ERROR As Short = 2
    Public Const MSG_MODULO_VEN As Short = 2
    Public Const MSG_DIOT As Short = 2
    ''' <summary>
    ''' Both of these constants are 3, so they select the loading kind.
    ''' </summary>
    Public Const MSG_LDS_WE_CONSULTA_BD As Short = 3
    Public Const MSG_PROVEEDOR_2 As Short = 3

    Public Const MSGOK As Short = 0
    Public Const MSGINFO As Short = 0
    Public Const MsgSuccess As Short = 0
    Public Const MsgWarning As Short = 1
    Public Const MSGERROR As Short = 2

    Public Const itwNOERR As Short = 0
    Public Const itwWARNING As Short = 1
    Public Const itwErr As Short = 2
    Public Const itwERROR As Short = 2

    Public Const MENSAJE_NINGUNO As Short = 0
    Public Const MENSAJE_LIMPIAR As Short = 0
    Public Const OPERACION_EFECTUADA As Short = 0
    Public Const ADVERTENCIA As Short = 1
    Public Const PRIMERO_SELECIONE As Short = 1
    Public Const MENSAJE_ERROR As Short = 2

    Public Const gMsgClear As Short = 0
    Public Const gMsgOK As Short = 0
    Public Const gMsgWait As Short = 3

    Public Const MensajeInfo As Short = 0
    Public Const MensajeExito As Short = 0

    ''' <summary>
    ''' flagToNothing is 0, like the clearing constants, and PedidoIcono is 3, the loading kind.
    ''' </summary>
    Public Const flagToNothing As Short = 0
    Public Const AdvertenciaIcono As Short = 1
    Public Const ErrorIcono As Short = 2
    Public Const PedidoIcono As Short = 3

    Public Const Informacion As Short = 0
    Public Const Limpia As Short = 0
    Public Const Alerta As Short = 1
    Public Const Warning As Short = 1

    ''' <summary>
    ''' Principal is 1, the alert kind.
    ''' </summary>
    Public Const Principal As Short = 1
    Public Const sinInfo As Short = 0
    Public Const carga As Short = 3

    Public Const MIEnvidame As Short = 0
    Public Const MIApunta As Short = 0
    Public Const icoCNFG As Short = 0
    Public Const icoAtencion As Short = 1
    Public Const icoError As Short = 2
    Public Const ID_MsjAdvertencia As Short = 1
    Public Const PMU_EstadoNormal As Short = 0
    Public Const PMU_Proceso As Short = 3
End Module
End Namespace
