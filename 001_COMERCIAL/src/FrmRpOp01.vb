Namespace COMERCIAL
''' <summary>
''' Production order report (menu Reportes › Orden de producción › General and Detallada): the
''' planning rows (planea_produccion) of the orders in a range, as the menu's title asks.
''' Its layout (range, Consultar, Excel, the grid) also serves FrmRptPnl01 and FrmRpEst01, which
''' give only their title, range check and query.
''' </summary>
Public Class FrmRpOp01
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl

    ''' <summary>The title; here the one the menu sets on lblTitulo before showing the form.</summary>
    Protected Overridable ReadOnly Property Titulo() As String
        Get
            Return lblTitulo.Text
        End Get
    End Property

    ''' <summary>The message when the range is not given, or "" when it is.</summary>
    Protected Overridable Function FaltaRango() As String
        If Not IsNumeric(txtDesde.Text) Or Not IsNumeric(txtHasta.Text) Then Return "Indique el rango de órdenes de producción"
        Return ""
    End Function

    Private Sub FrmRpOp01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitulo.Text = Titulo
        ICLSConfiguraControl.InicializaForm(Me, lblTitulo.Text)
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        Try
            Dim sFalta As String = FaltaRango()
            If sFalta <> "" Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, sFalta, 1)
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
    ''' The menu's title picks the kind: "Orden de producción planeada" lists every planning row of
    ''' the orders with its work centre, operation and dates; any other title lists the products
    ''' each order makes (the rows whose padre is '0').
    ''' </summary>
    Protected Overridable Function Consulta() As DataTable
        Dim producto As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "MGW10005 P ON P.CIDPRODU01=PP.idprodu01", "admProductos P ON P.CIDPRODUCTO=PP.idprodu01")
        Dim codigo As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "P.CCODIGOP01 AS Codigo, P.CNOMBREP01 AS Producto", "P.CCODIGOPRODUCTO AS Codigo, P.CNOMBREPRODUCTO AS Producto")
        If lblTitulo.Text = "Orden de producción planeada" Then
            Return ConsultaParametros.Consulta("SELECT PP.orden AS Orden, PP.folio AS Folio, PP.padre AS Padre, PP.codigo AS Renglon, " & codigo & ", PP.proceso AS Proceso, PP.totalprod AS Cantidad, PP.maquina AS Maquina, PP.molde AS Operacion, PP.finicial AS Inicio, PP.ffinal AS Fin FROM planea_produccion PP INNER JOIN " & producto & " WHERE PP.orden BETWEEN ? AND ? ORDER BY PP.orden, PP.folio, PP.codigo", CDec(txtDesde.Text), CDec(txtHasta.Text))
        End If
        Return ConsultaParametros.Consulta("SELECT PP.orden AS Orden, PP.folio AS Folio, " & codigo & ", PP.proceso AS Proceso, PP.cantidad AS Cantidad FROM planea_produccion PP INNER JOIN " & producto & " WHERE PP.padre='0' AND PP.orden BETWEEN ? AND ? ORDER BY PP.orden, PP.folio", CDec(txtDesde.Text), CDec(txtHasta.Text))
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
