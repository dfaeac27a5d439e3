' Fills the dgvReporte grid with a report of real against planned consumption for production
' orders. It reads the AdminPAQ catalog (mgw tables) or the SQL catalog (adm tables), depending on
' sTipoSistema. rptReal_Consumido walks three nested levels: the orders matching the caller's
' condition, the products planned in each order, and the components each product consumes. It adds
' one grid row per component and one row per substitute movement linked through sustitucionmulti.
' For each component it sums the units moved by type-33 documents for the order, prices them with
' the cost option chosen in the radio buttons, subtracts returns and compares the result with the
' planned quantity and cost. ValorDelProceso runs the SQL-side sums that bind the process key as a
' parameter.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Security.Principal

Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits Form

    'REPORTE DE Consumidos Reales por fecha
    Private Sub rptReal_Consumido(ByVal sCondicion As String)
        ' An exception from any query or conversion below jumps to the Catch, which shows the
        ' message and leaves in the grid the rows already added.
        Try
            Dim oDt As DataTable
            ' Set once a row has its quantities scaled by a conversion factor; it decides whether
            ' the footer legend is added at the end.
            Dim bRep2 As Boolean = False
            Dim dVenta As Double


            ' Both branches read the same order list from different catalogs. AdminPAQ uses IIF
            ' and mgw10005; the SQL branch uses CASE, also treats a NULL seriedoc as empty, and
            ' reads admproductos.
            If sTipoSistema = "AdminPAQ" Then
                Dim sCampos, sTablas As String
                ' ordprod rebuilds the order key as the trimmed orden and folio, then '->' and the
                ' trimmed tipodoc, then '_' plus seriedoc when a series exists. For orden 15,
                ' folio A1 and tipodoc OP it is 15A1->OP; with seriedoc B it is 15A1->OP_B. Later
                ' queries match this text against the movements' text field.
                sCampos = "IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod,ccodigop01,mgw10005.cnombrep01,orden,tipodoc,codigo,folio,seriedoc"
                sTablas = "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01"
                ' padre='0' keeps only the top-level planning rows. The condition is changed in
                ' place, so the length check below measures the final text.
                sCondicion &= " AND padre='0' order by orden"
                Dim sQry As String = sCampos & sTablas & sCondicion

                ' Only the AdminPAQ branch enforces this limit. When the combined field list,
                ' tables and condition exceed 8000 characters, the report is abandoned before any
                ' query runs.
                If sQry.Length > 8000 Then
                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                ' DevuelveDTS receives fields, tables and condition separately; the first table of
                ' the returned set is the order list.
                oDt = iCLSdevuelveDts.DevuelveDTS(sCampos, sTablas, sCondicion).Tables(0)
            Else
                ' The SQL branch appends padre='0' and the ordering inline and has no length
                ' check.
                oDt = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,ccodigoproducto,admproductos.cnombreproducto,orden,tipodoc,codigo,folio,seriedoc", "planea_produccion inner join admproductos on planea_produccion.idprodu01=admproductos.cidproducto", sCondicion & " AND padre='0' order by orden").Tables(0)
            End If
            dVenta = 0
            ' Orders are processed in orden sequence, and each one adds its component rows to the
            ' grid in turn.
            For m As Integer = 0 To oDt.Rows.Count - 1
                Dim oProd As DataTable

                If sTipoSistema = "AdminPAQ" Then
                    ' Only products of the order with seccion up to 2 are reported. AdminPAQ
                    ' returns them ordered by sufijo. The SQL query sets no order and also returns
                    ' grupo, which later SQL movement queries filter on.
                    oProd = iCLSdevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,codigo,cidprodu01, ident, serie,subgrupo", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01", "WHERE seccion<=2 and orden=" & oDt.Rows(m).Item("orden") & " AND tipodoc='" & oDt.Rows(m).Item("tipodoc") & "' AND folio='" & oDt.Rows(m).Item("folio").ToString.Trim & "' and seriedoc='" & oDt.Rows(m).Item("seriedoc").ToString.Trim & "' ORDER BY sufijo").Tables(0)
                Else
                    oProd = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,codigo,cidproducto, ident, serie,subgrupo,grupo", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "WHERE seccion<=2 and orden=" & oDt.Rows(m).Item("orden") & " AND tipodoc='" & oDt.Rows(m).Item("tipodoc") & "' AND folio='" & oDt.Rows(m).Item("folio").ToString.Trim & "' and seriedoc='" & oDt.Rows(m).Item("seriedoc").ToString.Trim & "'").Tables(0)

                End If

                ' Each product row supplies codigo (the padre of its components), ident (matched
                ' against the extra amount fields of the movements) and serie, which picks where
                ' the components are read from.
                For r As Integer = 0 To oProd.Rows.Count - 1
                    Dim oConsumos As DataTable
                    If sTipoSistema = "AdminPAQ" Then
                        ' A product serie of 1 reads its components straight from
                        ' planea_produccion by padre; any other number reads them from
                        ' planeaseries. The text must convert to a number, or CDbl throws and the
                        ' Catch ends the report.
                        If CDbl(oProd.Rows(r).Item("serie").ToString.Trim) = 1 Then
                            oConsumos = iCLSdevuelveDts.DevuelveDTS("distinct ccodigop01,mgw10005.cnombrep01,mgw10005.cidprodu01,cantidad,reservado,seriedoc,'' as cobserva01, serie, proceso", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 left join mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01) and mgw10010.CIMPORTE03 = " & oProd.Rows(r).Item("ident") & " and mgw10010.ciddocum02=33", "WHERE padre='" & oProd.Rows(r).Item("codigo") & "' and orden=" & oDt.Rows(m).Item("orden") & " AND tipodoc='" & oDt.Rows(m).Item("tipodoc") & "' AND folio='" & oDt.Rows(m).Item("folio").ToString.Trim & "' and seccion<7 and seriedoc='" & oDt.Rows(m).Item("seriedoc").ToString.Trim & "'").Tables(0)
                        Else
                            oConsumos = iCLSdevuelveDts.DevuelveDTS("distinct M5.CCODIGOP01,M5.CNOMBREP01,M5.CIDPRODU01,planeaseries.cantidad,planea_produccion.reservado,planea_produccion.seriedoc,'' as cobservamov, serie, proceso", "planea_produccion inner join planeaseries on planea_produccion.ident = planeaseries.identpp inner join mgw10005 M5 on planeaseries.idprodu01=M5.CIDPRODU01 left JOIN mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=admMovimientos.CTEXTOEX01) and mgw10010.CIMPORTE03 = " & oProd.Rows(r).Item("ident") & " and mgw10010.ciddocum02=33", "WHERE planeaseries.identpp = " & oProd.Rows(r).Item("cidprodu01") & " and planeaseries.padre = '" & oProd.Rows(r).Item("ccodigop01").ToString.Trim & "' and planeaseries.seccion<7").Tables(0)
                        End If

                    Else
                        ' Same choice of component source as above, for the SQL catalog.
                        If CDbl(oProd.Rows(r).Item("serie").ToString.Trim) = 1 Then
                            ' The first attempt links components to their movements through
                            ' tblplaneamov. It keeps only document-33 movements whose
                            ' CTEXTOEXTRA2, after its first '-', equals the planning ident: for
                            ' 'X-42', PATINDEX gives 2 and SUBSTRING from 3 yields '42'. It is
                            ' also restricted to the product's grupo.
                            oConsumos = iCLSdevuelveDts.DevuelveDTS("distinct CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,M5.CIDPRODUCTO as cidprodu01,cantidad,reservado,seriedoc,'' as cobservamov, serie, proceso", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO inner join tblplaneamov PM on PP.ident=PM.idplanea inner join admMovimientos M10 ON (PM.idmovim=M10.CIDMOVIMIENTO and M10.CIMPORTEEXTRA3 = 1 and M10.Ciddocumentode=33 and ident=SUBSTRING(M10.CTEXTOEXTRA2,PATINDEX('%-%',M10.CTEXTOEXTRA2)+1,LEN(M10.CTEXTOEXTRA2)))", "WHERE padre='" & oProd.Rows(r).Item("codigo") & "'  and orden=" & oDt.Rows(m).Item("orden") & " AND tipodoc='" & oDt.Rows(m).Item("tipodoc") & "' AND folio='" & oDt.Rows(m).Item("folio").ToString.Trim & "' and seccion<7 and seriedoc='" & oDt.Rows(m).Item("seriedoc").ToString.Trim & "' and grupo=" & oProd.Rows(r).Item("grupo")).Tables(0)
                            ' When nothing comes back through tblplaneamov, the query is repeated
                            ' with a left join on the ordprod text and no grupo filter, so
                            ' components without linked movements still appear.
                            If oConsumos.Rows.Count = 0 Then
                                oConsumos = iCLSdevuelveDts.DevuelveDTS("distinct CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,M5.CIDPRODUCTO as cidprodu01,cantidad,reservado,seriedoc,'' as cobservamov, serie, proceso", "planea_produccion inner join admProductos M5 on planea_produccion.idprodu01=M5.CIDPRODUCTO left JOIN admMovimientos ON (/*planea_produccion.idprodu01=admMovimientos.cidproducto AND*/ CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1) and admMovimientos.CIMPORTEEXTRA3 = " & oProd.Rows(r).Item("ident") & " and admMovimientos.Ciddocumentode=33 and ident=SUBSTRING( admMovimientos.CTEXTOEXTRA2,PATINDEX('%-%',admMovimientos.CTEXTOEXTRA2)+1,LEN(admMovimientos.CTEXTOEXTRA2))", "WHERE padre='" & oProd.Rows(r).Item("codigo") & "'  and orden=" & oDt.Rows(m).Item("orden") & " AND tipodoc='" & oDt.Rows(m).Item("tipodoc") & "' AND folio='" & oDt.Rows(m).Item("folio").ToString.Trim & "' and seccion<7 and seriedoc='" & oDt.Rows(m).Item("seriedoc").ToString.Trim & "'").Tables(0)
                            End If
                        Else
                            ' Series-based components take their planned cantidad from
                            ' planeaseries. There, identpp is matched with the product's
                            ' cidprodu01 value and padre with its code.
                            oConsumos = iCLSdevuelveDts.DevuelveDTS("distinct M5.CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,planeaseries.cantidad,planea_produccion.reservado,planea_produccion.seriedoc,'' as cobservamov, serie, proceso", "planea_produccion inner join planeaseries on planea_produccion.ident = planeaseries.identpp inner join admProductos M5 on planeaseries.idprodu01=M5.CIDPRODUCTO left JOIN admMovimientos ON (CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1) and admMovimientos.CIMPORTEEXTRA3 = " & oProd.Rows(r).Item("ident") & " and admMovimientos.Ciddocumentode=33", "WHERE planeaseries.identpp = " & oProd.Rows(r).Item("cidprodu01") & " and planeaseries.padre = '" & oProd.Rows(r).Item("CCODIGOPRODUCTO").ToString.Trim & "' and planeaseries.seccion<7").Tables(0)
                        End If


                    End If

                    ' Each component yields one main grid row plus one row per substitute
                    ' movement. dCosto and dCostoMovSc gather the substitutes' cost and units, and
                    ' bEntro records whether the component has substitutes defined.
                    For j As Integer = 0 To oConsumos.Rows.Count - 1
                        Dim oEntrada As New DataTable
                        Dim dCosto As Double = 0
                        Dim dCostoMovSc As Double = 0
                        Dim bEntro As Boolean = False

                        If sTipoSistema = "AdminPAQ" Then

                            ' oEntrada lists the substitute products (idprodh) defined for this
                            ' component (idprodp) that have document-33 movements for this order
                            ' key and planning ident. The join runs over the movement table, so
                            ' there is one row per matching movement.
                            oEntrada = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOP01, p.CNOMBREP01, p.CIDPRODU01, m.CUNIDADE02", "sustitucionmulti sm inner join MGW10005 p on sm.idprodh = p.CIDPRODU01 inner join MGW10010 m on m.CIDPRODU01 = p.CIDPRODU01", "where m.CTEXTOEX01 = '" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and sm.idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & " and m.ciddocum02=33 and m.cimporte04=" & oProd.Rows(r).Item("ident")).Tables(0)
                        Else
                            oEntrada = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOPRODUCTO as ccodigop01, p.CNOMBREPRODUCTO, p.CIDPRODUCTO as cidprodu01, m.CUNIDADESCAPTURADAS", "sustitucionmulti sm inner join admProductos p on sm.idprodh = p.CIDPRODUCTO inner join admMovimientos m on m.CIDPRODUCTO = p.CIDPRODUCTO", "where m.CTEXTOEXTRA1 = '" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and sm.idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & " and m.Ciddocumentode=33 and m.CIMPORTEEXTRA4=" & oProd.Rows(r).Item("ident")).Tables(0)
                        End If

                        Dim sCantidad As String = ""
                        ' A component that appears as idprodp in sustitucionmulti is measured by
                        ' what its substitutes consumed. sCantidad sums the document-33 units of
                        ' every idprodh for it, for this order key and planning ident.
                        If CDbl(iCLSdevuelveDts.DevuelveValor("count(idprodp)", "sustitucionmulti", "WHERE idprodp=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim, "S")) > 0 Then
                            bEntro = True
                            If sTipoSistema = "AdminPAQ" Then
                                sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND ciddocum02=33 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & ") AND CIMPORTE04 =" & oProd.Rows(r).Item("ident"), "I").Trim
                            Else
                                sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "planea_produccion PP inner join tblplaneamov PM on PP.ident=PM.idplanea inner join  admMovimientos M10 on PM.idmovim=M10.CIDMOVIMIENTO", "WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND CIDDOCUMENTODE=33 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & ") AND CIMPORTEEXTRA4 =" & oProd.Rows(r).Item("ident") & " and grupo=" & oProd.Rows(r).Item("grupo"), "I").Trim
                            End If
                            ' A zero from the first sum triggers a second query. On the SQL side
                            ' it drops the tblplaneamov link and the grupo filter, so movements
                            ' not registered there are counted.
                            If CDbl(sCantidad) = 0 Then
                                If sTipoSistema = "AdminPAQ" Then
                                    sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND ciddocum02=33 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & ") AND CIMPORTE04 =" & oProd.Rows(r).Item("ident"), "I").Trim
                                Else
                                    sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND CIDDOCUMENTODE=33 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & oConsumos.Rows(j).Item("cidprodu01") & ") AND CIMPORTEEXTRA4 =" & oProd.Rows(r).Item("ident"), "I").Trim
                                End If

                            End If
                        Else
                            ' Without substitutes, the component's own document-33 units are
                            ' summed, narrowed to its proceso through the first extra amount
                            ' field.
                            bEntro = False
                            If sTipoSistema = "AdminPAQ" Then
                                sCantidad = iCLSdevuelveDts.DevuelveValor("sum(cunidades)As total", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CIMPORTE03 = " & oConsumos.Rows(j).Item("proceso") & " AND cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01") & " AND ciddocum02=33 AND CIMPORTE04 =" & oProd.Rows(r).Item("ident"), "I").Trim
                            Else
                                ' ValorDelProceso binds proceso as a parameter and compares it
                                ' with the extra amount converted to text. An empty sum comes back
                                ' as "0", so the CDbl check below gets a number.
                                sCantidad = ValorDelProceso("SELECT sum(CUNIDADES)as total FROM planea_produccion PP inner join tblplaneamov PM on PP.ident=PM.idplanea inner join  admMovimientos M10 on PM.idmovim=M10.CIDMOVIMIENTO WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CONVERT(varchar(30), CIMPORTEEXTRA3) = ? AND CIDPRODUCTO=" & oConsumos.Rows(j).Item("cidprodu01") & " AND CIDDOCUMENTODE=33 AND CIMPORTEEXTRA4 =" & oProd.Rows(r).Item("ident") & " and grupo=" & oProd.Rows(r).Item("grupo"), oConsumos.Rows(j).Item("proceso").ToString.Trim, "0")
                            End If


                            ' Same fallback as for substitutes: on zero, the SQL side retries
                            ' directly on admMovimientos without tblplaneamov and grupo.
                            If CDbl(sCantidad) = 0 Then
                                If sTipoSistema = "AdminPAQ" Then
                                    sCantidad = iCLSdevuelveDts.DevuelveValor("sum(cunidades)As total", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CIMPORTE03 = " & oConsumos.Rows(j).Item("proceso") & " AND cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01") & " AND ciddocum02=33 AND CIMPORTE04 =" & oProd.Rows(r).Item("ident"), "I").Trim
                                Else
                                    sCantidad = ValorDelProceso("SELECT sum(CUNIDADES)as total FROM admMovimientos WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CONVERT(varchar(30), CIMPORTEEXTRA3) = ? AND CIDPRODUCTO=" & oConsumos.Rows(j).Item("CIDPRODUCTO") & " AND CIDDOCUMENTODE=33 AND CIMPORTEEXTRA4 =" & oProd.Rows(r).Item("ident"), oConsumos.Rows(j).Item("proceso").ToString.Trim, "0")
                                End If

                            End If
                        End If

                        ' Normalizes the empty results so that the CDbl calls below see a number.
                        If sCantidad = "NULL" Or sCantidad = "" Then sCantidad = "0"

                        Dim costoori As String = Nothing
                        ' Historic costs are taken as of today's date, not the order's date.
                        Dim dFecha As DateTime = Now()
                        Dim dFechaComp As Date = dFecha.Date()
                        ' costoori is the component's unit cost under the selected option. It
                        ' stays a string so each query result can be checked for NULL or empty
                        ' before conversion.
                        If rdbEstandar.Checked Then 'COSTO ESTANDAR
                            If sTipoSistema = "AdminPAQ" Then
                                costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim, "S").Trim
                            Else
                                costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim, "S").Trim
                            End If
                        ElseIf rdbPromedio.Checked Then 'COSTO PROMEDIO
                            If sTipoSistema = "AdminPAQ" Then
                                ' Average and last cost both read the historic cost table for
                                ' warehouse 0, filtered to dates up to today and sorted newest
                                ' first. AdminPAQ needs a FoxPro strict date literal in braces;
                                ' the SQL branch uses a yyyyMMdd string.
                                costoori = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaComp.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                            Else
                                costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaComp.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                            End If
                        ElseIf rdbUltimoCosto.Checked Then 'ULTIMO COSTO
                            If sTipoSistema = "AdminPAQ" Then
                                costoori = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaComp.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                            Else
                                costoori = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & oConsumos.Rows(j).Item("cidprodu01").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaComp.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim

                            End If
                        ElseIf rdbCostoSistema.Checked Then   'COSTO DEL SISTEMA
                            Dim sCodigoOri, sCodigoDest, sCodigoDest2 As String
                            sCodigoOri = oConsumos.Rows(j).Item("cidprodu01").ToString.Trim
                            sCodigoDest = oConsumos.Rows(j).Item("cidprodu01").ToString.Trim
                            sCodigoDest2 = ""
                            ' dCostoDir gets the product id as both origin and destination, with
                            ' an empty second destination. Str turns the Double into text with a
                            ' leading space for positive values and a period as decimal separator,
                            ' which the later CDbl reads back.
                            costoori = Str(dCostoDir(sCodigoOri, sCodigoDest, sCodigoDest2))
                        ElseIf rdbCostoMovimiento.Checked Then   'COSTO DEL MOVIMIENTO
                            ' Movement cost is the weighted average of the captured costs on the
                            ' order's document-33 movements for this component and process. For
                            ' example, 2 units at 10 and 3 at 20 give (20 + 60) / 5 = 16. With no
                            ' units the cost is 0, so no division by zero occurs.
                            If sTipoSistema = "AdminPAQ" Then
                                Dim sUnidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CIMPORTE03 = " & oConsumos.Rows(j).Item("proceso") & " AND cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01") & " AND ciddocum02=33", "S")
                                If sUnidades = "" Or sUnidades = "NULL" Then sUnidades = "0"
                                If sUnidades = "0" Then
                                    costoori = "0"
                                Else
                                    Dim sImporte As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & OdbConnection.iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CIMPORTE03 = " & oConsumos.Rows(j).Item("proceso") & " AND cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01") & " AND ciddocum02=33", "S")
                                    If sImporte = "" Or sImporte = "NULL" Then sImporte = "0"
                                    ' AdminPAQ rounds the total amount in the query and divides in
                                    ' code; the Double result is stored into the string costoori.
                                    costoori = CDbl(sImporte) / CDbl(sUnidades)
                                End If
                            Else
                                Dim sUnidades As String = ValorDelProceso("SELECT sum(CUNIDADES) FROM admmovimientos WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CONVERT(varchar(30), CIMPORTEEXTRA3) = ? AND CIDPRODUCTO=" & oConsumos.Rows(j).Item("cidprodu01") & " AND CIDDOCUMENTODE=33", oConsumos.Rows(j).Item("proceso").ToString.Trim, "NULL")
                                If sUnidades = "" Or sUnidades = "NULL" Then sUnidades = "0"
                                If sUnidades = "0" Then
                                    costoori = "0"
                                Else
                                    ' The SQL side divides and rounds inside the query and passes
                                    ' the process through the parameter.
                                    costoori = ValorDelProceso("SELECT round(sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)," & OdbConnection.iDecimalesUnidades & ") FROM admmovimientos WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' and CONVERT(varchar(30), CIMPORTEEXTRA3) = ? AND CIDPRODUCTO=" & oConsumos.Rows(j).Item("CIDPRODUCTO") & " AND CIDDOCUMENTODE=33", oConsumos.Rows(j).Item("proceso").ToString.Trim, "NULL")

                                End If
                            End If
                        End If

                        ' If no option is checked, costoori is still Nothing. VB's = treats
                        ' Nothing as equal to "", so the cost becomes 0 in that case too.
                        If costoori = "NULL" Or costoori = "" Then costoori = "0"
                        Dim dDevolucion As String

                        ' Returns are document-32 movements marked 'DEV' whose text field holds
                        ' the bare orden rather than the ordprod key. They are subtracted from
                        ' real consumption below.
                        If sTipoSistema = "AdminPAQ" Then
                            dDevolucion = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "mgw10010", "where ctextoex01='" & oDt.Rows(m).Item("orden").ToString.Trim & "' and CIMPORTE03 = " & oConsumos.Rows(j).Item("cidprodu01") & " and cidprodu01=" & oConsumos.Rows(j).Item("cidprodu01") & " and ciddocum02=32 and ctextoex02='DEV'", "S")
                        Else
                            dDevolucion = ValorDelProceso("SELECT sum(cunidades) devoluciones FROM admmovimientos where ctextoextra1='" & oDt.Rows(m).Item("orden").ToString.Trim & "' and CONVERT(varchar(30), CIMPORTEEXTRA3) = ? and cidproducto=" & oConsumos.Rows(j).Item("cidprodu01") & " and ciddocumentode=32 and ctextoextra2='DEV'", oConsumos.Rows(j).Item("proceso").ToString.Trim, "NULL")
                        End If

                        If dDevolucion = "NULL" Or dDevolucion = "" Then dDevolucion = "0"
                        ' vreal is the measured consumption, dtotCon the planned quantity,
                        ' dImporte the real cost and dsupe the planned cost rounded to
                        ' iDecimalesUnidades.
                        Dim vreal = CDbl(sCantidad)
                        Dim dtotCon = CDbl(oConsumos.Rows(j).Item("cantidad"))
                        Dim dImporte = CDbl(sCantidad) * CDbl(costoori)
                        Dim dsupe = CDbl(FormatNumber((CDbl(oConsumos.Rows(j).Item("cantidad")) * CDbl(costoori)), iDecimalesUnidades))

                        ' mp starts as the component's second column, its name, and gets a *
                        ' prefix when a factor applies.
                        Dim mp As String = CStr(oConsumos.Rows(j).Item(1))
                        ' When unidad_conversion holds a factor for the component's id, the
                        ' planned quantity and both costs are scaled, but the real quantity is
                        ' not. With planned 10, factor 0.5 and cost 4, dtotCon becomes 5 and dsupe
                        ' goes from 40 to 20.
                        Dim sFact As String = iCLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & oConsumos.Rows(j).Item("cidprodu01") & "'", "S")
                        ''CONVERSION DE UNIDADES
                        If sFact <> "NULL" Then
                            ' The converted planned quantity is rounded to 4 decimals and the
                            ' costs to iDecimalesUnidades.
                            Dim dTotConv As Double = CDbl(FormatNumber(dtotCon * CDbl(sFact), 4))
                            dImporte = CDbl(FormatNumber(dImporte * CDbl(sFact), iDecimalesUnidades))
                            dsupe = CDbl(FormatNumber(dsupe * CDbl(sFact), iDecimalesUnidades))
                            dtotCon = dTotConv
                            mp = "*" & mp
                            bRep2 = True
                        End If
                        ' When the real figure is below the reserved quantity, the whole reservado
                        ' is added as dConsprom, not the difference. Real 3 with reservado 5 gives
                        ' a net of 3 + 5 minus returns.
                        Dim dConsprom As Double = 0
                        If vreal < oConsumos.Rows(j).Item("reservado") Then
                            dConsprom = CDbl(oConsumos.Rows(j).Item("reservado"))
                        End If


                        ' dRendimiento prices the net consumption (real plus reserved minus
                        ' returns) at the unit cost; a net of 12 at cost 2 gives 24.
                        Dim dRendimiento As Double = FormatNumber((vreal + dConsprom - CDbl(dDevolucion)) * CDbl(costoori), iDecimalesUnidades)
                        Dim dPorctCon As Double = 0
                        Dim sPorcentaje As String = ""
                        ' Cost variance as a percent of planned cost: 24 against a planned 20
                        ' gives (24 - 20) / 20 * 100 = 20. A zero or NaN planned cost, or a NaN
                        ' result, reports 0.
                        If dsupe = 0 Or Double.IsNaN(dsupe) Then
                            dPorctCon = 0
                        Else
                            dPorctCon = FormatNumber((dRendimiento - dsupe) / dsupe * 100, 2)
                            If Double.IsNaN(dPorctCon) Then
                                dPorctCon = 0
                            End If

                        End If
                        ' Quantity variance is net consumption as a percentage of the planned
                        ' quantity, minus 100; a net of 12 against 10 planned shows 20%.
                        sPorcentaje = FormatNumber((((vreal + dConsprom - CDbl(dDevolucion)) * 100) / dtotCon) - 100, iDecimalesUnidades) & "%"
                        ' Components with serie MA-3 show no planned quantity and a 0% variance.
                        ' dsupe and dPorctCon were computed before this reset and keep their
                        ' values.
                        If oConsumos.Rows(j).Item("serie").ToString.Trim = "MA-3" Then
                            dtotCon = 0
                            sPorcentaje = FormatNumber("0", iDecimalesUnidades) & "%"
                        End If

                        ' Main row columns, in order: orden, the product's first field and codigo,
                        ' component code and name, real, reserved, returns, net, planned, net
                        ' minus planned, quantity variance, net cost, planned cost, cost
                        ' difference, cost variance, three empty columns, seriedoc, serie and the
                        ' unconverted planned cantidad.
                        dgvReporte.Rows.Add(oDt.Rows(m).Item("orden"), oProd.Rows(r).Item(0), oProd.Rows(r).Item("codigo"), oConsumos.Rows(j).Item(0), mp, FormatNumber(vreal, iDecimalesUnidades), FormatNumber(dConsprom, iDecimalesUnidades), FormatNumber(CDbl(dDevolucion), iDecimalesUnidades), FormatNumber(vreal + dConsprom - CDbl(dDevolucion), iDecimalesUnidades), FormatNumber(dtotCon, iDecimalesUnidades), FormatNumber(vreal + dConsprom - CDbl(dDevolucion) - dtotCon, iDecimalesUnidades), sPorcentaje, FormatNumber((vreal + dConsprom - CDbl(dDevolucion)) * CDbl(costoori), iDecimalesUnidades), FormatNumber(dtotCon * CDbl(costoori), iDecimalesUnidades), FormatNumber(dRendimiento - dsupe, iDecimalesUnidades), FormatNumber(dPorctCon, iDecimalesUnidades) & "%", "", "", "", oConsumos.Rows(j).Item("seriedoc"), oConsumos.Rows(j).Item("serie"), FormatNumber(oConsumos.Rows(j).Item("cantidad"), iDecimalesUnidades))
                        ' rowRen remembers this row so that its C13 and C14 cells can be
                        ' overwritten with the substitutes' totals after the substitute loop.
                        Dim rowRen As Integer = dgvReporte.Rows.Count - 1
                        Dim dpesosReal As Double
                        ' dpesosReal is the planned cost at the component's own price; it fills
                        ' C14 when substitutes exist.
                        dpesosReal = CDbl(FormatNumber(CDbl(costoori) * dtotCon, iDecimalesUnidades))
                        ' Each substitute movement row is priced at its own product's cost under
                        ' the same option, added as a row beneath the component, and accumulated
                        ' into dCosto and dCostoMovSc.
                        For k As Integer = 0 To oEntrada.Rows.Count - 1
                            If rdbEstandar.Checked Then 'COSTO ESTANDAR
                                If sTipoSistema = "AdminPAQ" Then
                                    costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim, "S").Trim
                                Else
                                    costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim, "S").Trim
                                End If
                            ElseIf rdbPromedio.Checked Then 'COSTO PROMEDIO
                                If sTipoSistema = "AdminPAQ" Then
                                    costoori = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaComp.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                Else
                                    costoori = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaComp.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                End If
                            ElseIf rdbUltimoCosto.Checked Then 'ULTIMO COSTO
                                If sTipoSistema = "AdminPAQ" Then
                                    costoori = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaComp.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                Else
                                    costoori = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaComp.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim

                                End If
                            ElseIf rdbCostoSistema.Checked Then   'COSTO DEL SISTEMA
                                Dim sCodigoOri, sCodigoDest, sCodigoDest2 As String
                                sCodigoOri = oEntrada.Rows(k).Item("cidprodu01").ToString.Trim
                                sCodigoDest = oEntrada.Rows(k).Item("cidprodu01").ToString.Trim
                                sCodigoDest2 = ""
                                costoori = Str(dCostoDir(sCodigoOri, sCodigoDest, sCodigoDest2))
                            ElseIf rdbCostoMovimiento.Checked Then   'COSTO DEL MOVIMIENTO
                                If sTipoSistema = "AdminPAQ" Then
                                    ' Here the movement cost covers all document-33 movements of
                                    ' the substitute for the order, with no process filter.
                                    Dim sUnidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01") & " AND ciddocum02=33", "S")
                                    If sUnidades = "" Or sUnidades = "NULL" Then sUnidades = "0"
                                    If sUnidades = "0" Then
                                        costoori = "0"
                                    Else
                                        Dim sImporte As String = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES*ccostoca01)," & OdbConnection.iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01") & " AND ciddocum02=33", "S")
                                        If sImporte = "" Or sImporte = "NULL" Then sImporte = "0"
                                        costoori = CDbl(sImporte) / CDbl(sUnidades)
                                    End If
                                Else
                                    Dim sUnidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "admmovimientos", "WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01") & " AND CIDDOCUMENTODE=33", "S")
                                    If sUnidades = "" Or sUnidades = "NULL" Then sUnidades = "0"
                                    If sUnidades = "0" Then
                                        costoori = "0"
                                    Else
                                        costoori = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)," & OdbConnection.iDecimalesUnidades & ")", "admmovimientos", "WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01") & " AND CIDDOCUMENTODE=33", "S")

                                    End If
                                End If
                            End If

                            ' dFactor is the conversion factor of the component that the
                            ' substitute replaces, found through the substitute's code.
                            Dim dFactor As Double
                            If sTipoSistema = "AdminPAQ" Then
                                dFactor = CDbl(iCLSdevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join mgw10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "WHERE M05.CCODIGOP01='" & oEntrada.Rows(k).Item("ccodigop01") & "'", "I"))
                            Else
                                dFactor = CDbl(iCLSdevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "WHERE M05.CCODIGOPRODUCTO='" & oEntrada.Rows(k).Item("ccodigop01") & "'", "I"))
                            End If

                            ' Each substitute row with a positive factor scales dtotCon, dImporte
                            ' and dsupe again. With two such rows, the planned quantity is
                            ' multiplied twice and mp gains another * each time.
                            If dFactor > 0 Then
                                ' The product is formatted to 20 decimals before being stored back
                                ' as the planned quantity.
                                Dim dTotFactor As Double = CDbl(FormatNumber(dtotCon * dFactor, 20))
                                dImporte = CDbl(FormatNumber(dImporte * dFactor, iDecimalesUnidades))
                                dsupe = CDbl(FormatNumber(dsupe * dFactor, iDecimalesUnidades))
                                dtotCon = dTotFactor
                                mp = "*" & mp
                                bRep2 = True
                            End If


                            ' vreal still holds the previous row's figure here: the component's
                            ' measured total on the first pass, the preceding substitute's units
                            ' afterwards.
                            If vreal < oConsumos.Rows(j).Item("reservado") Then
                                dConsprom = CDbl(oConsumos.Rows(j).Item("reservado"))
                            End If
                            sPorcentaje = FormatNumber((((vreal + dConsprom - CDbl(dDevolucion)) * 100) / dtotCon) - 100, iDecimalesUnidades) & "%"
                            If oConsumos.Rows(j).Item("serie").ToString.Trim = "MA-3" Then
                                dtotCon = 0
                                sPorcentaje = FormatNumber("0", iDecimalesUnidades) & "%"
                            End If

                            If costoori = "NULL" Or costoori = "" Then costoori = "0"

                            ' The substitute's own document-33 units for this order key and
                            ' planning ident become its real quantity.
                            If sTipoSistema = "AdminPAQ" Then
                                sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND cidprodu01=" & oEntrada.Rows(k).Item("cidprodu01") & " AND ciddocum02=33 AND CIMPORTE04 =" & oProd.Rows(r).Item("ident"), "S").Trim
                            Else
                                sCantidad = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & oDt.Rows(m).Item("ordprod").ToString.Trim & "' AND CIDPRODUCTO=" & oEntrada.Rows(k).Item("cidprodu01") & " AND CIDDOCUMENTODE=33 AND CIMPORTEEXTRA4 =" & oProd.Rows(r).Item("ident"), "S").Trim
                            End If

                            If sCantidad = "NULL" Or sCantidad = "" Then sCantidad = "0"
                            vreal = CDbl(sCantidad)
                            ' Substitute rows leave the product, planned and variance columns
                            ' empty and fill in the net cost. dConsprom and dDevolucion are the
                            ' component's values.
                            dgvReporte.Rows.Add(oDt.Rows(m).Item("orden"), "", "", oEntrada.Rows(k).Item(0), oEntrada.Rows(k).Item(1), FormatNumber(vreal, iDecimalesUnidades), FormatNumber(dConsprom, iDecimalesUnidades), FormatNumber(CDbl(dDevolucion), iDecimalesUnidades), FormatNumber(vreal + dConsprom - CDbl(dDevolucion), iDecimalesUnidades), "", "", "", FormatNumber((vreal + dConsprom - CDbl(dDevolucion)) * CDbl(costoori), iDecimalesUnidades), "", "", "", "", "", "", oConsumos.Rows(j).Item("seriedoc"), oConsumos.Rows(j).Item("serie"), "")

                            ' dCosto totals the substitutes' net cost, while dCostoMovSc totals
                            ' only their units, without reserve or returns.
                            dCosto += (vreal + dConsprom - CDbl(dDevolucion)) * CDbl(costoori)
                            dCostoMovSc += vreal
                        Next

                        ' For a component with substitutes, the main row's net cost is replaced by
                        ' the substitutes' total. With no substitute rows, dCosto stays 0 and C13
                        ' shows 0.
                        If bEntro = True Then
                            dgvReporte.Rows(rowRen).Cells("C13").Value = FormatNumber(dCosto, iDecimalesUnidades)
                            If rdbCostoMovimiento.Checked = True Then
                                ' With movement cost, the planned cost uses the substitutes'
                                ' average unit cost: 80 over 5 units is 16, and 16 times a planned
                                ' 6 gives 96.
                                dpesosReal = CDbl(FormatNumber(dCosto / dCostoMovSc * dtotCon, iDecimalesUnidades))
                            End If
                            ' Unless recalculated just above, C14 gets dpesosReal as computed
                            ' before any substitute factor was applied.
                            dgvReporte.Rows(rowRen).Cells("C14").Value = FormatNumber(dpesosReal, iDecimalesUnidades)
                        End If

                    Next

                Next

            Next

            ' The footer legend explains the * prefix put on component names.
            If bRep2 = True Then
                dgvReporte.Rows.Add("", "", "", "", "* Insumos con Factor de conversión", "", "", "", "", "", "", "", "", "", "", "")
            End If
        Catch ex As Exception
            ' Errors surface only as a message box; the grid keeps whatever rows were added before
            ' the failure.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The first value of a query on the SQL company whose ? takes the process key, as DevuelveValor
    ''' gives it: the trimmed text, or sVacio for an empty sum.
    ''' </summary>
    Private Function ValorDelProceso(ByVal sSql As String, ByVal sProceso As String, ByVal sVacio As String) As String
        ' Field(Of Object) turns a database NULL into Nothing, so If returns sVacio for an empty
        ' sum. Every caller passes an aggregate without grouping, so the first row always exists.
        Return If(ConsultaParametros.Consulta(sSql, sProceso).Rows(0).Field(Of Object)(0), sVacio).ToString.Trim
    End Function

End Class
End Namespace
