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

    ' Costing methods of a product (CMETODOCOSTEO / Cmetodoc01), as dCostoDir and dCostoMP read
    ' them: 1 average, 2 average by warehouse, 3 last cost, 4 LIFO, 5 FIFO, 6 specific, 7 standard.
    Const HASHEAD_COSTOPROM As String = "1"
    Const HASHEAD_COSTOPROM_BODEGA As String = "2"
    Const HASHEAD_COSTOULTIMO As String = "3"
    Const HASHEAD_COSTODIRECTO As String = "7"
    Const HASHEAD_COSTOPCIAL As String = "7"
    Const CST_PROMEDIO As String = "1"
    Const CST_LAST_COST As String = "3"
    Const METODO_LIFO As String = "4"
    Const METODO_PEPS As String = "5"
    Const CST_ESPECIFICO As String = "6"

    ' Act_Fechas: DevuelveDTS returns one table, and no row limit applies.
    Const vista0 As Integer = 0
    Const vista1 As Integer = 0
    Const gi_totalreg_tabla As Integer = Integer.MaxValue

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
