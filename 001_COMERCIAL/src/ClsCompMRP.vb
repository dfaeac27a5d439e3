' Holds one component line for MRP: product and component codes, description, warehouse code,
' quantity and price. Each property is typed Object but writes into a typed field, so a set value
' is converted when it is assigned.
Namespace COMERCIAL
Public Class ClsCompMRP

    Private sCodPro As String = Nothing
    Private sCodigo As String = Nothing
    Private sDescrip As String = Nothing
    Private sCodAlm As String = Nothing
    Private dCantidad As Double = 0
    Private dPrecio As Double = 0

    ''' <summary>
    ''' Holds any Object but stores it into a String field, so the value is converted to text on
    ''' assignment.
    ''' </summary>
    Property sCodPro_CompMRP() As Object
        Get
            Return Me.sCodPro
        End Get
        Set(ByVal Value As Object)
            Me.sCodPro = Value
        End Set
    End Property
    Property sCodigo_CompMRP() As Object
        Get
            Return Me.sCodigo
        End Get
        Set(ByVal Value As Object)
            Me.sCodigo = Value
        End Set
    End Property
    Property sDescrip_CompMrp() As Object
        Get
            Return Me.sDescrip
        End Get
        Set(ByVal Value As Object)
            Me.sDescrip = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this converts the Object to Double on assignment, so a value that cannot be read as
    ''' a number throws an InvalidCastException.
    ''' </summary>
    Property dCantidad_CompMRP() As Object
        Get
            Return Me.dCantidad
        End Get
        Set(ByVal Value As Object)
            Me.dCantidad = Value
        End Set
    End Property
    Property dPrecio_CompMRP() As Object
        Get
            Return Me.dPrecio
        End Get
        Set(ByVal Value As Object)
            Me.dPrecio = Value
        End Set
    End Property
    Property sCodAlm_CompMRP() As Object
        Get
            Return Me.sCodAlm
        End Get
        Set(ByVal Value As Object)
            Me.sCodAlm = Value
        End Set
    End Property

End Class
End Namespace
