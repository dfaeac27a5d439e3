' Stores one characteristic value record: IdValor, an IdCaract field with the same name and type
' as in ClsEnt_Caracteristicas, and long and short descriptions. Each field sits behind an
' Object-typed property that converts values on set.
Namespace COMERCIAL
Public Class ClsEnt_ValorCaracteristicas
    Private IdValor As Integer = 0
    Private IdCaract As Integer = 0
    Private DescripLarg As String = Nothing
    Private DescripCor As String = Nothing
    '***************************************VALOR DE CARACTERISTICAS
    Public Property IdValor_ValorCaracteristicas() As Object
        Get
            Return Me.IdValor
        End Get
        Set(ByVal value As Object)
            Me.IdValor = value
        End Set
    End Property

    Public Property IdCaract_ValorCaracteristicas() As Object
        Get
            Return Me.IdCaract
        End Get
        Set(ByVal value As Object)
            Me.IdCaract = value
        End Set
    End Property

    Public Property DescripLarg_ValorCaracteristicas() As Object
        Get
            Return Me.DescripLarg
        End Get
        Set(ByVal value As Object)
            ' DescripLarg is a String, so a number assigned here is stored as its text form, and
            ' Nothing leaves it Nothing.
            Me.DescripLarg = value
        End Set
    End Property


    Public Property DescripCor_ValorCaracteristicas() As Object
        Get
            Return Me.DescripCor
        End Get
        Set(ByVal value As Object)
            Me.DescripCor = value
        End Set
    End Property


End Class

End Namespace
