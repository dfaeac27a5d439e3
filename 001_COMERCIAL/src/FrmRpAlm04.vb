Namespace COMERCIAL
''' <summary>
''' Menu M50012 Seguimiento de producción: the tracking state (seguimiento.estado) of each
''' order's finished products, with what was planned and what was delivered.
''' </summary>
Public Class FrmRpAlm04
    Inherits FrmRpAlm03

    Public Sub New()
        MyBase.New()
        sTitulo = "Seguimiento de producción"
        sConsulta = "SELECT RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) AS orden, pp.codigo, pp.cantidad, pp.ent_prod AS producido, s.estado FROM planea_produccion pp INNER JOIN seguimiento s ON pp.orden = s.cfolio AND pp.tipodoc = s.tipodoc AND pp.seriedoc = s.serie WHERE pp.padre = '0' AND RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) LIKE @orden ORDER BY pp.orden, pp.folio"
    End Sub

End Class
End Namespace
