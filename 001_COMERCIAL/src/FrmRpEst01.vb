Namespace COMERCIAL
''' <summary>
''' Product structures report (menu Reportes › Estructuras de productos): the estruc_producto rows
''' of the products in a code range.
''' </summary>
Public Class FrmRpEst01
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl

    Private Sub FrmRpEst01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, lblTitulo.Text)
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        Try
            If txtDesde.Text.Trim = "" Or txtHasta.Text.Trim = "" Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Indique el rango de productos", 1)
                Exit Sub
            End If
            DgvReporte.DataSource = Consulta()
            If DgvReporte.RowCount = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "No hay información en el rango indicado", 1)
            Else
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, DgvReporte.RowCount & " registros", 0)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every row of the structures whose root product code lies in the range: the root's code,
    ''' the row's parent and own code, the component, its process and quantity.
    ''' </summary>
    Private Function Consulta() As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Return ConsultaParametros.Consulta("SELECT R.CCODIGOP01 AS Producto, EP.n_optimo AS Optima, EP.padre AS Padre, EP.codigo AS Renglon, C.CCODIGOP01 AS Componente, C.CNOMBREP01 AS Nombre, EP.proceso AS Proceso, EP.cantidad AS Cantidad FROM estruc_producto EP INNER JOIN estruc_producto RT ON RT.producto=EP.producto AND RT.padre='0' INNER JOIN MGW10005 R ON R.CIDPRODU01=RT.idprodu01 INNER JOIN MGW10005 C ON C.CIDPRODU01=EP.idprodu01 WHERE R.CCODIGOP01 BETWEEN ? AND ? ORDER BY R.CCODIGOP01, EP.producto, EP.codigo", txtDesde.Text.Trim, txtHasta.Text.Trim)
        End If
        Return ConsultaParametros.Consulta("SELECT R.CCODIGOPRODUCTO AS Producto, EP.n_optimo AS Optima, EP.padre AS Padre, EP.codigo AS Renglon, C.CCODIGOPRODUCTO AS Componente, C.CNOMBREPRODUCTO AS Nombre, EP.proceso AS Proceso, EP.cantidad AS Cantidad FROM estruc_producto EP INNER JOIN estruc_producto RT ON RT.producto=EP.producto AND RT.padre='0' INNER JOIN admProductos R ON R.CIDPRODUCTO=RT.idprodu01 INNER JOIN admProductos C ON C.CIDPRODUCTO=EP.idprodu01 WHERE R.CCODIGOPRODUCTO BETWEEN ? AND ? ORDER BY R.CCODIGOPRODUCTO, EP.producto, EP.codigo", txtDesde.Text.Trim, txtHasta.Text.Trim)
    End Function

    Private Sub tstExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstExcel.Click
        If DgvReporte.RowCount = 0 Then
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Consulte primero el reporte", 1)
            Exit Sub
        End If
        Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
        Dim Resultado As Short = IClsAutomatizacionOffice.ExportarGridAExcel(DgvReporte, lblTitulo.Text, "", "Fecha de impresión de Reporte:" & Space(1) & FormatDateTime(Now, DateFormat.GeneralDate), "")
        If Resultado = 1 Then
            MessageBox.Show("La exportación no se pudo realizar")
        ElseIf Resultado = 2 Then
            MessageBox.Show("La aplicación MS Excel no se encuentra instalada")
        End If
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
