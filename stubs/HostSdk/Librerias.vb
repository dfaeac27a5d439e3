' Plain stand-in for the host program's helper library "Librerias" (not the real library).
' The program keeps one semdesh and one SL in Funciones_Globales and calls Destruir on semdesh when
' it closes; nothing else of them is called, so they hold no state.
Namespace Librerias

    Public Class semdesh
        Public Sub Destruir()
        End Sub
    End Class

    Public Class SL
    End Class

End Namespace
