' Bundles a product id, a mold id, a process key and two numeric values into one data object; each
' property passes straight through to its private field without checks, so callers must set every
' value they later read.
Namespace COMERCIAL
Public Class ClsConceptosCos

    Dim idProdu As String
    Dim idMolde As String
    Dim cveProceso As String
    Dim prod_hr As Double
    Dim rH As Double

    ''' <summary>
    ''' Leaves the three keys as Nothing and both numbers at 0 until they are set.
    ''' </summary>
    Sub New()

    End Sub

    Public Property DidProdu() As String
        Get
            Return idProdu
        End Get
        Set(ByVal value As String)
            idProdu = value
        End Set
    End Property

    Public Property DidMolde() As String
        Get
            Return idMolde
        End Get
        Set(ByVal value As String)
            idMolde = value
        End Set
    End Property

    Public Property DcveProceso() As String
        Get
            Return cveProceso
        End Get
        Set(ByVal value As String)
            cveProceso = value
        End Set
    End Property


    Public Property Dprod_hr() As Double
        Get
            Return prod_hr
        End Get
        Set(ByVal value As Double)
            prod_hr = value
        End Set
    End Property
    Public Property DrH() As Double
        Get
            Return rH
        End Get
        Set(ByVal value As Double)
            rH = value
        End Set
    End Property

End Class
End Namespace
