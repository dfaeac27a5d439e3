' Loads, for the production order typed in CmbOrdPro, the lot layers or serial numbers of one
' product that were moved by documents of type 32, and shows them in the two return grids
' dgvCapasDev and dgvSeriesDev. Each loader picks a query shape from OdbConnection.sTipoSistema:
' "AdminPAQ" uses the MGW tables with shortened column names and iTabla_Microsip, and any other
' value uses the adm tables and iTabla_Comercial. Queries run only when
' OdbConnection.tipoMovimiento is "Salida" and the capa type matches. Otherwise the loaders just
' clear their grid. Text values have single quotes doubled, and ids pass through Integer.Parse
' before being joined into the SQL.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    Private Sub llenarCapas(ByRef sIdProd As String, _
                                ByRef sAlmacen As String, ByRef stipo As String)
        ' Starts as an empty table, so when the lot condition fails the loop below adds nothing
        ' and the grid is left empty.
        Dim DtsCapas As New DataTable
        'Llenar DataGridView de Capas
        Try
            ' Integer.Parse throws on a non-numeric product id. The Catch below catches it and
            ' clears the grid, so no earlier rows remain.
            If stipo = "LOTES" And OdbConnection.tipoMovimiento = "Salida" Then
                ' Both branches return the same column aliases, so the grid-filling loop reads
                ' them by name regardless of which schema was queried.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    'SQL 2005/AdminPAQ
                    DtsCapas = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIM01 AS CIDMOVIMIENTO, " & _
                    "me.loteop as LOTEOP, me.loteprod as LOTEPROD, me.lotecom as LOTECOM, " & _
                    "cp.CCOSTO as COSTO_LOTE, cp.CFECHAFA01 as CFECHAFABRICACION, cp.CFECHACA01 as CFECHACADUCIDAD, " & _
                    "cp.CEXISTEN01 as CEXISTENCIA, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", _
                    "MGW10010 m inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 " & _
                    "inner join MGW10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 " & _
                    "inner join MGW10025 cp on mc.CIDCAPA = cp.CIDCAPA " & _
                    "inner join tblMovExt me on m.CIDDOCUM01 = me.ciddocumen " & _
                    "and m.CIDMOVIM01 = me.cidmovimie " & _
                           "inner join MGW10003 a on cp.CIDALMACEN = a.CIDALMACEN", _
                    "where m.CIDDOCUM02 = 32 and m.CTEXTOEX01 = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and m.CIDPRODU01 = " & Integer.Parse(sIdProd.Trim).ToString() & " " & _
                    "and cp.CTIPOCAPA = 3 order by m.CIDMOVIM01 asc", iTabla_Microsip).Tables(0)
                Else
                    'SQL 2012/Comercial
                    DtsCapas = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIMIENTO AS CIDMOVIMIENTO, " & _
                    "me.loteop as LOTEOP, me.loteprod as LOTEPROD, me.lotecom as LOTECOM, " & _
                    "cp.CCOSTO as COSTO_LOTE, cp.CFECHAFABRICACION as CFECHAFABRICACION, cp.CFECHACADUCIDAD as CFECHACADUCIDAD, " & _
                    "cp.CEXISTENCIA as CEXISTENCIA, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", _
                    "admMovimientos m inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO " & _
                    "inner join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO " & _
                    "inner join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA " & _
                    "inner join tblMovExt me on m.CIDDOCUMENTO = me.ciddocumen " & _
                    "and m.CIDMOVIMIENTO = me.cidmovimie " & _
                            "inner join admAlmacenes a on cp.CIDALMACEN = a.CIDALMACEN", _
                    "where m.CIDDOCUMENTODE = 32 and m.CTEXTOEXTRA1 = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and m.CIDPRODUCTO = " & Integer.Parse(sIdProd.Trim).ToString() & " " & _
                    "and cp.CTIPOCAPA = 3 order by m.CIDMOVIMIENTO asc", iTabla_Comercial).Tables(0)
                End If
            End If
            ' Old rows are removed only after the query succeeds; a failure jumps to the Catch,
            ' which clears the grid instead.
            dgvCapasDev.Rows.Clear()
            ' Rows are added in query order, that is by ascending movement id.
            For icont As Integer = 0 To DtsCapas.Rows.Count - 1 Step 1
                If stipo = "LOTES" And OdbConnection.tipoMovimiento = "Salida" Then
                    ' The eleven values are positional, so their order must match the column order
                    ' of dgvCapasDev: movement, three lot codes, cost, two dates, stock, quantity,
                    ' layer id, folio.
                    dgvCapasDev.Rows.Add(DtsCapas(icont)("CIDMOVIMIENTO"), _
                                        DtsCapas(icont)("LOTEOP"), _
                                        DtsCapas(icont)("LOTEPROD"), _
                                        DtsCapas(icont)("LOTECOM"), _
                                        FormatNumber(DtsCapas(icont)("COSTO_LOTE"), OdbConnection.iDecimalesUnidades), _
                                        FormatDateTime(DtsCapas(icont)("CFECHAFABRICACION")), _
                                        FormatDateTime(DtsCapas(icont)("CFECHACADUCIDAD")), _
                                        DtsCapas(icont)("CEXISTENCIA"), _
                                        FormatNumber(DtsCapas(icont)("CCANTIDAD"), OdbConnection.iDecimalesUnidades), _
                                        DtsCapas(icont)("CIDCAPA"), _
                                        DtsCapas(icont)("CFOLIO"))
                End If
            Next
        Catch ex As Exception
            ' Any error, including a failed query or a non-numeric id, leaves an empty grid and
            ' shows only the exception text.
            dgvCapasDev.Rows.Clear()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the form field sTipoCapa rather than a parameter to decide whether to query. There is
    ''' no Try block here, so a parse or query error reaches the caller before the grid is touched.
    ''' </summary>
    Private Sub llenarSeries(ByRef sIdProd As String, ByRef sAlmacen As String)
        Dim DtsSeries As New DataTable
        ' Holds the numeric warehouse id looked up from the warehouse code in sAlmacen.
        ' Integer.Parse below throws if no id is found.
        Dim sIdAlma_d As String
        If sTipoCapa = "SERIES" And OdbConnection.tipoMovimiento = "Salida" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                'SQL 2005/AdminPAQ
                sIdAlma_d = iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "where ccodigoa01='" & sAlmacen.Replace("'", "''") & "'", "S").Trim

                ' Keeps only serials with CESTADO = 1 that sit in the resolved warehouse and
                ' belong to movements of this order, sorted by movement and then by serial id.
                DtsSeries = iclsDevuelveDts.DevuelveDTS("distinct ns.CNUMEROS01 as CNUMEROSERIE, " & _
                "ns.CIDSERIE as CIDSERIE, ns.CCOSTO as CCOSTO, d.CFOLIO as CFOLIO", _
                "MGW10010 m inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 " & _
                "inner join MGW10036 ms on m.CIDMOVIM01 = ms.CIDMOVIM01 " & _
                "inner join MGW10032 ns on ms.CIDSERIE = ns.CIDSERIE", _
                "where m.CIDDOCUM02 = 32 and m.CTEXTOEX01 = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and m.CIDPRODU01 = " & Integer.Parse(sIdProd.Trim).ToString() & " " & _
                "and ns.CIDALMACEN = " & Integer.Parse(sIdAlma_d).ToString() & " and ns.CESTADO = 1 order by m.CIDMOVIM01, ns.CIDSERIE asc", iTabla_Microsip).Tables(0)
            Else
                'SQL 2012/Comercial
                sIdAlma_d = iclsDevuelveDts.DevuelveValor("distinct CIDALMACEN", "admAlmacenes", "where CCODIGOALMACEN='" & sAlmacen.Replace("'", "''") & "'", "S").Trim

                DtsSeries = iclsDevuelveDts.DevuelveDTS("ns.CNUMEROSERIE as CNUMEROSERIE, " & _
                "ns.CIDSERIE as CIDSERIE, ns.CCOSTO as CCOSTO, d.CFOLIO as CFOLIO", _
                "admMovimientos m inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO " & _
                "inner join admMovimientosSerie ms on m.CIDMOVIMIENTO = ms.CIDMOVIMIENTO " & _
                "inner join admNumerosSerie ns on ms.CIDSERIE = ns.CIDSERIE", _
                "where m.CIDDOCUMENTODE = 32 and m.CTEXTOEXTRA1 = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and m.CIDPRODUCTO = " & Integer.Parse(sIdProd.Trim).ToString() & " " & _
                             "and ns.CIDALMACEN = " & Integer.Parse(sIdAlma_d).ToString() & " and ns.CESTADO = 1 order by m.CIDMOVIMIENTO, ns.CIDSERIE asc", iTabla_Comercial).Tables(0)
            End If
        End If
        ' The grid and the selected-serial counter are reset together, so both start from zero
        ' before the new rows are listed.
        dgvSeriesDev.Rows.Clear()
        txtCantidadSerie.Text = "0"
        For Each rwFila In DtsSeries.Rows
            ' Column indexes follow the select list: 0 is the serial number, 1 the serial id, 3
            ' the folio. The serial number fills two columns, and every row starts with "0" and
            ' the nada image.
            dgvSeriesDev.Rows.Add(rwFila(0), "0", rwFila(1).ToString.Trim, My.Resources.nada, rwFila(0), rwFila(3))
        Next
    End Sub

End Class
End Namespace
