' Lists the production orders linked to the services ticked in dgvServicios and fills dgvProrrateo
' with what was moved for each order. It then splits each service's cost across those orders in
' proportion to units × factor. Orders are chosen by folio range, date range or a typed list of
' order labels. The form-level sTipoSistema picks one of two SQL dialects and table sets, and
' every query returns the same seven columns in the same order, which later code reads by index.
' Yellow rows mark service headers and the final subtotal row. A blank first cell is what the
' prorating pass treats as a subtotal marker.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math

Namespace COMERCIAL
    Partial Public Class FrmCos10

#Region "Declaraciones"
        ' Column indexes of dgvServicios (Código, Servicio, Selecc., idProducto, Seleccion, Importe)
        Private Const ColPedId As Integer = 0
        ''' <summary>
        ''' idProducto of a service row; these ids become the IN list that filters
        ''' tblfactorServ.idservicio.
        ''' </summary>
        Private Const ColSId As Integer = 3
        Private Const ColSPedido As Integer = 5
        ''' <summary>
        ''' Same Importe column as ColSPedido. Its value is the cost being prorated.
        ''' </summary>
        Private Const ColPedCosto As Integer = 5
        ' Column indexes of dgvProrrateo (Orden, Código, Producto, Costo Unidad, Unidades, Costo orden,
        ' Factor, Resultado, Composición, Distribución)
        Private Const ColP As Integer = 0
        ''' <summary>
        ''' In dgvProrrateo, column 0 holds the order label on detail rows, the service code on
        ''' header rows and an empty string on the subtotal row.
        ''' </summary>
        Private Const ColPed As Integer = 0
        Private Const cDestino As Integer = 0
        ''' <summary>
        ''' Unidades on detail rows, summed into the group's unit total.
        ''' </summary>
        Private Const ProrUnidadesD As Integer = 4
        Private Const ProrCostosD As Integer = 7
        ''' <summary>
        ''' Several names share one index because each column has a different role on detail and
        ''' subtotal rows. Column 7 is units × factor on detail rows and the unit total on the
        ''' subtotal row. Column 8 is each row's share of the group, and column 9 is its cost
        ''' portion and the group's cost total.
        ''' </summary>
        Private Const ProrUnidades As Integer = 7
        Private Const ProrPorc As Integer = 8
        Private Const ProrProRaUni As Integer = 8
        Private Const ProrProRaCosto As Integer = 8
        Private Const ProrSumaRUni As Integer = 8
        Private Const ProrCostos As Integer = 9
        Private Const ProrSuma As Integer = 9
        Private Const ProrCostosR As Integer = 9
        Private Const ProrSumaR As Integer = 9
        Private Const ProrCostosTotal As Integer = 9

        ''' <summary>
        ''' Needs at least one selected service and one of the three range radio buttons checked.
        ''' Any exception, including those from empty input, ends the whole run at the Catch, which
        ''' only shows the message.
        ''' </summary>
        Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
            Try
                Dim sServiciosP, sFolioI, sFolioF As String
                Dim dtPedido As DataTable
                Dim RowPedido, RowProrrateo As Integer
                Dim sDestinosLibre As String

                sServiciosP = Nothing

                sFolioI = cmbFolioInicio.Text
                sFolioF = cmbFolioFin.Text

                Dim sServicio As String
                ' This clave is the suffix that follows the numeric part of the folio texts in the
                ' combos. The folio branch cuts each folio at this suffix.
                sServicio = iCLSdevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim


                dtPedido = Nothing

                ' A value of 1 in column 4 marks the service as chosen. Its id is appended with a
                ' trailing comma.
                For x1 As Integer = 0 To dgvServicios.RowCount - 1
                    If CDbl(dgvServicios.Item(4, x1).Value) = 1 Then
                        sServiciosP = sServiciosP & dgvServicios.Item(ColSId, x1).Value.ToString & ","
                    End If
                Next

                ' Drops the last comma. If no row was chosen the list is still Nothing and this
                ' call raises an exception.
                sServiciosP = sServiciosP.Substring(0, sServiciosP.Length - 1)

                If rdbFolio.Checked = True Then

                    ' Keeps only the text before the clave. If the clave is not found, IndexOf
                    ' gives -1 and Substring throws.
                    sFolioI = sFolioI.Substring(0, sFolioI.IndexOf(sServicio))
                    sFolioF = sFolioF.Substring(0, sFolioF.IndexOf(sServicio))

                    ' The parse and format round trip turns text such as " 0042" into "42", so the
                    ' range pasted into the SQL is a plain integer.
                    sFolioI = Long.Parse(sFolioI.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
                    sFolioF = Long.Parse(sFolioF.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)

                    If sTipoSistema = "AdminPAQ" Then ' AdminPAQ 
                        ' ordprod is orden and folio joined, then "->", then tipodoc, with "_" and
                        ' seriedoc added when a series exists. The later movement lookups and the
                        ' free-list filter rely on this exact label.
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01 inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where BETWEEN(orden," & sFolioI & "," & sFolioF & ") and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    Else ' LORLERELi Comercial
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where orden between " & sFolioI & " and " & sFolioF & " and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    End If

                ElseIf rdbFecha.Checked = True Then
                    Dim dtPedido2 As DataTable
                    Dim fechaI As Date = dtpFechaI.Value
                    Dim fechaF As Date = dtpFechaF.Value

                    If sTipoSistema = "AdminPAQ" Then ' AdminPAQ 
                        ' Orders from documents of type 2 dated in the range. The dates are sent
                        ' as yyyy/MM/dd text.
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP inner join mgw10008 M8 on PP.orden=M8.CFOLIO inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01 inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where seccion between 3 and 6 and M8.cfecha between '" & fechaI.ToString("yyyy/MM/dd") & "' and '" & fechaF.ToString("yyyy/MM/dd") & "' and M8.CIDDOCUM02=2 and PP.tipodoc='P' and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                        ' A second source: OP transactions dated in the range, matched to
                        ' planea_produccion by folio.
                        dtPedido2 = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,idprodu01,factor,idservicio", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01 inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where CONVERT(date,fecha,103) between '" & fechaI.ToString("yyyy/MM/dd") & "' and '" & fechaF.ToString("yyyy/MM/dd") & "' and PP.tipodoc='OP' and concep='OP' and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    Else ' LORLERELi Comercial
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP inner join admDocumentos M8 on PP.orden=M8.CFOLIO inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where seccion between 3 and 6 and M8.cfecha between '" & fechaI.ToString("yyyy/MM/dd") & "' and '" & fechaF.ToString("yyyy/MM/dd") & "' and M8.CIDDOCUMENTODE=2 and PP.tipodoc='P' and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                        dtPedido2 = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,PP.idprodu01,factor,idservicio", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join admproductos M5 on PP.idprodu01=M5.CIDPRODUCTO inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where CONVERT(date,fecha,103) between '" & fechaI.ToString("yyyy/MM/dd") & "' and '" & fechaF.ToString("yyyy/MM/dd") & "' and PP.tipodoc='OP' and concep='OP' and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    End If
                    ' Neither table has a primary key, so Merge appends these rows after the first
                    ' query's rows. The combined table is then ordered by idservicio only within
                    ' each half, and a service present in both halves gets a second header row
                    ' below.
                    dtPedido.Merge(dtPedido2)

                ElseIf rdbLibre.Checked = True Then
                    sDestinosLibre = Nothing
                    For i1 As Integer = 0 To dgvDestino.RowCount - 1
                        ' Each entry is trimmed, wrapped in quotes and has its inner quotes
                        ' doubled, giving a SQL string list.
                        sDestinosLibre = sDestinosLibre & "'" & dgvDestino.Item(0, i1).Value.ToString.Trim.Replace("'", "''") & "',"
                    Next
                    ' Removes the final comma. An empty destination grid leaves Nothing here, and
                    ' this call throws.
                    sDestinosLibre = sDestinosLibre.Substring(0, sDestinosLibre.Length - 1)

                    If sTipoSistema = "AdminPAQ" Then ' AdminPAQ
                        ' Filters on the same label expression used in the SELECT, so typed
                        ' entries must match the label text exactly.
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) ordprod,ccodigop01,M5.cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01 inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "WHERE IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) in(" & sDestinosLibre & ") and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    Else ' LORLERELi Comercial
                        dtPedido = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END ordprod,CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,ident,PP.idprodu01,factor,idservicio", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO inner join tblfactorServ FS on PP.idprodu01=FS.idprodu01", "where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END in(" & sDestinosLibre & ") and FS.idservicio in(" & sServiciosP & ") order by idservicio,orden", 0).Tables(0)
                    End If
                End If


                dgvProrrateo.Rows.Clear()
                ' Zero means no service group is open yet, so the first order always opens a
                ' header unless its idservicio is 0.
                RowPedido = 0

                For x1 As Integer = 0 To dtPedido.Rows.Count - 1
                    Dim dtVendido As DataTable
                    If sTipoSistema = "AdminPAQ" Then ' AdminPAQ 
                        ' Sums units, captured cost and net of type-32 movements whose extra text
                        ' holds this order's label, for this order's product code.
                        dtVendido = iCLSdevuelveDts.DevuelveDTS("sum(cunidades) consumos ,sum(ccostoca01),sum(cneto)", "mgw10010 M10 INNER JOIN MGw10005 M5 ON M10.cidprodu01=M5.cidprodu01", "WHERE ciddocum02=32 AND M10.ctextoex01='" & dtPedido(x1).Item(0).ToString.Trim & " ' AND M5.ccodigop01='" & dtPedido(x1).Item(1).ToString.Trim & "'", 0).Tables(0)
                    Else ' LORLERELi Comercial
                        dtVendido = iCLSdevuelveDts.DevuelveDTS("sum(cunidades),sum(CCOSTOCAPTURADO),sum(CNETO)", "admMovimientos M10 inner join admProductos M5 on M10.CIDPRODUCTO=M5.CIDPRODUCTO", "where CIDDOCUMENTODE=32 and M10.CTEXTOEXTRA1='" & dtPedido(x1).Item(0).ToString.Trim & " ' and M5.CCODIGOPRODUCTO='" & dtPedido(x1).Item(1).ToString.Trim & "'", 0).Tables(0)
                    End If
                    ' An aggregate without GROUP BY returns one row even when nothing matches. Its
                    ' nulls become zeros below.
                    If dtVendido.Rows.Count > 0 Then
                        Dim UnidVendidas, PrecioV, TotalV As Double

                        If dtVendido(0)(0) Is DBNull.Value Then
                            UnidVendidas = 0
                        Else
                            UnidVendidas = dtVendido(0)(0)
                        End If
                        If dtVendido(0)(1) Is DBNull.Value Then
                            PrecioV = 0
                        Else
                            PrecioV = dtVendido(0)(1)
                        End If
                        If dtVendido(0)(2) Is DBNull.Value Then
                            TotalV = 0
                        Else
                            TotalV = dtVendido(0)(2)
                        End If

                        ' Only orders with positive units, cost and net produce a row. The
                        ' captured cost serves only as this gate.
                        If UnidVendidas > 0 And PrecioV > 0 And TotalV > 0 Then
                            ' The unit price shown is net divided by units. For example, 250 net
                            ' over 10 units gives 25.
                            PrecioV = TotalV / UnidVendidas

                            ' A new header is added whenever idservicio changes. This depends on
                            ' the rows arriving grouped by idservicio.
                            If RowPedido <> CInt(dtPedido(x1).Item(6)) Then
                                If sTipoSistema = "AdminPAQ" Then
                                    ' The header carries the service product's code and name. Row
                                    ' 0's code is matched later against dgvServicios' first column
                                    ' to find the cost to spread.
                                    dgvProrrateo.Rows.Add(iCLSdevuelveDts.DevuelveValor("CCODIGOP01", "mgw10005", "where CIDPRODU01=" & dtPedido(x1).Item(6), "S").Trim, iCLSdevuelveDts.DevuelveValor("CNOMBREP01", "mgw10005", "where CIDPRODU01=" & dtPedido(x1).Item(6), "S").Trim)
                                Else
                                    dgvProrrateo.Rows.Add(iCLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtPedido(x1).Item(6), "S").Trim, iCLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtPedido(x1).Item(6), "S").Trim)
                                End If

                                RowPedido = dtPedido(x1).Item(6)
                                dgvProrrateo.Rows(dgvProrrateo.RowCount - 1).DefaultCellStyle.BackColor = Color.Yellow
                            End If
                            ' Eight cells follow the column list above. The last one is units ×
                            ' factor, for example 10 × 1.5 = 15. All numbers are stored as
                            ' formatted text, so later reads get values already rounded to
                            ' iDecimalesUnidades.
                            dgvProrrateo.Rows.Add(dtPedido(x1).Item(0).ToString.Trim, dtPedido(x1).Item(1).ToString.Trim, dtPedido(x1).Item(2).ToString.Trim, FormatNumber(PrecioV, iDecimalesUnidades), FormatNumber(UnidVendidas, iDecimalesUnidades), FormatNumber(TotalV, iDecimalesUnidades), FormatNumber(dtPedido(x1).Item(5).ToString.Trim, iDecimalesUnidades), FormatNumber(UnidVendidas * CDbl(dtPedido(x1).Item(5).ToString.Trim), iDecimalesUnidades))
                        End If
                    End If
                Next

                '''''''''''''''''''''Prorratea
                If (dgvProrrateo.RowCount > 0) Then
                    ' This is the only blank row added, and it comes after every group. The pass
                    ' below therefore closes one subtotal covering all rows from the first
                    ' contributing row to here.
                    dgvProrrateo.Rows.Add("", "")
                    dgvProrrateo.Rows(dgvProrrateo.RowCount - 1).DefaultCellStyle.BackColor = Color.Yellow

                    Dim sumaU As Double = 0
                    Dim SumaC As Double = 0
                    Dim SumaProrUnidades As Double = 0
                    Dim SumaProrCostos As Double = 0
                    Dim cPedido As Double = 0

                    For x1 As Integer = 0 To dgvServicios.RowCount - 1
                        ' The amount to spread is the Importe of the service whose code matches
                        ' the first header row.
                        If dgvProrrateo.Item(cDestino, 0).Value.ToString.Trim = dgvServicios.Item(0, x1).Value.ToString.Trim Then
                            cPedido = dgvServicios.Item(ColSPedido, x1).Value
                            Exit For
                        End If
                    Next


                    ' Holds the first row whose column 7 adds to the group total. The share loop
                    ' starts there.
                    Dim iRenglonInicio As Integer = Nothing
                    For x1 As Integer = 0 To dgvProrrateo.RowCount - 1
                        ' An empty first cell marks the subtotal row. Every other row only
                        ' accumulates.
                        If dgvProrrateo.Item(ColP, x1).Value = "" Then
                            If x1 > 0 Then
                                ' The subtotal row shows the summed units in column 7 and the
                                ' summed units × factor in column 9.
                                dgvProrrateo.Item(ProrUnidades, x1).Value = FormatNumber(sumaU, iDecimalesUnidades)
                                dgvProrrateo.Item(ProrCostos, x1).Value = FormatNumber(SumaC, iDecimalesUnidades)

                                For x2 As Integer = iRenglonInicio To x1 - 1
                                    ' Each share is the row's units × factor over the group total.
                                    ' For example, 15 and 5 over 20 give 0.75 and 0.25. Header
                                    ' rows have empty cells and give 0.
                                    dgvProrrateo.Item(ProrPorc, x2).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrUnidades, x2).Value / SumaC), iDecimalesUnidades)
                                    ' The cost portion is share × amount. With 1000 to spread, the
                                    ' shares above give 750 and 250.
                                    dgvProrrateo.Item(ProrCostos, x2).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrProRaCosto, x2).Value * cPedido), iDecimalesUnidades)
                                    SumaProrUnidades = SumaProrUnidades + CDbl(dgvProrrateo.Item(ProrProRaUni, x2).Value)
                                    SumaProrCostos = SumaProrCostos + CDbl(dgvProrrateo.Item(ProrCostos, x2).Value)
                                Next

                                ' Rounded shares may not total 1, so the last row takes the
                                ' difference. For example, three rows of 0.33 at two decimals sum
                                ' to 0.99, and the last becomes 0.34.
                                If SumaProrUnidades < 1 Then
                                    dgvProrrateo.Item(ProrProRaUni, x1 - 1).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrProRaUni, x1 - 1).Value) + (1 - SumaProrUnidades), iDecimalesUnidades)
                                    SumaProrUnidades = SumaProrUnidades + (1 - SumaProrUnidades)
                                ElseIf SumaProrUnidades > 1 Then
                                    ' When the shares add to more than 1, the excess is taken from
                                    ' the last row's share.
                                    dgvProrrateo.Item(ProrProRaCosto, x1 - 1).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrProRaUni, x1 - 1).Value) - (SumaProrUnidades - 1), iDecimalesUnidades)
                                    SumaProrUnidades = SumaProrUnidades - (SumaProrUnidades - 1)
                                End If

                                ' The same correction applies to the cost portions, so they total
                                ' the amount. SumaProrCostos itself keeps the uncorrected sum.
                                If SumaProrCostos < cPedido Then
                                    dgvProrrateo.Item(ProrSuma, x1 - 1).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrCostos, x1 - 1).Value) + (cPedido - SumaProrCostos), iDecimalesUnidades)
                                ElseIf SumaProrCostos > cPedido Then
                                    dgvProrrateo.Item(ProrCostosR, x1 - 1).Value = FormatNumber(CDbl(dgvProrrateo.Item(ProrCostos, x1 - 1).Value) - (SumaProrCostos - cPedido), iDecimalesUnidades)
                                End If

                                dgvProrrateo.Item(ProrSumaRUni, x1).Value = FormatNumber(SumaProrUnidades, iDecimalesUnidades)
                                ' If the uncorrected sum equals cPedido, the first branch writes
                                ' that sum. Otherwise the second writes cPedido. Either way the
                                ' subtotal shows the amount spread.
                                If SumaProrCostos = cPedido Then
                                    dgvProrrateo.Item(ProrSumaR, x1).Value = FormatNumber(SumaProrCostos, iDecimalesUnidades)
                                Else
                                    dgvProrrateo.Item(ProrCostosTotal, x1).Value = FormatNumber(cPedido, iDecimalesUnidades)
                                End If

                                '''' Agrega el costo del servicio por pedido

                                For x2 As Integer = 0 To dgvServicios.RowCount - 1
                                    ' Looks up the cost for a following group by this row's first
                                    ' cell. On the subtotal row that cell is an empty string, so
                                    ' cPedido changes only if a service row has an empty code.
                                    If dgvProrrateo.Item(ColPed, x1).Value IsNot Nothing Then
                                        If dgvProrrateo.Item(ColPed, x1).Value.ToString.Trim = dgvServicios.Item(ColPedId, x2).Value.ToString.Trim Then
                                            cPedido = dgvServicios.Item(ColPedCosto, x2).Value
                                            Exit For
                                        End If
                                    End If
                                Next


                                ' Resets the totals so a later blank row would start a fresh
                                ' group.
                                sumaU = 0
                                SumaC = 0
                                SumaProrUnidades = 0
                                SumaProrCostos = 0
                            End If

                        Else
                            ' While the group total is still zero, the start index keeps moving
                            ' forward. It stops at the first row that adds a nonzero value.
                            If SumaC = 0 Then
                                iRenglonInicio = x1
                            End If
                            ' Header rows have Nothing in these cells, and CDbl(Nothing) is 0, so
                            ' headers add nothing.
                            sumaU = sumaU + CDbl(dgvProrrateo.Item(ProrUnidadesD, x1).Value)
                            SumaC = SumaC + CDbl(dgvProrrateo.Item(ProrCostosD, x1).Value)
                        End If
                    Next

                Else
                    ' Reached when no order had positive units, cost and net, or when no order
                    ' matched at all.
                    MsgBox("No hay elementos para prorratear")
                End If

                dgvProrrateo.PerformLayout()

                ' These steps run only when no exception occurred. After a failure the panels keep
                ' their previous state.
                PnlRango.Visible = False
                pnlMenu.Enabled = True
                grbDocto.Enabled = True
                grbProrra.Enabled = True

            Catch ex As Exception
                ' Only the exception text is shown. Rows already added to dgvProrrateo stay in the
                ' grid.
                MessageBox.Show(ex.Message)
            End Try
        End Sub
#End Region

    End Class
End Namespace
