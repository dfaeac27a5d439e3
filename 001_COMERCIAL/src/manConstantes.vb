Namespace COMERCIAL
''' <summary>
''' Result codes and selectors of the characteristic classes (clsCDat*, clsCLogCaracteristicas).
''' A successful update is reported with the same value as any successful operation.
''' </summary>
Public Module manConstantes
    Public Const OPERACION_EXITOSA As Byte = 0
    Public Const OPERACION_FALLO As Byte = 1
    Public Const OPERACION_FALLIDA As Byte = OPERACION_FALLO
    Public Const MODIFICACION_EXITOSA As Byte = OPERACION_EXITOSA
    Public Const MODIFICACION_FALLIDA As Byte = OPERACION_FALLO

    ' Which values eliminaValor deletes: all of a characteristic's, or one value by its id.
    Public Const CARACTERISTICAS As Byte = 1
    Public Const VALOR_CARACT_LARGO As Byte = 2

    ' The values grid of FrmIng16: the value id is in column 2, and the last row is the blank
    ' row for a new value.
    Public Const NCOMPACTO As Integer = 2
    Public Const RENGLON_INICIAL As Integer = 2
End Module
End Namespace
