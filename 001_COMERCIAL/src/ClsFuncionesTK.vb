#Region "Imports"
Imports System.ServiceModel.Security
Imports System.Data.SqlClient
Imports Core.Comercial.Ventas
Imports Core.Inventarios
Imports Core.Comercial.Herramientas
#End Region

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim sdk_pro As New SDK_PRO
    Dim iContNivel As Integer
    Dim dCantPadre As Double
    Dim iNumero As Integer
    Public listaProc As New List(Of ClsConceptosCos)

    ''' <summary>
    ''' Returns the same list object as listaProc, not a copy, so changes made through either name
    ''' are shared.
    ''' </summary>
    Public ReadOnly Property _listaProc As List(Of ClsConceptosCos)
        Get
            Return listaProc
        End Get
    End Property

End Class
End Namespace
