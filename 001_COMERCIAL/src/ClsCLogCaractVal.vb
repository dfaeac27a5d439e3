' Holds an empty constructor and no state or logic.
Namespace COMERCIAL
Public Class ClsCLogCaractVal

#Region "atributos"



#End Region

#Region "Metodos"
    Sub New()

    End Sub

#End Region

End Class
End Namespace
