' Builds the deliveries-per-production-order report. rptEntregas turns the caller's ident
' condition into a list of order keys, each made of order number plus folio, '->', document type
' and an optional '_' series. It then loads each order product that has delivery movements and
' prices every product with the cost option checked on the form. In summary mode it adds one row
' per product with its net delivered units, followed by rows for its subproducts. In detailed mode
' it adds one row per delivery movement. It reads validaAnexo, producir and cclavesat, which
' tsbAceptarMovEnl_Click sets before calling it, and writes only to dgvReporte.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Drawing.Printing
Imports System.Data.Common
Imports System.Drawing.Color

Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    'Entregas
    Private Sub rptEntregas(sCondicion As String, stipoCosto As String)
        ' Every failure below lands in the catch, which shows the message and returns. Rows
        ' already added stay in dgvReporte.
        Try

            Dim sSQL As String, stdSQL As String, sCampos As String, sTablas As String, sT As String
            Dim dt As DataTable, dtm As DataTable
            ' Drops the leading "WHERE " (six characters) from the caller's condition. For
            ' example, "WHERE seccion<=2 AND ident in (7,9)" leaves "seccion<=2 AND ident in
            ' (7,9)", which is then prefixed again as a Where clause.
            Dim CdatoS As String = sCondicion.Substring(6)
            Dim sFechaOpe As String
            Dim totalNeta As Double

            Dim ordprod As String
            Dim tblOrdenes As String
            Dim cdatosOrdenes As String

            ' The order key is computed in the database from orden, folio, tipodoc and seriedoc.
            ' Orden 15, folio "A", tipodoc "OP" and no series give "15A->OP", and series "X" gives
            ' "15A->OP_X". AdminPAQ uses IIF to build it.
            If sTipoSistema = "AdminPAQ" Then

                ordprod = "IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod"
                tblOrdenes = "planea_produccion"
                cdatosOrdenes = "Where " & CdatoS

            Else

                ' The CASE form tests for NULL as well as an empty series, so both give the key
                ' without the '_' suffix.
                ordprod = "CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod"
                tblOrdenes = "planea_produccion"
                cdatosOrdenes = "Where " & CdatoS

            End If

            ' The length guard adds up the three query fragments. Past 8000 characters the report
            ' stops with a message and adds no rows.
            Dim selectvalores As String = ordprod & tblOrdenes & cdatosOrdenes

            If selectvalores.Length > 8000 Then

                MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino")
                Exit Sub

            End If

            ' Returns one key per matching planea_produccion row, so keys can repeat. Repeats are
            ' harmless inside the IN list built next.
            Dim codigosOrdenes As DataTable = iCLSdevuelveDts.DevuelveDTS(ordprod, tblOrdenes, cdatosOrdenes, 0).Tables(0)

            ' Both variables are reused, and the ident filter is discarded in favour of the key
            ' list built below.
            sCondicion = ""
            CdatoS = ""

            ' Each key is trimmed and quoted. For example, 15A->OP and 16A->OP become in
            ' ('15A->OP','16A->OP') once the trailing comma is cut.
            For I As Integer = 0 To codigosOrdenes.Rows.Count - 1
                CdatoS = CdatoS & "'" & codigosOrdenes.Rows(I)(0).ToString.Trim & "',"
            Next
            ' No matching rows means no keys, and leaving here avoids an empty IN list.
            If CdatoS = "" Then
                Exit Sub
            End If
            ' Cuts the comma after the last key. The list cannot be empty here because of the
            ' check above.
            CdatoS = CdatoS.Substring(0, CdatoS.LastIndexOf(","))
            CdatoS = " in (" & CdatoS & ")"

            ' From here rows are selected by order key, so every row of a listed order matches,
            ' not only the idents the caller named. The seccion<=2 test is added back below.
            If sTipoSistema = "AdminPAQ" Then

                ' This key expression must stay identical to the one used to read the keys, or the
                ' IN list would match nothing.
                sCondicion = "Where IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))" & CdatoS

            Else

                sCondicion = "Where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end" & CdatoS

            End If

            If sTipoSistema = "AdminPAQ" Then

                ' The loop reads these columns by position. Column 0 is the key, 1 the code, 2 the
                ' name, 3 the unit abbreviation, 4 the product id, 6 the producir or cantidad
                ' column chosen by the caller, and 7 and 8 the SAT and unit keys.
                stdSQL = "distinct IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod,ccodigop01,mgw10005.cnombrep01,cabrevia01,mgw10005.cidprodu01,reservado," + producir + "," + cclavesat + ",mgw10026.cclaveint,mgw10005.ccontrol01,mgw10005.cidunixml,seriedoc,'' as cobserva01, serie,mgw10005.cidunida01 as cidunidad"
                ' Movements are linked to an order through extra text 1 holding its key. mgw10010
                ' is left-joined, but the inner join to tblmovcostos (TIPO other than 'DV') and
                ' the WHERE test on ciddocum02=32 keep only products with at least one such
                ' movement. DISTINCT collapses the repeats that come from several movements.
                sTablas = "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad left join mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01) INNER JOIN tblmovcostos ON MGW10010.CIDMOVIM01 = tblmovcostos.idmovim and MGW10010.CIDPRODU01 = tblmovcostos.idprodu01 and tblmovcostos.TIPO <> 'DV'"
                sCondicion = sCondicion & " AND seccion<=2 and mgw10010.ciddocum02=32"

                ' Checked again because the rebuilt condition grows with the number of keys.
                Dim selectvalores1 As String = stdSQL & sTablas & sCondicion

                If selectvalores1.Length > 8000 Then

                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino")
                    Exit Sub

                End If

                ' dt holds one row per order product with deliveries, in whatever order the query
                ' returns them.
                dt = iCLSdevuelveDts.DevuelveDTS(stdSQL, sTablas, sCondicion, 0).Tables(0)
                ' With the annex enabled, rows after the first whose product code is 666666 get
                ' their unit key looked up again by unit id. The table then passes through
                ' reporteAnexo20, once keyed by product id and once by unit id, before the pricing
                ' loop reads it.
                If validaAnexo = True Then
                    If dt.Rows.Count > 0 Then
                        For I As Integer = 0 To dt.Rows.Count - 1
                            If dt.Rows(I).Item("ccodigop01") = "666666" And I <> 0 Then
                                dt.Rows(I).Item("Cclaveint") = iCLSdevuelveDts.DevuelveValor("cclaveint", "mgw10026", "where cidunidad = " & dt.Rows(I).Item("cidunidad"), "S").ToString
                            End If
                        Next
                    End If
                    dt = iclsFuncionesTK.reporteAnexo20(dt, "CodigosSAT", "cidprodu01")
                    dt = iclsFuncionesTK.reporteAnexo20(dt, "UMSAT", "cidunidad")
                End If

            Else

                ' The SQL branch runs only for this exact system name. Its ORDER BY on the order
                ' key keeps each order's products together.
                If sTipoSistema = "LORLEREL I COMERCIAL" Then

                    sCondicion = sCondicion & " AND seccion<=2 and admMovimientos.ciddocumentode=32 order by CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END"

                    ' Selects the same 15 columns in the same order as the AdminPAQ query, so the
                    ' index reads below hold for both systems.
                    dt = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,ccodigoproducto,admproductos.cnombreproducto,cabreviatura,admproductos.cidproducto,reservado," + producir + "," + cclavesat + ",admUnidadesMedidaPeso.cclaveint,admProductos.ccontrolexistencia,admProductos.cidunixml,seriedoc,'' as cobservamov, serie,admProductos.cidunidadbase as cidunidad",
                                            "planea_produccion inner join admproductos on planea_produccion.idprodu01=admproductos.cidproducto INNER JOIN admunidadesmedidapeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad left JOIN admMovimientos ON (/*planea_produccion.idprodu01=admMovimientos.cidproducto AND*/ CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1) INNER JOIN tblmovcostos ON admMovimientos.CIDMOVIMIENTO = tblmovcostos.idmovim and admMovimientos.CIDPRODUCTO = tblmovcostos.idprodu01 and tblmovcostos.TIPO <> 'DV'",
                                            sCondicion, 0).Tables(0)

                    ' Mirrors the AdminPAQ annex step with this system's column names. DataTable
                    ' column lookup ignores case, so "Ccodigoproducto" finds ccodigoproducto.
                    If validaAnexo = True Then
                        If dt.Rows.Count > 0 Then
                            For I As Integer = 0 To dt.Rows.Count - 1
                                If dt.Rows(I).Item("Ccodigoproducto") = "666666" And I <> 0 Then
                                    dt.Rows(I).Item("cclaveint") = iCLSdevuelveDts.DevuelveValor("cclaveint", "admUnidadesMedidaPeso", "where cidunidad = " & dt.Rows(I).Item("cidunidad"), "S").ToString
                                End If
                            Next
                        End If
                        dt = iclsFuncionesTK.reporteAnexo20(dt, "CodigosSAT", "cidproducto")
                        dt = iclsFuncionesTK.reporteAnexo20(dt, "UMSAT", "cidunidad")
                    End If

                Else
                    dt = iCLSdevuelveDts.DevuelveDTS("", "", "", 0).Tables(0)
                End If
            End If

            totalNeta = 0

            ' One pass per order product. chkDetallado decides between one summary row per product
            ' and one row per delivery movement.
            For i As Integer = 0 To dt.Rows.Count - 1
                'codigo por producto: artículo con su predeterminado
                If chkDetallado.Checked = 0 Then
                    'REPORTE NO DETALLADO

                    'obtener el costo de la tabla de CostosHistoricos
                    Dim fecha As Date = Now.Date

                    Dim sCostoActualHistoricoFechaFinal As String
                    ' Holds the unit cost as text. Each option below fills it, and "NULL" or empty
                    ' later becomes "0".
                    Dim sCostoActual1 As String = Nothing
                    Dim dtCostoActual As New DataTable

                    ' The checked cost option picks the source of the cost. It can be the standard
                    ' cost from the product, the latest historic average or last cost of warehouse
                    ' 0 dated today or earlier, dCostoDir for the system cost, or the delivered
                    ' movements' own cost. With no option checked the cost stays Nothing, which
                    ' equals "" and is set to "0" below.
                    If rdbEstandar.Checked Then

                        If sTipoSistema = "AdminPAQ" Then
                            ' Standard cost is read straight from the product, with no date.
                            sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE " & "Cidprodu01=" & dt.Rows(i).Item(4).ToString.Trim, "S").Trim

                            'Costo estándar desde la tabla de productos del sistema comercial
                        Else
                            sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE " & "CIDPRODUCTO=" & dt.Rows(i).Item(4).ToString.Trim, "S").Trim

                            'Costo estándar desde la tabla de productos del sistema comercial
                        End If

                    Else
                        If rdbPromedio.Checked Then

                            'obtener el costo de la tabla de CostosHistoricos
                            If sTipoSistema = "AdminPAQ" Then
                                ' Average cost is the CCOSTOH of the newest historic record of
                                ' warehouse 0 dated today or earlier, found through the descending
                                ' date order.
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim

                            Else
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                            End If

                        Else
                            If rdbUltimoCosto.Checked Then

                                If sTipoSistema = "AdminPAQ" Then
                                    ' Last cost reads the CULTIMOCOSTOH column of that same newest
                                    ' historic record.
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim

                                Else
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                End If

                            Else
                                If rdbCostoSistema.Checked Then

                                    'Costo capturado por el usuario  
                                    Dim idga As String = dt.Rows(i).Item(16).ToString.Trim
                                    Dim sCosto As String = dt.Rows(i).Item(17).ToString.Trim
                                    Dim sCostoIEPS As String = ""
                                    ' Str turns dCostoDir's Double into text with a leading space
                                    ' for non-negative values, and the later numeric conversions
                                    ' accept that space.
                                    sCostoActual1 = Str(dCostoDir(idga, sCosto, sCostoIEPS))

                                Else
                                    'costo por movimiento
                                    If rdbCostoMovimiento.Checked Then

                                        If sTipoSistema = "AdminPAQ" Then

                                            ' For movement cost on AdminPAQ, two sums are taken
                                            ' over the order's type-32 movements of this product.
                                            ' One is the units, the other is units times captured
                                            ' cost rounded to the unit decimals, and the second is
                                            ' divided by the first. For example, 4 units at 10 and
                                            ' 6 at 15 give 130 / 10 = 13.
                                            Dim Cunidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND cidprodu01=" & dt.Rows(i).Item(4) & " AND ciddocum02=32", "S")

                                            ' Empty or "NULL" sums become "0" so the division
                                            ' below works with numbers.
                                            If Cunidades = "" Or Cunidades = "NULL" Then

                                                Cunidades = "0"

                                            End If

                                            Dim Ctotal As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND cidprodu01=" & dt.Rows(i).Item(4) & " AND ciddocum02=32", "S")

                                            If Ctotal = "" Or Ctotal = "NULL" Then

                                                Ctotal = "0"

                                            End If

                                            ' Both strings are converted to Double, so the
                                            ' division is floating point, and the result is stored
                                            ' back as text.
                                            sCostoActual1 = Ctotal / Cunidades


                                        Else
                                            ' The other system computes the same weighted average
                                            ' in one query. With no movements the result is NULL,
                                            ' which becomes "0" below.
                                            sCostoActual1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND CIDPRODUCTO=" & dt.Rows(i).Item(4) & " AND CIDDOCUMENTODE=32", "S")

                                        End If

                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' A source that found nothing leaves the cost at zero, so the conversions
                    ' below do not fail.
                    If sCostoActual1 = "NULL" Or sCostoActual1 = "" Then
                        sCostoActual1 = "0"
                    End If

                    Dim Cunidades2 As String

                    If sTipoSistema = "AdminPAQ" Then

                        ' Sums the units of every type-32 movement of the order and product,
                        ' returns included.
                        Cunidades2 = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND cidprodu01=" & dt.Rows(i).Item(4) & " AND ciddocum02=32", "S").Trim

                    Else
                        Cunidades2 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND CIDPRODUCTO=" & dt.Rows(i).Item(4) & " AND CIDDOCUMENTODE=32", "S").Trim

                    End If

                    Dim nDevoluciones As String
                    If sTipoSistema = "AdminPAQ" Then

                        ' Returns are the movements marked DEV in extra text 2, matched on the
                        ' same order, CIMPORTE03 value and product.
                        nDevoluciones = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "mgw10010", "where ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTE03 = " & dt.Rows(i).Item(1) & " and cidprodu01=" & dt.Rows(i).Item(4) & " and ciddocum02=32 and ctextoex02='DEV'", "S")

                    Else
                        nDevoluciones = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "admmovimientos", "where ctextoextra1='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " and cidproducto=" & dt.Rows(i).Item(4) & " and ciddocumentode=32 and ctextoextra2='DEV'", "S")

                    End If

                    ' A missing total or returns sum counts as zero, so a product with no returns
                    ' keeps all its units.
                    If Cunidades2 = "NULL" Or Cunidades2 = "" Then
                        Cunidades2 = "0"
                    End If

                    If nDevoluciones = "NULL" Or nDevoluciones = "" Then
                        nDevoluciones = "0"
                    End If
                    ' Subtracting the returns leaves the units delivered net of returns. For
                    ' example, movements of 8 and 2 (DEV) give 10 - 2 = 8. The strings are
                    ' converted to Double for the subtraction and stored back as text.
                    Cunidades2 = Cunidades2 - nDevoluciones

                    ' The summary row's total is net units times unit cost, for example 8 × 13 =
                    ' 104, with both formatted to iDecimalesUnidades decimals.
                    dgvReporte.Rows.Add(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(2), stipoCosto, _
                                        FormatNumber(dt.Rows(i).Item(6), iDecimalesUnidades), FormatNumber(dt.Rows(i).Item(4), iDecimalesUnidades), _
                                       FormatNumber(Cunidades2, iDecimalesUnidades), dt.Rows(i).Item(3), _
                                        FormatNumber(sCostoActual1, iDecimalesUnidades), FormatNumber(Cunidades2 * sCostoActual1, iDecimalesUnidades), "", "", "", "", "", "", "", "", "", dt.Rows(i).Item(6).ToString.Trim, dt.Rows(i).Item(7).ToString.Trim, FormatNumber(dt.Rows(i).Item(8), iDecimalesUnidades))

                    'subproductos de la orden
                    If sTipoSistema = "AdminPAQ" Then
                        ' Subproducts are the non-DEV type-32 movements with the same order key
                        ' and CIMPORTE03 value whose product appears in subproducto as a child of
                        ' this row's product (idprodpadr). That match is made by the IN subquery.
                        dtCostoActual = iCLSdevuelveDts.DevuelveDTS("distinct m.CIDMOVIM01, d.cfolio, d.cfecha, m.CIMPORTE03, p.CIDPRODU01, p.CCODIGOP01, p.CNOMBREP01, IIF(um.CABREVIA01 = '', um.CNOMBREU01, um.CABREVIA01) as UM, m.ctextoex01",
                                                                    "MGW10008 d inner join MGW10010 m on d.CIDDOCUM01=m.CIDDOCUM01 and m.ctextoex02 <>'DEV' inner join MGW10005 p on m.CIDPRODU01 = p.CIDPRODU01 inner join MGW10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left JOIN subproducto s ON m.CIDPRODU01 = s.idprodhijo",
                                                                    "WHERE m.ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND m.ciddocum02=32 and m.CIDPRODU01 in ( " &
                                                                    "select m.CIDPRODU01 from MGW10010 m left JOIN subproducto s ON m.CIDPRODU01 = s.idprodhijo " &
                                                                    "where m.ctextoex01 = '" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND m.ciddocum02 = 32 and s.idprodpadr = " & dt.Rows(i).Item(4).ToString.Trim & " and m.ctextoex02 <> 'DEV')", 0).Tables(0)
                    Else
                        dtCostoActual = iCLSdevuelveDts.DevuelveDTS("distinct m.cidmovimiento, d.cfolio, d.cfecha, m.CIMPORTEEXTRA3, p.CIDPRODUCTO, p.CCODIGOPRODUCTO, p.CNOMBREPRODUCTO, case when um.CABREVIATURA = '' then um.CNOMBREUNIDAD else um.CABREVIATURA end as UM, m.CTEXTOEXTRA1",
                                                                    "admDocumentos d inner join admmovimientos m on d.ciddocumento=m.ciddocumento and m.ctextoextra2 <>'DEV' inner join admProductos p on m.CIDPRODUCTO = p.CIDPRODUCTO inner join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left JOIN subproducto s ON m.CIDPRODUCTO = s.idprodhijo",
                                                                    "WHERE m.ctextoextra1='" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND m.ciddocumentode=32 and m.cidproducto in ( " &
                                                                    "select m.CIDPRODUCTO from admMovimientos m left JOIN subproducto s ON m.CIDPRODUCTO = s.idprodhijo " &
                                                                    "where m.CTEXTOEXTRA1 = '" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND m.CIDDOCUMENTODE = 32 and s.idprodpadr = " & dt.Rows(i).Item(4).ToString.Trim & " and m.CTEXTOEXTRA2 <> 'DEV')", 0).Tables(0)
                    End If

                    ' Each subproduct is priced through the same option chain, keyed on its own
                    ' product id (column 4), order key (column 8) and CIMPORTE03 value (column 3).
                    For iSub As Integer = 0 To dtCostoActual.Rows.Count - 1

                        If rdbEstandar.Checked Then

                            If sTipoSistema = "AdminPAQ" Then
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE " & "Cidprodu01=" & dtCostoActual.Rows(iSub).Item(4).ToString.Trim, "S").Trim
                            Else
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE " & "CIDPRODUCTO=" & dtCostoActual.Rows(iSub).Item(4).ToString.Trim, "S").Trim
                            End If

                        Else
                            If rdbPromedio.Checked Then

                                If sTipoSistema = "AdminPAQ" Then
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dtCostoActual.Rows(iSub).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                Else
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dtCostoActual.Rows(iSub).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                End If

                            Else
                                If rdbUltimoCosto.Checked Then

                                    If sTipoSistema = "AdminPAQ" Then
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dtCostoActual.Rows(iSub).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                    Else
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dtCostoActual.Rows(iSub).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                    End If

                                Else
                                    If rdbCostoSistema.Checked Then

                                        'Costo capturado por el usuario
                                        Dim idga As String = dtCostoActual.Rows(iSub).Item(4).ToString.Trim
                                        Dim sCosto As String = dtCostoActual.Rows(iSub).Item(5).ToString.Trim
                                        Dim sCostoIEPS As String = ""
                                        sCostoActual1 = Str(dCostoDir(idga, sCosto, sCostoIEPS))

                                    Else
                                        'costo por movimiento
                                        If rdbCostoMovimiento.Checked Then

                                            If sTipoSistema = "AdminPAQ" Then

                                                Dim Cunidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTE03 = " & dtCostoActual.Rows(iSub).Item(3) & " AND cidprodu01=" & dtCostoActual.Rows(iSub).Item(4) & " AND ciddocum02=32", "S")

                                                If Cunidades = "" Or Cunidades = "NULL" Then

                                                    Cunidades = "0"

                                                End If

                                                Dim Ctotal As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTE03 = " & dtCostoActual.Rows(iSub).Item(3) & " AND cidprodu01=" & dtCostoActual.Rows(iSub).Item(4) & " AND ciddocum02=32", "S")

                                                If Ctotal = "" Or Ctotal = "NULL" Then

                                                    Ctotal = "0"

                                                End If

                                                sCostoActual1 = Ctotal / Cunidades

                                            Else
                                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtCostoActual.Rows(iSub).Item(3) & " AND CIDPRODUCTO=" & dtCostoActual.Rows(iSub).Item(4) & " AND CIDDOCUMENTODE=32", "S")

                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If

                        If sCostoActual1 = "NULL" Or sCostoActual1 = "" Then
                            sCostoActual1 = "0"
                        End If

                        If sTipoSistema = "AdminPAQ" Then

                            ' Net units of the subproduct are computed as for the parent: all
                            ' type-32 units minus those marked DEV.
                            Cunidades2 = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTE03 = " & dtCostoActual.Rows(iSub).Item(3) & " AND cidprodu01=" & dtCostoActual.Rows(iSub).Item(4) & " AND ciddocum02=32", "S").Trim

                        Else
                            Cunidades2 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtCostoActual.Rows(iSub).Item(3) & " AND CIDPRODUCTO=" & dtCostoActual.Rows(iSub).Item(4) & " AND CIDDOCUMENTODE=32", "S").Trim

                        End If

                        If sTipoSistema = "AdminPAQ" Then

                            nDevoluciones = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "mgw10010", "where ctextoex01='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTE03 = " & dtCostoActual.Rows(iSub).Item(3) & " and cidprodu01=" & dtCostoActual.Rows(iSub).Item(4) & " and ciddocum02=32 and ctextoex02='DEV'", "S")

                        Else
                            nDevoluciones = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "admmovimientos", "where ctextoextra1='" & dtCostoActual.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtCostoActual.Rows(iSub).Item(3) & " and cidproducto=" & dtCostoActual.Rows(iSub).Item(4) & " and ciddocumentode=32 and ctextoextra2='DEV'", "S")

                        End If

                        If Cunidades2 = "NULL" Or Cunidades2 = "" Then
                            Cunidades2 = "0"
                        End If

                        If nDevoluciones = "NULL" Or nDevoluciones = "" Then
                            nDevoluciones = "0"
                        End If
                        Cunidades2 = Cunidades2 - nDevoluciones

                        ' Subproduct rows carry their own key, code, name and unit, zeros in the
                        ' two parent-only numeric cells, and their document folio and date in the
                        ' eleventh and twelfth cells.
                        dgvReporte.Rows.Add(dtCostoActual.Rows(iSub).Item(8), dtCostoActual.Rows(iSub).Item(5), dtCostoActual.Rows(iSub).Item(6), stipoCosto, _
                                            FormatNumber(0, iDecimalesUnidades), FormatNumber(0, iDecimalesUnidades), _
                                            FormatNumber(Cunidades2, iDecimalesUnidades), dtCostoActual.Rows(iSub).Item(7), _
                                            FormatNumber(sCostoActual1, iDecimalesUnidades), FormatNumber(Cunidades2 * sCostoActual1, iDecimalesUnidades), dtCostoActual.Rows(iSub).Item(1), dtCostoActual.Rows(iSub).Item(2), "", "", "", "", "", "", "", "", "", FormatNumber(dt.Rows(i).Item(8), iDecimalesUnidades))

                    Next

                Else
                    'REPORTE DETALLADO

                    C11.HeaderText = "Folio"
                    ' These two columns are retitled and shown on each pass, which makes visible
                    ' the folio and date cells filled below.
                    C11.Visible = True
                    C12.HeaderText = "Fecha"
                    C12.Visible = True

                    Dim dtmNo As DataTable
                    Dim dtSubproductos As New DataTable

                    If sTipoSistema = "AdminPAQ" Then
                        ' Lists each distinct non-DEV type-32 movement of this order product, with
                        ' its document folio and date. One grid row is added per movement.
                        dtmNo = iCLSdevuelveDts.DevuelveDTS("distinct cidmovim01,cfolio,mgw10008.cfecha", "mgw10008 INNER JOIN mgw10010 ON mgw10008.ciddocum01=mgw10010.ciddocum01 and mgw10010.ctextoex02 <> 'DEV'", "WHERE mgw10010.ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and mgw10010.CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND mgw10010.ciddocum02=32 and cidprodu01=" & dt.Rows(i).Item(4).ToString.Trim, 0).Tables(0)
                    Else
                        dtmNo = iCLSdevuelveDts.DevuelveDTS("distinct cidmovimiento,cfolio,admDocumentos.cfecha", "admDocumentos inner join admmovimientos  on admdocumentos.ciddocumento=admmovimientos.ciddocumento and admmovimientos.ctextoextra2 <>'DEV' /*inner join tblmovcostos on admMovimientos.CIDMOVIMIENTO = tblmovcostos.idmovim and admMovimientos.CIDPRODUCTO = tblmovcostos.idprodu01 and tblmovcostos.TIPO <> 'DV'*/", "WHERE admMovimientos.ctextoextra1='" & dt.Rows(i).Item(0).ToString.Trim & "' and admmovimientos.CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND admMovimientos.ciddocumentode=32 and cidproducto=" & dt.Rows(i).Item(4).ToString.Trim & "", 0).Tables(0)

                    End If

                    ' Pricing repeats the summary chain for each movement, except that movement
                    ' cost is taken from that single movement's id.
                    For I2 As Integer = 0 To dtmNo.Rows.Count - 1

                        'obtener el costo de la tabla de CostosHistoricos
                        Dim fecha As Date = Now.Date

                        Dim sCostoActualHistoricoFechaFinal As String
                        Dim sCostoActual1 As String = Nothing

                        If rdbEstandar.Checked Then

                            If sTipoSistema = "AdminPAQ" Then
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE " & "Cidprodu01=" & dt.Rows(i).Item(4).ToString.Trim, "S").Trim

                                'Costo estándar desde la tabla de productos del sistema comercial
                            Else
                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE " & "CIDPRODUCTO=" & dt.Rows(i).Item(4).ToString.Trim, "S").Trim

                                'Costo estándar desde la tabla de productos del sistema comercial
                            End If

                        Else
                            If rdbPromedio.Checked Then

                                'obtener el costo de la tabla de CostosHistoricos
                                If sTipoSistema = "AdminPAQ" Then
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim

                                Else
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                End If

                            Else
                                If rdbUltimoCosto.Checked Then

                                    If sTipoSistema = "AdminPAQ" Then
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim

                                    Else
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dt.Rows(i).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                    End If

                                Else
                                    If rdbCostoSistema.Checked Then

                                        'Costo capturado por el usuario  
                                        Dim idga As String = dt.Rows(i).Item(17).ToString.Trim
                                        Dim sCosto As String = dt.Rows(i).Item(16).ToString.Trim
                                        Dim sCostoIEPS As String = ""
                                        sCostoActual1 = Str(dCostoDir(idga, sCosto, sCostoIEPS))

                                    Else
                                        'costo por movimiento
                                        If rdbCostoMovimiento.Checked Then

                                            If sTipoSistema = "AdminPAQ" Then

                                                ' Units and rounded total come from this one
                                                ' movement, so the result is its own captured cost.
                                                ' For example, 5 units totalling 62.5 give 12.5.
                                                Dim Cunidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE cidmovim01=" & dtmNo.Rows(I2).Item(0).ToString.Trim & " and CIMPORTE03 = " & dt.Rows(i).Item(1) & "", "S")

                                                Dim Ctotal As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & iDecimalesUnidades & ")", "mgw10010", "WHERE cidmovim01=" & dtmNo.Rows(I2).Item(0).ToString.Trim & " and CIMPORTE03 = " & dt.Rows(i).Item(1) & "", "S")

                                                If Cunidades = "" Or Cunidades = "NULL" Then

                                                    Cunidades = "0"

                                                End If

                                                If Ctotal = "" Or Ctotal = "NULL" Then

                                                    Ctotal = "0"

                                                End If

                                                sCostoActual1 = Ctotal / Cunidades

                                            Else
                                                ' For a single movement the weighted average reduces
                                                ' to its captured cost. A NULL result becomes "0"
                                                ' below.
                                                sCostoActual1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)", "admmovimientos", "WHERE cidmovimiento=" & dtmNo.Rows(I2).Item(0).ToString.Trim & " and CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & "", "S")

                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If

                        If sCostoActual1 = "NULL" Or sCostoActual1 = "" Then
                            sCostoActual1 = "0"
                        End If

                        Dim Cunidades2 As String

                        If sTipoSistema = "AdminPAQ" Then

                            ' Units of just this movement. Returns are excluded by the DEV test
                            ' rather than subtracted.
                            Cunidades2 = iCLSdevuelveDts.DevuelveValor("cunidades as total", "mgw10010", "WHERE ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND cidprodu01=" & dt.Rows(i).Item(4) & " AND ciddocum02=32 AND cidmovim01 = " & dtmNo.Rows(I2).Item(0) & " and ctextoex02<>'DEV'", "S").Trim

                        Else
                            Cunidades2 = iCLSdevuelveDts.DevuelveValor("CUNIDADES as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dt.Rows(i).Item(0).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND CIDPRODUCTO=" & dt.Rows(i).Item(4) & " AND CIDDOCUMENTODE=32 and cidmovimiento = " & dtmNo.Rows(I2).Item(0) & " and ctextoextra2<>'DEV'", "S").Trim

                        End If

                        If Cunidades2 = "NULL" Or Cunidades2 = "" Then
                            Cunidades2 = "0"
                        End If

                        ' Converting through Double normalizes the text, so "5.000000" becomes "5"
                        ' before it is shown and multiplied.
                        Cunidades2 = CStr(CDbl(Cunidades2))

                        ' Unlike the summary rows, these values are added without FormatNumber.
                        ' The eleventh and twelfth cells get the movement's folio and date.
                        dgvReporte.Rows.Add(dt.Rows(i).Item(0), dt.Rows(i).Item(1), dt.Rows(i).Item(2), stipoCosto, _
                                         dt.Rows(i).Item(6), dt.Rows(i).Item(4), _
                                        Cunidades2, dt.Rows(i).Item(3), _
                                         sCostoActual1, Cunidades2 * sCostoActual1, dtmNo.Rows(I2).Item(1), dtmNo.Rows(I2).Item(2), "", "", "", "", "", "", "", dt.Rows(i).Item(4).ToString.Trim, dt.Rows(i).Item(5).ToString.Trim, dt.Rows(i).Item(6))

                        ' The order's subproducts are listed once, with its first delivery.
                        If I2 > 0 Then Continue For
                        'subproductos de la orden
                        If sTipoSistema = "AdminPAQ" Then
                            ' Uses the parent row's key, CIMPORTE03 value and product id rather
                            ' than the current movement's, so the query gives the same subproducts
                            ' for every movement of the product.
                            dtSubproductos = iCLSdevuelveDts.DevuelveDTS("distinct m.CIDMOVIM01, d.cfolio, d.cfecha, m.CIMPORTE03, p.CIDPRODU01, p.CCODIGOP01, p.CNOMBREP01, IIF(um.CABREVIA01 = '', um.CNOMBREU01, um.CABREVIA01) as UM, m.ctextoex01",
                                                                         "MGW10008 d inner join MGW10010 m on d.CIDDOCUM01=m.CIDDOCUM01 and m.ctextoex02 <>'DEV' inner join MGW10005 p on m.CIDPRODU01 = p.CIDPRODU01 inner join MGW10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left JOIN subproducto s ON m.CIDPRODU01 = s.idprodhijo",
                                                                         "WHERE m.ctextoex01='" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND m.ciddocum02=32 and m.CIDPRODU01 in ( " &
                                                                         "select m.CIDPRODU01 from MGW10010 m left JOIN subproducto s ON m.CIDPRODU01 = s.idprodhijo " &
                                                                         "where m.ctextoex01 = '" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTE03 = " & dt.Rows(i).Item(1) & " AND m.ciddocum02 = 32 and s.idprodpadr = " & dt.Rows(i).Item(4).ToString.Trim & " and m.ctextoex02 <> 'DEV')", 0).Tables(0)
                        Else
                            dtSubproductos = iCLSdevuelveDts.DevuelveDTS("distinct m.cidmovimiento, d.cfolio, d.cfecha, m.CIMPORTEEXTRA3, p.CIDPRODUCTO, p.CCODIGOPRODUCTO, p.CNOMBREPRODUCTO, case when um.CABREVIATURA = '' then um.CNOMBREUNIDAD else um.CABREVIATURA end as UM, m.CTEXTOEXTRA1",
                                                                         "admDocumentos d inner join admmovimientos m on d.ciddocumento=m.ciddocumento and m.ctextoextra2 <>'DEV' inner join admProductos p on m.CIDPRODUCTO = p.CIDPRODUCTO inner join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left JOIN subproducto s ON m.CIDPRODUCTO = s.idprodhijo",
                                                                         "WHERE m.ctextoextra1='" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND m.ciddocumentode=32 and m.cidproducto in ( " &
                                                                         "select m.CIDPRODUCTO from admMovimientos m left JOIN subproducto s ON m.CIDPRODUCTO = s.idprodhijo " &
                                                                         "where m.CTEXTOEXTRA1 = '" & dt.Rows(i).Item(0).ToString.Trim & "' and m.CIMPORTEEXTRA3 = " & dt.Rows(i).Item(1) & " AND m.CIDDOCUMENTODE = 32 and s.idprodpadr = " & dt.Rows(i).Item(4).ToString.Trim & " and m.CTEXTOEXTRA2 <> 'DEV')", 0).Tables(0)
                        End If

                        ' Each subproduct movement is priced from its own movement id (column 0)
                        ' and CIMPORTE03 value (column 3).
                        For iSub As Integer = 0 To dtSubproductos.Rows.Count - 1

                            If rdbEstandar.Checked Then

                                If sTipoSistema = "AdminPAQ" Then
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE " & "Cidprodu01=" & dtSubproductos.Rows(iSub).Item(4).ToString.Trim, "S").Trim
                                Else
                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE " & "CIDPRODUCTO=" & dtSubproductos.Rows(iSub).Item(4).ToString.Trim, "S").Trim
                                End If

                            Else
                                If rdbPromedio.Checked Then

                                    If sTipoSistema = "AdminPAQ" Then
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dtSubproductos.Rows(iSub).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                    Else
                                        sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dtSubproductos.Rows(iSub).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                    End If

                                Else
                                    If rdbUltimoCosto.Checked Then

                                        If sTipoSistema = "AdminPAQ" Then
                                            sCostoActual1 = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE " & "Cidprodu01=" & CStr(dtSubproductos.Rows(iSub).Item(4).ToString.Trim) & " AND cidalmacen=0 AND Cfechaco01<=" & fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                        Else
                                            sCostoActual1 = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE " & "CIDPRODUCTO=" & CStr(dtSubproductos.Rows(iSub).Item(4).ToString.Trim) & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                        End If

                                    Else
                                        If rdbCostoSistema.Checked Then

                                            'Costo capturado por el usuario
                                            Dim idga As String = dtSubproductos.Rows(iSub).Item(4).ToString.Trim
                                            Dim sCosto As String = dtSubproductos.Rows(iSub).Item(5).ToString.Trim
                                            Dim sCostoIEPS As String = ""
                                            sCostoActual1 = Str(dCostoDir(idga, sCosto, sCostoIEPS))

                                        Else
                                            'costo por movimiento
                                            If rdbCostoMovimiento.Checked Then

                                                If sTipoSistema = "AdminPAQ" Then

                                                    Dim Cunidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE cidmovim01=" & dtSubproductos.Rows(iSub).Item(0).ToString.Trim & " and CIMPORTE03 = " & dtSubproductos.Rows(iSub).Item(3) & "", "S")

                                                    Dim Ctotal As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & iDecimalesUnidades & ")", "mgw10010", "WHERE cidmovim01=" & dtSubproductos.Rows(iSub).Item(0).ToString.Trim & " and CIMPORTE03 = " & dtSubproductos.Rows(iSub).Item(3) & "", "S")

                                                    If Cunidades = "" Or Cunidades = "NULL" Then

                                                        Cunidades = "0"

                                                    End If

                                                    If Ctotal = "" Or Ctotal = "NULL" Then

                                                        Ctotal = "0"

                                                    End If

                                                    sCostoActual1 = Ctotal / Cunidades

                                                Else
                                                    sCostoActual1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)", "admmovimientos", "WHERE cidmovimiento=" & dtSubproductos.Rows(iSub).Item(0).ToString.Trim & " and CIMPORTEEXTRA3 = " & dtSubproductos.Rows(iSub).Item(3) & "", "S")

                                                End If

                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            If sCostoActual1 = "NULL" Or sCostoActual1 = "" Then
                                sCostoActual1 = "0"
                            End If

                            If sTipoSistema = "AdminPAQ" Then

                                ' Units of this single subproduct movement, with DEV movements
                                ' excluded.
                                Cunidades2 = iCLSdevuelveDts.DevuelveValor("cunidades as total", "mgw10010", "WHERE ctextoex01='" & dtSubproductos.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTE03 = " & dtSubproductos.Rows(iSub).Item(3) & " AND cidprodu01=" & dtSubproductos.Rows(iSub).Item(4) & " AND ciddocum02=32 AND cidmovim01 = " & dtSubproductos.Rows(iSub).Item(0) & " and ctextoex02<>'DEV'", "S").Trim

                            Else
                                Cunidades2 = iCLSdevuelveDts.DevuelveValor("CUNIDADES as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtSubproductos.Rows(iSub).Item(8).ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtSubproductos.Rows(iSub).Item(3) & " AND CIDPRODUCTO=" & dtSubproductos.Rows(iSub).Item(4) & " AND CIDDOCUMENTODE=32 and cidmovimiento = " & dtSubproductos.Rows(iSub).Item(0) & " and ctextoextra2<>'DEV'", "S").Trim

                            End If

                            If Cunidades2 = "NULL" Or Cunidades2 = "" Then
                                Cunidades2 = "0"
                            End If

                            Cunidades2 = CStr(CDbl(Cunidades2))

                            ' Subproduct rows format cost and total but not units, and their last
                            ' cell takes the parent row's second column.
                            dgvReporte.Rows.Add(dtSubproductos.Rows(iSub).Item(8), dtSubproductos.Rows(iSub).Item(5), dtSubproductos.Rows(iSub).Item(6), stipoCosto, _
                                                FormatNumber(0, iDecimalesUnidades), FormatNumber(0, iDecimalesUnidades), _
                                                Cunidades2, dtSubproductos.Rows(iSub).Item(7), _
                                                FormatNumber(sCostoActual1, iDecimalesUnidades), FormatNumber(Cunidades2 * sCostoActual1, iDecimalesUnidades), dtSubproductos.Rows(iSub).Item(1), dtSubproductos.Rows(iSub).Item(2), "", "", "", "", "", "", "", "", "", dt.Rows(i).Item(1))

                        Next

                    Next
                End If

            Next

        Catch ex As Exception
            ' After the message this method returns normally, so tsbAceptarMovEnl_Click still
            ' exports whatever rows were added before the failure.
            MessageBox.Show(ex.Message)

        End Try
    End Sub

End Class
End Namespace
