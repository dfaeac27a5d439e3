Namespace COMERCIAL
''' <summary>
''' Requirements grouping report (menu Reportes › Agrupación de requerimientos): the materials the
''' production orders in a range require, grouped by component.
''' </summary>
Public Class FrmRptPnl01
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl

    Private Sub FrmRptPnl01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, lblTitulo.Text)
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        Try
            If Not IsNumeric(txtDesde.Text) Or Not IsNumeric(txtHasta.Text) Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Indique el rango de órdenes de producción", 1)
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
    ''' The materials (seccion 1 and 2) that the planning rows of the orders in the range require,
    ''' one line per component with the sum of their quantities (totalprod).
    ''' </summary>
    Private Function Consulta() As DataTable
        Dim producto As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "MGW10005 P ON P.CIDPRODU01=PP.idprodu01", "admProductos P ON P.CIDPRODUCTO=PP.idprodu01")
        Dim codigo As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "P.CCODIGOP01", "P.CCODIGOPRODUCTO")
        Dim nombre As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "P.CNOMBREP01", "P.CNOMBREPRODUCTO")
        Return ConsultaParametros.Consulta("SELECT " & codigo & " AS Codigo, " & nombre & " AS Componente, SUM(PP.totalprod) AS Requerido FROM planea_produccion PP INNER JOIN " & producto & " WHERE (PP.seccion=1 OR PP.seccion=2) AND PP.orden BETWEEN ? AND ? GROUP BY " & codigo & ", " & nombre & " ORDER BY " & codigo, CDec(txtDesde.Text), CDec(txtHasta.Text))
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
