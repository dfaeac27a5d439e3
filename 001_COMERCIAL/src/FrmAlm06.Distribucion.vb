' Distributes quantities entered per raw material across production orders and assigns each order
' its share. The accept handler builds a product-id list from the raw-material grid, seeds a
' totals grid, and loads order rows chosen by folio range, date range or a free list of labels,
' with separate SQL for AdminPAQ and for the other system. For each order row it looks up a
' consumption or planned quantity, lists positive quantities in the distribution grid and adds
' every quantity to the product's total through sumatoria. distribucion then runs, so it sees the
' complete totals, and scales each row by its product's ratio of entered quantity to accumulated
' total.
Namespace COMERCIAL
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires rows in the raw-material grid and a positive result from totalDistribucion;
    ''' otherwise only a message is shown. Any exception raised along the way, such as a failed
    ''' query or conversion, is caught and its text displayed.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Call LimpiaMensajes()
        Try
            If dgvMateriaPrima.RowCount > 0 Then
                Dim dTotal As Double = totalDistribucion()
                If dTotal > 0 Then
                    Dim sCodigos As String = Nothing
                    ' The key read here marks where the numeric part of a folio ends in the folio
                    ' combos.
                    Dim sIdent As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
                    Dim sFolioInicio As String = cmbFolioInicio.Text
                    Dim sFolioFin As String = cmbFolioFin.Text
                    Dim dtbDatos As DataTable = Nothing
                    ' Totals columns: 0 code, 1 name, 2 accumulator seeded with 1, 3 quantity to
                    ' distribute (from raw-material column 4), 4 code copied from raw-material
                    ' column 2. Because the accumulator starts at 1, the later divisor is 1 plus
                    ' the summed order quantities.
                    dgvTotales.Rows.Clear()
                    For A As Integer = 0 To dgvMateriaPrima.RowCount - 1 Step 1
                        If CDbl(dgvMateriaPrima.Item(DataGridViewTextBoxColumn3.Index, A).Value) > 0 Then
                            ' Only rows with a positive quantity contribute their id
                            ' to the IN list and get a totals row.
                            sCodigos = sCodigos & dgvMateriaPrima.Item(cidProd.Index, A).Value.ToString.Trim & ","
                            dgvTotales.Rows.Add(New Object() {dgvMateriaPrima.Item(DataGridViewTextBoxColumn1.Index, A).Value.ToString.Trim, dgvMateriaPrima.Item(DataGridViewTextBoxColumn2.Index, A).Value.ToString.Trim, 1, dgvMateriaPrima.Item(4, A).Value.ToString.Trim, dgvMateriaPrima.Item(2, A).Value.ToString.Trim})
                        End If
                    Next
                    ' Drops the trailing comma, so "5,9," becomes "5,9" for the SQL IN list.
                    sCodigos = sCodigos.Substring(0, sCodigos.Length - 1)
                    If rdbFolio.Checked = True Then
                        ' The folio text must contain the key; IndexOf returns -1 otherwise and
                        ' Substring throws, which the Catch reports. Only the text before the
                        ' key's first occurrence is kept.
                        sFolioInicio = sFolioInicio.Substring(0, sFolioInicio.IndexOf(sIdent))
                        sFolioFin = sFolioFin.Substring(0, sFolioFin.IndexOf(sIdent))
                        ' Val then CLng normalizes the number, e.g. "00125" becomes "125", so it
                        ' can be placed unquoted in the range test.
                        sFolioInicio = CLng(Val(sFolioInicio)).ToString
                        sFolioFin = CLng(Val(sFolioFin)).ToString
                        If sTipoSistema = "AdminPAQ" Then
                            ' ordprod is the label used throughout: order plus folio, "->", type,
                            ' and "_" plus series when a series exists, e.g. orden 12, folio "A",
                            ' type "OP", series "B" gives "12A->OP_B". STR pads the number, so the
                            ' outer trims remove the padding.
                            dtbDatos = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,idprodu01", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01", String.Concat("where BETWEEN(orden,", sFolioInicio, ",", sFolioFin, ") and idprodu01 in(", sCodigos, ") order by orden"), 0).Tables(0)
                        Else
                            dtbDatos = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,idprodu01", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", String.Concat("where orden between ", sFolioInicio, " and ", sFolioFin, " and idprodu01 in(", sCodigos, ") order by orden"), 0).Tables(0)
                        End If
                    Else
                        If rdbFecha.Checked = True Then
                            Dim dtbDatos_Aux As DataTable
                            Dim dFechaInicio As Date
                            Dim dFechaFinal As Date
                            dFechaInicio = dtpFechaI.Value
                            dFechaFinal = dtpFechaF.Value()
                            If sTipoSistema = "AdminPAQ" Then
                                ' Two sources are read for the date range: planning rows of type
                                ' 'P' matched to documents dated in the range, and 'OP' rows
                                ' matched through transacciodocto, whose fecha is parsed with
                                ' style 103 (day/month/year). Both yield the same columns so they
                                ' can be merged.
                                dtbDatos = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,idprodu01", "planea_produccion PP inner join mgw10008 M8 on PP.orden=M8.CFOLIO inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01", String.Concat("where seccion between 3 and 6 and M8.cfecha between '", dFechaInicio.ToString("yyyy/MM/dd"), "' and '", dFechaFinal.ToString("yyyy/MM/dd"), "' and M8.CIDDOCUM02=2 and PP.tipodoc='P' and idprodu01 in(", sCodigos, ") order by orden"), 10).Tables(0)
                                dtbDatos_Aux = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,idprodu01", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01", String.Concat("where CONVERT(date,fecha,103) between '", dFechaInicio.ToString("yyyy/MM/dd"), "' and '", dFechaFinal.ToString("yyyy/MM/dd"), "' and PP.tipodoc='OP' and concep='OP' and idprodu01 in(", sCodigos, ") order by orden"), 33).Tables(0)
                            Else
                                dtbDatos = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,idprodu01", "planea_produccion PP inner join admDocumentos M8 on PP.orden=M8.CFOLIO inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", String.Concat("where seccion between 3 and 6 and M8.cfecha between '", dFechaInicio.ToString("yyyy/MM/dd"), "' and '", dFechaFinal.ToString("yyyy/MM/dd"), "' and M8.CIDDOCUMENTODE=2 and PP.tipodoc='P' and idprodu01 in(", sCodigos, ") order by orden"), 17).Tables(0)
                                dtbDatos_Aux = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,idprodu01", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join admproductos M5 on PP.idprodu01=M5.CIDPRODUCTO", String.Concat("where CONVERT(date,fecha,103) between '", dFechaInicio.ToString("yyyy/MM/dd"), "' and '", dFechaFinal.ToString("yyyy/MM/dd"), "' and PP.tipodoc='OP' and concep='OP' and idprodu01 in(", sCodigos, ") order by orden"), 0).Tables(0)
                            End If
                            ' Merge adds the OP rows to the planning rows so one loop handles
                            ' both.
                            dtbDatos.Merge(dtbDatos_Aux)
                        Else
                            If rdbLibre.Checked = True Then
                                Dim sFolios As String = Nothing
                                ' Stops at RowCount - 3, so the last two rows of dgvDestino are
                                ' not read. Column 1 must hold labels in the same form as ordprod,
                                ' since the query compares against that expression.
                                For A As Integer = 0 To dgvDestino.RowCount - 3 Step 1
                                    ' Each label is quoted with embedded single quotes doubled,
                                    ' building "'12A->OP','13B->OP'" for the IN list.
                                    sFolios = sFolios & "'" & dgvDestino.Item(1, A).Value.ToString.Trim.Replace("'", "''") & "',"
                                Next
                                sFolios = sFolios.Substring(0, sFolios.Length - 1)
                                If sTipoSistema = "AdminPAQ" Then
                                    dtbDatos = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,idprodu01", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01", String.Concat("WHERE IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) in(", sFolios, ") and idprodu01 in(", sCodigos, ") order by orden"), 3).Tables(0)
                                Else
                                    dtbDatos = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,idprodu01", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", String.Concat("where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END in(", sFolios, ") and idprodu01 in(", sCodigos, ") order by orden"), 1).Tables(0)
                                End If
                            End If
                        End If
                    End If
                    dgvDistribucion.Rows.Clear()
                    For A As Integer = 0 To dtbDatos.Rows.Count - 1 Step 1
                        Dim dCantidad As Double = 0
                        If sTipoSistema = "AdminPAQ" Then
                            ' In consumption mode the quantity is the sum of units on
                            ' document-type 33 movements whose extra text equals the order label
                            ' followed by one space and whose product code matches. Otherwise it
                            ' is the planned cantidad of the planning row, found by its ident.
                            If rdbConsumo.Checked = True Then
                                dCantidad = iclsDevuelveDts.DevuelveValor("sum(cunidades) consumos", "mgw10010 M10 INNER JOIN MGw10005 M5 ON M10.cidprodu01=M5.cidprodu01", "WHERE ciddocum02=33 AND M10.ctextoex01='" & dtbDatos(A).Item(0).ToString.Trim.Replace("'", "''") & " ' AND M5.ccodigop01='" & dtbDatos(A).Item(1).ToString.Trim.Replace("'", "''") & "'", "I").Trim
                            Else
                                dCantidad = iclsDevuelveDts.DevuelveValor("cantidad", "planea_produccion", "WHERE ident=" & dtbDatos(A).Item(3).ToString.Trim, "I")
                            End If
                        Else
                            If rdbConsumo.Checked = True Then
                                dCantidad = iclsDevuelveDts.DevuelveValor("sum(CUNIDADES)", "admMovimientos M10 inner join admProductos M5 on M10.CIDPRODUCTO=M5.CIDPRODUCTO", "where CIDDOCUMENTODE=33 and M10.CTEXTOEXTRA1='" & dtbDatos(A).Item(0).ToString.Trim.Replace("'", "''") & " ' and M5.CCODIGOPRODUCTO='" & dtbDatos(A).Item(1).ToString.Trim.Replace("'", "''") & "'", "I").Trim
                            Else
                                dCantidad = iclsDevuelveDts.DevuelveValor("cantidad", "planea_produccion", "WHERE ident=" & dtbDatos(A).Item(3).ToString.Trim, "I")
                            End If
                        End If
                        ' Only orders with a positive quantity get a distribution row; the two
                        ' blank cells are filled by distribucion. ident and product id travel in
                        ' the last two cells.
                        If dCantidad > 0 Then
                            dgvDistribucion.Rows.Add(New Object() {dtbDatos(A).Item(0).ToString.Trim, dtbDatos(A).Item(1).ToString.Trim, dtbDatos(A).Item(2).ToString.Trim, FormatNumber(dCantidad, iDecimalesUnidades), "", "", dtbDatos(A).Item(3).ToString.Trim, dtbDatos(A).Item(4).ToString.Trim})
                        End If
                        ' Totals are keyed by product code, so the code of the raw-material
                        ' grid must match ccodigop01.
                        sumatoria(dtbDatos(A).Item(1).ToString.Trim, dCantidad)
                    Next
                    ' distribucion must run after the loop, because each row's share depends on
                    ' the fully accumulated total for its product.
                    dgvDistribucion.PerformLayout()
                    distribucion()
                    PnlRango.Visible = True
                    pnlMenu.Enabled = True
                    grbDocto.Enabled = True
                    grbProrra.Enabled = True
                    ' Clearing the raw-material grid means a second click shows the "no filters"
                    ' message until it is filled again.
                    dgvMateriaPrima.Rows.Clear()
                Else
                    MsgBox("No se ha introducido cantidades para su distribución", MsgBoxStyle.Critical, Nothing)
                End If
            Else
                MsgBox("No se han generado filtros para la distribución", MsgBoxStyle.Exclamation, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PnlRango_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlRango.Paint
        Call LimpiaMensajes()
    End Sub

    ''' <summary>
    ''' The running total is stored as formatted text rounded to iDecimalesUnidades and read back
    ''' with CDbl on the next call. A code with no totals row is ignored.
    ''' </summary>
    Private Sub sumatoria(ByVal sCodigo As String, ByVal dCantidad As Double)
        Call LimpiaMensajes()
        ' With duplicate codes, only the first matching row accumulates.
        For A As Integer = 0 To dgvTotales.RowCount - 1 Step 1
            If dgvTotales.Item(0, A).Value.ToString.Trim = sCodigo Then
                dgvTotales.Item(2, A).Value = FormatNumber(CDbl(dgvTotales.Item(2, A).Value) + dCantidad, iDecimalesUnidades)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each distribution row, the share is quantity times (entered quantity / accumulated
    ''' total) of the totals row whose code matches column cMP05. Example: entered 50, orders of 40
    ''' and 59, total 1+40+59 = 100, factor 0.5, giving 20 and 29.50. With no match the factor stays
    ''' 0 and the code cell is left empty.
    ''' </summary>
    Private Sub distribucion()
        Call LimpiaMensajes()
        For A As Integer = 0 To dgvDistribucion.RowCount - 1 Step 1
            Dim dPorcentaje As Double = 0
            Dim sCodigo As String = Nothing
            For B As Integer = 0 To dgvTotales.RowCount - 1 Step 1
                If dgvTotales.Item(0, B).Value.ToString.Trim = dgvDistribucion.Item(cMP05.Index, A).Value.ToString.Trim Then
                    dPorcentaje = CDbl(dgvTotales.Item(3, B).Value) / CDbl(dgvTotales.Item(2, B).Value)
                    sCodigo = dgvTotales.Item(4, B).Value.ToString.Trim
                    Exit For
                End If
            Next
            ' The cell holds formatted text; the late-bound multiplication converts it to a number
            ' before scaling.
            dgvDistribucion.Item(4, A).Value = FormatNumber(dgvDistribucion.Item(3, A).Value * dPorcentaje, iDecimalesUnidades)
            dgvDistribucion.Item(5, A).Value = sCodigo
        Next
    End Sub

    ''' <summary>
    ''' Hides the range panel and disables the menu and proration group while leaving the document
    ''' group enabled; the grids keep their contents.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Call LimpiaMensajes()
        PnlRango.Visible = False
        pnlMenu.Enabled = False
        grbDocto.Enabled = True
        grbProrra.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the message bar, the same as LblInfo_LostFocus does.
    ''' </summary>
    Private Sub LimpiaMensajes()
        ' Every handler and helper in this file calls this first, so an earlier message is gone
        ' before new work or a new message.
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 0)
    End Sub

End Class
End Namespace
