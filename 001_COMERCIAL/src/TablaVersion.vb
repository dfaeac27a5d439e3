Namespace COMERCIAL
''' <summary>
''' Column indexes of a row of the table-version file (DEElroRex\*.TKSPROD) that UpdateDBTP writes:
''' seven strings per table, in this order.
''' </summary>
Public Enum TablaVersion
    V_NombreTabla = 0
    V_NumeroDeTablas = 1
    V_TablasDeRegistro = 2
    V_BaseDeDatosSistema = 3
    V_RutaSistema = 4
    V_VersionActual = 5
    V_FechaActualizacion = 6
End Enum
End Namespace
