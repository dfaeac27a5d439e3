' Holds one characteristic definition (an identifier, a code, a description and an ordering
' number), each kept in a private field behind an Object-typed property. The fields start at 0 or
' Nothing until they are set.
Namespace COMERCIAL
Public Class ClsEnt_Caracteristicas
    Private IdCaract As Integer = 0
    Private Codigo As String = Nothing
    Private Descrip As String = Nothing
    Private Orden As Integer = 0
    Public Property IdCaract_Caracteristica() As Object
        Get
            Return Me.IdCaract
        End Get
        Set(ByVal value As Object)
            Me.IdCaract = value
        End Set
    End Property

    Public Property Codigo_caracteristicas() As Object
        Get
            Return Me.Codigo
        End Get
        Set(ByVal value As Object)
            Me.Codigo = value
        End Set
    End Property


    Public Property Descrip_Caracteristica() As Object
        Get
            Return Me.Descrip
        End Get
        Set(ByVal value As Object)
            Me.Descrip = value
        End Set
    End Property


    Public Property Orden_Caracteristicas() As Object
        Get
            Return Me.Orden
        End Get
        Set(ByVal value As Object)
            ' Orden is an Integer, so a value such as "3" is converted to 3, while text that is
            ' not numeric throws when set.
            Me.Orden = value
        End Set
    End Property

End Class
End Namespace
