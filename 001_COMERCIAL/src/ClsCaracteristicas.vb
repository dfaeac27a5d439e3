' Carries three free-text characteristics and a numeric quantity as a plain data object; each
' property only reads or writes its own private field, without checks or conversion, so any value
' set, Nothing included, comes back unchanged.
Namespace COMERCIAL
Public Class ClsCaracteristicas

    Private Caracteristica1 As String
    Private Caracteristica2 As String
    Private Caracteristica3 As String
    Private cantida As Double

    ''' <summary>
    ''' Sets nothing, so the three strings start as Nothing and the quantity as 0 until assigned.
    ''' </summary>
    Sub New()

    End Sub

    Public Property DCaracteristica1() As String
        Get
            Return Caracteristica1
        End Get
        Set(ByVal value As String)
            Caracteristica1 = value
        End Set
    End Property

    Public Property DCaracteristica2() As String
        Get
            Return Caracteristica2
        End Get
        Set(ByVal value As String)
            Caracteristica2 = value
        End Set
    End Property

    Public Property DCaracteristica3() As String
        Get
            Return Caracteristica3
        End Get
        Set(ByVal value As String)
            Caracteristica3 = value
        End Set
    End Property

    Public Property Dcantida() As Double
        Get
            Return cantida
        End Get
        Set(ByVal value As Double)
            cantida = value
        End Set
    End Property

End Class
End Namespace
