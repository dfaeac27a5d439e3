' Builds the global kardex report when the accept button is pressed and sends the filled grid to
' Excel. The handler relies on state set elsewhere in the class: the hidden Id boxes filled by the
' F3 lookups supply every range bound, and incidencia must still be 0. OdbConnection.sTipoSistema
' picks one of two paths at each step. The AdminPAQ path filters joined rows in memory with
' DataTable.Select, and the other path sends the filter as a SQL WHERE clause. Matching orders
' then drive nested queries per order line, per parent row and per movement, each adding rows to
' dgvReporte.
Imports COMERCIAL.CLSPCFiscal
Imports System.Runtime.Serialization.Formatters.Binary
Imports COMERCIAL.ClsValidacion
Imports COMERCIAL.OdbConnection
Imports COMERCIAL.CLSConfigClientes
Imports System.Math
Imports System.Text.RegularExpressions

Namespace COMERCIAL

    Partial Public Class FrmRptIng22
        Inherits Form

        ''' <summary>
        ''' The whole report runs inside this handler. Every failure inside the Try, including a
        ''' failed query or conversion, ends in the Catch at the bottom, which shows the exception
        ''' text.
        ''' </summary>
        Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
            ' True only when all seven range checkboxes are clear. VB's = binds tighter than And,
            ' so each comparison is evaluated first and the results are combined. And evaluates
            ' every operand, with no short-circuit.
            Dim b As Boolean = chkFolioOP.Checked = False And chkFechaOP.Checked = False And chkProdPadre.Checked = False And chkLoteProd.Checked = False And chkLoteCom.Checked = False And chkMP.Checked = False And chkFechaMov.Checked = False
            Try
                If b = True Then
                    ' With no range chosen nothing is queried, and the grid keeps whatever it
                    ' showed before.
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Elije por lo menos un filtro para completar la operación", 4)
                Else
                    ' Only 0 lets the filter be built. The range checkbox handlers and F3 lookups
                    ' change incidencia between clicks, so a value they left blocks the run before
                    ' any query.
                    If incidencia = 0 Then
                        Dim dt_partidas As DataTable = New DataTable()
                        Dim dt_Docs As DataTable = New DataTable()
                        Dim dt_Padres As DataTable = New DataTable()
                        Dim dt_movs As DataTable = New DataTable()
                        Dim dt_ordenes As DataTable = New DataTable()
                        Dim dt_movsOrden As DataTable = New DataTable()
                        ' The round trip through a short-date string drops the time of day, so
                        ' each picker value becomes midnight of its day and the filters below
                        ' compare whole days. All four pickers are read even when their checkbox
                        ' is clear, but a value is only used when its range is checked.
                        Dim d_inicio As DateTime = FormatDateTime(dtpFechaOPIni.Value, DateFormat.ShortDate)
                        Dim d_fechaFin As DateTime = FormatDateTime(dtpFechaOpFin.Value, DateFormat.ShortDate)
                        Dim df_iniciomov As DateTime = FormatDateTime(dtpFechaMovIni.Value, DateFormat.ShortDate)
                        Dim df_finmov As DateTime = FormatDateTime(dtpFechaMovFin.Value, DateFormat.ShortDate)
                        Dim SFolios As String = ""
                        Dim s_condi As String = ""
                        ' Each run starts from an empty grid because several loops below only
                        ' append rows.
                        dgvReporte.Rows.Clear()
                        ' The two dialects need different filter text. On AdminPAQ, s_condi
                        ' becomes a DataTable.Select expression over the in-memory table built
                        ' later, so it takes no Where keyword. Otherwise it is passed as the WHERE
                        ' clause of the SQL query. Starting with 1 = 1 lets every filter below be
                        ' appended as ' And ...' without tracking which one comes first.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            s_condi = "1 = 1"
                        Else
                            s_condi = "Where 1 = 1"
                        End If
                        If chkFolioOP.Checked = True Then
                            ' Both ends must have a code. The bounds are the identifiers in the
                            ' hidden Id boxes, not the visible codes, so the range is a span of
                            ' planea_produccion ident values, inclusive at both ends in either
                            ' dialect.
                            If txtFolioIni.Text <> "" And txtFolioFin.Text <> "" Then
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' The AdminPAQ names are the columns of the in-memory table
                                    ' dtmp built below. The SQL names use the dc, m and me aliases
                                    ' of the query that receives s_condi.
                                    s_condi &= " And ident >= " & txtFolioIniId.Text.Trim() & " And ident <=" & txtFolioFinId.Text.Trim()
                                Else
                                    s_condi &= " And dc.ident between " & txtFolioIniId.Text.Trim() & " And " & txtFolioFinId.Text.Trim()
                                End If
                            Else
                                ' A checked range with a blank end sets a nonzero incidencia, and
                                ' the second check below turns that into a refusal. This method
                                ' never resets the value, so it stays until a range handler
                                ' changes it.
                                incidencia = 1
                            End If
                        End If
                        ' Date ranges need no completeness check because a picker always holds a
                        ' value.
                        If chkFechaOP.Checked = True Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' The AdminPAQ filter writes both bounds into the Select
                                ' expression as dd/MM/yyyy text literals, inclusive at both ends.
                                s_condi &= " And fecha_doc >= '" & d_inicio.ToString("dd/MM/yyyy") & "' And fecha_doc <= '" & d_fechaFin.ToString("dd/MM/yyyy") & "'"
                            Else
                                ' SQL Server converts fecha_doc with style 103, the day/month/year
                                ' style, and compares it with yyyyMMdd literals. SQL Server reads
                                ' that form the same way under any language setting. BETWEEN
                                ' includes both ends.
                                s_condi &= " And CONVERT(Date, dc.fecha_doc, 103) between '" & d_inicio.ToString("yyyyMMdd") & "' and '" & d_fechaFin.ToString("yyyyMMdd") & "'"
                            End If
                        End If
                        If chkProdPadre.Checked = True Then
                            If txtProdPadreIni.Text <> "" And txtProdPadreFin.Text <> "" Then
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' The bounds are product identifiers from the hidden Id boxes,
                                    ' compared with the order's finished-product id.
                                    s_condi &= " And prod_padre >= " & txtProdPadreIniId.Text.Trim() & " And prod_padre <= " & txtProdPadreFinId.Text.Trim()
                                Else
                                    s_condi &= " and dc.prod_padre between " & txtProdPadreIniId.Text.Trim() & " and " & txtProdPadreFinId.Text.Trim()
                                End If
                            Else
                                ' An incomplete finished-product range refuses the run, like an
                                ' incomplete folio range, but sets a different nonzero code.
                                incidencia = 3
                            End If
                        End If
                        ' The raw-material range filters on the product of the movements linked to
                        ' the order: prod_mp in the in-memory rows, m.CIDPRODUCTO in the SQL join.
                        ' In dtmp an order with no movement has prod_mp 0, so it passes only when
                        ' the range starts at 0.
                        If chkMP.Checked = True Then
                            If txtMPIni.Text <> "" And txtMPFin.Text <> "" Then
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    s_condi &= " And prod_mp >= " & txtMPIniId.Text.Trim() & " and prod_mp <= " & txtMPFinId.Text.Trim()
                                Else
                                    s_condi &= " and m.CIDPRODUCTO between " & txtMPIniId.Text.Trim() & " and " & txtMPFinId.Text.Trim()
                                End If
                            Else
                                incidencia = 1
                            End If
                        End If
                        ' Lot ranges are not compared directly. The Id boxes hold tblMovExt row
                        ' ids, and the lots found in that id span become an IN list of lot codes.
                        If chkLoteProd.Checked = True Then
                            Dim dt_d As DataTable = New DataTable
                            Dim l_str As String = ""
                            If txtLoteProdIni.Text <> "" And txtLoteProdFin.Text <> "" Then
                                ' Gets each distinct non-null production lot that has at least one
                                ' tblMovExt row whose id lies between the two bounds, sorted by
                                ' lot code. max(Id) is returned, but the loop below reads only
                                ' column 0, the lot code.
                                dt_d = iCLSdevuelveDts.DevuelveDTS("loteprod as codigo, max(Id) as ident", "tblMovExt", "where loteprod is not null AND id between " & txtLoteProdIniId.Text.Trim() & " AND " & txtLoteProdFinId.Text.Trim() & " group by loteprod order by loteprod asc").Tables(0)
                                ' Each lot is trimmed, quoted and followed by a comma. For
                                ' example, lots L1 and L2 give 'L1','L2', before the trailing
                                ' comma is cut.
                                For i = 0 To dt_d.Rows.Count - 1
                                    l_str &= "'" & dt_d(i)(0).ToString.Trim & "',"
                                Next
                                ' Cuts the last comma, so 'L1','L2', becomes 'L1','L2'. When the
                                ' query returns no lots, l_str is empty, LastIndexOf returns -1
                                ' and Substring throws; the outer Catch then shows that message.
                                l_str = l_str.Substring(0, l_str.LastIndexOf(","))
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    s_condi &= " and lote_prod in(" & l_str & ")"
                                Else
                                    s_condi &= " and me.loteprod in(" & l_str & ")"
                                End If
                            Else
                                incidencia = 1
                            End If
                        End If

                        ' Same method as the production-lot range, applied to the purchase-lot
                        ' column lotecom of tblMovExt.
                        If chkLoteCom.Checked = True Then
                            Dim dt_d As DataTable = New DataTable
                            Dim l_str As String = ""
                            If txtLoteComIni.Text <> "" And txtLoteComFin.Text <> "" Then
                                dt_d = iCLSdevuelveDts.DevuelveDTS("lotecom as codigo, max(Id) as ident", "tblMovExt", "where lotecom is not null AND id between " & txtLoteComIniId.Text.Trim() & " AND " & txtLoteComFinId.Text.Trim() & " group by lotecom order by lotecom asc").Tables(0)
                                For i = 0 To dt_d.Rows.Count - 1
                                    l_str &= "'" & dt_d(i)(0).ToString.Trim & "',"
                                Next
                                l_str = l_str.Substring(0, l_str.LastIndexOf(","))
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    s_condi &= " and lote_com in(" & l_str & ")"
                                Else
                                    s_condi &= " and me.lotecom in(" & l_str & ")"
                                End If
                            Else
                                ' An incomplete purchase-lot range refuses the run like the other
                                ' ranges, with its own nonzero code.
                                incidencia = 5
                            End If
                        End If

                        ' Movement-date filter: fecha_mov in the in-memory rows, m.CFECHA in SQL,
                        ' with the same literal formats as the order-date filter. In dtmp an order
                        ' with no movement carries an empty fecha_mov.
                        If chkFechaMov.Checked = True Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                s_condi &= " And fecha_mov >= '" & df_iniciomov.ToString("dd/MM/yyyy") & "' And fecha_mov <= '" & df_finmov.ToString("dd/MM/yyyy") & "'"
                            Else
                                s_condi &= " and CONVERT(date, m.CFECHA, 103) between '" & df_iniciomov.ToString("yyyyMMdd") & "' and '" & df_finmov.ToString("yyyyMMdd") & "'"
                            End If
                        End If

                        ' Checked again because building the filter can set incidencia when a
                        ' checked range has a blank end.
                        If incidencia = 0 Then
                            ' Shown before the queries start, because the nested queries below can
                            ' take a while. The message is replaced once the work ends.
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Ejecutando reporte, por favor espere...", 4)
                            ' DataTable.Select takes its sort order as a separate argument, given
                            ' below, so nothing is appended to the AdminPAQ expression. SQL Server
                            ' needs ORDER BY inside the clause, after all the filters.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                s_condi &= ""
                            Else
                                s_condi &= " order by dc.ident asc"
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' AdminPAQ path: loads every top-level order (seccion 1, padre
                                ' '0') with no filter. Its code is built as orden+folio->tipodoc,
                                ' plus _serie when a series exists. When tipodoc is 'P', the order
                                ' date is the joined document's cfecha turned to text by DTOC;
                                ' otherwise it is the unqualified fecha column of the joined rows.
                                dt_ordenes = iCLSdevuelveDts.DevuelveDTS("distinct pp.ident, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, IIF(pp.tipodoc = 'P', DTOC(d.cfecha), fecha) as fecha_doc, pp.idprodu01 as prod_padre", "planea_produccion pp left join mgw10008 d on pp.orden = d.CFOLIO and pp.SERIEDOC = d.CSERIEDO01 and d.CIDDOCUM02 = 2 left join transacciodocto td on pp.orden = td.folio and pp.SERIEDOC = td.serie and td.concep = 'OP'", "WHERE pp.seccion=1 AND pp.padre='0'").Tables(0)
                                ' Loads every movement whose text field ctextoex01 is not empty;
                                ' that field holds the order code the movement belongs to. NVL
                                ' turns nulls into empty text, so the movement side of the join
                                ' below has no null folio to trim.
                                dt_movsOrden = iCLSdevuelveDts.DevuelveDTS("NVL(RTRIM(LTRIM(m.ctextoex01)), '') as folio, NVL(m.CIDPRODU01, '') as prod_mp, NVL(me.loteprod, '') as lote_prod, NVL(me.lotecom, '') as lote_com, NVL(m.CFECHA, '') as fecha_mov", "mgw10010 m left join tblMovExt me on m.CIDMOVIM01 = me.cidmovimie", "Where m.ctextoex01 <> ''").Tables(0)
                                ' A Group Join followed by DefaultIfEmpty gives a left outer join
                                ' on the trimmed order code. An order with three matching
                                ' movements yields three rows, and an order with none yields one
                                ' row whose movement fields are empty strings. This gives the
                                ' in-memory table the same shape the SQL path gets from its joins.
                                Dim re = From w In dt_ordenes
                                    Group Join a In dt_movsOrden On w.Field(Of String)("folio").Trim() Equals a.Field(Of String)("folio").Trim() Into sList = Group
                                    From s In sList.DefaultIfEmpty
                                    Select ident = w.Field(Of Object)("ident"),
                                        folio = w.Field(Of Object)("folio"),
                                        fecha_doc = w.Field(Of Object)("fecha_doc"),
                                        prod_padre = w.Field(Of Object)("prod_padre"),
                                        prod_mp = If(s Is Nothing, String.Empty, s.Field(Of Object)("prod_mp")),
                                        lote_prod = If(s Is Nothing, String.Empty, s.Field(Of Object)("lote_prod")),
                                        lote_com = If(s Is Nothing, String.Empty, s.Field(Of Object)("lote_com")),
                                        fecha_mov = If(s Is Nothing, String.Empty, s.Field(Of Object)("fecha_mov"))
                                'Tabla Filtrada
                                Dim dtmp As DataTable = New DataTable()
                                ' Columns added without a type are String columns, so every value
                                ' here is stored as text.
                                dtmp.Columns.Add("ident")
                                dtmp.Columns.Add("folio")
                                dtmp.Columns.Add("fecha_doc")
                                dtmp.Columns.Add("prod_padre")
                                dtmp.Columns.Add("prod_mp")
                                dtmp.Columns.Add("lote_prod")
                                dtmp.Columns.Add("lote_com")
                                dtmp.Columns.Add("fecha_mov")
                                For Each a In re
                                    Dim nrow As DataRow = dtmp.NewRow
                                    nrow("ident") = a.ident.ToString.Trim
                                    nrow("folio") = a.folio.ToString.Trim
                                    nrow("fecha_doc") = a.fecha_doc
                                    nrow("prod_padre") = a.prod_padre.ToString.Trim
                                    ' An empty raw-material id is stored as 0, so a row without a
                                    ' movement still holds a value for the prod_mp filter.
                                    nrow("prod_mp") = If(a.prod_mp.ToString.Trim = "", 0, a.prod_mp.ToString.Trim)
                                    nrow("lote_prod") = a.lote_prod.ToString.Trim
                                    nrow("lote_com") = a.lote_com.ToString.Trim
                                    nrow("fecha_mov") = a.fecha_mov.ToString.Trim
                                    dtmp.Rows.Add(nrow)
                                Next
                                ' Clone copies only the columns. Select applies the filter built
                                ' above and sorts by ident, and ImportRow copies the chosen rows
                                ' in. As a result, dt_Docs can hold several rows for one order,
                                ' one per matching movement.
                                dt_Docs = dtmp.Clone()
                                Dim docs As DataRow() = dtmp.Select(s_condi, "ident asc")
                                For Each docto As DataRow In docs
                                    dt_Docs.ImportRow(docto)
                                Next
                            Else
                                ' SQL Server path: the documentos CTE builds one row per top-level
                                ' order, using the same code format as the lookups. It takes the
                                ' date from the joined document when tipodoc is 'P' and from the
                                ' transaction otherwise, and ISNULL on both series lets a null
                                ' series match an empty one. The outer query joins movements and
                                ' tblMovExt so the raw-material, lot and movement-date filters can
                                ' apply. DISTINCT keeps the four order columns, and in FORMAT, yyy
                                ' prints the year with at least three digits, so a four-digit year
                                ' appears whole.
                                dt_Docs = iCLSdevuelveDts.DevuelveDTS("With documentos As (Select distinct pp.ident, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Folio, case when pp.tipodoc = 'P' then d.CFECHA else CONVERT(date, td.fecha, 103) end as fecha_doc, pp.idprodu01 as prod_padre from planea_produccion pp left join admDocumentos d on pp.orden = d.CFOLIO and isnull(pp.SERIEDOC, '') = isnull(d.CSERIEDOCUMENTO, '') and d.CIDDOCUMENTODE = 2 left join transacciodocto td on pp.orden = td.folio and isnull(pp.SERIEDOC, '') = isnull(td.serie, '') and td.concep = 'OP' WHERE pp.seccion=1 AND pp.padre='0') select distinct dc.ident, dc.Folio, format(dc.fecha_doc, 'dd/MM/yyy') as fecha_doc, dc.prod_padre", "documentos dc left join admMovimientos m on dc.Folio = m.CTEXTOEXTRA1 left join tblMovExt me on m.CIDMOVIMIENTO = me.cidmovimie", s_condi, 1).Tables(0)

                            End If

                            ' When no order matches, the else branch reports it and leaves the
                            ' method.
                            If dt_Docs.Rows.Count > 0 Then
                                For is_dra = 0 To dt_Docs.Rows.Count - 1
                                    ' Builds a comma list of distinct order idents from column 0,
                                    ' wrapping both sides in commas so the check matches whole
                                    ' ids. With SFolios 12,25, the text ,12,25, contains ,25, so a
                                    ' repeated 25 is skipped. An ident of 2 is still added,
                                    ' because ,2, is not found.
                                    If ("," & SFolios).Contains("," & dt_Docs(is_dra)(0).ToString() & ",") Then Continue For
                                    SFolios &= dt_Docs(is_dra)(0).ToString() & ","
                                Next

                                ' Removes the trailing comma, so 12,25, becomes 12,25. The list
                                ' cannot be empty here, because dt_Docs has at least one row.
                                SFolios = SFolios.Substring(0, SFolios.LastIndexOf(","))
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' Returns one row per listed order, with its product and
                                    ' process. The inner joins drop an order whose process or
                                    ' product has no match. The empty ninth column, index 8, is a
                                    ' slot for the order date, filled below.
                                    dt_partidas = iCLSdevuelveDts.DevuelveDTS("pp.ident, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, pp.idprodu01 as id_prod, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, pp.codigo as codigo, pp.proceso as codigo_proc, pr.nombre as nombre_proc, '' as fecha_doc", "planea_produccion pp INNER JOIN procesos pr on pp.proceso=pr.clave INNER JOIN mgw10005 p on pp.idprodu01=p.CIDPRODU01", "WHERE pp.ident in (" & SFolios & ") order by pp.ident asc").Tables(0)
                                Else
                                    dt_partidas = iCLSdevuelveDts.DevuelveDTS("pp.ident, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.idprodu01 as id_prod, p.ccodigoproducto as codigo_prod, p.cnombreproducto as nombre_prod, pp.codigo as codigo, pp.proceso as codigo_proc, pr.nombre as nombre_proc, '' as fecha_doc", "planea_produccion pp INNER JOIN procesos pr on pp.proceso=pr.clave INNER JOIN admproductos p on pp.idprodu01=p.cidproducto", "WHERE pp.ident in (" & SFolios & ") order by pp.ident asc").Tables(0)
                                End If
                                ' Declared without a type, so the query from either branch is used
                                ' through late binding in the loop below.
                                Dim partidasFolio = Nothing
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' On AdminPAQ the order date comes from dt_ordenes, whose rows
                                    ' are not repeated per movement, rather than from dt_Docs,
                                    ' which can hold one row per matching movement.
                                    Dim re = From fol In dt_ordenes
                                        Join pad In dt_partidas On fol("ident").ToString().Trim() Equals pad("ident").ToString().Trim()
                                         Select folio = pad.Field(Of Object)("folio"),
                                            id_prod = pad.Field(Of Object)("id_prod"),
                                            codigo_prod = pad.Field(Of Object)("codigo_prod"),
                                            nombre_prod = pad.Field(Of Object)("nombre_prod"),
                                            codigo = pad.Field(Of Object)("codigo"),
                                            codigo_proc = pad.Field(Of Object)("codigo_proc"),
                                            nombre_proc = pad.Field(Of Object)("nombre_proc"),
                                            fecha_doc = fol.Field(Of Object)("fecha_doc")
                                    partidasFolio = re
                                Else
                                    ' On SQL Server, dt_Docs already holds the DISTINCT order
                                    ' rows, so it supplies the date.
                                    Dim re = From fol In dt_Docs
                                        Join pad In dt_partidas On fol("ident").ToString().Trim() Equals pad("ident").ToString().Trim()
                                         Select folio = pad.Field(Of Object)("folio"),
                                            id_prod = pad.Field(Of Object)("id_prod"),
                                            codigo_prod = pad.Field(Of Object)("codigo_prod"),
                                            nombre_prod = pad.Field(Of Object)("nombre_prod"),
                                            codigo = pad.Field(Of Object)("codigo"),
                                            codigo_proc = pad.Field(Of Object)("codigo_proc"),
                                            nombre_proc = pad.Field(Of Object)("nombre_proc"),
                                            fecha_doc = fol.Field(Of Object)("fecha_doc")
                                    partidasFolio = re
                                End If
                                ' Copies each joined date into column 8 of dt_partidas by
                                ' position, not by ident. The join must therefore yield exactly
                                ' one item per dt_partidas row, in the same ident order. Each row
                                ' then carries its order's date for the loops below.
                                Dim idx As Integer = 0
                                For Each item In partidasFolio
                                    dt_partidas(idx)(8) = item.fecha_doc
                                    idx += 1
                                Next

                                ' For each order line, the loops below add rows per parent in this
                                ' order: sub-product rows first, then the parent's component and
                                ' material rows, then any substitute rows right after the row they
                                ' replace.
                                For i = 0 To dt_partidas.Rows.Count - 1
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' Loads every planea_produccion row of the same order with
                                        ' seccion up to 2, matched by rebuilding the order code
                                        ' and comparing it with this line's folio text. The left
                                        ' join keeps rows that have no process.
                                        dt_Padres = iCLSdevuelveDts.DevuelveDTS("p.CIDPRODU01 as id_prod, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, pp.codigo as codigo, pp.proceso as codigo_proce, pr.nombre as nombre_proce,pp.subgrupo", "planea_produccion pp inner join mgw10005 p on pp.idprodu01=p.CIDPRODU01 left JOIN procesos pr on pp.proceso=pr.clave", "WHERE pp.seccion<=2 and IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = '" & dt_partidas(i)("folio").ToString.Trim() & "' order by pp.ident asc").Tables(0)
                                    Else
                                        dt_Padres = iCLSdevuelveDts.DevuelveDTS("p.cidproducto as id_prod, p.CCODIGOPRODUCTO as codigo_prod, p.CNOMBREPRODUCTO as nombre_prod, pp.codigo as codigo, pp.proceso as codigo_proce, pr.nombre as nombre_proce,pp.subgrupo", "planea_produccion pp inner join admProductos p on pp.idprodu01=p.CIDPRODUCTO left JOIN procesos pr on pp.proceso=pr.clave", "WHERE pp.seccion<=2 and CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = '" & dt_partidas(i)("folio").ToString.Trim() & "' order by pp.ident asc").Tables(0)
                                    End If

                                    ' Adds a row for the order's own product at position 0, so it
                                    ' is processed first. Its codigo 0 skips the sub-product
                                    ' query, and its unset subgrupo makes padre 0 below.
                                    Dim nrow As DataRow = dt_Padres.NewRow()
                                    ' Indices 2, 3, 4, 6 and 7 of dt_partidas are id_prod,
                                    ' codigo_prod, nombre_prod, codigo_proc and nombre_proc, as
                                    ' selected in the query above.
                                    nrow("id_prod") = dt_partidas(i)(2).ToString.Trim()
                                    nrow("codigo_prod") = dt_partidas(i)(3)
                                    nrow("nombre_prod") = dt_partidas(i)(4)
                                    nrow("codigo") = 0
                                    nrow("codigo_proce") = dt_partidas(i)(6)
                                    nrow("nombre_proce") = dt_partidas(i)(7)
                                    dt_Padres.Rows.InsertAt(nrow, 0)

                                    ' Walks the inserted row first, then each loaded parent row in
                                    ' ident order.
                                    For p = 0 To dt_Padres.Rows.Count - 1
                                        Dim dtmovs As DataTable = New DataTable
                                        Dim padre As String
                                        ' Rows whose codigo trims to 0, including the inserted
                                        ' one, get no sub-product query. For those rows dtmovs
                                        ' stays an empty table, and the loop below adds nothing.
                                        If dt_Padres(p)("codigo").ToString().Trim() <> "0" Then
                                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                                ' Sub-product movements are those tagged with this
                                                ' order's code whose product subproducto lists as a
                                                ' child of this parent's product, labelled SUB.
                                                ' Units are 1 when ccontrol01 is 4, the capa units
                                                ' when it is 8, 9, 16 or 17, and the movement units
                                                ' otherwise. Neto follows the same split using the
                                                ' captured cost. lote_capa takes CPEDIMENTO when
                                                ' CTIPOCAPA is 2, the lot number when it is 3, and
                                                ' the serial number otherwise.
                                                dtmovs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBREC01 as concepto, d.CFOLIO as folio_doc, d.CSERIEDO01 as serie_doc, m.cfecha as fecha_mov, m.CTEXTOEX01 as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, 'SUB' as tipo_pord, IIF(p.ccontrol01 = 4, 1, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES, m.CUNIDADES)) AS unidades, um.CNOMBREU01 as um, m.CCOSTOCA01 as costo_capturado, IIF(p.ccontrol01 = 4, 1 * m.CCOSTOCA01, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES * m.CCOSTOCA01, m.CNETO)) as neto, IIF(cp.CTIPOCAPA = 2, cp.CPEDIMENTO, IIF(cp.CTIPOCAPA = 3, cp.CNUMEROL01, ns.CNUMEROS01)) as lote_capa, p.CIDPRODU01 as id_prod", "mgw10010 m inner JOIN subproducto s ON m.CIDPRODU01 = s.idprodhijo left join mgw10005 p on s.idprodhijo = p.CIDPRODU01 left join mgw10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left join tblMovExt me on m.CIDMOVIM01 = me.cidmovimie and m.CIDDOCUM01 = me.ciddocumen left join mgw10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 left join mgw10006 c on d.CIDCONCE01 = c.CIDCONCE01 left join mgw10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 left join mgw10025 cp on mc.CIDCAPA = cp.CIDCAPA left join mgw10036 ms on m.CIDMOVIM01=ms.CIDMOVIM01 left join mgw10032 ns on ms.CIDSERIE=ns.CIDSERIE", "WHERE m.CTEXTOEX01='" & dt_partidas(i)("folio").ToString.Trim & "' and s.idprodpadr = " & dt_Padres(p)("id_prod") & " order by d.cfolio, m.cidmovim01").Tables(0)
                                            Else
                                                ' Same query in SQL Server syntax. Here the movement
                                                ' date arrives as text already formatted by FORMAT.
                                                dtmovs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBRECONCEPTO as concepto, d.CFOLIO as folio_doc, d.CSERIEDOCUMENTO as serie_doc, FORMAT(m.cfecha, 'dd/MM/yyy') as fecha_mov, m.CTEXTOEXTRA1 as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOPRODUCTO as codigo_prod, p.CNOMBREPRODUCTO as nombre_prod, 'SUB' as tipo_pord, case when p.CCONTROLEXISTENCIA = 4 THEN 1 when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES else m.CUNIDADES END AS unidades, um.CNOMBREUNIDAD as um, m.CCOSTOCAPTURADO as costo_capturado, case when p.CCONTROLEXISTENCIA = 4 THEN 1 * m.CCOSTOCAPTURADO when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES * m.CCOSTOCAPTURADO else m.CNETO END AS neto, case when cp.CTIPOCAPA = 2 then cp.CPEDIMENTO when cp.CTIPOCAPA = 3 then  cp.CNUMEROLOTE else ns.CNUMEROSERIE end as lote_capa, p.CIDPRODUCTO as id_prod, P.CCONTROLEXISTENCIA as tipo_capa", "admMovimientos m inner JOIN subproducto s ON m.CIDPRODUCTO = s.idprodhijo left join admProductos p on s.idprodhijo = p.CIDPRODUCTO left join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left join tblMovExt me on m.CIDMOVIMIENTO = me.cidmovimie and m.CIDDOCUMENTO = me.ciddocumen left join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO left join admConceptos c on d.CIDCONCEPTODOCUMENTO = c.CIDCONCEPTODOCUMENTO left join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO left join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA left join admMovimientosSerie ms on m.CIDMOVIMIENTO=ms.CIDMOVIMIENTO left join admNumerosSerie ns on ms.CIDSERIE=ns.CIDSERIE", "WHERE m.ctextoextra1='" & dt_partidas(i)("folio").ToString.Trim & "' and s.idprodpadr = " & dt_Padres(p)("id_prod") & " order by d.CFOLIO, m.CIDMOVIMIENTO").Tables(0)
                                            End If
                                        End If

                                        For n = 0 To dtmovs.Rows.Count - 1
                                            Dim fecha_mov = Nothing
                                            Dim fecha_d = Nothing
                                            If dtmovs(n)("fecha_mov") Is DBNull.Value Then
                                                fecha_mov = ""
                                            Else
                                                ' CDate parses the value under the current culture
                                                ' before it is rewritten as dd/MM/yyyy, so a stored
                                                ' date and text from FORMAT end up in the same
                                                ' shape.
                                                fecha_mov = CDate(dtmovs(n)("fecha_mov")).ToString("dd/MM/yyyy").Trim()
                                            End If

                                            ' The order date comes from column 8, filled earlier
                                            ' from the join. A null leaves the cell empty.
                                            If dt_partidas(i)("fecha_doc") Is DBNull.Value Then
                                                fecha_d = ""
                                            Else
                                                fecha_d = CDate(dt_partidas(i)("fecha_doc")).ToString("dd/MM/yyyy")
                                            End If

                                            ' The grid takes 18 values in this order: concept,
                                            ' document folio, series, movement date, order code,
                                            ' order date, production lot, purchase lot, parent
                                            ' code, parent name, type, product code, product name,
                                            ' units, unit, captured cost, neto and capa lot. Cells
                                            ' 13, 15 and 16 are the ones overwritten later for
                                            ' substituted products. The amounts go through
                                            ' FormatNumber with iDecimalesUnidades decimals.
                                            dgvReporte.Rows.Add({dtmovs(n)("concepto").ToString.Trim(), dtmovs(n)("folio_doc").ToString.Trim(), dtmovs(n)("serie_doc").ToString.Trim(), fecha_mov, dtmovs(n)("folio").ToString.Trim(), fecha_d, dtmovs(n)("loteprod").ToString.Trim(), dtmovs(n)("lotecom").ToString.Trim(), dt_Padres(p)("codigo_prod").ToString.Trim(), dt_Padres(p)("nombre_prod").ToString.Trim(), dtmovs(n)("tipo_pord").ToString.Trim(), dtmovs(n)("codigo_prod").ToString.Trim(), dtmovs(n)("nombre_prod").ToString.Trim(), FormatNumber(dtmovs(n)("unidades").ToString.Trim(), iDecimalesUnidades), dtmovs(n)("um").ToString.Trim(), FormatNumber(dtmovs(n)("costo_capturado").ToString.Trim(), iDecimalesUnidades), FormatNumber(dtmovs(n)("neto").ToString.Trim(), iDecimalesUnidades), dtmovs(n)("lote_capa").ToString.Trim()})
                                        Next

                                        ' A parent with no subgrupo uses 0. The next query inserts
                                        ' the value unquoted as the grupo number.
                                        If dt_Padres(p)("subgrupo") Is DBNull.Value Then
                                            padre = "0"
                                        Else
                                            padre = dt_Padres(p)("subgrupo")
                                        End If

                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ' Component and material movements: planning rows of
                                            ' this order whose padre is this parent's codigo and
                                            ' whose grupo equals padre, linked to movements
                                            ' through tblplaneamov. For the inserted row, codigo 0
                                            ' selects the order's own top-level rows. tipo_pord
                                            ' maps seccion 1 with padre 0 to PT, other seccion 1
                                            ' rows to COMP, then 2 to RP, 3 MP, 4 MZ, 5 ML and 6
                                            ' EM. SR never appears, because seccion must be below
                                            ' 7.
                                            dt_movs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBREC01 as concepto, d.CFOLIO as folio_doc, d.CSERIEDO01 as serie_doc, m.cfecha as fecha_mov, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, IIF(pp.seccion = 1 And pp.padre = '0', 'PT', IIF(pp.seccion = 1 and pp.padre <> '0', 'COMP', IIF(pp.seccion = 2, 'RP', IIF(pp.seccion = 3, 'MP', IIF(pp.seccion = 4, 'MZ', IIF(pp.seccion = 5, 'ML', IIF(pp.seccion = 6, 'EM', IIF(pp.seccion = 7, 'SR', '')))))))) as tipo_pord, IIF(p.ccontrol01 = 4, 1, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES, m.CUNIDADES)) as unidades, um.CNOMBREU01 as um, m.CCOSTOCA01 as costo_capturado, IIF(p.ccontrol01 = 4, 1 * m.CCOSTOCA01, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES * m.CCOSTOCA01, m.CNETO)) as neto, IIF(cp.CTIPOCAPA = 2, cp.CPEDIMENTO, IIF(cp.CTIPOCAPA = 3, cp.CNUMEROL01, ns.CNUMEROS01)) as lote_capa, p.CIDPRODU01 as id_prod", "planea_produccion pp inner join tblplaneamov PM on PP.ident=PM.idplanea inner join mgw10010 m on PM.idmovim=m.cidmovim01 left join tblMovExt me on m.CIDMOVIM01 = me.cidmovimie and m.CIDDOCUM01 = me.ciddocumen left join mgw10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 left join mgw10006 c on d.CIDCONCE01 = c.CIDCONCE01 left join mgw10005 p on pp.idprodu01 = p.CIDPRODU01 left join mgw10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left join mgw10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 left join mgw10025 cp on mc.CIDCAPA = cp.CIDCAPA left join mgw10036 ms on m.CIDMOVIM01 = ms.CIDMOVIM01 left join mgw10032 ns on ms.CIDSERIE = ns.CIDSERIE", "WHERE pp.padre='" & dt_Padres(p)("codigo").ToString.Trim & "' and IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = '" + dt_partidas(i)("folio").ToString.Trim + "' and pp.seccion<7 and pp.grupo=" & padre & " order by pp.seccion, pp.padre").Tables(0)
                                        Else
                                            ' Same query in SQL Server syntax. The CASE for
                                            ' tipo_pord has no ELSE, so a seccion outside the
                                            ' listed values gives a null label, which shows as
                                            ' empty text.
                                            dt_movs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBRECONCEPTO as concepto, d.CFOLIO as folio_doc, d.CSERIEDOCUMENTO as serie_doc, FORMAT(m.cfecha, 'dd/MM/yyy') as fecha_mov, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOPRODUCTO as codigo_prod, p.CNOMBREPRODUCTO as nombre_prod, case when pp.seccion = 1 And pp.padre = '0' then 'PT' when pp.seccion = 1 and pp.padre <> '0' then 'COMP' when pp.seccion = 2 then 'RP' when pp.seccion = 3 then 'MP' when pp.seccion = 4 then 'MZ' when pp.seccion = 5 then 'ML' when pp.seccion = 6 then 'EM' when pp.seccion = 7 then 'SR' end as tipo_pord, case when p.CCONTROLEXISTENCIA = 4 THEN 1 when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES else m.CUNIDADES END AS unidades, um.CNOMBREUNIDAD as um, m.CCOSTOCAPTURADO as costo_capturado, case when p.CCONTROLEXISTENCIA = 4 THEN 1 * m.CCOSTOCAPTURADO when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES * m.CCOSTOCAPTURADO else m.CNETO END AS neto, case when cp.CTIPOCAPA = 2 then cp.CPEDIMENTO when cp.CTIPOCAPA = 3 then  cp.CNUMEROLOTE else ns.CNUMEROSERIE end as lote_capa, p.CIDPRODUCTO as id_prod, P.CCONTROLEXISTENCIA as tipo_capa", "planea_produccion pp inner join tblplaneamov PM on PP.ident=PM.idplanea inner join admmovimientos m on PM.idmovim=m.cidmovimiento  left join tblMovExt me on m.CIDMOVIMIENTO = me.cidmovimie and m.CIDDOCUMENTO = me.ciddocumen left join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO left join admConceptos c on d.CIDCONCEPTODOCUMENTO = c.CIDCONCEPTODOCUMENTO left join admProductos p on pp.idprodu01 = p.CIDPRODUCTO left join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO left join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA left join admMovimientosSerie ms on m.CIDMOVIMIENTO=ms.CIDMOVIMIENTO left join admNumerosSerie ns on ms.CIDSERIE=ns.CIDSERIE", "WHERE pp.padre='" & dt_Padres(p)("codigo").ToString.Trim & "' and CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = '" + dt_partidas(i)("folio").ToString.Trim + "' and pp.seccion<7 and pp.grupo=" & padre & " order by pp.seccion, pp.padre").Tables(0)
                                        End If

                                        ' Fallback when nothing is linked through tblplaneamov:
                                        ' movements are matched by order-code text and the
                                        ' planning row's product instead, with no grupo condition.
                                        ' Every join is a left join, so a planning row without
                                        ' movements still yields a row with empty movement fields.
                                        If dt_movs.Rows.Count = 0 Then
                                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                                dt_movs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBREC01 as concepto, d.CFOLIO as folio_doc, d.CSERIEDO01 as serie_doc, m.cfecha as fecha_mov, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, IIF(pp.seccion = 1 And pp.padre = '0', 'PT', IIF(pp.seccion = 1 and pp.padre <> '0', 'COMP', IIF(pp.seccion = 2, 'RP', IIF(pp.seccion = 3, 'MP', IIF(pp.seccion = 4, 'MZ', IIF(pp.seccion = 5, 'ML', IIF(pp.seccion = 6, 'EM', IIF(pp.seccion = 7, 'SR', '')))))))) as tipo_pord, IIF(p.ccontrol01 = 4, 1, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES, m.CUNIDADES)) as unidades, um.CNOMBREU01 as um, m.CCOSTOCA01 as costo_capturado, IIF(p.ccontrol01 = 4, 1 * m.CCOSTOCA01, IIF(p.ccontrol01 = 8 or p.ccontrol01 = 9 or p.ccontrol01 = 16 or p.ccontrol01 = 17, mc.CUNIDADES * m.CCOSTOCA01, m.CNETO)) as neto, IIF(cp.CTIPOCAPA = 2, cp.CPEDIMENTO, IIF(cp.CTIPOCAPA = 3, cp.CNUMEROL01, ns.CNUMEROS01)) as lote_capa, p.CIDPRODU01 as id_prod", "planea_produccion pp left join mgw10010 m on IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = RTRIM(LTRIM(m.CTEXTOEX01)) and pp.idprodu01 = m.CIDPRODU01 left join tblMovExt me on m.CIDMOVIM01 = me.cidmovimie and m.CIDDOCUM01 = me.ciddocumen left join mgw10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 left join mgw10006 c on d.CIDCONCE01 = c.CIDCONCE01 left join mgw10005 p on pp.idprodu01 = p.CIDPRODU01 left join mgw10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left join mgw10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 left join mgw10025 cp on mc.CIDCAPA = cp.CIDCAPA left join mgw10036 ms on m.CIDMOVIM01 = ms.CIDMOVIM01 left join mgw10032 ns on ms.CIDSERIE = ns.CIDSERIE", "WHERE pp.padre='" & dt_Padres(p)("codigo").ToString.Trim & "' and IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = '" + dt_partidas(i)("folio").ToString.Trim + "' and pp.seccion<7 order by pp.seccion, pp.padre").Tables(0)

                                            Else
                                                dt_movs = iCLSdevuelveDts.DevuelveDTS("c.CNOMBRECONCEPTO as concepto, d.CFOLIO as folio_doc, d.CSERIEDOCUMENTO as serie_doc, FORMAT(m.cfecha, 'dd/MM/yyy') as fecha_mov, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOPRODUCTO as codigo_prod, p.CNOMBREPRODUCTO as nombre_prod, case when pp.seccion = 1 And pp.padre = '0' then 'PT' when pp.seccion = 1 and pp.padre <> '0' then 'COMP' when pp.seccion = 2 then 'RP' when pp.seccion = 3 then 'MP' when pp.seccion = 4 then 'MZ' when pp.seccion = 5 then 'ML' when pp.seccion = 6 then 'EM' when pp.seccion = 7 then 'SR' end as tipo_pord, case when p.CCONTROLEXISTENCIA = 4 THEN 1 when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES else m.CUNIDADES END AS unidades, um.CNOMBREUNIDAD as um, m.CCOSTOCAPTURADO as costo_capturado, case when p.CCONTROLEXISTENCIA = 4 THEN 1 * m.CCOSTOCAPTURADO when p.CCONTROLEXISTENCIA IN(8, 9, 16, 17) THEN mc.CUNIDADES * m.CCOSTOCAPTURADO else m.CNETO END AS neto, case when cp.CTIPOCAPA = 2 then cp.CPEDIMENTO when cp.CTIPOCAPA = 3 then  cp.CNUMEROLOTE else ns.CNUMEROSERIE end as lote_capa, p.CIDPRODUCTO as id_prod, P.CCONTROLEXISTENCIA as tipo_capa", "planea_produccion pp left join admMovimientos m on CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = RTRIM(LTRIM(m.CTEXTOEXTRA1)) and pp.idprodu01 = m.CIDPRODUCTO left join tblMovExt me on m.CIDMOVIMIENTO = me.cidmovimie and m.CIDDOCUMENTO = me.ciddocumen left join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO left join admConceptos c on d.CIDCONCEPTODOCUMENTO = c.CIDCONCEPTODOCUMENTO left join admProductos p on pp.idprodu01 = p.CIDPRODUCTO left join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO left join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA left join admMovimientosSerie ms on m.CIDMOVIMIENTO=ms.CIDMOVIMIENTO left join admNumerosSerie ns on ms.CIDSERIE=ns.CIDSERIE", "WHERE pp.padre='" & dt_Padres(p)("codigo").ToString.Trim & "' and CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = '" + dt_partidas(i)("folio").ToString.Trim + "' and pp.seccion<7  order by pp.seccion, pp.padre").Tables(0)
                                            End If
                                        End If

                                        For n = 0 To dt_movs.Rows.Count - 1
                                            Dim color = False
                                            Dim dtotalUnidades As Double = 0
                                            Dim dtotalNeto As Double = 0
                                            Dim unidades, neto, costo_capturado As String
                                            unidades = ""
                                            neto = ""
                                            costo_capturado = ""
                                            Dim fecha_mov = Nothing
                                            Dim fecha_d = Nothing
                                            Dim ind As Integer

                                            If dt_movs(n)("fecha_mov") Is DBNull.Value Then
                                                fecha_mov = ""
                                            Else
                                                fecha_mov = CDate(dt_movs(n)("fecha_mov")).ToString("dd/MM/yyyy").Trim()
                                            End If

                                            If dt_partidas(i)("fecha_doc") Is DBNull.Value Then
                                                fecha_d = ""
                                            Else
                                                fecha_d = CDate(dt_partidas(i)("fecha_doc")).ToString("dd/MM/yyyy")
                                            End If

                                            unidades = dt_movs(n)("unidades").ToString().Trim()
                                            neto = dt_movs(n)("neto").ToString().Trim()
                                            costo_capturado = dt_movs(n)("costo_capturado").ToString().Trim()

                                            ' Amounts read as NULL, as empty or as NeuN are
                                            ' replaced by 0.0, so FormatNumber always receives
                                            ' numeric text.
                                            If unidades = "NULL" Or unidades = "" Or unidades = "NeuN" Then unidades = "0.0"
                                            If neto = "NULL" Or neto = "" Or neto = "NeuN" Then neto = "0.0"
                                            If costo_capturado = "NULL" Or costo_capturado = "" Or costo_capturado = "NeuN" Then costo_capturado = "0.0"

                                            dgvReporte.Rows.Add({dt_movs(n)("concepto").ToString.Trim(), dt_movs(n)("folio_doc").ToString.Trim(), dt_movs(n)("serie_doc").ToString.Trim(), fecha_mov, dt_movs(n)("folio").ToString.Trim(), fecha_d, dt_movs(n)("loteprod").ToString.Trim(), dt_movs(n)("lotecom").ToString.Trim(), dt_Padres(p)("codigo_prod").ToString.Trim(), dt_Padres(p)("nombre_prod").ToString.Trim(), dt_movs(n)("tipo_pord").ToString.Trim(), dt_movs(n)("codigo_prod").ToString.Trim(), dt_movs(n)("nombre_prod").ToString.Trim(), FormatNumber(unidades, iDecimalesUnidades), dt_movs(n)("um").ToString.Trim(), FormatNumber(costo_capturado, iDecimalesUnidades), FormatNumber(neto, iDecimalesUnidades), dt_movs(n)("lote_capa").ToString.Trim()})
                                            ' Remembers the row just added, so the substitute
                                            ' totals can overwrite its amounts.
                                            ind = dgvReporte.Rows.Count() - 1

                                            ' A product that appears as idprodp in
                                            ' sustitucionmulti has substitutes. Their movements
                                            ' are listed right after it, and their totals replace
                                            ' its amounts.
                                            If iCLSdevuelveDts.DevuelveValor("count(idprodp)", "sustitucionmulti", "WHERE idprodp=" & dt_movs(n)("id_prod").ToString.Trim(), "S") > 0 Then
                                                Dim dt_sm As DataTable = New DataTable
                                                ' color is set before the substitute query, so the
                                                ' overwrite below also happens when no substitute
                                                ' movement is found.
                                                color = True
                                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                                    ' Substitute movements are those of any product
                                                    ' listed as idprodh for this product, tagged with
                                                    ' the same order code, whose cimporte04 equals
                                                    ' column 0 of the parent row (its product id). They
                                                    ' are labelled MP and use the raw movement units and
                                                    ' neto, with no capa split.
                                                    dt_sm = iCLSdevuelveDts.DevuelveDTS("c.CNOMBREC01 as concepto, d.CFOLIO as folio_doc, d.CSERIEDO01 as serie_doc, m.cfecha as fecha_mov, m.CTEXTOEX01 as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOP01 as codigo_prod, p.CNOMBREP01 as nombre_prod, 'MP' as tipo_pord, m.CUNIDADES as unidades, um.CNOMBREU01 as um, m.CCOSTOCA01 as costo_capturado, m.CNETO as neto, IIF(cp.CTIPOCAPA = 2, cp.CPEDIMENTO, IIF(cp.CTIPOCAPA = 3, cp.CNUMEROL01, ns.CNUMEROS01)) as lote_capa, p.CIDPRODU01 as id_prod", "sustitucionmulti sm inner join mgw10005 p on sm.idprodh = p.CIDPRODU01 inner join mgw10010 m on m.CIDPRODU01 = p.CIDPRODU01 left join tblMovExt me on m.CIDMOVIM01 = me.cidmovimie and m.CIDDOCUM01 = me.ciddocumen left join mgw10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 left join mgw10006 c on d.CIDCONCE01 = c.CIDCONCE01 left join mgw10026 um on p.CIDUNIDA01 = um.CIDUNIDAD left join mgw10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 left join mgw10025 cp on mc.CIDCAPA = cp.CIDCAPA left join mgw10036 ms on m.CIDMOVIM01 = ms.CIDMOVIM01 left join mgw10032 ns on ms.CIDSERIE = ns.CIDSERIE", "where m.CTEXTOEX01 = '" & dt_movs(n)("folio").ToString.Trim & "' and sm.idprodp = " & dt_movs(n)("id_prod") & " and m.cimporte04=" & dt_Padres(p)(0).ToString.Trim).Tables(0)
                                                Else
                                                    dt_sm = iCLSdevuelveDts.DevuelveDTS("c.CNOMBRECONCEPTO as concepto, d.CFOLIO as folio_doc, d.CSERIEDOCUMENTO as serie_doc, FORMAT(m.cfecha, 'dd/MM/yyy') as fecha_mov, m.CTEXTOEXTRA1 as folio, '' as fecha_doc, me.loteprod, me.lotecom, p.CCODIGOPRODUCTO as codigo_prod, p.CNOMBREPRODUCTO as nombre_prod, 'MP' as tipo_pord, m.CUNIDADES as unidades, um.CNOMBREUNIDAD as um, m.CCOSTOCAPTURADO as costo_capturado, m.CNETO as neto, case when cp.CTIPOCAPA = 2 then cp.CPEDIMENTO when cp.CTIPOCAPA = 3 then  cp.CNUMEROLOTE else ns.CNUMEROSERIE end as lote_capa, p.CIDPRODUCTO as id_prod", "sustitucionmulti sm inner join admProductos p on sm.idprodh = p.CIDPRODUCTO inner join admMovimientos m on m.CIDPRODUCTO = p.CIDPRODUCTO left join tblMovExt me on m.CIDMOVIMIENTO = me.cidmovimie and m.CIDDOCUMENTO = me.ciddocumen left join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO left join admConceptos c on d.CIDCONCEPTODOCUMENTO = c.CIDCONCEPTODOCUMENTO left join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD left join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO left join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA left join admMovimientosSerie ms on m.CIDMOVIMIENTO=ms.CIDMOVIMIENTO left join admNumerosSerie ns on ms.CIDSERIE=ns.CIDSERIE", "where m.CTEXTOEXTRA1 = '" & dt_movs(n)("folio").ToString.Trim & "' and sm.idprodp = " & dt_movs(n)("id_prod") & " and m.CIMPORTEEXTRA4=" & dt_Padres(p)(0).ToString.Trim).Tables(0)
                                                End If

                                                ' Each substitute movement is added as its own row
                                                ' under the original, and its units and neto are
                                                ' then added to the running totals.
                                                For j = 0 To dt_sm.Rows.Count - 1
                                                    If dt_sm(j)("fecha_mov") Is DBNull.Value Then
                                                        fecha_mov = ""
                                                    Else
                                                        fecha_mov = CDate(dt_sm(j)("fecha_mov")).ToString("dd/MM/yyyy").Trim
                                                    End If

                                                    If dt_partidas(i)("fecha_doc") Is DBNull.Value Then
                                                        fecha_d = ""
                                                    Else
                                                        fecha_d = CDate(dt_partidas(i)("fecha_doc")).ToString("dd/MM/yyyy")
                                                    End If

                                                    dgvReporte.Rows.Add({dt_sm(j)("concepto").ToString.Trim(), dt_sm(j)("folio_doc").ToString.Trim(), dt_sm(j)("serie_doc").ToString.Trim(), fecha_mov, dt_sm(j)("folio").ToString.Trim(), fecha_d, dt_sm(j)("loteprod").ToString.Trim(), dt_sm(j)("lotecom").ToString.Trim(), dt_Padres(p)("codigo_prod").ToString.Trim(), dt_Padres(p)("nombre_prod").ToString.Trim(), dt_sm(j)("tipo_pord").ToString.Trim(), dt_sm(j)("codigo_prod").ToString.Trim(), dt_sm(j)("nombre_prod").ToString.Trim(), FormatNumber(dt_sm(j)("unidades").ToString.Trim(), iDecimalesUnidades), dt_sm(j)("um").ToString.Trim(), FormatNumber(dt_sm(j)("costo_capturado").ToString.Trim(), iDecimalesUnidades), FormatNumber(dt_sm(j)("neto").ToString.Trim(), iDecimalesUnidades), dt_sm(j)("lote_capa").ToString.Trim()})

                                                    unidades = dt_sm(j)("unidades").ToString.Trim()
                                                    neto = dt_sm(j)("neto").ToString.Trim()

                                                    ' Amounts read as NULL, as empty or as NeuN count as
                                                    ' 0, so the sums never stop at a missing value.
                                                    If unidades = "NULL" Or unidades = "" Or unidades = "NeuN" Then unidades = "0"
                                                    If neto = "NULL" Or neto = "" Or neto = "NeuN" Then neto = "0"

                                                    ' The text is converted to Double on addition. For
                                                    ' example, substitutes with 2 units and neto 30 and
                                                    ' with 3 units and neto 45 give totals of 5 and 75.
                                                    dtotalUnidades += unidades
                                                    dtotalNeto += neto
                                                Next
                                            End If
                                            ' The original row's units become the substitute units
                                            ' total, its cost becomes neto per unit, and its neto
                                            ' becomes the total; with the totals above these are
                                            ' 5, 75 / 5 = 15, and 75. With no substitute rows,
                                            ' both totals are 0, and Double division gives NaN for
                                            ' the cost rather than an exception. These cells
                                            ' receive raw Doubles, not FormatNumber text.
                                            If color Then
                                                dgvReporte.Rows(ind).Cells(13).Value = dtotalUnidades
                                                dgvReporte.Rows(ind).Cells(15).Value = dtotalNeto / dtotalUnidades
                                                dgvReporte.Rows(ind).Cells(16).Value = dtotalNeto
                                            End If
                                        Next
                                    Next
                                Next

                                ' Export happens only when the loops produced at least one row.
                                If dgvReporte.RowCount > 0 Then
                                    Dim oExcelApp As New ClsAutomatizacionOffice
                                    Dim lngResult As Integer

                                    ' The sheet gets the report title and a header line with three
                                    ' tab characters between the label and today's short date.
                                    ' Results 1 and 2 are reported below; any other value is taken
                                    ' as success and shows no message.
                                    lngResult = oExcelApp.ExportarGridAExcel(dgvReporte, "Reporte Kardex Global", "", "Fecha de impresión de Reporte:" & New String(Chr(9), 3) & FormatDateTime(Now(), DateFormat.ShortDate), "")
                                    If lngResult = 1 Then
                                        MsgBox("Error al tratar de exportar a MS Excel")
                                    ElseIf lngResult = 2 Then
                                        MsgBox("Esta computadora no tiene instalado MS Excel")
                                    End If
                                Else
                                    ' Orders matched the filter, but no movement rows were
                                    ' produced for them.
                                    MsgBox("No hay elemntos que mostrar")
                                End If
                                ' Replaces the message line after the export attempt.
                                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 6)
                            Else
                                ' No order matched the filter, so the grid stays empty.
                                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 9)
                                MsgBox("No hay información que mostrar")
                                Exit Sub
                            End If
                        Else
                            ' Reached when building the filter found a checked range with a blank
                            ' end.
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 18)
                            Exit Sub
                        End If
                    Else
                        ' Reached when incidencia was already nonzero when the button was pressed.
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 2)
                    End If

                End If
            Catch ex As Exception
                ' Replaces the message line and shows the exception text. The grid keeps whatever
                ' rows were added before the failure.
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 15)
                MessageBox.Show(ex.Message)
            End Try
        End Sub
    End Class
End Namespace
