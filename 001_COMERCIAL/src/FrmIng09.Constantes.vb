Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

    ' The values the form hands to CLSLlenaControl under its own names: the message kind of the
    ' wait message, the lock of the controls while a process runs (BloqueaControl locks on True)
    ' and the pieces-made box's limits (no length limit, one point, any number of decimals).
    Private Enum MENSAJEERROR As Short
        MENSAJEINFORMACION = 0
    End Enum
    Private Const InicioBloqueo As Boolean = True
    Private Const bActivo As Boolean = True
    Private Const bInactivo As Boolean = False
    Private Const EsDecimal As Integer = 32767
    Private Const SoloUnPunto As Integer = 0

End Class
End Namespace
