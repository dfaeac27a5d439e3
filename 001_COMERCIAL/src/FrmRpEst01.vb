Namespace COMERCIAL
''' <summary>
''' Product structures report (menu Reportes › Estructuras de productos): the estruc_producto rows
''' of the products in a code range.
''' FrmRpOp01's layout, with a range of product codes, this title and query.
''' </summary>
Public Class FrmRpEst01
    Inherits FrmRpOp01

    Public Sub New()
        MyBase.New()
        Me.Name = "FrmRpEst01"
        Me.Label1.Text = "Producto desde"
    End Sub

    Protected Overrides ReadOnly Property Titulo() As String
        Get
            Return "Estructuras de productos"
        End Get
    End Property

    Protected Overrides Function FaltaRango() As String
        If txtDesde.Text.Trim = "" Or txtHasta.Text.Trim = "" Then Return "Indique el rango de productos"
        Return ""
    End Function

    ''' <summary>
    ''' Every row of the structures whose root product code lies in the range: the root's code,
    ''' the row's parent and own code, the component, its process and quantity.
    ''' </summary>
    Protected Overrides Function Consulta() As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Return ConsultaParametros.Consulta("SELECT R.CCODIGOP01 AS Producto, EP.n_optimo AS Optima, EP.padre AS Padre, EP.codigo AS Renglon, C.CCODIGOP01 AS Componente, C.CNOMBREP01 AS Nombre, EP.proceso AS Proceso, EP.cantidad AS Cantidad FROM estruc_producto EP INNER JOIN estruc_producto RT ON RT.producto=EP.producto AND RT.padre='0' INNER JOIN MGW10005 R ON R.CIDPRODU01=RT.idprodu01 INNER JOIN MGW10005 C ON C.CIDPRODU01=EP.idprodu01 WHERE R.CCODIGOP01 BETWEEN ? AND ? ORDER BY R.CCODIGOP01, EP.producto, EP.codigo", txtDesde.Text.Trim, txtHasta.Text.Trim)
        End If
        Return ConsultaParametros.Consulta("SELECT R.CCODIGOPRODUCTO AS Producto, EP.n_optimo AS Optima, EP.padre AS Padre, EP.codigo AS Renglon, C.CCODIGOPRODUCTO AS Componente, C.CNOMBREPRODUCTO AS Nombre, EP.proceso AS Proceso, EP.cantidad AS Cantidad FROM estruc_producto EP INNER JOIN estruc_producto RT ON RT.producto=EP.producto AND RT.padre='0' INNER JOIN admProductos R ON R.CIDPRODUCTO=RT.idprodu01 INNER JOIN admProductos C ON C.CIDPRODUCTO=EP.idprodu01 WHERE R.CCODIGOPRODUCTO BETWEEN ? AND ? ORDER BY R.CCODIGOPRODUCTO, EP.producto, EP.codigo", txtDesde.Text.Trim, txtHasta.Text.Trim)
    End Function
End Class
End Namespace
