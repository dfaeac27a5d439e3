' Builds the shortage report in dgvReporte. For each planned production order that matches the
' caller's condition, it walks the order's section rows and then each component under them. For
' every component it appends one grid row that compares the planned quantity with quantities
' recorded in the movement tables, priced by whichever cost radio button is checked. Most queries
' come in two forms chosen by OdbConnection.sTipoSistema: one for the AdminPAQ tables (mgw10005,
' mgw10010, IIF) and one for the adm* tables (CASE). Components that appear as idprodp in
' sustitucionmulti are counted and priced from their substitute products instead of from
' themselves.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports Microsoft.Office.Interop


Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ' Ends the Excel processes left open by a previous export before a new one starts.
    Private Sub MatarProcesosExcel()
        ' Matches by process name only, so it ends every running process named EXCEL, not just the
        ' ones this form started.
        For Each proceso As Process In Process.GetProcessesByName("EXCEL")
            ' Kill is called without waiting for exit, so the process may still be shutting down
            ' when the loop moves on.
            proceso.Kill()
        Next
    End Sub

    ''' <summary>
    ''' Appends rows to dgvReporte and does not clear the grid itself. sCondicion must already hold
    ''' a WHERE clause, because further predicates are appended to it with a leading " and".
    ''' </summary>
    Private Sub rptFaltantes(ByVal sCondicion As String, ByVal stipoCosto As String)
        ' Runs before any query, so the Excel cleanup happens even if the report later stops early
        ' on the length check or an exception.
        MatarProcesosExcel()
        ' Counts top-level orders fully processed. The Catch shows it next to the error text, so
        ' the user can tell how far the report got.
        Dim cont As Integer = 0
        Try
            Dim Dts As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The folioop expression builds an order key of the form
                ' "<orden><folio>-><tipodoc>", with "_<seriedoc>" added when seriedoc is not
                ' empty. For example, orden 12, folio "A1", tipodoc "OP" and seriedoc "X" give
                ' "12A1->OP_X". STR pads the number to a fixed width, and the outer LTRIM/RTRIM
                ' remove that padding.
                Dim sCampos As String = "orden,tipodoc,proceso,procesos.nombre,codigo,folio,ccodigop01,mgw10005.cnombrep01,seriedoc,IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folioop"
                Dim sTablas As String = "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01"
                ' padre='0' keeps only top-level planning rows; their components are fetched
                ' further down. order by orden makes the grid follow order number.
                sCondicion &= " and padre='0' order by orden"
                ' This concatenation is never executed; it only measures the combined size of the
                ' three parts before the query is sent.
                Dim SQL As String = sCampos & sTablas & sCondicion
                ' The limit applies only to the AdminPAQ branch. Above 3000 characters the method
                ' warns and returns before adding any rows.
                If SQL.Length > 3000 Then
                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' DevuelveDTS takes the field list, the table list and the condition separately,
                ' and only the first table of the returned set is used.
                Dts = iCLSdevuelveDts.DevuelveDTS(sCampos, sTablas, sCondicion).Tables(0)
            Else
                ' Same shape as the AdminPAQ query, but against admproductos. The CASE also treats
                ' a NULL seriedoc like an empty one, so both produce the key without the
                ' "_<seriedoc>" suffix.
                Dts = iCLSdevuelveDts.DevuelveDTS("orden,tipodoc,proceso,procesos.nombre,codigo,folio,ccodigoproducto,cnombreproducto,seriedoc, CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) " _
                   & "ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folioop", "planea_produccion INNER JOIN procesos on planea_produccion.proceso=procesos.clave INNER JOIN admproductos on planea_produccion.idprodu01=admproductos.cidproducto", _
                sCondicion & " and padre='0' order by orden").Tables(0)
            End If

            Dim CostoTotal As Double = 0.0
            ' One pass per top-level order. Everything below is keyed by this row's orden,
            ' tipodoc, folio and seriedoc.
            For c As Integer = 0 To Dts.Rows.Count - 1
                Dim dtnr As DataTable

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Fetches the section rows (seccion<=2) of the same order, ordered by sufijo.
                    ' Each row supplies ident, serie, cidprodu01 and seccion, which the component
                    ' queries below filter on.
                    dtnr = iCLSdevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,codigo,cidprodu01,proceso,procesos.nombre, ident, serie, seccion", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 left JOIN procesos on planea_produccion.proceso=procesos.clave", "WHERE seccion<=2 and orden=" & Dts(c).Item("ORDEN") & " AND tipodoc='" & Dts(c).Item("TIPODOC") & "' AND folio='" & Dts(c).Item("folio").ToString.Trim & "' and seriedoc='" & Dts(c).Item("seriedoc").ToString.Trim & "' order by sufijo").Tables(0)
                Else
                    ' Same lookup for the adm* tables, with cidproducto aliased to cidprodu01 so
                    ' later code can read one column name. This form has no ORDER BY, so row order
                    ' comes from the database.
                    dtnr = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,codigo,cidproducto as cidprodu01,proceso,procesos.nombre, ident, serie, seccion", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO left JOIN procesos on planea_produccion.proceso=procesos.clave", "WHERE seccion<=2 and orden=" & Dts(c).Item("orden") & " AND tipodoc='" & Dts(c).Item("tipodoc") & "' AND folio='" & Dts(c).Item("folio").ToString.Trim & "' and seriedoc='" & Dts(c).Item("seriedoc").ToString.Trim & "'").Tables(0)
                End If

                ' One pass per section row. Its seccion value decides whether components come from
                ' planea_produccion or from planeaseries.
                For c1 As Integer = 0 To dtnr.Rows.Count - 1
                    Dim dt As DataTable
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The trimmed text is compared with the number 1, so VB compares it
                        ' numerically: "1" matches, and a non-numeric value raises an error that
                        ' the outer Catch reports. Section 1 reads children from planea_produccion
                        ' by padre, and any other section reads them from planeaseries.
                        If dtnr(c1).Item("seccion").ToString.Trim = 1 Then
                            ' The left join to mgw10010 adds no selected columns, so extra
                            ' matching movement rows could only repeat identical rows; DISTINCT
                            ' collapses them. Rows of process 'MA-3' and sections of 7 or more are
                            ' excluded.
                            dt = iCLSdevuelveDts.DevuelveDTS("distinct IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod,ccodigop01,ccodigop01 as ccodigoproducto,planea_produccion.orden,mgw10005.cnombrep01,cantidad,cabrevia01 as cabreviatura,mgw10005.cidprodu01 as cidproducto,seriedoc,'' as cobserva01, serie, reservado",
                            "planea_produccion left join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01 left JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad left join mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01) and mgw10010.CIMPORTE03 = " & dtnr(c1).Item("ident") & " and mgw10010.ciddocum02=33", "WHERE padre='" & dtnr(c1).Item("cidprodu01") & "' AND orden=" & Dts(c).Item("orden") & " AND tipodoc='" & Dts(c).Item("tipodoc") & "' AND folio='" & Dts(c).Item("folio").ToString.Trim & "' and seccion<7 and seriedoc='" & Dts(c).Item("seriedoc").ToString.Trim & "' and planea_produccion.proceso <> 'MA-3'").Tables(0)
                        Else
                            ' Components come from planeaseries rows whose identpp equals the
                            ' section row's ident. Quantity is read from planeaseries rather than
                            ' planea_produccion, and the movement join matches CIMPORTE03 against
                            ' the section row's serie.
                            dt = iCLSdevuelveDts.DevuelveDTS("distinct IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod,CCODIGOP01,CCODIGOP01 as ccodigoproducto,planea_produccion.orden,mgw10005.CNOMBREP01,planeaseries.cantidad,cabrevia01 as cabreviatura,mgw10005.cidprodu01 as cidproducto,seriedoc,'' as cobservamov, serie, reservado",
                            "planea_produccion left join planeaseries on planea_produccion.ident = planeaseries.identpp left JOIN mgw10005 ON planeaseries.idprodu01 = mgw10005.CIDPRODU01 left join mgw10026 on mgw10005.CIDUNIDADBASE=mgw10026.CIDUNIDAD left JOIN mgw10010 ON (IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01) and mgw10010.CIMPORTE03 = " & dtnr(c1).Item("serie") & " and mgw10010.ciddocum02=33", _
                            "where planeaseries.identpp = " & dtnr(c1).Item("ident") & " and planeaseries.padre = '" & dtnr(c1).Item("cidprodu01") & "' and planeaseries.seccion<7 and planea_produccion.proceso <> 'MA-3'").Tables(0)
                        End If
                    Else
                        If dtnr(c1).Item("seccion").ToString.Trim = 1 Then
                            ' adm* form of the section-1 query. Here the admMovimientos join also
                            ' requires ident to equal the text after the first "-" in
                            ' CTEXTOEXTRA2, extracted with PATINDEX and SUBSTRING. The joined
                            ' movement columns are still not selected, so DISTINCT again removes
                            ' repeats.
                            dt = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) " _
                            & "ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,ccodigoproducto,ccodigoproducto as CCODIGOP01,planea_produccion.orden,admproductos.cnombreproducto,cantidad,cabreviatura,admproductos.cidproducto,seriedoc,'' as cobservamov, serie, reservado", "planea_produccion left join admproductos on planea_produccion.idprodu01=admproductos.cidproducto " _
                            & "left JOIN admunidadesmedidapeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad " _
                            & "left JOIN admMovimientos ON (/*planea_produccion.idprodu01=admMovimientos.cidproducto AND*/ CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) " _
                            & "ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1) and admMovimientos.CIMPORTEEXTRA3 = " & dtnr(c1).Item("ident") & " and admMovimientos.Ciddocumentode=33 and ident=SUBSTRING( admMovimientos.CTEXTOEXTRA2,PATINDEX('%-%',admMovimientos.CTEXTOEXTRA2)+1,LEN(admMovimientos.CTEXTOEXTRA2))",
                            "WHERE padre='" & dtnr(c1).Item("cidprodu01") & "' AND orden=" & Dts(c).Item("orden") & " AND tipodoc='" & Dts(c).Item("tipodoc") & "' AND folio='" & Dts(c).Item("folio").ToString.Trim & "' and seccion<7 and /*admMovimientos.CIMPORTEEXTRA4 = " & dtnr(c1).Item("ident") & " and*/ seriedoc='" & Dts(c).Item("seriedoc").ToString.Trim & "' and planea_produccion.proceso <> 'MA-3'").Tables(0)
                        Else
                            ' adm* form of the planeaseries query. Unlike the AdminPAQ form, it
                            ' matches CIMPORTEEXTRA3 against the section row's product id rather
                            ' than its serie.
                            dt = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) " _
                            & "ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,ccodigoproducto,ccodigoproducto as CCODIGOP01,planea_produccion.orden,admproductos.cnombreproducto,planeaseries.cantidad,cabreviatura,admproductos.cidproducto,seriedoc,'' as cobservamov, serie, reservado",
                            "planea_produccion left join planeaseries on planea_produccion.ident = planeaseries.identpp left JOIN admProductos ON planeaseries.idprodu01 = admProductos.cidProducto left join admUnidadesMedidaPeso on admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.CIDUNIDAD left JOIN admMovimientos ON (CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) " _
                    & "ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1) and admMovimientos.CIMPORTEEXTRA3 = " & dtnr(c1).Item("cidprodu01") & " and admMovimientos.Ciddocumentode=33",
                            "where planeaseries.identpp = " & dtnr(c1).Item("ident") & " and planeaseries.padre = '" & dtnr(c1).Item("cidprodu01") & "' and planeaseries.seccion<7 and planea_produccion.proceso <> 'MA-3'").Tables(0)
                        End If

                    End If
                    ' One pass per component, producing exactly one grid row. Every value below is
                    ' recomputed per component and starts from its default here.
                    For c2 As Integer = 0 To dt.Rows.Count - 1

                        ' Stays Nothing if no cost option is checked. The Nothing-versus-"" test
                        ' further down then turns it into "0", because VB string comparison treats
                        ' Nothing as equal to "".
                        Dim ccosto As String = Nothing
                        ' Today's date, used as the upper bound when the historical-cost options
                        ' look up a cost.
                        Dim Fecha As Date = Now.Date
                        Dim DtProd As New DataTable
                        Dim Valores As Double

                        ' Set only when the component has substitutes; it selects which of the two
                        ' grid-row forms is written.
                        Dim esf As Boolean = False

                        Dim sustitucion As String = ""
                        Dim sustitucion1 As String = ""
                        ' totsus and cont1 accumulate the substitute costs and their count, and
                        ' their quotient becomes the component's cost.
                        Dim totsus As Double = 0.0
                        Dim cont1 As Integer = 0


                        If rdbEstandar.Checked Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Standard cost is read straight from the product row, so it does
                                ' not depend on the date.
                                ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim, "S").Trim
                            Else
                                ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim, "S").Trim
                            End If

                        ElseIf rdbPromedio.Checked Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Takes the historical cost from the warehouse-0 rows dated on or
                                ' before today, newest first. The AdminPAQ branch writes the date
                                ' as a braced literal, and the other branch as a quoted yyyyMMdd
                                ' string.
                                ccosto = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & Fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                            Else
                                ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & Fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                            End If

                        ElseIf rdbUltimoCosto.Checked Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ccosto = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & Fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                            Else
                                ccosto = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & Fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                            End If

                        ElseIf rdbCostoSistema.Checked Then 'Sistema
                            Dim codigo As String = dt(c2).Item("ccodigoproducto").ToString.Trim
                            Dim id As String = dt(c2).Item("cidproducto").ToString.Trim
                            Dim iddep As String = ""
                            ' dCostoDir returns a number, and Str turns it into the text form that
                            ' ccosto holds; Str puts a leading space before non-negative values.
                            ' iddep is passed empty.
                            ccosto = Str(dCostoDir(codigo, id, iddep))

                        ElseIf rdbCostoMovimiento.Checked Then 'Movimiento
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Units are filtered by CIMPORTE03 equal to the section row's
                                ' serie, while the cost below is filtered by its ident.
                                Dim Unidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("serie") & " AND cidprodu01=" & dt(c2).Item("CIDPRODUCTO") & " AND ciddocum02=33", "S")
                                Dim Costo As String = iCLSdevuelveDts.DevuelveValor("round(ccostoca01," & OdbConnection.iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("ident") & " AND cidprodu01=" & dt(c2).Item("CIDPRODUCTO") & " AND ciddocum02=33", "S")
                                If Unidades = "" Or Unidades = "NULL" Then
                                    Unidades = "0"
                                End If
                                If Costo = "" Or Costo = "NULL" Then
                                    Costo = 0
                                End If
                                ' The strings are converted to Double. With non-zero units the
                                ' result equals the cost: 5 × 12.5 / 5 = 12.5. With units at "0"
                                ' the expression is 0/0, which in Double arithmetic gives NaN
                                ' instead of raising an error.
                                ccosto = Unidades * Costo / Unidades
                            Else
                                ' A weighted average computed in SQL: 2 units at 10 and 3 units at
                                ' 20 give (20 + 60) / 5 = 16, rounded to
                                ' OdbConnection.iDecimalesUnidades decimals.
                                ccosto = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)," & OdbConnection.iDecimalesUnidades & ")", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTEEXTRA3 = " & dtnr(c1).Item("ident") & " AND CIDPRODUCTO=" & dt(c2).Item("CIDPRODUCTO") & " AND CIDDOCUMENTODE=33", "S")
                            End If

                        End If
                        ' Collapses every "no value" result into "0" so later arithmetic on ccosto
                        ' can convert it.
                        If ccosto = "NULL" Or ccosto = "" Or ccosto = "NeuN" Then
                            ccosto = "0"
                        End If

                        Dim UnidadesCapturadas As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Units already recorded against this component for this order key.
                            ' The AdminPAQ form matches CIMPORTE03 to the section row's ident and
                            ' CIMPORTE04 to its serie; the other form uses the product id and
                            ' ident instead.
                            UnidadesCapturadas = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("ident") & " AND cidprodu01=" & dt(c2).Item("CIDPRODUCTO") & " AND ciddocum02=33 AND CIMPORTE04 =" & dtnr(c1).Item("serie"), "S").Trim
                        Else
                            UnidadesCapturadas = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTEEXTRA3 = " & dtnr(c1).Item("cidprodu01") & " AND CIDPRODUCTO=" & dt(c2).Item("CIDPRODUCTO") & " AND CIDDOCUMENTODE=33 AND CIMPORTEEXTRA4 =" & dtnr(c1).Item("ident"), "S").Trim
                        End If
                        If UnidadesCapturadas = "NULL" Or UnidadesCapturadas = "" Then
                            UnidadesCapturadas = "0"
                        End If

                        Dim devoluc As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Sums the component's units in document type 32 rows marked 'DEV' in
                            ' the second extra-text field. This total is shown in its own grid
                            ' column and added back to the remaining quantity.
                            devoluc = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "mgw10010", "where ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("serie") & " and cidprodu01=" & dt(c2).Item("CIDPRODUCTO") & " and ciddocum02=32 and ctextoex02='DEV'", "S")
                        Else
                            devoluc = iCLSdevuelveDts.DevuelveValor("sum(cunidades) devoluciones", "admmovimientos", "where ctextoextra1='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTEEXTRA3 = " & dtnr(c1).Item("cidprodu01") & " and cidproducto=" & dt(c2).Item("CIDPRODUCTO") & " and ciddocumentode=32 and ctextoextra2='DEV'", "S")
                        End If
                        If devoluc = "NULL" Or devoluc = "" Then
                            devoluc = "0"
                        End If

                        ' The factor is looked up by product code. Only the literal "NULL" skips
                        ' the multiplication below; any other returned text is converted to a
                        ' number for it.
                        Dim facconv As String = iCLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & dt(c2).Item("CCODIGOP01") & "'", "S")



                        If facconv <> "NULL" Then
                            ' Cost times factor, formatted to 8 decimals with digit grouping and
                            ' converted back into the Double before being stored as text again.
                            ' For example, a cost of 2.5 with factor 4 stores 10.
                            Valores = FormatNumber((ccosto * facconv), 8, TriState.True, TriState.True, TriState.True)
                            ccosto = Valores
                        End If

                        Dim totex As Double = 0.0
                        ' Planned quantity as text. The substitute path replaces it with a unit
                        ' abbreviation, and the other path shows cabreviatura instead.
                        Dim esr As String = dt(c2).Item("cantidad")
                        Dim DevyCambov As Double = 0.0

                        ' A count greater than zero means the component is listed as idprodp in
                        ' sustitucionmulti, which switches the component to the substitute path.
                        Dim esdif As Boolean = CDbl(iCLSdevuelveDts.DevuelveValor("count(idprodp)", "sustitucionmulti", "WHERE idprodp=" & dt(c2).Item("CIDPRODUCTO").ToString.Trim, "S")) > 0
                        If esdif = True Then
                            esf = True
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Units recorded (document type 33) for all idprodh products of
                                ' this component on the same order key. This total replaces the
                                ' component's own captured units when the remaining quantity is
                                ' computed.
                                sustitucion = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "' AND ciddocum02=33 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & dt(c2).Item("CIDPRODUCTO") & ") AND CIMPORTE04 =" & dtnr(c1).Item("ident"), "S").Trim
                                ' Same sum over document type 32 rows marked 'DEV' for the
                                ' substitutes; it replaces devoluc on this path.
                                sustitucion1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "' AND ciddocum02=32 and cidprodu01 in (select idprodh from sustitucionmulti where idprodp = " & dt(c2).Item("CIDPRODUCTO") & ") and ctextoex02='DEV'", "S").Trim
                            Else
                                sustitucion = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dt(c2).Item("ordprod").ToString.Trim & "' AND CIDDOCUMENTODE=33 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & dt(c2).Item("CIDPRODUCTO") & ") AND CIMPORTEEXTRA4 =" & dtnr(c1).Item("ident"), "S").Trim
                                sustitucion1 = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dt(c2).Item("ordprod").ToString.Trim & "' AND ciddocumentode=32 and CIDPRODUCTO in (select idprodh from sustitucionmulti where idprodp = " & dt(c2).Item("CIDPRODUCTO") & ") and CTEXTOEXTRA2='DEV'", "S").Trim
                            End If


                            If sustitucion = "NULL" Or sustitucion = "" Then
                                sustitucion = "0"
                            End If
                            If sustitucion1 = "NULL" Or sustitucion1 = "" Then
                                sustitucion1 = "0"
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Lists substitute products together with their movement rows. The
                                ' filter uses the top-level order's folioop, not the component's
                                ' ordprod. Because movements are inner-joined, a substitute with
                                ' several movements yields several rows, and each counts
                                ' separately in the average.
                                DtProd = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOP01 as CCODIGOPRODUCTO, p.CNOMBREP01 as CNOMBREPRODUCTO, p.CIDPRODU01 as CIDPRODUCTO, m.CUNIDADE02 as CUNIDADESCAPTURADAS", "sustitucionmulti sm inner join MGW10005 p on sm.idprodh = p.CIDPRODU01 inner join MGW10010 m on m.CIDPRODU01 = p.CIDPRODU01", "where m.CTEXTOEX01 = '" & Dts(c)("folioop").ToString.Trim & "' and sm.idprodp = " & dt(c2).Item("CIDPRODUCTO") & " and m.ciddocum02=33 and m.cimporte04=" & dtnr(c1).Item("serie")).Tables(0)

                            Else
                                DtProd = iCLSdevuelveDts.DevuelveDTS("p.CCODIGOPRODUCTO, p.CNOMBREPRODUCTO, p.CIDPRODUCTO, m.CUNIDADESCAPTURADAS", "sustitucionmulti sm inner join admProductos p on sm.idprodh = p.CIDPRODUCTO inner join admMovimientos m on m.CIDPRODUCTO = p.CIDPRODUCTO", "where m.CTEXTOEXTRA1 = '" & Dts(c)("folioop").ToString.Trim & "' and sm.idprodp = " & dt(c2).Item("CIDPRODUCTO") & " and m.Ciddocumentode=33 and m.CIMPORTEEXTRA4 =" & dtnr(c1).Item("ident")).Tables(0)
                            End If

                            ' Prices every substitute row with the same checked option used for
                            ' the component. The last value written to ccosto by the component
                            ' pricing above is overwritten here.
                            For c0 As Integer = 0 To DtProd.Rows.Count - 1

                                If rdbEstandar.Checked Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim, "S").Trim
                                    Else
                                        ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim, "S").Trim
                                    End If

                                ElseIf rdbPromedio.Checked Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ccosto = iCLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & Fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                    Else
                                        ccosto = iCLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & Fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                    End If

                                ElseIf rdbUltimoCosto.Checked Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ccosto = iCLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim & " AND cidalmacen=0 AND Cfechaco01<=" & Fecha.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                                    Else
                                        ccosto = iCLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & DtProd(c0)("CIDPRODUCTO").ToString.Trim & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & Fecha.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                                    End If

                                ElseIf rdbCostoSistema.Checked Then 'Sistema
                                    Dim codigo As String = DtProd(c0)("CCODIGOPRODUCTO").ToString.Trim
                                    Dim id As String = DtProd(c0)("CIDPRODUCTO").ToString.Trim
                                    Dim iddep As String = ""
                                    ccosto = Str(dCostoDir(codigo, id, iddep))

                                ElseIf rdbCostoMovimiento.Checked Then 'Movimiento
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' Uses the same serie/ident filters as the component's own
                                        ' movement cost, but with the substitute's product id.
                                        Dim Unidades As String = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("serie") & " AND cidprodu01=" & DtProd(c0)("CIDPRODUCTO") & " AND ciddocum02=33", "S")
                                        Dim Costo As String = iCLSdevuelveDts.DevuelveValor("round(ccostoca01," & OdbConnection.iDecimalesUnidades & ")", "mgw10010", "WHERE ctextoex01='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTE03 = " & dtnr(c1).Item("ident") & " AND cidprodu01=" & DtProd(c0)("CIDPRODUCTO") & " AND ciddocum02=33", "S")
                                        If Unidades = "" Or Unidades = "NULL" Then
                                            Unidades = "0"
                                        End If
                                        If Costo = "" Or Costo = "NULL" Then
                                            Costo = 0
                                        End If
                                        ccosto = Unidades * Costo / Unidades
                                    Else
                                        ccosto = iCLSdevuelveDts.DevuelveValor("round(sum(CUNIDADES * CCOSTOCAPTURADO)/sum(CUNIDADES)," & OdbConnection.iDecimalesUnidades & ")", "admmovimientos", "WHERE CTEXTOEXTRA1='" & dt(c2).Item("ordprod").ToString.Trim & "'" & " and CIMPORTEEXTRA3 = " & dtnr(c1).Item("ident") & " AND CIDPRODUCTO=" & DtProd(c0)("CIDPRODUCTO") & " AND CIDDOCUMENTODE=33", "S")
                                    End If
                                End If
                                ' A missing cost counts as 0 in the average, and in that case the
                                ' conversion factor is not looked up.
                                If ccosto = "NULL" Or ccosto = "" Or ccosto = "NeuN" Then
                                    ccosto = "0"
                                Else
                                    ' Unlike the lookup at the code-based factor above, this one
                                    ' is keyed by the original component's id, so every iteration
                                    ' reads the same factor. A factor of 0 or less leaves the cost
                                    ' unchanged.
                                    DevyCambov = iCLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion", "where cidprodu01=" & dt(c2)("CIDPRODUCTO"), "I")
                                    If DevyCambov > 0 Then
                                        ' Rounds to 2 decimals without digit grouping, so the text
                                        ' converts back cleanly when it is added to totsus.
                                        ccosto = FormatNumber(CDbl(ccosto) * DevyCambov, 2, TriState.True, TriState.False, TriState.True)
                                    End If
                                End If


                                cont1 += 1
                                ' ccosto is text here and is converted to Double for the sum. For
                                ' example, costs "3" and "5" give totsus 8 and cont1 2.
                                totsus += ccosto

                            Next

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Replaces esr with the abbreviation of the unit linked through
                                ' unidad_conversion.uidestruc, and this unit appears in the grid
                                ' row for substitutes.
                                esr = iCLSdevuelveDts.DevuelveValor("cabrevia01", "mgw10026 M26 inner join unidad_conversion UC on M26.CIDUNIDAD=UC.uidestruc", "where cidprodu01=" & dt(c2).Item("CIDPRODUCTO"), "S").Trim
                            Else
                                esr = iCLSdevuelveDts.DevuelveValor("cabreviatura", "admUnidadesMedidaPeso M26 inner join unidad_conversion UC on M26.CIDUNIDAD=UC.uidestruc", "where cidprodu01=" & dt(c2).Item("CIDPRODUCTO"), "S").Trim
                            End If
                        End If

                        If esf = True Then
                            ' Remaining quantity equals planned quantity minus units recorded for
                            ' the substitutes, scaled by the factor when one was found. For
                            ' example, 10 planned and 4 recorded give 6, or 12 with a factor of 2.
                            totex = dt(c2).Item("cantidad") - CDbl(sustitucion)
                            If DevyCambov > 0 Then
                                totex *= DevyCambov
                            End If
                            devoluc = CDbl(sustitucion1)
                            ' Average substitute cost, such as 8 / 2 = 4. If DtProd had no rows,
                            ' cont1 is still 0 and the division is 0/0.
                            ccosto = totsus / cont1
                            Dim mg As DataGridViewRowCollection = dgvReporte.Rows
                            ' Column values in order: component serie, section ident, section
                            ' serie, code, order key, process, ident, planned, reserved, remaining
                            ' minus reserved, DEV units, remaining plus DEV minus reserved,
                            ' seriedoc, (remaining plus DEV) times cost, five blanks, unit, orden,
                            ' planned. With 6 remaining, 1 reserved, 2 DEV and a cost of 3, the
                            ' columns read 5, 7 and 24.
                            mg.Add(dt(c2).Item("serie"), dtnr(c1).Item("ident"), dtnr(c1).Item("serie"), dt(c2).Item("CCODIGOP01"), dt(c2).Item("ordprod"), dtnr(c1).Item("proceso"), dtnr(c1).Item("ident"), FormatNumber(dt(c2).Item("cantidad"), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), dt(c2).Item("reservado"), FormatNumber(totex - CDbl(dt(c2).Item("reservado")), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), FormatNumber(devoluc, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), FormatNumber(totex + CDbl(devoluc) - CDbl(dt(c2).Item("reservado")), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), dt(c2).Item("seriedoc"), FormatNumber((totex + CDbl(devoluc)) * CDbl(ccosto), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), "", "", "", "", "", esr, dt(c2).Item("orden"), FormatNumber(dt(c2).Item("cantidad"), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True))
                        Else
                            ' Without substitutes, remaining quantity is planned minus the
                            ' component's own captured units, and the row uses the component's own
                            ' DEV total and cost.
                            totex = dt(c2).Item("cantidad") - CDbl(UnidadesCapturadas)
                            Dim mg As DataGridViewRowCollection = dgvReporte.Rows
                            ' Same column layout as the substitute row, except that the unit
                            ' column comes from the component's cabreviatura.
                            mg.Add(dt(c2).Item("serie"), dtnr(c1).Item("ident"), dtnr(c1).Item("serie"), dt(c2).Item("CCODIGOP01"), dt(c2).Item("ordprod"), dtnr(c1).Item("proceso"), dtnr(c1).Item("ident"), FormatNumber(dt(c2).Item("cantidad"), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), dt(c2).Item("reservado"), FormatNumber(totex - CDbl(dt(c2).Item("reservado")), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), FormatNumber(devoluc, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), FormatNumber(totex + CDbl(devoluc) - CDbl(dt(c2).Item("reservado")), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), dt(c2).Item("seriedoc"), FormatNumber((totex + CDbl(devoluc)) * CDbl(ccosto), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), "", "", "", "", "", dt(c2).Item("cabreviatura"), dt(c2).Item("orden"), FormatNumber(dt(c2).Item("cantidad"), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True))
                        End If
                    Next

                Next
                ' Incremented only after all of an order's sections and components have been
                ' added.
                cont += 1
            Next
        Catch ex As Exception
            ' Any exception stops the whole report. Rows already added stay in the grid, and cont
            ' tells how many orders were completed before the error.
            MessageBox.Show(ex.Message & " " & cont)
        End Try

    End Sub

End Class
End Namespace
