' Holds one characteristic value record in four private fields. Each field is exposed by an
' Object-typed property whose getter returns the field and whose setter converts the incoming
' value to the field's type. The properties are independent and may be set in any order.
Namespace COMERCIAL
Public Class ClsEnt_CaractValor
    Private idcaractva As Integer
    Private cidmodel01 As Integer
    Private cidprodu01 As Integer
    Private valorcarac As String = Nothing

    Public Property idcaractva_caractvalor() As Object
        Get
            Return Me.idcaractva
        End Get
        Set(ByVal value As Object)
            ' The setter converts at run time: Nothing gives 0, and a non-numeric string throws.
            Me.idcaractva = value
        End Set
    End Property

    Public Property cidmodel01_caractvalor() As Object
        Get
            Return Me.cidmodel01
        End Get
        Set(ByVal value As Object)
            Me.cidmodel01 = value
        End Set
    End Property

    Public Property cidprodu_caractvalor() As Object
        Get
            Return Me.cidprodu01
        End Get
        Set(ByVal value As Object)
            Me.cidprodu01 = value
        End Set
    End Property


    Public Property valorcarac_caractvalor() As Object
        Get
            Return Me.valorcarac
        End Get
        Set(ByVal value As Object)
            Me.valorcarac = value
        End Set
    End Property


End Class
End Namespace
