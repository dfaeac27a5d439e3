' Builds the production-movement cost report in dgvReporte by walking four nested levels: the
' top-level order rows, their supply rows, the products issued against each supply, and any
' multi-substitution products of each of those. Each level queries through iCLSdevuelveDts, and
' OdbConnection.sTipoSistema picks between the MGW tables of AdminPAQ and the adm tables of
' LORLEREL I COMERCIAL. The range radio buttons decide how the orders are chosen, the cost radio
' buttons decide where each cost comes from, and validaAnexo routes tables through reporteAnexo20.
' Each product adds one row, followed by one row per substitute, and the substitutes' costs are
' written back into the product row.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form


#Region "Reportes"

#Region "Movimientos Producción Rango Fechas"
    ''' <summary>
    ''' sCondision is a WHERE clause built by the caller. It is appended to the order queries,
    ''' except in the LORLEREL I COMERCIAL date mode, which builds its own filter from the two date
    ''' pickers. Rows are appended to dgvReporte, and this method does not clear it first.
    ''' </summary>
    Private Sub rptMovCon(ByVal sCondision As String)
        GC.Collect()
        Try
            ' Going through a short-date string drops the time of day, so the yyyyMMdd range below
            ' covers whole days. Only the LORLEREL I COMERCIAL date queries use these two values.
            Dim fechaI As Date = FormatDateTime(dtpFechaI.Value, vbShortDate)
            Dim fechaF As Date = FormatDateTime(dtpFechaF.Value, vbShortDate)

            Dim dtsRegistros, dtsTemp As DataTable
            ' bTipoAlte starts at 2 and becomes 0 once any product finds a conversion factor. The
            ' check after the loops reads it to decide whether to hide five report columns.
            Dim bTipoAlte As Byte = 2

            If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                ' cclavesat is concatenated in as one of the selected columns, between idprodu01
                ' and seriedoc, for both the order queries and the deeper ones.
                Dim cadCampos As String = "orden,tipodoc,proceso,procesos.nombre,codigo,planea_produccion.folio,ccodigop01,mgw10005.cnombrep01,idprodu01," & _
                                          cclavesat & ",seriedoc"
                ' Plain orders are tied to transacciodocto by matching orden to its folio.
                Dim consultaTablas As String = "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 " & _
                                                "  INNER JOIN transacciodocto td on planea_produccion.orden = td.folio"
                ' The second table list ties orders to the document table mgw10008 by CFOLIO
                ' instead. It is used for the P rows only.
                Dim consultaTablasMod As String = "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 " & _
                                                  " INNER JOIN mgw10008 M08 on planea_produccion.orden = M08.CFOLIO"
                Dim consulta As String = cadCampos & consultaTablas & sCondision
                ' The field list, tables and condition are joined without separators and their
                ' length is compared to 730. A longer condition stops the report with a message
                ' before any query runs.
                If consulta.Length > 730 Then
                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino")
                    Exit Sub
                End If
                ' Date mode reads every top-level row that matches the condition. The other modes
                ' read OP rows and P rows separately and then merge them.
                If rdbFecha.Checked = True Then
                    dtsRegistros = iCLSdevuelveDts.DevuelveDTS(cadCampos, consultaTablas, sCondision & " and padre='0' order by orden").Tables("Tabla")
                Else
                    dtsRegistros = iCLSdevuelveDts.DevuelveDTS(cadCampos, consultaTablas, sCondision & " and padre='0' AND tipodoc='OP' order by orden").Tables("Tabla") 'ORDEN DE PRODUCCION
                    ' P rows must also belong to a mgw10008 document with ciddocum02 equal to 2.
                    ' The trailing comment labels these as modified orders.
                    dtsTemp = iCLSdevuelveDts.DevuelveDTS(cadCampos, consultaTablasMod, sCondision & " and padre='0' AND ciddocum02=2 and tipodoc='P' order by orden").Tables("Tabla") 'ORDEN DE PRODUCCION MODIFICADA

                    ' Merge appends the P rows after the OP rows. Each query was sorted by orden
                    ' on its own, and the combined table is not sorted again, so the report lists
                    ' all OP orders first.
                    dtsRegistros.Merge(dtsTemp)

                End If
                ' reporteAnexo20 receives the rows together with "CodigosSAT", the product code
                ' column and the cclavesat column name. The table it returns replaces
                ' dtsRegistros.
                If validaAnexo = True Then

                    dtsRegistros = iclsFuncionesTK.reporteAnexo20(dtsRegistros, "CodigosSAT", "codigo", "cclavesat")
                End If

            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then 'BD DEL LORLEREL I COMERCIAL
                ' In date mode this edition ignores sCondision. OP rows come from transacciodocto
                ' with concept 'OP' and CONVERT(date, td.fecha, 103) inside the range.
                ' Document-type-2 rows come from admDocumentos by CFECHA. Both kinds are limited
                ' to seccion up to 2.
                If rdbFecha.Checked = True Then
                    dtsRegistros = iCLSdevuelveDts.DevuelveDTS("orden,tipodoc,proceso,procesos.nombre,codigo,planea_produccion.folio,ccodigoproducto,cnombreproducto,idprodu01," & _
                                                               cclavesat & ",seriedoc", "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN admproductos on planea_produccion.idprodu01=admproductos.cidproducto " & vbNewLine & _
                                                              "                                                         INNER JOIN transacciodocto td on planea_produccion.orden = td.folio", " WHERE planea_produccion.seccion<=2 AND td.concep = 'OP' and planea_produccion.padre='0' and CONVERT(date,td.fecha,103) between '" & fechaI.ToString("yyyyMMdd") & "' and '" & fechaF.ToString("yyyyMMdd") & "'").Tables("Tabla")

                    dtsTemp = iCLSdevuelveDts.DevuelveDTS("orden,tipodoc,proceso,procesos.nombre,codigo,planea_produccion.folio,ccodigoproducto,cnombreproducto,idprodu01," & _
                                                               cclavesat & ",seriedoc", "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN admproductos on planea_produccion.idprodu01=admproductos.cidproducto " & vbNewLine & _
                                                              "                                                        INNER JOIN admDocumentos mo on planea_produccion.orden = mo.CFOLIO", " WHERE planea_produccion.seccion<=2 AND mo.CIDDOCUMENTODE = 2 and planea_produccion.padre='0' and mo.CFECHA " & _
                                                              " between '" & fechaI.ToString("yyyyMMdd") & "' and '" & fechaF.ToString("yyyyMMdd") & "'").Tables("Tabla")

                    ' The document-type-2 rows are appended after the OP rows, as in the AdminPAQ
                    ' branch.
                    dtsRegistros.Merge(dtsTemp)
                Else
                    ' Outside date mode, only sCondision and padre='0' filter the rows, and there
                    ' is no OP/P split as in AdminPAQ.
                    dtsRegistros = iCLSdevuelveDts.DevuelveDTS("orden,tipodoc,proceso,procesos.nombre,codigo,folio,ccodigoproducto,cnombreproducto,idprodu01," & _
                                                                cclavesat & ",seriedoc", "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN admproductos on planea_produccion.idprodu01=admproductos.cidproducto", sCondision & " and padre='0' order by orden").Tables("Tabla")
                End If

                If validaAnexo = True Then

                    ' This edition passes ccodigoproducto as the code column, because its product
                    ' table names the code that way.
                    dtsRegistros = iclsFuncionesTK.reporteAnexo20(dtsRegistros, "CodigosSAT", "ccodigoproducto", "cclavesat")
                End If

            Else 'BD DEL SISTEMA
                ' Any other sTipoSistema takes the ConsultaR table that DevuelveDTS returns, and
                ' the loops below run on its rows.
                dtsRegistros = iCLSdevuelveDts.DevuelveDTS("", "", "").Tables("ConsultaR")
            End If

            Dim vtotal As Double = 0

            ' Each order row drives its own supply query. orden, tipodoc, folio and seriedoc
            ' identify the order, and folio and seriedoc are trimmed before they are quoted into
            ' the SQL.
            For i As Integer = 0 To dtsRegistros.Rows.Count - 1
                'CODIGOS DE LAS O.P.'
                Dim dtsInsumos, dtsProds As DataTable
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Supply rows are the order's planning rows with seccion up to 2. The left
                    ' join to procesos keeps rows that have no process. ident and serie from these
                    ' rows key the product queries below, and subgrupo chooses which product query
                    ' runs.
                    dtsInsumos = iCLSdevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,codigo,cidprodu01,proceso,procesos.nombre," & cclavesat & ", ident, serie,subgrupo", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 left JOIN procesos on planea_produccion.proceso=procesos.clave", "WHERE seccion<=2 and orden=" & dtsRegistros.Rows(i)("orden") & " AND tipodoc='" & dtsRegistros.Rows(i)("tipodoc") & "' AND folio='" & dtsRegistros.Rows(i)("folio").ToString.Trim & "' and seriedoc='" & dtsRegistros.Rows(i)("seriedoc").ToString.Trim & "'").Tables("Tabla")
                    If validaAnexo = True Then
                        dtsInsumos = iclsFuncionesTK.reporteAnexo20(dtsInsumos, "CodigosSAT", "ccodigop01", "cclavesat")
                    End If
                Else
                    ' CNOMBREPRODUCTO is aliased as cnombrep01, so the report rows read the supply
                    ' name under a single column name in both editions.
                    dtsInsumos = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO as cnombrep01,codigo,cidproducto,proceso,procesos.nombre," & cclavesat & ", ident, serie,subgrupo", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO left JOIN procesos on planea_produccion.proceso=procesos.clave", "WHERE seccion<=2 and orden=" & dtsRegistros.Rows(i)("orden") & " AND tipodoc='" & dtsRegistros.Rows(i)("tipodoc") & "' AND folio='" & dtsRegistros.Rows(i)("folio").ToString.Trim & "' and seriedoc='" & dtsRegistros.Rows(i)("seriedoc").ToString.Trim & "'").Tables("Tabla")
                    If validaAnexo = True Then
                        dtsInsumos = iclsFuncionesTK.reporteAnexo20(dtsInsumos, "CodigosSAT", "ccodigoproducto", "cclavesat")
                    End If
                End If
                For e As Integer = 0 To dtsInsumos.Rows.Count - 1 'insumos
                    'CODIGOS DE LAS O.P.'
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                        ' A subgrupo of 1 takes the products that are child rows of this supply in
                        ' planea_produccion (padre equals its ident). Any other value takes them
                        ' from planeaseries by identpp. Both join type 33 movements whose extra
                        ' text equals the built folio: orden 7, folio "B", tipodoc "OP" and series
                        ' "S" give "7B->OP_S". Both also require CIMPORTE03 to equal the supply's
                        ' serie.
                        If CDbl(dtsInsumos.Rows(e)("subgrupo").ToString.Trim) = 1 Then
                            dtsProds = iCLSdevuelveDts.DevuelveDTS( _
                                "DISTINCT IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio," & _
                                "ccodigop01,mgw10005.cnombrep01 as cnombreproducto,mgw10005.cidprodu01,'' as CFECHA,IIF(mgw10026.cdesplie01 = '', mgw10026.cabrevia01, mgw10026.cdesplie01) as cabrevia01,ccodigop01 as ccodigoproducto," & cclavesat & ",mgw10026.cclaveint,mgw10005.ccontrol01,mgw10005.cidunixml,seriedoc,'' as cobservamov, serie, '' as serieproducto, '' as loteproducto", _
                                "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad left join mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01)", _
                                "WHERE padre='" & dtsInsumos.Rows(e)("ident") & "' and mgw10010.CIMPORTE03 = " & dtsInsumos.Rows(e)("serie") & " AND orden=" & dtsRegistros.Rows(i)("orden") & " AND tipodoc='" & dtsRegistros.Rows(i)("tipodoc") & "' AND folio='" & dtsRegistros.Rows(i)("folio").ToString.Trim & "' and seccion<7 and Ciddocum02=33 and planea_produccion.SERIEDOC='" & dtsRegistros.Rows(i)("seriedoc").ToString.Trim & "'").Tables("Tabla")
                        Else
                            ' For the planeaseries source, the product and its unit come from the
                            ' planeaseries row rather than from the planning row, and the unit
                            ' join uses CIDUNIDADBASE.
                            dtsProds = iCLSdevuelveDts.DevuelveDTS( _
                                "distinct IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio, " & _
                                "CCODIGOP01, CNOMBREP01 as cnombreproducto, CIDPRODU01, '' as CFECHA, IIF(mgw10026.cdesplie01 = '', mgw10026.cabrevia01, mgw10026.cdesplie01) as cabrevia01, CCODIGOP01 as ccodigoproducto, " & cclavesat & ", CCLAVEINT, CCONTROL01, CIDUNIXML, SERIEDOC, '' as cobservamov, serie, '' as serieproducto, '' as loteproducto", _
                                "planea_produccion inner join planeaseries on planea_produccion.ident = planeaseries.identpp INNER JOIN mgw10005 ON planeaseries.idprodu01 = mgw10005.CIDPRODU01 inner join mgw10026 on mgw10005.CIDUNIDADBASE=mgw10026.CIDUNIDAD left JOIN mgw10010 ON " & _
                                "(IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.CTEXTOEX01)", _
                                "where identpp = " & dtsInsumos.Rows(e)("ident") & " and mgw10010.CIMPORTE03 = " & dtsInsumos.Rows(e)("serie") & " and planeaseries.padre = '" & dtsInsumos.Rows(e)("ident").ToString.Trim & "'").Tables("Tabla")
                        End If
                        If validaAnexo = True Then
                            ' When more than one product row comes back, rows with document type 2
                            ' and a nonzero folio get cclavesat replaced by the cclaveint of the
                            ' unit whose id is in cidunixml.
                            If dtsProds.Rows.Count > 1 Then
                                For j As Integer = 0 To dtsProds.Rows.Count - 1
                                    If dtsProds.Rows(j)("Ciddocum02") = CByte(2) And dtsProds.Rows(j)("folio") <> 0 Then
                                        dtsProds.Rows(j)("cclavesat") = iCLSdevuelveDts.DevuelveValor("cclaveint", "mgw10026", "where cidunidad = " & dtsProds.Rows(j)("cidunixml")).ToString()
                                    End If
                                Next
                            End If
                            ' Two passes run in order. The first uses "CodigosSAT" with the
                            ' product code, serie and cclavesat. The second uses "UMSAT" with
                            ' cclavesat and cclaveint. Each pass replaces dtsProds with the table
                            ' it returns.
                            dtsProds = iclsFuncionesTK.reporteAnexo20(dtsProds, "CodigosSAT", "ccodigop01", "serie", "cclavesat")
                            dtsProds = iclsFuncionesTK.reporteAnexo20(dtsProds, "UMSAT", "cclavesat", "cclaveint", "ccontrol01")
                        End If
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        ' This branch uses the same two product sources as AdminPAQ, with the
                        ' CIMPORTEEXTRA fields and CIDDOCUMENTODE. The subgrupo-1 query also
                        ' requires CIMPORTEEXTRA4 to equal the serie. It also requires ident to
                        ' equal the text after the first hyphen of CTEXTOEXTRA2, so "A-125"
                        ' matches ident 125.
                        If CDbl(dtsInsumos.Rows(e)("subgrupo").ToString.Trim) = 1 Then
                            dtsProds = iCLSdevuelveDts.DevuelveDTS( _
                                "DISTINCT CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ccodigoproducto,admProductos.cnombreproducto,admProductos.cidproducto as cidprodu01,'' as CFECHA,case when admUnidadesMedidaPeso.CDESPLIEGUE = '' then admUnidadesMedidaPeso.CABREVIATURA else admUnidadesMedidaPeso.CDESPLIEGUE end as cabrevia01,ccodigoproducto," & cclavesat & ",admUnidadesMedidaPeso.cclaveint,admProductos.ccontrolexistencia,admProductos.cidunixml,seriedoc,'' as cobservamov, serie, '' as serieproducto, '' as loteproducto", _
                                "planea_produccion inner join admproductos on planea_produccion.idprodu01=admproductos.cidproducto INNER JOIN admUnidadesMedidaPeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad left JOIN admMovimientos ON (/*planea_produccion.idprodu01=admMovimientos.cidproducto AND*/ CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1)", _
                                "WHERE padre='" & dtsInsumos.Rows(e)("ident") & "' and admMovimientos.CIMPORTEEXTRA3 = " & dtsInsumos.Rows(e)("serie") & " AND orden=" & dtsRegistros.Rows(i)("orden") & " AND tipodoc='" & dtsRegistros.Rows(i)("tipodoc") & "' AND folio='" & dtsRegistros.Rows(i)("folio").ToString.Trim & "' and seccion<7 and Ciddocumentode=33 and admMovimientos.CIMPORTEEXTRA4 = " & dtsInsumos.Rows(e)("serie") & " and planea_produccion.SERIEDOC='" & dtsRegistros.Rows(i)("seriedoc").ToString.Trim & _
                                "' and ident=SUBSTRING( admMovimientos.CTEXTOEXTRA2,PATINDEX('%-%',admMovimientos.CTEXTOEXTRA2)+1,LEN(admMovimientos.CTEXTOEXTRA2))").Tables("Tabla")
                        Else
                            ' The planeaseries source in this edition mirrors the AdminPAQ one,
                            ' with admProductos and admUnidadesMedidaPeso standing in for the MGW
                            ' tables.
                            dtsProds = iCLSdevuelveDts.DevuelveDTS( _
                                "distinct CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio, CCODIGOPRODUCTO, CNOMBREPRODUCTO, admProductos.CIDPRODUCTO as cidprodu01, '' as CFECHA, case when admUnidadesMedidaPeso.CDESPLIEGUE = '' then admUnidadesMedidaPeso.CABREVIATURA else admUnidadesMedidaPeso.CDESPLIEGUE end as cabrevia01, CCODIGOPRODUCTO, " & cclavesat & ", CCLAVEINT, CCONTROLEXISTENCIA, CIDUNIXML, SERIEDOC, '' as cobservamov, serie, '' as serieproducto, '' as loteproducto", _
                                "planea_produccion inner join planeaseries on planea_produccion.ident = planeaseries.identpp INNER JOIN admProductos ON planeaseries.idprodu01 = admProductos.cidProducto inner join admUnidadesMedidaPeso on admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.CIDUNIDAD left JOIN admMovimientos ON (CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1)", _
                                "where identpp = " & dtsInsumos.Rows(e)("ident") & " and admMovimientos.CIMPORTEEXTRA3 = " & dtsInsumos.Rows(e)("serie") & " and planeaseries.padre = '" & dtsInsumos.Rows(e)("ident").ToString.Trim & "'").Tables("Tabla")
                        End If
                        If validaAnexo = True Then
                            If dtsProds.Rows.Count > 1 Then
                                For j As Integer = 0 To dtsProds.Rows.Count - 1
                                    If dtsProds.Rows(j)("Ciddocumentode") = CByte(2) And dtsProds.Rows(j)("folio") <> 0 Then
                                        dtsProds.Rows(j)("cclavesat") = iCLSdevuelveDts.DevuelveValor("cclaveint", "admUnidadesMedidaPeso", "where cidunidad = " & dtsProds.Rows(j)("cidunixml")).ToString()
                                    End If
                                Next
                            End If
                            dtsProds = iclsFuncionesTK.reporteAnexo20(dtsProds, "CodigosSAT", "ccodigoproducto", "serie", "cclavesat")
                            ' The second pass here passes cobservamov as its last argument, where
                            ' AdminPAQ passes ccontrol01.
                            dtsProds = iclsFuncionesTK.reporteAnexo20(dtsProds, "UMSAT", "cclavesat", "cclaveint", "cobservamov")
                        End If
                    Else
                        dtsProds = iCLSdevuelveDts.DevuelveDTS("", "", "").Tables("ConsultaR")
                    End If
                    ' Each product row produces one report row. It is computed from consumption
                    ' (type 33 movements), returns (type 32 movements marked 'DEV'), a cost, and
                    ' an optional unit conversion factor. The string variables are reset for each
                    ' product because DevuelveValor returns text.
                    For f As Integer = 0 To dtsProds.Rows.Count - 1 'productos(subproducto)
                        Dim cConsumoP, cUnidadesCap, cUnidadesCapMul, cUnidadesCapMP, cConsumoD, cCostoH As String
                        cConsumoP = Nothing
                        cUnidadesCap = Nothing
                        cUnidadesCapMul = Nothing
                        cUnidadesCapMP = Nothing
                        cConsumoD = Nothing
                        Dim dtsUnidades As DataTable = New DataTable

                        Dim bSustMulti As Boolean = False

                        Dim dSumaCostoUnitario As Double = 0
                        Dim dSumaInsumo As Double = 0


                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Substitutes are products listed in sustitucionmulti as idprodh for
                            ' this product's id (idprodp). They must have type 33 movements on the
                            ' same folio text with the supply's serie in the fourth extra amount.
                            dtsUnidades = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOP01, p.CCODIGOP01 as ccodigoproducto, p.CNOMBREP01, p.CIDPRODU01, m.CUNIDADE02, IIF(um.cdesplie01 = '', um.cabrevia01, um.cdesplie01) as cdesplie01", "sustitucionmulti sm inner join MGW10005 p on sm.idprodh = p.CIDPRODU01 inner join MGW10010 m on m.CIDPRODU01 = p.CIDPRODU01 inner join MGW10026 um on p.cidunida01=um.cidunidad", "where m.CTEXTOEX01 = '" & dtsProds.Rows(f)("folio").ToString.Trim & "' and sm.idprodp = " & dtsProds.Rows(f)("cidprodu01") & " and m.ciddocum02=33 and m.cimporte04=" & dtsInsumos.Rows(e)("serie")).Tables("Tabla")
                        Else
                            dtsUnidades = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOPRODUCTO, p.CCODIGOPRODUCTO as ccodigop01, p.CNOMBREPRODUCTO as cnombrep01, p.CIDPRODUCTO as cidprodu01, m.CUNIDADESCAPTURADAS, case when um.CDESPLIEGUE = '' then um.CABREVIATURA else um.CDESPLIEGUE end as cdesplie01", "sustitucionmulti sm inner join admProductos p on sm.idprodh = p.CIDPRODUCTO inner join admMovimientos m on m.CIDPRODUCTO = p.CIDPRODUCTO inner join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD", "where m.CTEXTOEXTRA1 = '" & dtsProds.Rows(f)("folio").ToString.Trim & "' and sm.idprodp = " & dtsProds.Rows(f)("cidprodu01") & " and m.Ciddocumentode=33 and m.CIMPORTEEXTRA4=" & dtsInsumos.Rows(e)("serie")).Tables("Tabla")
                        End If

                        ' When substitutes exist, consumption and returns are summed over all
                        ' substitutes instead of the product itself. The product row later
                        ' receives their summed cost.
                        If dtsUnidades.Rows.Count > 0 Then
                            bSustMulti = True

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Consumption sums CUNIDADES of type 33 movements that carry the
                                ' folio text and the supply serie. Returns sum type 32 movements
                                ' with 'DEV' in the second extra text, without the serie filter.
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND ciddocum02=33 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & dtsProds.Rows(f)("cidprodu01") & ") AND CIMPORTE04 =" & dtsInsumos.Rows(e)("serie")).Trim
                                cUnidadesCapMul = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND ciddocum02=32 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & dtsProds.Rows(f)("cidprodu01") & ") and ctextoex02='DEV'").Trim()
                            Else
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND CIDDOCUMENTODE=33 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & dtsProds.Rows(f)("cidprodu01") & ") AND CIMPORTEEXTRA4 =" & dtsInsumos.Rows(e)("serie")).Trim
                                cUnidadesCapMul = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND ciddocumentode=32 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & dtsProds.Rows(f)("cidprodu01") & ") and CTEXTOEXTRA2='DEV'").Trim()
                            End If
                        Else
                            bSustMulti = False

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Without substitutes, the product's own movements are summed,
                                ' also narrowed by its serie in CIMPORTE03. For example, issues of
                                ' 10 and 5 with one return of 3 give cConsumoP "15" and
                                ' cUnidadesCapMul "3".
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTE03 = " & dtsProds.Rows(f)("serie") & " AND cidprodu01=" & dtsProds.Rows(f)("cidprodu01") & " AND ciddocum02=33 and cimporte04=" & dtsInsumos.Rows(e)("serie")).Trim
                                cUnidadesCapMul = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTE03 = " & dtsProds.Rows(f)("serie") & " AND cidprodu01=" & dtsProds.Rows(f)("cidprodu01") & " AND ciddocum02=32 and ctextoex02='DEV'").Trim()
                            Else
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtsProds.Rows(f)("serie") & " AND CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01") & " AND ciddocumentode=33 AND CIMPORTEEXTRA4 =" & dtsInsumos.Rows(e)("serie")).Trim
                                cUnidadesCapMul = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtsProds.Rows(f)("serie") & " AND CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01") & " AND ciddocumentode=32 and CTEXTOEXTRA2='DEV'").Trim()
                            End If
                        End If

                        ' DevuelveValor results are text. "NULL" or an empty result becomes "0",
                        ' so the CDbl calls below always receive a number.
                        If cConsumoP = "NULL" Or cConsumoP = "" Then
                            cConsumoP = "0"
                        End If
                        If cUnidadesCapMul = "NULL" Or cUnidadesCapMul = "" Then
                            cUnidadesCapMul = "0"
                        End If

                        cCostoH = Nothing
                        ' Today's date bounds the historical cost lookups, which are limited to
                        ' warehouse 0 and ordered newest first. AdminPAQ writes the date as an
                        ' unquoted braced literal, and Comercial writes it as a quoted yyyyMMdd
                        ' string.
                        Dim tpoLoc As DateTime = Now()
                        Dim fechaLoc As Date = tpoLoc.Date

                        ' One cost source applies, chosen by the first checked cost radio button
                        ' in this order. If none is checked, cCostoH stays Nothing, and the check
                        ' below turns it into "0" because VB compares Nothing as equal to "".
                        If rdbEstandar.Checked = True Then 'consultamos de la materia prima si es costo estandar
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim()).Trim()
                            Else
                                cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim()).Trim()
                            End If
                        ElseIf rdbPromedio.Checked = True Then 'consultamos el costo promedio.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                cCostoH = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaLoc.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc").Trim()
                            Else
                                cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaLoc.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc").Trim()
                            End If
                        ElseIf rdbUltimoCosto.Checked = True Then 'consultamos ultimo costo
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                cCostoH = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaLoc.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc").Trim()
                            Else
                                cCostoH = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaLoc.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc").Trim()
                            End If
                        ElseIf rdbCostoSistema.Checked = True Then 'consultamos el sistema

                            Dim pRuta As String = dtsProds.Rows(f)("cclaveint").ToString.Trim()
                            Dim nSubCadena As String = dtsProds.Rows(f)("cidprodu01").ToString.Trim()
                            Dim pSerie As String = dtsProds.Rows(f)("serie").ToString.Trim()

                            ' dCostoDir receives cclaveint, the product id and the serie as
                            ' strings. Str puts a leading space before non-negative values, and
                            ' CDbl ignores that space later.
                            cCostoH = Str(dCostoDir(pRuta, nSubCadena, pSerie))
                        ElseIf rdbCostoMovimiento.Checked = True Then 'costos de la salida
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' The movement method yields a total rather than a unit cost:
                                ' units times captured cost, summed over the type 33 movements of
                                ' this folio, serie and product. The report layout below places it
                                ' accordingly.
                                cCostoH = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES * ccostoca01),4)", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTE03 = " & dtsProds.Rows(f)("serie") & " AND cidprodu01=" & dtsProds.Rows(f)("cidprodu01") & " AND ciddocum02=33")
                            Else
                                cCostoH = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' and CIMPORTEEXTRA3 = " & dtsProds.Rows(f)("serie") & " AND CIDPRODUCTO=" & dtsProds.Rows(f)("cidprodu01") & " AND CIDDOCUMENTODE=33")
                            End If
                        End If

                        If cCostoH = "NULL" Or cCostoH = "" Then
                            cCostoH = "0"
                        End If

                        ' The conversion factor is looked up by product code in unidad_conversion.
                        ' Only a "NULL" result skips the conversion, which leaves the converted
                        ' values at "0".
                        Dim cCantidadCap As String = iCLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & dtsProds.Rows(f)("ccodigoproducto") & "'")
                        cConsumoD = "0"
                        cUnidadesCap = "0"
                        cUnidadesCapMP = "0"
                        Dim dCantFaltante As Double = 0
                        Dim dCostoUnitario As Double = 0

                        If cCantidadCap <> "NULL" Then
                            ' Each converted value is rounded to iDecimalesUnidades by
                            ' FormatNumber and stored back through a Double. With factconv 2:
                            ' cConsumoP 15 gives cUnidadesCap 7.5, cCostoH 4 gives cConsumoD 8,
                            ' cUnidadesCapMul 3 gives cUnidadesCapMP 1.5, and dCantFaltante
                            ' becomes 7.5 − 1.5 = 6.
                            Dim cUnidadesIdeales As Double = FormatNumber(CDbl(cConsumoP) / CDbl(cCantidadCap), iDecimalesUnidades, , , )
                            cUnidadesCap = cUnidadesIdeales

                            cUnidadesIdeales = FormatNumber(CDbl(cCostoH) * CDbl(cCantidadCap), iDecimalesUnidades, , , )
                            cConsumoD = cUnidadesIdeales
                            cUnidadesIdeales = FormatNumber(CDbl(cUnidadesCapMul) / CDbl(cCantidadCap), iDecimalesUnidades, , , )
                            cUnidadesCapMP = cUnidadesIdeales

                            dCantFaltante = CDbl(cUnidadesCap) - CDbl(cUnidadesCapMP)
                            bTipoAlte = 0
                        End If

                        ' The net quantity is consumption minus returns, 15 − 3 = 12 in the
                        ' example, whether or not a conversion factor exists.
                        Dim dCantIdeal As Double = CDbl(cConsumoP) - CDbl(cUnidadesCapMul)

                        ' Unit cost is cCostoH divided by the net quantity. A movement total of 36
                        ' over 12 units gives 3. When both are zero, the unit cost is 0.
                        If CDbl(cCostoH) = 0 And dCantIdeal = 0 Then
                            dCostoUnitario = 0
                        Else
                            dCostoUnitario = FormatNumber((CDbl(cCostoH) / dCantIdeal), iDecimalesUnidades, , , )
                        End If

                        ' Both layouts fill 22 cells, with unit cost in the sixteenth and total
                        ' cost in the eighteenth. The movement method shows dCostoUnitario and its
                        ' total cCostoH. The other methods show cCostoH as the unit cost and
                        ' compute the total as dCantIdeal times cCostoH, e.g. 12 × 4 = 48.
                        If rdbCostoMovimiento.Checked = True Then
                            Me.dgvReporte.Rows.Add(dtsInsumos.Rows(e)("ident"), dtsInsumos.Rows(e)("serie"), dtsProds.Rows(f)("folio"), dtsProds.Rows(f)("ccodigoproducto"), dtsProds.Rows(f)("cnombreproducto"), dtsProds.Rows(f)("cabrevia01"), dtsInsumos.Rows(e)("codigo"), _
                                                   dtsInsumos.Rows(e)("cnombrep01"), FormatNumber(cConsumoP, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCap, iDecimalesUnidades, , , ), _
                                                   FormatNumber(cUnidadesCapMul, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCapMP, iDecimalesUnidades, , , ), FormatNumber(dCantIdeal, iDecimalesUnidades, , , ), FormatNumber(dCantFaltante, iDecimalesUnidades, , , ), _
                                                   dtsProds.Rows(f)("cclavesat"), FormatNumber(dCostoUnitario, iDecimalesUnidades, , , ), FormatNumber(cConsumoD, iDecimalesUnidades, , , ), FormatNumber(cCostoH, iDecimalesUnidades, , , ), _
                                                   FormatNumber(dCantFaltante * CDbl(cConsumoD), iDecimalesUnidades, , , ), _
                                                   dtsProds.Rows(f)("serieproducto").ToString.Trim, dtsProds.Rows(f)("loteproducto").ToString.Trim, dtsProds.Rows(f)("cobservamov").ToString.Trim)
                        Else
                            Me.dgvReporte.Rows.Add(dtsInsumos.Rows(e)("ident"), dtsInsumos.Rows(e)("serie"), dtsProds.Rows(f)("folio"), dtsProds.Rows(f)("ccodigoproducto"), dtsProds.Rows(f)("cnombreproducto"), dtsProds.Rows(f)("cabrevia01"), dtsInsumos.Rows(e)("codigo"), _
                                                    dtsInsumos.Rows(e)("cnombrep01"), FormatNumber(cConsumoP, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCap, iDecimalesUnidades, , , ), _
                                                    FormatNumber(cUnidadesCapMul, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCapMP, iDecimalesUnidades, , , ), FormatNumber(dCantIdeal, iDecimalesUnidades, , , ), FormatNumber(dCantFaltante, iDecimalesUnidades, , , ), _
                                                    dtsProds.Rows(f)("cclavesat"), FormatNumber(cCostoH, iDecimalesUnidades, , , ), FormatNumber(cConsumoD, iDecimalesUnidades, , , ), _
                                                    FormatNumber(dCantIdeal * CDbl(cCostoH), iDecimalesUnidades, , , ), FormatNumber(dCantFaltante * CDbl(cConsumoD), iDecimalesUnidades, , , ), _
                                                    dtsProds.Rows(f)("serieproducto").ToString.Trim, dtsProds.Rows(f)("loteproducto").ToString.Trim, dtsProds.Rows(f)("cobservamov").ToString.Trim)
                        End If

                        ' The index of the product row just added lets the substitute loop write
                        ' totals back into that row after its own rows are appended.
                        Dim iRowPadre As Integer = dgvReporte.Rows.Count - 1

                        Dim dInsumoEquivalencia As Double = 0

                        ' Each substitute repeats the cost lookup and the consumption sum for its
                        ' own cidprodu01, then adds a row under the product row with empty first
                        ' two cells.
                        For s As Integer = 0 To dtsUnidades.Rows.Count - 1

                            If rdbEstandar.Checked = True Then 'consultamos de la materia prima si es costo estandar
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim()).Trim()
                                Else
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim()).Trim()
                                End If
                            ElseIf rdbPromedio.Checked = True Then 'consultamos el costo promedio.
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaLoc.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc").Trim()
                                Else
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaLoc.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc").Trim()
                                End If
                            ElseIf rdbUltimoCosto.Checked = True Then 'consultamos ultimo costo
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then 'BD DEL LORLEREL I ADMINPAQ
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaLoc.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc").Trim()
                                Else
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dtsUnidades.Rows(s)("cidprodu01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaLoc.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc").Trim()
                                End If
                            ElseIf rdbCostoSistema.Checked = True Then 'consultamos el sistema

                                ' System cost for a substitute passes its product code, not
                                ' cclaveint, as the first argument.
                                Dim pRuta As String = dtsUnidades.Rows(s)("ccodigoproducto").ToString.Trim()
                                Dim nSubCadena As String = dtsUnidades.Rows(s)("cidprodu01").ToString.Trim()
                                Dim pSerie As String = ""

                                cCostoH = Str(dCostoDir(pRuta, nSubCadena, pSerie))
                            ElseIf rdbCostoMovimiento.Checked = True Then 'costos de la salida
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' Movement costs for substitutes are filtered by folio and
                                    ' product only, not by serie.
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES * ccostoca01),4)", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND cidprodu01=" & dtsUnidades.Rows(s)("cidprodu01") & " AND ciddocum02=33")
                                Else
                                    cCostoH = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES * CCOSTOCAPTURADO)", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND CIDPRODUCTO=" & dtsUnidades.Rows(s)("cidprodu01") & " AND CIDDOCUMENTODE=33")
                                End If
                            End If

                            If cCostoH = "NULL" Or cCostoH = "" Then
                                cCostoH = "0"
                            End If


                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Consumption here is the substitute's own type 33 quantity for
                                ' the supply serie, replacing the combined sum used for the
                                ' product row.
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND cidprodu01=" & dtsUnidades.Rows(s)("cidprodu01") & " AND ciddocum02=33 AND CIMPORTE04 =" & dtsInsumos.Rows(e)("serie")).Trim
                            Else
                                cConsumoP = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtsProds.Rows(f)("folio").ToString.Trim & "' AND CIDPRODUCTO=" & dtsUnidades.Rows(s)("cidprodu01") & " AND CIDDOCUMENTODE=33 AND CIMPORTEEXTRA4 =" & dtsInsumos.Rows(e)("serie")).Trim
                            End If

                            If cConsumoP = "NULL" Or cConsumoP = "" Then
                                cConsumoP = "0"
                            End If

                            ' The net quantity subtracts the returns summed across all substitutes
                            ' of the parent, not this substitute's own returns.
                            dCantIdeal = CDbl(cConsumoP) - CDbl(cUnidadesCapMul)

                            If CDbl(cCostoH) = 0 And dCantIdeal = 0 Then
                                dCostoUnitario = 0
                            Else
                                dCostoUnitario = FormatNumber((CDbl(cCostoH) / dCantIdeal), iDecimalesUnidades, , , )
                            End If

                            ' The factor comes from the unidad_conversion row of the parent
                            ' product (idprodp), found through the substitute's code. The extra
                            ' "I" argument is handled inside DevuelveValor.
                            Dim dFactorEquivalencia As Double
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dFactorEquivalencia = iCLSdevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join mgw10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "where M05.CCODIGOP01='" & dtsUnidades.Rows(s)("ccodigop01") & "'", "I")
                            Else
                                dFactorEquivalencia = iCLSdevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "where M05.CCODIGOPRODUCTO='" & dtsUnidades.Rows(s)("ccodigoproducto") & "'", "I")
                            End If

                            ' Nothing for a Double is 0, so the conversion runs only for a
                            ' positive factor. Otherwise cUnidadesCap, cConsumoD, cUnidadesCapMP
                            ' and dCantFaltante keep the values last set for the product row or an
                            ' earlier substitute.
                            If dFactorEquivalencia > Nothing Then

                                Dim dUnidadesEquiv As Double = FormatNumber(CDbl(cConsumoP) / dFactorEquivalencia, iDecimalesUnidades, , , )
                                cUnidadesCap = dUnidadesEquiv

                                dUnidadesEquiv = FormatNumber(CDbl(cCostoH) * dFactorEquivalencia, iDecimalesUnidades, , , )
                                cConsumoD = dUnidadesEquiv
                                dUnidadesEquiv = FormatNumber(CDbl(cUnidadesCapMul) / dFactorEquivalencia, iDecimalesUnidades, , , )
                                cUnidadesCapMP = dUnidadesEquiv

                                dCantFaltante = CDbl(cUnidadesCap) - CDbl(cUnidadesCapMP)
                            End If

                            ' A substitute row puts the substitute's code and name in the third
                            ' and fourth cells. Its unit display goes in the fifteenth cell, where
                            ' product rows hold cclavesat. The last four cells are empty.
                            dgvReporte.Rows.Add("", "", dtsUnidades.Rows(s)("ccodigop01"), dtsUnidades.Rows(s)("cnombrep01"), dtsProds.Rows(f)("cnombreproducto"), dtsProds.Rows(f)("cabrevia01"), "", "", FormatNumber(cConsumoP, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCap, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCapMul, iDecimalesUnidades, , , ), FormatNumber(cUnidadesCapMP, iDecimalesUnidades, , , ), FormatNumber(dCantIdeal, iDecimalesUnidades, , , ), FormatNumber(dCantFaltante, iDecimalesUnidades, , , ), _
                            dtsUnidades.Rows(s)("cdesplie01"), FormatNumber(dCostoUnitario, iDecimalesUnidades, , , ), FormatNumber(cConsumoD, iDecimalesUnidades, , , ), FormatNumber(cCostoH, iDecimalesUnidades, , , ), "", "", "", "")

                            dSumaCostoUnitario += dCostoUnitario
                            ' Only cCostoH is rolled up into dSumaInsumo. In movement mode,
                            ' cCostoH is each substitute's total cost.
                            dSumaInsumo += CDbl(cCostoH)
                        Next
                        ' For example, substitutes costing 20 and 28 with a product-row C09 of 12
                        ' set C16 to 4 and C18 to 48. These overwrite the values written when the
                        ' product row was added.
                        If bSustMulti = True Then
                            Dim dCantPadre As Double = CDbl(dgvReporte.Rows(iRowPadre).Cells("C09").Value)
                            dgvReporte.Rows(iRowPadre).Cells("C16").Value = FormatNumber(dSumaInsumo / dCantPadre, iDecimalesUnidades, , , )
                            dgvReporte.Rows(iRowPadre).Cells("C18").Value = FormatNumber(dSumaInsumo, iDecimalesUnidades, , , )
                        End If
                    Next
                Next
            Next

            ' The five columns are hidden once any product in the run had a conversion factor.
            ' This method never makes them visible again.
            If bTipoAlte = 0 Then
                C10.Visible = False
                C12.Visible = False
                C14.Visible = False
                C17.Visible = False
                C19.Visible = False
            End If
        Catch ex As Exception
            ' Any failure ends the whole report with the exception message. Rows already added
            ' stay in dgvReporte.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
#End Region

End Class
End Namespace
