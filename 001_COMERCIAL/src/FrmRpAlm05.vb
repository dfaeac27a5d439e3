Namespace COMERCIAL
''' <summary>
''' Menu M50013 Materia prima en proceso: the raw materials and components issued to the
''' floor on each order (planea_produccion rows of sections 3 to 6 with salida_act), against
''' what the order requires.
''' </summary>
Public Class FrmRpAlm05
    Inherits FrmRpAlm03

    Public Sub New()
        MyBase.New()
        sTitulo = "Materia prima en proceso"
        sConsulta = "SELECT RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) AS orden, pp.padre, pp.codigo, pp.cantidad AS requerido, pp.salida_act AS entregado, pp.cantidad - pp.salida_act AS pendiente FROM planea_produccion pp WHERE pp.seccion BETWEEN 3 AND 6 AND pp.salida_act <> 0 AND RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) LIKE @orden ORDER BY pp.orden, pp.folio"
    End Sub

End Class
End Namespace
