Namespace COMERCIAL
''' <summary>
''' Menu M50236 "Seguimiento de Producción por Destajo": for each production order and activity
''' whose piecework coupons (tblCupones) were made between the two dates, the coupons and pieces
''' issued, those already captured by an operator (tblcapturaoper) and the pieces still pending.
''' FrmRpDsj07's layout, with this title and report.
''' </summary>
Public Class FrmRptDsj05
    Inherits FrmRpDsj07

    Public Sub New()
        MyBase.New()
        Me.Name = "FrmRptDsj05"
    End Sub

    Protected Overrides ReadOnly Property Titulo() As String
        Get
            Return "Seguimiento de Producción por Destajo"
        End Get
    End Property

    Protected Overrides Function Reporte() As DataTable
        Dim dtReporte As DataTable = Consulta("SELECT PP.orden Orden, PP.folio Folio, PP.tipodoc Tipo, ACT.codactiv Actividad, ACT.nomactiv Descripcion, " &
                                              "COUNT(CU.id) Cupones, SUM(CU.Num_piezas) Piezas, " &
                                              "SUM(CASE WHEN EXISTS(SELECT 1 FROM tblcapturaoper CA WHERE CA.cupones=CU.id) THEN 1 ELSE 0 END) CuponesCapturados, " &
                                              "SUM(CASE WHEN EXISTS(SELECT 1 FROM tblcapturaoper CA WHERE CA.cupones=CU.id) THEN CU.Num_piezas ELSE 0 END) PiezasCapturadas " &
                                              "FROM tblCupones CU INNER JOIN planea_produccion PP ON CU.Id_docto=PP.ident INNER JOIN tblActividades ACT ON CU.Id_act=ACT.idactivid " &
                                              "WHERE CU.Fecha_crea>=@desde AND CU.Fecha_crea<@hasta " &
                                              "GROUP BY PP.orden, PP.folio, PP.tipodoc, ACT.codactiv, ACT.nomactiv ORDER BY PP.orden, ACT.codactiv")
        dtReporte.Columns.Add("PiezasPendientes", GetType(Double))
        For Each oFila As DataRow In dtReporte.Rows
            oFila("PiezasPendientes") = CDbl(oFila("Piezas")) - CDbl(oFila("PiezasCapturadas"))
        Next
        Return dtReporte
    End Function
End Class
End Namespace
