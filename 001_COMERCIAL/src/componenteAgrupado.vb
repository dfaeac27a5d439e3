Namespace COMERCIAL
''' <summary>
''' A production component grouped by code and process over several planning rows (FRMPLN05).
''' The arrays hold one entry per planning row, in the same order; the M* texts are the same
''' values joined with ", ". idProducto is the group number, 0 while not grouped.
''' </summary>
Public Class componenteAgrupado
    Public Property codigo As String
    Public Property idProdu01 As Decimal
    Public Property detalle As String
    Public Property producto As String
    Public Property orden As Decimal()
    Public Property folio As String()
    Public Property unidades As Decimal
    Public Property proceso As String
    Public Property agrupado As Integer
    Public Property sufijo As Decimal()
    Public Property padres As String()
    Public Property codigoP As String()
    Public Property idProducto As Integer
    Public Property codigoPadre As String
    Public Property codigoEstructura As String
    Public Property Mfolios As String
    Public Property MOrdenes As String
    Public Property Msufijo As String
    Public Property Mpadres As String
    Public Property Mcodigop As String
    Public Property folioProducto As String
    Public Property ordenProducto As Decimal
    Public Property cidmovim01 As Decimal()
    Public Property cidmovim01Agrupado As Decimal
End Class
End Namespace
