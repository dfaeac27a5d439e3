' Loads the stock layers of one product, either lots or customs pedimentos, into one of two grids
' on the form. It reads either the AdminPAQ tables or the adm tables, depending on the configured
' system. When sMovimiento is "Entrada", it pairs the layers consumed by the production order
' chosen in CmbOrdPro with the returns recorded in tblcapamov, and fills dgvDevCapas. Otherwise it
' lists the layers with positive stock in the given warehouse and fills dgvCapas. Every path first
' builds the DataTable dtLotes, then one loop copies it into the grid, which it clears only after
' the queries succeed.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' stipo picks the layer kind: "LOTES" means layer type 3, and any other value means type 2.
    ''' The ByRef arguments are only read here, never assigned.
    ''' </summary>
    Private Sub llenarCapas(ByRef sCodigo As String, ByRef sAlmacen As String, ByRef stipo As String)
        Try
            Dim dtLotes As New DataTable
            Dim dtLotesMovto As New DataTable
            Dim dtLotesDev As New DataTable
            Dim sSelect, sCondicion As String
            Dim sOrdenSQL As String = Nothing
            Dim sCodigoProd As String = Nothing
            Dim objCadena As Object = Nothing
            ' The two branches run the same queries on different schemas. AdminPAQ uses the
            ' truncated MGW column names and nvl(), and the other branch uses the adm names and
            ' isnull(). Any change to one branch has to be repeated in the other.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Resolves the product code to its internal id. The id is concatenated unquoted
                ' into the movement queries below, so it must come back numeric.
                sCodigoProd = iclsDevuelveDts.DevuelveValor("CIDPRODU01", "MGW10005", "where CCODIGOP01 = '" & Replace(sCodigo, "'", "''") & "'", "S")
                If stipo = "LOTES" And sMovimiento = "Entrada" Then
                    ' Selects the movements of document type 33 whose extra text equals the
                    ' selected production order, with every layer each movement consumed. The
                    ' layer's cost times the consumed units gives CCOSTOESPECIFICO, for example 4
                    ' units at cost 2.5 gives 10. CCANTIDAD starts at 0 as the quantity to be
                    ' entered. For pedimentos, the same aliases carry the pedimento number, the
                    ' pedimento date and the customs office.
                    dtLotesMovto = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIM01 AS CIDMOVIMIENTO, cp.CNUMEROL01 AS CNUMEROLOTE, cp.CCOSTO as COSTO_LOTE, cp.CFECHAFA01 AS CFECHAFABRICACION, cp.CFECHACA01 AS CFECHACADUCIDAD, mc.CUNIDADES as CONSUMIDO, (mc.CUNIDADES * cp.CCOSTO) AS CCOSTOESPECIFICO, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", "MGW10010 m inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 inner join MGW10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 inner join MGW10025 cp on mc.CIDCAPA = cp.CIDCAPA", "where m.CIDDOCUM02 = 33 and m.CTEXTOEX01 = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and m.CIDPRODU01 = " & sCodigoProd & " and cp.CTIPOCAPA = 3 order by m.CIDMOVIM01 asc").Tables(0)
                    ' Sums the units already returned per layer and folio for this order (document
                    ' type 32). The join below matches rows on those two keys.
                    dtLotesDev = iclsDevuelveDts.DevuelveDTS("distinct cidcapa as CIDCAPA, nvl(sum(cunidades), 0) as DEVUELTO, cfoliodoc as CFOLIO", "tblcapamov", "where ordprod = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and ctipodoc = 32 and ctipocapa = 3 group by cfoliodoc, cidcapa order by cidcapa").Tables(0)
                ElseIf stipo = "PEDIMENTOS" And sMovimiento = "Entrada" Then
                    dtLotesMovto = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIM01 AS CIDMOVIMIENTO, cp.CPEDIMENTO AS CNUMEROLOTE, cp.CCOSTO as COSTO_LOTE, cp.CFECHAPE01 AS CFECHAFABRICACION, cp.CADUANA AS CFECHACADUCIDAD, mc.CUNIDADES as CONSUMIDO, (mc.CUNIDADES * cp.CCOSTO) AS CCOSTOESPECIFICO, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", "MGW10010 m inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 inner join MGW10028 mc on m.CIDMOVIM01 = mc.CIDMOVIM01 inner join MGW10025 cp on mc.CIDCAPA = cp.CIDCAPA", "where m.CIDDOCUM02 = 33 and m.CTEXTOEX01 = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and m.CIDPRODU01 = " & sCodigoProd & " and cp.CTIPOCAPA = 2 order by m.CIDMOVIM01 asc").Tables(0)
                    dtLotesDev = iclsDevuelveDts.DevuelveDTS("distinct cidcapa as CIDCAPA, nvl(sum(cunidades), 0) as DEVUELTO, cfoliodoc as CFOLIO", "tblcapamov", "where ordprod = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and ctipodoc = 32 and ctipocapa = 2 group by cfoliodoc, cidcapa order by cidcapa").Tables(0)
                Else
                    If stipo = "LOTES" Then
                        'query de la tabla normal 
                        sSelect = "CNUMEROL01,CFECHAFA01,CFECHACA01,MGW10025.CEXISTEN01,CIDCAPA"
                        ' CTIPOCAPA 3 marks lot layers here, and 2 marks pedimento layers in the
                        ' branch below.
                        sCondicion = "CTIPOCAPA=3"
                        sOrdenSQL = " order by CFECHACA01"
                        ' Lists only layers of this product in this warehouse with existence above
                        ' zero, oldest expiry first. Column 3, the existence, is read by index
                        ' later, so the order of the select list matters.
                        dtLotes = iclsDevuelveDts.DevuelveDTS(sSelect, "MGW10025 inner join MGW10005 on MGW10025.CIDPRODU01=MGW10005.CIDPRODU01 inner join MGW10003 on MGW10025.CIDALMACEN=MGW10003.CIDALMACEN", "where CCODIGOP01='" & Replace(sCodigo, "'", "''") & "' and " & sCondicion & " and CCODIGOA01='" & Replace(sAlmacen, "'", "''") & "' and MGW10025.cexisten01>0" & sOrdenSQL).Tables(0)
                    Else
                        'PEDIMENTOS
                        sSelect = "CPEDIMENTO,CFECHAPE01,CNUMADUANA,MGW10025.CEXISTEN01,CIDCAPA"
                        sCondicion = "CTIPOCAPA=2"
                        sOrdenSQL = " order by CFECHAPE01"
                        dtLotes = iclsDevuelveDts.DevuelveDTS(sSelect, "MGW10025 inner join MGW10005 on MGW10025.CIDPRODU01=MGW10005.CIDPRODU01 inner join MGW10003 on MGW10025.CIDALMACEN=MGW10003.CIDALMACEN", "where CCODIGOP01='" & Replace(sCodigo, "'", "''") & "' and " & sCondicion & " and CCODIGOA01='" & Replace(sAlmacen, "'", "''") & "' and MGW10025.cexisten01>0" & sOrdenSQL).Tables(0)
                    End If

                End If

            Else
                sCodigoProd = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO = '" & Replace(sCodigo, "'", "''") & "'", "S")
                If stipo = "LOTES" And sMovimiento = "Entrada" Then
                    dtLotesMovto = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIMIENTO AS CIDMOVIMIENTO, cp.CNUMEROLOTE AS CNUMEROLOTE, cp.CCOSTO as COSTO_LOTE, cp.CFECHAFABRICACION AS CFECHAFABRICACION, cp.CFECHACADUCIDAD AS CFECHACADUCIDAD, mc.CUNIDADES as CONSUMIDO, (mc.CUNIDADES * cp.CCOSTO) AS CCOSTOESPECIFICO, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", "admMovimientos m inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO inner join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO inner join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA", "where m.CIDDOCUMENTODE = 33 and m.CTEXTOEXTRA1 = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and m.CIDPRODUCTO = " & sCodigoProd & " and cp.CTIPOCAPA = 3 order by m.CIDMOVIMIENTO asc").Tables(0)
                    ' Same returned-units summary as the AdminPAQ branch, with isnull in place of
                    ' nvl.
                    dtLotesDev = iclsDevuelveDts.DevuelveDTS("distinct cidcapa as CIDCAPA, isnull(sum(cunidades), 0) as DEVUELTO, cfoliodoc as CFOLIO", "tblcapamov", "where ordprod = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and ctipodoc = 32 and ctipocapa = 3 group by cfoliodoc, cidcapa order by cidcapa").Tables(0)
                ElseIf stipo = "PEDIMENTOS" And sMovimiento = "Entrada" Then
                    dtLotesMovto = iclsDevuelveDts.DevuelveDTS("distinct m.CIDMOVIMIENTO AS CIDMOVIMIENTO, cp.CPEDIMENTO AS CNUMEROLOTE, cp.CCOSTO as COSTO_LOTE, cp.CFECHAPEDIMENTO AS CFECHAFABRICACION, cp.CADUANA AS CFECHACADUCIDAD, mc.CUNIDADES as CONSUMIDO, (mc.CUNIDADES * cp.CCOSTO) AS CCOSTOESPECIFICO, 0 as CCANTIDAD, cp.CIDCAPA AS CIDCAPA, d.CFOLIO as CFOLIO", "admMovimientos m inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO inner join admMovimientosCapas mc on m.CIDMOVIMIENTO = mc.CIDMOVIMIENTO inner join admCapasProducto cp on mc.CIDCAPA = cp.CIDCAPA", "where m.CIDDOCUMENTODE = 33 and m.CTEXTOEXTRA1 = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and m.CIDPRODUCTO = " & sCodigoProd & " and cp.CTIPOCAPA = 2 order by m.CIDMOVIMIENTO asc").Tables(0)
                    dtLotesDev = iclsDevuelveDts.DevuelveDTS("distinct cidcapa as CIDCAPA, isnull(sum(cunidades), 0) as DEVUELTO, cfoliodoc as CFOLIO", "tblcapamov", "where ordprod = '" & Replace(CmbOrdPro.Text.Trim(), "'", "''") & "' and ctipodoc = 32 and ctipocapa = 2 group by cfoliodoc, cidcapa order by cidcapa").Tables(0)
                Else
                    If stipo = "LOTES" Then
                        'query de la tabla normal 
                        sSelect = "CNUMEROLOTE,CFECHAFABRICACION,CFECHACADUCIDAD,CEXISTENCIA,CIDCAPA"
                        sCondicion = "CTIPOCAPA=3"
                        sOrdenSQL = " order by CFECHACADUCIDAD ASC"
                        ' Same lot listing as the AdminPAQ branch, ordered by expiry date
                        ' ascending.
                        dtLotes = iclsDevuelveDts.DevuelveDTS(sSelect, "admCapasProducto inner join admProductos on admCapasProducto.CIDPRODUCTO=admProductos.CIDPRODUCTO inner join admAlmacenes on admCapasProducto.CIDALMACEN=admAlmacenes.CIDALMACEN", "where CCODIGOPRODUCTO='" & Replace(sCodigo, "'", "''") & "' and " & sCondicion & " and CCODIGOALMACEN='" & Replace(sAlmacen, "'", "''") & "' and CEXISTENCIA>0" & sOrdenSQL).Tables(0)
                    Else
                        'PEDIMENTOS
                        sSelect = "CPEDIMENTO,CFECHAPEDIMENTO,CADUANA,CEXISTENCIA,CIDCAPA"
                        sCondicion = "CTIPOCAPA=2"
                        sOrdenSQL = " order by CFECHAPEDIMENTO"
                        dtLotes = iclsDevuelveDts.DevuelveDTS(sSelect, "admCapasProducto inner join admProductos on admCapasProducto.CIDPRODUCTO=admProductos.CIDPRODUCTO inner join admAlmacenes on admCapasProducto.CIDALMACEN=admAlmacenes.CIDALMACEN", "where CCODIGOPRODUCTO='" & Replace(sCodigo, "'", "''") & "' and " & sCondicion & " and CCODIGOALMACEN='" & Replace(sAlmacen, "'", "''") & "' and CEXISTENCIA>0" & sOrdenSQL).Tables(0)
                    End If
                    'cargamos información del query sectud al dtLotes
                End If
                

            End If

            ' Only the entry branches above fill dtLotesMovto. Every other path already has
            ' dtLotes from a direct query and skips this merge.
            If (stipo = "LOTES" And sMovimiento = "Entrada") Or (stipo = "PEDIMENTOS" And sMovimiento = "Entrada") Then
                ' Left join of consumed layers to returns on CIDCAPA and CFOLIO. A layer with no
                ' return row counts as 0 returned. A row is kept only when CONSUMIDO equals
                ' DEVUELTO. For example, consumed 5 with returned 5 is kept, and consumed 5 with
                ' no return row (0) is dropped. The CInt and CDbl casts fail on DBNull, which
                ' would end in the Catch.
                objCadena = From con In dtLotesMovto
                            Group Join dev In dtLotesDev On CInt(con.Field(Of Object)("CIDCAPA")) Equals CInt(dev.Field(Of Object)("CIDCAPA")) And CInt(con.Field(Of Object)("CFOLIO")) Equals CInt(dev.Field(Of Object)("CFOLIO")) Into sList = Group
                            From dev In sList.DefaultIfEmpty()
                            Where CDbl(con.Field(Of Object)("CONSUMIDO")) = CDbl(If(dev Is Nothing, 0, dev.Field(Of Object)("DEVUELTO")))
                            Select CIDMOVIMIENTO = con.Field(Of Object)("CIDMOVIMIENTO"), CNUMEROLOTE = con.Field(Of Object)("CNUMEROLOTE"), COSTO_LOTE = con.Field(Of Object)("COSTO_LOTE"), CFECHAFABRICACION = con.Field(Of Object)("CFECHAFABRICACION"), CFECHACADUCIDAD = con.Field(Of Object)("CFECHACADUCIDAD"), CONSUMIDO = con.Field(Of Object)("CONSUMIDO"), DEVUELTO = If(dev Is Nothing, 0, dev.Field(Of Object)("DEVUELTO")), CCOSTOESPECIFICO = con.Field(Of Object)("CCOSTOESPECIFICO"), CCANTIDAD = con.Field(Of Object)("CCANTIDAD"), CIDCAPA = con.Field(Of Object)("CIDCAPA"), CFOLIO = con.Field(Of Object)("CFOLIO")
                ' dtLotes is still an empty table on this path, so the eleven columns are created
                ' untyped (string) before rows are copied in.
                dtLotes.Columns.Add("CIDMOVIMIENTO")
                dtLotes.Columns.Add("CNUMEROLOTE")
                dtLotes.Columns.Add("COSTO_LOTE")
                dtLotes.Columns.Add("CFECHAFABRICACION")
                dtLotes.Columns.Add("CFECHACADUCIDAD")
                dtLotes.Columns.Add("CONSUMIDO")
                dtLotes.Columns.Add("DEVUELTO")
                dtLotes.Columns.Add("CCOSTOESPECIFICO")
                dtLotes.Columns.Add("CCANTIDAD")
                dtLotes.Columns.Add("CIDCAPA")
                dtLotes.Columns.Add("CFOLIO")

                ' x is read late-bound, because the query yields anonymous-type rows held in an
                ' Object. Property names must match the Select clause exactly.
                For Each x As Object In objCadena
                    Dim fila As DataRow = dtLotes.NewRow()
                    fila("CIDMOVIMIENTO") = x.CIDMOVIMIENTO
                    fila("CNUMEROLOTE") = x.CNUMEROLOTE
                    fila("COSTO_LOTE") = x.COSTO_LOTE
                    fila("CFECHAFABRICACION") = x.CFECHAFABRICACION
                    fila("CFECHACADUCIDAD") = x.CFECHACADUCIDAD
                    fila("CONSUMIDO") = x.CONSUMIDO
                    fila("DEVUELTO") = x.DEVUELTO
                    fila("CCOSTOESPECIFICO") = x.CCOSTOESPECIFICO
                    fila("CCANTIDAD") = x.CCANTIDAD
                    fila("CIDCAPA") = x.CIDCAPA
                    fila("CFOLIO") = x.CFOLIO
                    dtLotes.Rows.Add(fila)
                Next
            Else
                'no viene de una entrada por transformación de una orden de maquila
                
            End If
            ' Both grids are cleared here, after all queries have run. If a query throws, the
            ' grids keep their previous rows.
            dgvCapas.Rows.Clear()
            dgvDevCapas.Rows.Clear()
            
            Dim sUnidadConv As String
            ' Conversion factor for the product. The literal "NULL" is treated as "no conversion"
            ' below.
            sUnidadConv = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & Replace(sCodigo, "'", "''") & "'", "S")
            Dim dCantLotDev As Double = 0
            Dim dCantidad As Double

            ' Relabels dgvDevCapas for lots or for pedimentos. Column 6 is editable for lots and
            ' column 7 for pedimentos, and the other one stays read-only. Column 9 is widened for
            ' pedimentos.
            If stipo = "LOTES" And sMovimiento = "Entrada" Then
                dgvDevCapas.Columns(1).HeaderText = "Lote"
                dgvDevCapas.Columns(2).HeaderText = "F.Fabricación"
                dgvDevCapas.Columns(3).HeaderText = "F.Caducidad"
                dgvDevCapas.Columns(6).ReadOnly = False
                dgvDevCapas.Columns(7).ReadOnly = True
                dgvDevCapas.Columns(9).Width = 50
            ElseIf stipo = "PEDIMENTOS" And sMovimiento = "Entrada" Then
                dgvDevCapas.Columns(1).HeaderText = "Pedimento"
                dgvDevCapas.Columns(2).HeaderText = "F.Pedimento"
                dgvDevCapas.Columns(3).HeaderText = "Aduana"
                dgvDevCapas.Columns(6).ReadOnly = True
                dgvDevCapas.Columns(7).ReadOnly = False
                dgvDevCapas.Columns(9).Width = 85
            Else
                'no viene de una entrada por transformación de una orden de maquila

            End If

            ' One grid row per dtLotes row. The branch inside must pick the same layout the
            ' queries above produced.
            For dt As Integer = 0 To dtLotes.Rows.Count - 1 Step 1
                ' Only the direct-stock listing has an existence column at index 3. For entries
                ' dCantLotDev stays 0.
                If sMovimiento <> "Entrada" Then

                    dCantLotDev = dtLotes(dt)(3)
                    If sUnidadConv <> "NULL" Then
                        ' Divides the stock by the conversion factor and rounds to iDecimal
                        ' places. For example, existence 10 with factor 4 gives 1/4*10 = 2.5. The
                        ' formatted string is converted back to Double on assignment.
                        dCantidad = FormatNumber(1 / CDbl(sUnidadConv) * dCantLotDev, iDecimal)
                        dCantLotDev = dCantidad
                    End If
                End If

                If stipo = "LOTES" And sMovimiento = "Entrada" Then
                    ' Eleven values in grid column order, ending with CIDCAPA and CFOLIO, which
                    ' identify the layer and document for the return. The TriState arguments set
                    ' the leading zero, parentheses for negatives and digit grouping.
                    dgvDevCapas.Rows.Add(dtLotes(dt)("CIDMOVIMIENTO"), dtLotes(dt)("CNUMEROLOTE"), FormatNumber(dtLotes(dt)("COSTO_LOTE"), iDecimalesUnidades), FormatDateTime(dtLotes(dt)("CFECHAFABRICACION"), DateFormat.ShortDate), FormatDateTime(dtLotes(dt)("CFECHACADUCIDAD"), DateFormat.LongDate), FormatNumber(dtLotes(dt)("CONSUMIDO"), iDecimalesUnidades, TriState.False, TriState.False, TriState.True), FormatNumber(dtLotes(dt)("DEVUELTO"), iDecimalesUnidades, TriState.True, TriState.False, TriState.False), FormatNumber(dtLotes(dt)("CCOSTOESPECIFICO"), iDecimalesUnidades, TriState.UseDefault, TriState.False, TriState.False), FormatNumber(dtLotes(dt)("CCANTIDAD"), iDecimal, TriState.True, TriState.True, TriState.False), dtLotes(dt)("CIDCAPA"), dtLotes(dt)("CFOLIO"))
                ElseIf stipo = "PEDIMENTOS" And sMovimiento = "Entrada" Then
                    ' For pedimentos, the expiry column carries the customs office text, so it is
                    ' trimmed instead of formatted as a date.
                    dgvDevCapas.Rows.Add(dtLotes(dt)("CIDMOVIMIENTO"), dtLotes(dt)("CNUMEROLOTE"), FormatNumber(dtLotes(dt)("COSTO_LOTE"), iDecimalesUnidades), FormatDateTime(dtLotes(dt)("CFECHAFABRICACION"), DateFormat.GeneralDate), dtLotes(dt)("CFECHACADUCIDAD").ToString().Trim(), FormatNumber(dtLotes(dt)("CONSUMIDO"), iDecimalesUnidades, TriState.False, TriState.True, TriState.False), FormatNumber(dtLotes(dt)("DEVUELTO"), iDecimalesUnidades, TriState.UseDefault, TriState.False, TriState.False), FormatNumber(dtLotes(dt)("CCOSTOESPECIFICO"), iDecimalesUnidades, TriState.True, TriState.False, TriState.True), FormatNumber(dtLotes(dt)("CCANTIDAD"), iDecimal, TriState.False, TriState.True, TriState.False), dtLotes(dt)("CIDCAPA"), dtLotes(dt)("CFOLIO"))
                Else
                    'no viene de una entrada por transformación de una orden de maquila
                    If stipo = "LOTES" Then
                        ' Lot row: number, two short dates, converted stock, an initial quantity
                        ' of 0, and the layer id as the last cell.
                        dgvCapas.Rows.Add(dtLotes(dt)(0), FormatDateTime(dtLotes(dt)(1), DateFormat.ShortDate), FormatDateTime(dtLotes(dt)(2), DateFormat.ShortDate), FormatNumber(dCantLotDev, iDecimalesUnidades), FormatNumber(0, iDecimal), dtLotes(dt)(4))
                    Else
                        ' Pedimento row: the second value is the customs office number, so it is
                        ' shown as-is rather than as a date.
                        dgvCapas.Rows.Add(dtLotes(dt)(0), FormatDateTime(dtLotes(dt)(1), DateFormat.LongDate), dtLotes(dt)(2), FormatNumber(dCantLotDev, iDecimalesUnidades), FormatNumber(0, iDecimal), dtLotes(dt)(4))
                    End If
                End If
            Next

        Catch ex As Exception
            ' Any failure in the queries, conversions or grid filling only shows the message. The
            ' method returns with whatever state the grids reached.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
