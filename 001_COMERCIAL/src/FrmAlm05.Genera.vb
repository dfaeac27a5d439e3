' Turns the marked lines of the chosen production order into inventory movements. Each marked row
' of dgvComponente is visited from last to first. For each one, DgvSalidas is filled with the
' component lines to issue (with a substitute wherever buscaSusti reports one) and the lines with
' seccion below 3 with their pending quantity. DgvEntradas is filled with the single finished line
' and its estimated cost. Salidas() is then called and, only if it returns 0, Entradas(); the
' folio each call leaves in OdbConnection.sFolio is copied into msg and reset to "1". After the
' loop the collected folios are shown once and bkwMovAlmacen is started.
#Disable Warning BC42105 ' Function lacks a return statement, and its return value is unlikely to be used
#Disable Warning BC42105 ' Function lacks a return statement, and its return value is unlikely to be used

Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits Form

    ''' <summary>
    ''' Runs on tsbGenera.Click. Nothing is posted unless the user confirms, answers No to the
    ''' negative-stock warning shown when tsbExisten is disabled, and has filled the four concept
    ''' and warehouse boxes. A failing row sets bFallo but does not stop the loop.
    ''' </summary>
    Private Sub tsbElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGenera.Click
        Dim dtSalidas As DataTable
        Dim dtLotes As DataTable
        Dim dtDestino As DataTable
        Dim msg As String = Nothing
        Dim iProceso As Integer
        Dim bFallo As Boolean = False
        Dim sCondwhere As String = "cidalmacen=" & idAlmacenS
        Try
            Dim sProdMaster As String
            ' Commits a pending cell edit so the marks and requested quantities read below include
            ' a value still being typed.
            dgvComponente.EndEdit()

            pgbEntradas.Value = 0
            ' The shared folio starts at "1"; the same reset is repeated before each Entradas()
            ' call and after each finished row.
            OdbConnection.sFolio = "1"

            ' Answering No leaves before anything is read or written.
            Dim bCancela As Boolean = MsgBox("¿La información registrada para realizar los movimientos es correcta?" & Chr(13) & "Si elige Sí se procederá con el proceso, de lo contrario, puede regresar a verificar su información", MsgBoxStyle.YesNo) = vbNo
            If bCancela Then Exit Sub
            ' bSinExistencias is True only when tsbExisten is disabled; then answering Yes to the
            ' warning returns to the form and No goes on.
            Dim bSinExistencias As Boolean = If(tsbExisten.Enabled, True, False) = False
            If bSinExistencias Then
                Dim bRegresa As Boolean = MsgBox("¡Algunos movimientos podrían generar existencias negativas!" & Chr(13) & "La configuración del sistema administrativo permite realizar movimientos con existencias negativas", MsgBoxStyle.YesNo) = vbYes
                If bRegresa Then Exit Sub
            End If
            ' And does not short-circuit, so all four boxes are tested; any empty one sends
            ' control to the message in the Else branch.
            Dim bDatosCompletos As Boolean = txtConcepEnt.Text <> "" And txtAlmEnt.Text <> "" And txtConcepSal.Text <> "" And txtAlmSal.Text <> ""
            If bDatosCompletos Then
                ' sProdMaster becomes a SQL fragment appended to the order-key expression in the
                ' later queries, so the key built in SQL has the same form as the combo text. For
                ' example, "7B2->P_X" contains "_" and gets '_' plus seriedoc appended, while
                ' "7B2->P" gets ''.
                sProdMaster = CmbOrdPro.Text.Trim
                If sProdMaster.Contains("_") Then
                    sProdMaster = "'_'+LTRIM(RTRIM(PP.seriedoc))"
                Else
                    sProdMaster = "''"
                End If
                ' Each marked row gets its own DgvSalidas and DgvEntradas contents and its own
                ' Salidas()/Entradas() calls.
                For i = dgvComponente.RowCount - 1 To 0 Step -1
                    ' A row counts as marked when its cell equals -1; a checked cell holding
                    ' Boolean True also compares equal to -1 under VB's conversion.
                    Dim bSeleccionado As Boolean = dgvComponente(colIdComponent.Index, i).Value = -1
                    If bSeleccionado Then
                        ' Reset per row so a failure on an earlier row does not block this one.
                        iProceso = 0
                        dgvComponente.Rows(i).Selected = True
                        ' sControl is then the Padre value both component queries filter on, so
                        ' only this product's children are fetched.
                        Dim sControl As String = iclsDevuelveDts.DevuelveValor("codigo", "planea_produccion", "WHERE ident=" & dgvComponente.Item(2, i).Value, "S") ' Recuperando el valor del código del producto terminado al que se le está calculando los materiales
                        Dim sTotalProd As String
                        ' When the configuration row with ident 44 and ctipodoc 102 has validar
                        ' False, quantities come from pp.cantidad, otherwise from pp.totalprod.
                        ' The text must convert with CBool, or the exception ends the run in the
                        ' Catch.
                        Dim bValidar As Boolean = CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim()) = False
                        If bValidar Then
                            sTotalProd = "pp.cantidad"
                        Else
                            sTotalProd = "pp.totalprod"
                        End If
                        Dim bAdminSalidas As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminSalidas Then
                            ' Lines with seccion 3 to 6 whose order key equals the combo text and
                            ' whose Padre is sControl; the two ? placeholders take those values in
                            ' that order. The loop relies on the positions: 2 is the product id, 9
                            ' the line ident and 11 cantidad_u.
                            dtSalidas = ConsultaParametros.Consulta("SELECT m5.ccodigop01," &
                                                                    "m5.cnombrep01," & _
                                                                    "m5.Cidprodu01," & _
                                                                    sTotalProd & "," & _
                                                                    "pp.Salida_act," & _
                                                                    "m26.Cabrevia01," & _
                                                                    "pp.padre," & _
                                                                    "pp.codigo," & _
                                                                    "pp.seccion," & _
                                                                    "pp.Ident," & _
                                                                    "pp.reservado," & _
                                                                    "cantidad_u FROM planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01 " & _
                                                                    " INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad " & _
                                                                    "WHERE alltrim(str(pp.orden)) + allTRIM(pp.folio) + '->' + alltrim(tipodoc)+" & sProdMaster & "=? AND pp.Padre=? AND (pp.seccion>=3 and pp.seccion<7)", CmbOrdPro.Text.Trim, sControl)
                        Else
                            ' Same query over the adm tables, with LTRIM(RTRIM()) in place of
                            ' alltrim and the same column order.
                            dtSalidas = ConsultaParametros.Consulta("SELECT m5.CCODIGOPRODUCTO," &
                                                                    "m5.CNOMBREPRODUCTO," & _
                                                                    "m5.CIDPRODUCTO," & _
                                                                    sTotalProd & "," & _
                                                                    "pp.Salida_act," & _
                                                                    "m26.CABREVIATURA," & _
                                                                    "pp.padre," & _
                                                                    "pp.codigo," & _
                                                                    "pp.seccion," & _
                                                                    "pp.Ident," & _
                                                                    "pp.reservado," & _
                                                                    "cantidad_u FROM planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO" & _
                                                                    " INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.CIDUNIDAD " & _
                                                                    "WHERE LTRIM(RTRIM(str(pp.orden)))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(tipodoc))+" & sProdMaster & "=? AND pp.Padre=? AND (pp.seccion>=3 and pp.seccion<7)", CmbOrdPro.Text.Trim, sControl)
                        End If
                        ' Cleared for each marked row, so the grid holds only this row's lines
                        ' when Salidas() runs.
                        DgvSalidas.Rows.Clear()
                        pgbSalidas.Value = 0
                        For j = 0 To dtSalidas.Rows.Count - 1 Step 1
                            Dim codigoalm As String
                            Dim bAdminAlmSal As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                            If bAdminAlmSal Then
                                ' Warehouse code from the product's max/min record; the lookup's
                                ' "NULL" text, meaning no record, falls back to sCodAlmS.
                                codigoalm = iclsDevuelveDts.DevuelveValor("ccodigoa01", "MGW10003 ALM INNER JOIN MGW10016 MYM ON ALM.cidalmacen=MYM.cidalmacen",
                                                                          "WHERE MYM.cidprodu01=" & dtSalidas.Rows(j).Item("cidprodu01").ToString().Trim(), "S").Trim()
                                Dim bAlmNulo As Boolean = codigoalm = "NULL"
                                If bAlmNulo Then codigoalm = sCodAlmS
                            Else
                                codigoalm = iclsDevuelveDts.DevuelveValor("CCODIGOALMACEN",
                                                                          "admAlmacenes AL inner join admMaximosMinimos MM on AL.CIDALMACEN=MM.CIDALMACEN", "where MM.CIDPRODUCTO=" & dtSalidas.Rows(j).Item("CIDPRODUCTO").ToString().Trim(), "S").Trim()
                                Dim bAlmNulo As Boolean = codigoalm = "NULL"
                                If bAlmNulo Then codigoalm = sCodAlmS
                            End If
                            Dim sCodprod As String
                            Dim bAdminUnidadSal As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                            If bAdminUnidadSal Then
                                ' sCodprod receives the abbreviation of the product's base unit,
                                ' looked up by the product id in column 2.
                                sCodprod = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" &
                                                                         dtSalidas.Rows(j).Item(2).ToString().Trim(), "S").Trim()
                            Else
                                sCodprod = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" &
                                                                         dtSalidas.Rows(j).Item(2).ToString().Trim(), "S").Trim()
                            End If
                            Dim sCodigoProd As String = Nothing
                            Dim dReservado As Double = 0
                            ' buscaSusti is asked about the line ident in column 9. A positive
                            ' result takes the substitute branch, which then uses sCodigoProd as
                            ' the product code.
                            Dim bSustituto As Boolean = buscaSusti(CStr(dtSalidas.Rows(j).Item(9)), sCodigoProd, dReservado) > 0
                            If bSustituto Then
                                Dim bAdminPAQ As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                                Dim sNameProd As String
                                If bAdminPAQ Then
                                    ' Substitute name looked up by code, with "NULL" as the
                                    ' fallback text.
                                    sNameProd = ConsultaParametros.Valor("SELECT cnombrep01 FROM mgw10005 WHERE ccodigop01=?", "NULL", sCodigoProd)
                                Else
                                    sNameProd = ConsultaParametros.Valor("SELECT CNOMBREPRODUCTO FROM admProductos where CCODIGOPRODUCTO=?", "NULL", sCodigoProd)
                                End If
                                ' Issue quantity is cantidad_u times the requested quantity in
                                ' cSolic; 0.5 per unit and 20 requested give 10. Only the code and
                                ' the name differ from the row added in the Else branch.
                                DgvSalidas.Rows.Add(sCodigoProd,
                                                    sNameProd,
                                                    CDbl(dtSalidas.Rows(j)(11)) * CDbl(dgvComponente.Item(cSolic.Index, i).Value),
                                                    "",
                                                    CmbOrdPro.Text.Trim, dgvComponente.Item(4, i).Value, sCodprod, codigoalm, dtSalidas.Rows(j)("ident"), "N/A", "1", "")
                            Else
                                DgvSalidas.Rows.Add(dtSalidas.Rows(j)(0).ToString().Trim(),
                                                    dtSalidas.Rows(j)(1).ToString().Trim(),
                                                    CDbl(dtSalidas.Rows(j)(11)) * CDbl(dgvComponente.Item(cSolic.Index, i).Value),
                                                    "",
                                                    CmbOrdPro.Text.Trim, dgvComponente.Item(4, i).Value, sCodprod, codigoalm, dtSalidas.Rows(j)("ident"), "N/A", "1", "")
                            End If
                            ' Percentage of lines done, rounded into the Integer Value; with 3
                            ' lines the bar reads 33, 67 and 100.
                            pgbSalidas.Value = ((j + 1) * 100) / dtSalidas.Rows.Count
                        Next
                        Dim bAdminConsumos As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminConsumos Then
                            ' Second pass over the same order and parent, now the lines with
                            ' seccion below 3. The join to procesos keeps only lines whose proceso
                            ' exists there. This layout adds pp.ident at 11, pp.cantidad at 12 and
                            ' cantidad_u at 13, which the loop below relies on.
                            dtSalidas = ConsultaParametros.Consulta("SELECT m5.ccodigop01," &
                                                            "ALLTRIM(m5.cnombrep01) as cnombrep01," & _
                                                            "m5.Cidprodu01," & _
                                                            sTotalProd & "," & _
                                                            "pp.salida_act," & _
                                                            "m26.Cabrevia01," & _
                                                            "pp.padre," & _
                                                            "pp.codigo," & _
                                                            "pp.seccion," & _
                                                            "pp.Ident," & _
                                                            "pp.reservado," & _
                                                            "pp.ident," & _
                                                            "pp.cantidad," & _
                                                            "cantidad_u FROM planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01" & _
                                                             " INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad " & _
                                             "INNER JOIN procesos ON pp.proceso=procesos.clave WHERE alltrim(str(pp.orden)) + allTRIM(pp.folio) + '->' + alltrim(tipodoc)+" & sProdMaster & " =? AND pp.Padre=? AND pp.seccion<3", CmbOrdPro.Text.Trim, sControl)
                        Else
                            ' Same lines from the adm tables, with the same column order.
                            dtSalidas = ConsultaParametros.Consulta("SELECT m5.CCODIGOPRODUCTO," &
                                                            "RTRIM(LTRIM(m5.CNOMBREPRODUCTO)) as cnombrep01," & _
                                                            "m5.CIDPRODUCTO," & _
                                                            sTotalProd & "," & _
                                                            "pp.salida_act," & _
                                                            "m26.CABREVIATURA," & _
                                                            "pp.padre," & _
                                                            "pp.codigo," & _
                                                            "pp.seccion," & _
                                                            "pp.Ident," & _
                                                            "pp.reservado," & _
                                                            "pp.ident," & _
                                                            "pp.cantidad," & _
                                                            "cantidad_u FROM planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO" & _
                                                             " INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.Cidunidad " & _
                                             "INNER JOIN procesos ON pp.proceso=procesos.clave WHERE rtrim(ltrim(str(pp.orden)))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(tipodoc))+" & sProdMaster & "=? AND pp.Padre=? AND pp.seccion<3", CmbOrdPro.Text.Trim, sControl)

                        End If

                        For i2 = 0 To dtSalidas.Rows.Count - 1 Step 1
                            Dim sCodProduct As String
                            Dim bAdminUnidadCons As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                            If bAdminUnidadCons Then
                                ' Unit abbreviation found the same way as in the first loop.
                                sCodProduct = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & dtSalidas.Rows(i2).Item(2).ToString().Trim(), "S").Trim()
                            Else
                                sCodProduct = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" & dtSalidas.Rows(i2).Item(2).ToString().Trim(), "S").Trim()
                            End If
                            Dim bAdminAlmCons As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                            Dim rCodAl As String
                            If bAdminAlmCons Then
                                ' Here a "NULL" warehouse falls back to sCodAlmE instead of
                                ' sCodAlmS.
                                rCodAl = iclsDevuelveDts.DevuelveValor("ccodigoa01", "MGW10003 ALM INNER JOIN MGW10016 MYM ON ALM.cidalmacen=MYM.cidalmacen", "WHERE MYM.cidprodu01=" & dtSalidas.Rows(i2).Item("cidprodu01").ToString().Trim(), "S").Trim()
                                Dim bAlmNulo As Boolean = rCodAl = "NULL"
                                If bAlmNulo Then rCodAl = sCodAlmE
                            Else
                                rCodAl = iclsDevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes AL inner join admMaximosMinimos MM on AL.CIDALMACEN=MM.CIDALMACEN", "where MM.CIDPRODUCTO=" & dtSalidas.Rows(i2).Item(7).ToString().Trim(), "S").Trim()
                                Dim bAlmNulo As Boolean = rCodAl = "NULL"
                                If bAlmNulo Then rCodAl = sCodAlmE
                            End If

                            Dim rReservado As Double = 0
                            ' Only whether tblreservado has any row for this line's ident (column
                            ' 11) matters; it chooses the formula for rReservado.
                            dtLotes = iclsDevuelveDts.DevuelveDTS("lote", "tblreservado",
                                                                  "where idplanea=" & dtSalidas.Rows(i2).Item(11),
                                                                  0).Tables(0)
                            ' Without lots the pending quantity is column 3 times column 3 of the
                            ' component row, minus reservado and salida_act: 2 × 10 − 3 − 5 = 12.
                            rReservado = CDbl(dtSalidas.Rows(i2)(3)) * CDbl(dgvComponente(3, i).Value) - CDbl(dtSalidas.Rows(i2)(10)) - CDbl(dtSalidas.Rows(i2)(4))
                            Dim bConLote As Boolean = dtLotes.Rows.Count > 0
                            If bConLote Then
                                Dim sLotec As String
                                sLotec = dtSalidas.Rows(i2)(13).ToString().Trim()
                                ' With lots it is pp.cantidad times column 1 of the component row,
                                ' minus reservado only: 2 × 10 − 3 = 17.
                                rReservado = CDbl(dtSalidas.Rows(i2)("cantidad") * CDbl(dgvComponente(1, i).Value)) - CDbl(dtSalidas.Rows(i2)("reservado"))
                            End If
                            ' These rows follow the component rows in DgvSalidas. Unlike those
                            ' rows, the fourth cell holds "0-" plus the line ident, the quantity
                            ' is formatted to iDecimalesUnidades, and the sixth cell takes column
                            ' 2 of the component row instead of column 4.
                            DgvSalidas.Rows.Add(dtSalidas.Rows(i2)(0).ToString().Trim(), dtSalidas.Rows(i2)(1).ToString().Trim(),
                                                FormatNumber(rReservado, OdbConnection.iDecimalesUnidades),
                                                "0-" & dtSalidas.Rows(i2)(11),
                                                CmbOrdPro.Text.Trim, dgvComponente.Item(2, i).Value, sCodProduct, rCodAl, dtSalidas.Rows(i2)("ident"), "N/A", "1", "")
                        Next
                        Dim bAdminDestino As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminDestino Then
                            ' Reads the finished line itself by the ident in
                            ' DataGridViewTextBoxColumn36. Rows(0) below needs this query to
                            ' return a row; an empty result throws, and the Catch ends the run.
                            dtDestino = iclsDevuelveDts.DevuelveDTS("m5.ccodigop01,m5.cnombrep01,m5.Cidprodu01,pp.totalprod,pp.Salida_act,m26.Cabrevia01,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado", "planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01 INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad",
                            "WHERE ident=" & dgvComponente.Item(DataGridViewTextBoxColumn36.Index, i).Value, 0).Tables(0)
                        Else
                            dtDestino = iclsDevuelveDts.DevuelveDTS("m5.CCODIGOPRODUCTO,m5.CNOMBREPRODUCTO,m5.CIDPRODUCTO,pp.cantidad,pp.Salida_act,m26.CABREVIATURA,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado", "planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.CIDUNIDAD",
                                                                    "WHERE ident=" & dgvComponente(DataGridViewTextBoxColumn36.Index, i).Value, 0).Tables(0)
                        End If
                        ' Rebuilt for each marked row, so it ends up holding a single entry row.
                        DgvEntradas.Rows.Clear()
                        Dim sUnidad As String
                        Dim bAdminUnidad As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminUnidad Then
                            ' sUnidad holds the unit id, not the abbreviation used in DgvSalidas.
                            sUnidad = iclsDevuelveDts.DevuelveValor("cidunidad", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & dtDestino.Rows(0).Item("cidprodu01").ToString().Trim(), "S").Trim()
                        Else
                            sUnidad = iclsDevuelveDts.DevuelveValor("cidunidad", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" & dtDestino.Rows(0).Item("CIDPRODUCTO").ToString().Trim(), "S").Trim()
                        End If
                        Dim sIdent As String = dtDestino.Rows(0).Item(9).ToString().Trim()
                        Dim sused As String = ""
                        Dim susecod As String = ""
                        ' The product id is kept as text and converted back with CInt for the
                        ' quantity query and dCostoEst.
                        Dim sCodigo As String = CStr(dtDestino.Rows(0).Item(2))
                        Dim vbSalidaAct As String = CmbOrdPro.Text
                        Dim Comp_Proce As String = CStr(dgvComponente.Item(cSelec.Index, i).Value)
                        Dim sCosto As Double = 0.0, dPorlimp As Double = 0.0
                        Dim iConsec As Integer
                        ' Comp_Proce starts as the process name in cSelec and is replaced by that
                        ' process's clave.
                        Comp_Proce = iclsDevuelveDts.DevuelveValor("clave", "procesos", "WHERE nombre='" & Comp_Proce & "'", "S").Trim
                        ' When more than one planning line shares the order text, product and
                        ' process, iConsec takes the component ident from column 2 and is passed
                        ' to dCostoEst; otherwise it stays 0.
                        Dim hayMultiProceso = CDbl(ConsultaParametros.Valor("SELECT count(codigo) FROM planea_produccion " &
                                                                             "WHERE LTRIM(RTRIM(STR(orden)+folio+'->'+tipodoc))=? AND idprodu01=? AND proceso=?", "NULL",
                                                                             vbSalidaAct, dtDestino.Rows(0).Item(2), Comp_Proce)) > 1
                        If hayMultiProceso Then
                            iConsec = CInt(dgvComponente.Item(2, i).Value)
                        Else
                            iConsec = 0
                        End If
                        Dim dCantProd As Double
                        Dim bAdminCantidad As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminCantidad Then
                            ' Planned quantity used only for the cost estimate: cantidad_u in the
                            ' MGW branch, cantidad in the adm branch. It is overwritten with the
                            ' requested quantity before the entry row is added.
                            dCantProd = CDbl(ConsultaParametros.Valor("SELECT cantidad_u FROM planea_produccion PP " &
                                                                       "where idprodu01=? and ALLTRIM(STR(orden))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+" & sProdMaster & "=?", "NULL",
                                                                       CInt(sCodigo), vbSalidaAct.Trim()))
                        Else
                            dCantProd = CDbl(ConsultaParametros.Valor("SELECT cantidad FROM planea_produccion PP " &
                                                                       "where idprodu01=? and LTRIM(RTRIM(STR(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+" & sProdMaster & "=?", "NULL",
                                                                       CInt(sCodigo), vbSalidaAct))
                        End If
                        ' dCostoEst receives the product, the order text, the process clave, the
                        ' planned quantity and the consecutive, and sused and susecod are read
                        ' after the call. Rounding goes through FormatNumber and back through
                        ' CDbl, so 12.3456 with 2 decimals becomes 12.35.
                        Dim dCosto As Double = CDbl(FormatNumber(iclsFuncionesTk.dCostoEst(CInt(sCodigo), vbSalidaAct, Comp_Proce, sCosto, dPorlimp, susecod, sused,
                                                                                dCantProd, iConsec, 0), OdbConnection.iDecimalesUnidades))
                        ' Replaces the last character of a non-empty sused with a comma: "3,4;"
                        ' becomes "3,4,", and a one-character value becomes empty and gets no
                        ' comma.
                        If sused <> "" Then
                            sused = sused.Substring(0, sused.Length - 1)
                        End If
                        If sused <> "" Then
                            sused &= ","
                        End If
                        Dim sAlmacEntrada As String
                        Dim sAlmacEnt As String
                        Dim bAdminAlmEnt As Boolean = OdbConnection.sTipoSistema = "AdminPAQ"
                        If bAdminAlmEnt Then
                            ' Entry warehouse code and id come from the finished product's max/min
                            ' record. Each "NULL" falls back separately, to sCodAlmE or to
                            ' idAlmacenE.
                            sAlmacEntrada = iclsDevuelveDts.DevuelveValor("ALM.ccodigoa01", "MGW10003 ALM INNER JOIN MGW10016 MYM ON ALM.cidalmacen=MYM.cidalmacen", "WHERE MYM.cidprodu01=" & dtDestino.Rows(0).Item("cidprodu01").ToString().Trim(), "S").Trim()
                            sAlmacEnt = iclsDevuelveDts.DevuelveValor("ALM.cidalmacen", "MGW10003 ALM INNER JOIN MGW10016 MYM ON ALM.cidalmacen=MYM.cidalmacen", "WHERE MYM.cidprodu01=" & dtDestino.Rows(0).Item("cidprodu01").ToString().Trim(), "S").Trim()
                            Dim bCodAlmNulo As Boolean = sAlmacEntrada = "NULL"
                            If bCodAlmNulo Then sAlmacEntrada = sCodAlmE
                            Dim bIdAlmNulo As Boolean = sAlmacEnt = "NULL"
                            If bIdAlmNulo Then sAlmacEnt = idAlmacenE
                        Else
                            sAlmacEntrada = iclsDevuelveDts.DevuelveValor("AL.CCODIGOALMACEN", "admAlmacenes AL inner join admMaximosMinimos MM on AL.CIDALMACEN=MM.CIDALMACEN", "where MM.CIDPRODUCTO=" & dtDestino.Rows(0).Item("CIDPRODUCTO").ToString().Trim(), "S").Trim()
                            sAlmacEnt = iclsDevuelveDts.DevuelveValor("AL.CIDALMACEN", "admAlmacenes AL inner join admMaximosMinimos MM on AL.CIDALMACEN=MM.CIDALMACEN", "where MM.CIDPRODUCTO=" & dtDestino.Rows(0).Item("CIDPRODUCTO").ToString().Trim(), "S").Trim()
                            Dim bCodAlmNulo As Boolean = sAlmacEntrada = "NULL"
                            If bCodAlmNulo Then sAlmacEntrada = sCodAlmE
                            Dim bIdAlmNulo As Boolean = sAlmacEnt = "NULL"
                            If bIdAlmNulo Then sAlmacEnt = idAlmacenE
                        End If

                        ' From here dCantProd is the requested quantity that goes into the entry
                        ' row.
                        dCantProd = CDbl(dgvComponente(cSolic.Index, i).Value)
                        DgvEntradas.Rows.Add(dtDestino.Rows(0)(0).ToString().Trim(), dtDestino.Rows(0)(1).ToString().Trim(), sAlmacEntrada, dCantProd, CmbOrdPro.Text,
                                             dtDestino.Rows(0).Item(2), sAlmacEnt, sUnidad, sIdent, "", "1", dgvComponente(cSelec.Index, i).Value, dCosto, susecod, sused)
                        ' Because rows are visited from last to first, this value is 100 for the
                        ' last row and falls as lower rows are done.
                        pgbEntradas.Value = ((i + 1) * 100) / dgvComponente.RowCount
                        ' msg gets the finished product code, then one folio line for each stage
                        ' that succeeds.
                        msg &= dtDestino.Rows(0).Item(0).ToString().Trim() & " :" & Chr(13)
                        ' Salidas() runs first, and a result of 0 is the only one that lets
                        ' Entradas() run. The folio in OdbConnection.sFolio after each call is
                        ' copied into msg before being reset to "1".
                        Dim bSalidas As Boolean = iProceso = 0
                        If bSalidas Then iProceso = Salidas()
                        Dim bEntradas As Boolean = iProceso = 0
                        If bEntradas Then
                            msg &= "Consumos    Folio: " & OdbConnection.sFolio & Chr(13)
                            OdbConnection.sFolio = "1"
                            iProceso = Entradas()
                        End If
                        Dim bTerminado As Boolean = iProceso = 0
                        If bTerminado Then
                            msg &= "Entregas      Folio: " & OdbConnection.sFolio & Chr(13)
                            msg &= "****************************************************************" & Chr(13)
                            OdbConnection.sFolio = "1"
                        Else
                            ' A non-zero result only suppresses the final success message; later
                            ' marked rows are still processed.
                            bFallo = True
                        End If
                    End If
                Next
                pgbEntradas.Value = 100
                If Not bFallo Then MsgBox("¡El proceso se realizó de forma exitosa!" & Chr(13) & "****************************************************************" & Chr(13) & msg, MsgBoxStyle.OkOnly)
                ' The button is disabled after any run, including one with failures.
                tsbGenera.Enabled = False
                ' sFolio is left at "0" once the run finishes.
                OdbConnection.sFolio = "0"
                ' RunWorkerAsync throws if bkwMovAlmacen is still busy, and that exception lands
                ' in the Catch below.
                bkwMovAlmacen.RunWorkerAsync()
            Else
                ICLSLlenacontrol.Mensaje(LblInfo, picMsg, "Debes de elegir los conceptos y almacenes para poder realizar el proceso!!!", 1)
                picMsg.Focus()
            End If
        Catch ex As Exception
            ' Any exception stops the loop at its current row. Rows already handled are not undone
            ' here, and the remaining marked rows are skipped.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
#Enable Warning BC42105 ' Function lacks a return statement, and its return value is unlikely to be used
#Enable Warning BC42105 ' Function lacks a return statement, and its return value is unlikely to be used
