Namespace COMERCIAL
''' <summary>
''' Requirements grouping report (menu Reportes › Agrupación de requerimientos): the materials the
''' production orders in a range require, grouped by component.
''' FrmRpOp01's layout and range of orders, with this title and query.
''' </summary>
Public Class FrmRptPnl01
    Inherits FrmRpOp01

    Public Sub New()
        MyBase.New()
        Me.Name = "FrmRptPnl01"
    End Sub

    Protected Overrides ReadOnly Property Titulo() As String
        Get
            Return "Agrupación de requerimientos"
        End Get
    End Property

    ''' <summary>
    ''' The materials (seccion 1 and 2) that the planning rows of the orders in the range require,
    ''' one line per component with the sum of their quantities (totalprod).
    ''' </summary>
    Protected Overrides Function Consulta() As DataTable
        Dim producto As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "MGW10005 P ON P.CIDPRODU01=PP.idprodu01", "admProductos P ON P.CIDPRODUCTO=PP.idprodu01")
        Dim codigo As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "P.CCODIGOP01", "P.CCODIGOPRODUCTO")
        Dim nombre As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "P.CNOMBREP01", "P.CNOMBREPRODUCTO")
        Return ConsultaParametros.Consulta("SELECT " & codigo & " AS Codigo, " & nombre & " AS Componente, SUM(PP.totalprod) AS Requerido FROM planea_produccion PP INNER JOIN " & producto & " WHERE (PP.seccion=1 OR PP.seccion=2) AND PP.orden BETWEEN ? AND ? GROUP BY " & codigo & ", " & nombre & " ORDER BY " & codigo, CDec(txtDesde.Text), CDec(txtHasta.Text))
    End Function
End Class
End Namespace
