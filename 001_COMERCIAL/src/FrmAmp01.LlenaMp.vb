' Fills the component grid for the production order chosen in CmbOrdPro. It reads the planning
' tables of whichever of three database layouts sTipoSistema selects. Rows come in two passes:
' first the components of the planned product (sections 3 to 6), each optionally followed by its
' substitutes and, for section 4 on a Salida, by its own sub-components; then the main product
' rows (sections below 3, or up to 3 on the older layout). For each row the code works out a
' pending quantity and, on a Salida, the warehouse stock, and subtracts what buscaRequerido and
' buscaCodigo report for the same code. The grid is cleared before any row is added, and
' lSustitutos gains one entry for each substitute row.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs identif, idAlmacen, sMovimiento, iDecimal and an order text in CmbOrdPro to be set
    ''' beforehand. Any failing query or conversion ends the fill at that point and shows only a
    ''' message, so a partial grid can remain.
    ''' </summary>
    Private Sub llenaMp()
        Try
            Dim filtro2 As String = "cidalmacen=" & idAlmacen
            ' Three lookups on the planning row identif. Its codigo becomes the parent key for the
            ' component queries, subgrupo narrows them by grupo, and Serie decides below whether
            ' rows come from planea_produccion or planeaseries.
            Dim idprodr As String = iclsDevuelveDts.DevuelveValor("codigo", "planea_produccion", "WHERE ident=" & identif, "S").Trim
            Dim idgpo As String = iclsDevuelveDts.DevuelveValor("subgrupo", "planea_produccion", "where ident=" & identif, "S")
            Dim NumProdR As New DataTable
            sSerie = iclsDevuelveDts.DevuelveValor("Serie", "planea_produccion", "WHERE ident=" & identif, "S").Trim
            txtSeriePla.Text = sSerie
            ' The two mgw/adm layouts filter stock by cidalmacen, while the orgProduct layout uses
            ' DepotID. filtro2 is handed to ExistenciasAdmin for every stock figure below.
            If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                filtro2 = "cidalmacen=" & idAlmacen
            Else
                filtro2 = "DepotID=" & idAlmacen
            End If
            ' Picks the SQL separator between tipodoc and seriedoc so that the key rebuilt in SQL
            ' matches the combo text. For example, text "12A7->OP_B" makes punto '_', matching
            ' orden 12, folio A7, tipodoc OP and series B. Without an underscore the series is
            ' appended directly, so "12A7->OP" matches a blank seriedoc.
            Dim punto As String = Nothing
            If CmbOrdPro.Text.Contains("_") = True Then
                punto = "'_'"
            Else
                punto = "''"
            End If
            ' Serie "1" reads the order's components from planea_produccion, matched on the
            ' rebuilt order key passed as the ? parameter. Any other series reads planeaseries by
            ' identpp. Both keep only children of idprodr in sections 3 to 6. The orgProduct and
            ' planeaseries queries have no grupo filter, and planeaseries returns reservado as a
            ' constant 0.
            If sSerie = "1" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    NumProdR = ConsultaParametros.Consulta("SELECT m5.ccodigop01,m5.cnombrep01,m5.Cidprodu01,pp.totalprod,pp.Salida_act,m26.Cabrevia01,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,proceso,pp.cantidad" & _
                                                                 " From planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01  INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad WHERE alltrim(str(pp.orden)) + allTRIM(pp.folio) + '->' + alltrim(tipodoc)+" & punto & "+alltrim(seriedoc) =? AND pp.Padre='" & idprodr & "' AND (pp.seccion>=3 and pp.seccion<7) and grupo=" & idgpo, CmbOrdPro.Text.Trim)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    NumProdR = ConsultaParametros.Consulta("SELECT m5.CCODIGOPRODUCTO,m5.CNOMBREPRODUCTO,m5.CIDPRODUCTO,pp.totalprod,pp.Salida_act,m26.CABREVIATURA,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,proceso,pp.cantidad" & _
                                                                 " From planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.CIDUNIDAD WHERE LTRIM(RTRIM(str(pp.orden)))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(tipodoc))+" & punto & "+LTRIM(RTRIM(seriedoc)) =? AND pp.Padre='" & idprodr & "' AND (pp.seccion>=3 and pp.seccion<7) and grupo=" & idgpo, CmbOrdPro.Text.Trim)
                Else
                    NumProdR = ConsultaParametros.Consulta("SELECT op.ProductKey,op.ProductName,op.ProductID,pp.totalprod,pp.Salida_act,op.Unit,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,proceso,pp.cantidad" & _
                                                                 " From planea_produccion pp INNER JOIN orgProduct op ON pp.idprodu01 = op.ProductID WHERE LTRIM(RTRIM(str(pp.orden))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(pp.tipodoc))+" & punto & "+LTRIM(RTRIM(seriedoc)) =? AND pp.Padre='" & idprodr & "' AND (pp.seccion>=3 and pp.seccion<7)", CmbOrdPro.Text.Trim)
                End If

            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    NumProdR = iclsDevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,Mgw10005.Cidprodu01,totalprod,Salida_act,Cabrevia01,padre,codigo,seccion,Ident, 0 reservado,cantidad", _
                                                                 "planeaseries INNER JOIN Mgw10005 ON planeaseries.idprodu01 = mgw10005.cidprodu01 INNER JOIN Mgw10026 m26 ON planeaseries.unidad=m26.Cidunidad", "WHERE identpp=" & identif & " AND padre='" & idprodr & "' AND (seccion>=3 and seccion<7)", 0).Tables(0)

                Else
                    NumProdR = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,m5.CNOMBREPRODUCTO,m5.CIDPRODUCTO,totalprod,Salida_act,cabreviatura,padre,codigo,seccion,Ident,0 reservado,cantidad", _
                                                                 "planeaseries INNER JOIN admProductos M5 ON planeaseries.idprodu01 = M5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso ON planeaseries.unidad=admUnidadesMedidaPeso.Cidunidad", "WHERE identpp=" & identif & " AND padre='" & idprodr & "' AND (seccion>=3 and seccion<7)", 0).Tables(0)
                End If
            End If
            ' Cleared only after the component query has succeeded, so a failure in those queries
            ' leaves the previous rows untouched.
            DgvComponente.Rows.Clear()
            Dim idAlmMatComp As String
            'OBTENER ALMACEN DE COMPONENTES
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' idAlmMatComp is the warehouse code shown in every row and passed to buscaCodigo.
                ' The orgProduct layout just echoes DepotID back.
                idAlmMatComp = iclsDevuelveDts.DevuelveValor("Ccodigoa01", "MGW10003", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                idAlmMatComp = iclsDevuelveDts.DevuelveValor("Ccodigoalmacen", "admAlmacenes", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
            Else
                idAlmMatComp = iclsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "WHERE DepotID =" & idAlmacen, "S").Trim
            End If
            ' Rows are read partly by position: column 0 is the product code, 1 the name, 2 the
            ' product id and 5 the planned unit. Every select list above must keep that order for
            ' all three layouts.
            For i1 As Integer = 0 To NumProdR.Rows.Count - 1
                Dim UniMed As String
                ' UniMed is the catalogue's base unit for the product. It is compared below with
                ' the unit stored on the planning row.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    UniMed = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & NumProdR(i1).Item("Cidprodu01").ToString.Trim, "S").Trim
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    UniMed = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" & NumProdR(i1).Item("CIDPRODUCTO").ToString.Trim, "S").Trim
                Else
                    UniMed = iclsDevuelveDts.DevuelveValor("Unit", "orgProduct", "WHERE ProductID=" & NumProdR(i1).Item("ProductID").ToString.Trim, "S").Trim
                End If
                Dim ValExiste As Double = 0.0
                ' Stock is only fetched for a Salida. For other movements it stays 0, and the unit
                ' conversion below keeps it at 0.
                If sMovimiento = "Salida" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        Dim almacenSel As String = "NULL"
                        If almacenSel <> "NULL" Then
                            filtro2 = "cidalmacen=" & almacenSel
                        End If
                    Else
                        Dim almacenSel As String = "NULL"
                        If almacenSel <> "NULL" Then
                            filtro2 = "cidalmacen=" & almacenSel
                        End If
                    End If
                    ' ExistenciasAdmin gets the product id column. Sending the figure through
                    ' FormatNumber and back into a Double rounds it to iDecimal places: 12.3456
                    ' with iDecimal 2 becomes 12.35.
                    ValExiste = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(NumProdR(i1)(2).ToString.Trim, filtro2), iDecimal, TriState.True, TriState.UseDefault, TriState.False)
                    ' The amount buscaCodigo returns for the same code and warehouse is taken off,
                    ' so the stock shown excludes it.
                    ValExiste = ValExiste - buscaCodigo(NumProdR(i1)(0).ToString.Trim, idAlmMatComp)
                End If
                ' When the catalogue unit differs from the planning unit, stock is divided by
                ' factconv from unidad_conversion, and a returned "NULL" means no factor. For
                ' example, stock 2500 with factor 1000 becomes 2.5.
                If UniMed <> NumProdR(i1)(5).ToString.Trim Then
                    Dim ConversionUnidad As String = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & NumProdR(i1)(0).ToString.Trim & "'", "S")
                    If ConversionUnidad <> "NULL" Then
                        Dim valConv As Double = (1 / ConversionUnidad) * ValExiste
                        ValExiste = FormatNumber(valConv, iDecimal, TriState.True, TriState.False, TriState.False)
                    End If
                End If
                Dim Requerido As Double = 0.0
                ' On a Salida the pending quantity is chosen by case. It is 0 when nothing has
                ' been issued yet but some is reserved. It is (totalprod − salida_act) − cantidad
                ' when both totals are positive, so 100, 30 and 20 give 50. It is cantidad −
                ' salida_act when only cantidad is set. Any other combination leaves 0. Since
                ' planeaseries rows carry reservado 0, the first case never applies to them.
                If sMovimiento = "Salida" Then
                    If (NumProdR(i1).Item("salida_act") = 0) And (NumProdR(i1).Item("reservado") > 0) Then
                        Requerido = 0.0
                    ElseIf (NumProdR(i1).Item("totalprod") > 0 And NumProdR(i1).Item("cantidad") > 0) Then
                        Requerido = (NumProdR(i1).Item("totalprod") - NumProdR(i1).Item("salida_act")) - NumProdR(i1).Item("cantidad")
                    ElseIf (NumProdR(i1).Item("cantidad") > 0 And NumProdR(i1).Item("totalprod") = 0) Then
                        Requerido = (NumProdR(i1).Item("cantidad") - NumProdR(i1).Item("salida_act"))
                    End If
                Else
                    ' For any movement other than Salida the pending quantity is just the planned
                    ' cantidad.
                    Requerido = NumProdR(i1).Item("cantidad")
                End If
                ' With bMoldeInt the case logic above is replaced by Cantidad − Salida_act from
                ' the planning row of the same product whose orden and folio equal the whole combo
                ' text, passed as the ? parameter.
                If bMoldeInt = True Then
                    Dim clavecptoMolde As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident =3 AND ctipodoc = 1000", "S").Trim
                    Dim nonumerico As String = Mid(CmbOrdPro.Text, 1, CmbOrdPro.Text.IndexOf(clavecptoMolde))
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        Requerido = ConsultaParametros.Valor("SELECT Cantidad-Salida_act FROM planea_produccion WHERE idprodu01=" & NumProdR(i1).Item("Cidprodu01") & " AND allTRIM(STR(orden) + (folio))=?", "NULL", CmbOrdPro.Text)
                    Else
                        Requerido = ConsultaParametros.Valor("SELECT Cantidad-Salida_act FROM planea_produccion WHERE idprodu01=" & NumProdR(i1).Item("ccodigop01") & " AND LTRIM(RTRIM((STR(orden)+folio))=?", "NULL", CmbOrdPro.Text)
                    End If
                End If
                ' What buscaRequerido reports for this code, order and the "N/A" group is
                ' subtracted, so the row shows only what remains after that amount.
                Requerido = Requerido - buscaRequerido(NumProdR(i1)(0).ToString.Trim, TxtCodigo.Text, CmbOrdPro.Text, "N/A", NumProdR(i1)(1).ToString.Trim, 0)

                ' Row layout: code, name, pending quantity, planned unit, warehouse code, stock, a
                ' formatted zero, a blank, the planning Ident, the group tag "N/A" and the
                ' section. With TriState.True for parentheses, a negative pending quantity such as
                ' −5 at two decimals shows as "(5.00)".
                DgvComponente.Rows.Add(NumProdR(i1)(0).ToString.Trim, _
                                       NumProdR(i1)(1).ToString.Trim, _
                                       FormatNumber(Requerido, iDecimal, TriState.True, TriState.True, TriState.False), _
                                       NumProdR(i1)(5), _
                                       idAlmMatComp, _
                                       FormatNumber(ValExiste, iDecimal, TriState.True, TriState.False, TriState.False), _
                                       FormatNumber("0", iDecimal, TriState.False, TriState.True, TriState.True), _
                                       "", _
                                       NumProdR(i1).Item("Ident").ToString.Trim, _
                                       "N/A", _
                                       NumProdR(i1).Item("seccion").ToString.Trim)

                ' Rows for product code "MA-3" take the back colour of pnlInsumo.
                If NumProdR(i1)(0).ToString.Trim = "MA-3" Then
                    DgvComponente.Rows(DgvComponente.RowCount - 1).DefaultCellStyle.BackColor = pnlInsumo.BackColor
                End If
                ' The configuration value ident 42 / ctipodoc 102 is read again for every
                ' component, and only a value of 1 enables substitutes. A non-numeric value makes
                ' CInt throw, which ends the fill through the Catch.
                Dim bAplica As Boolean = CInt(iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 AND ctipodoc=102", "S").Trim) = 1
                If bAplica = True Then
                    Dim salpro As Double = 0.0
                    Dim devolusalpro As Double = 0.0
                    Dim dtablapsustitutos As DataTable
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtablapsustitutos = iclsDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,cabrevia01,idprodh", _
                                      "sustitucionmulti INNER JOIN mgw10005 ON sustitucionmulti.idprodh=mgw10005.cidprodu01 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE idprodp=" & NumProdR(i1).Item("Ccodigop01"), 0).Tables(0)
                    Else
                        dtablapsustitutos = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,CABREVIATURA,idprodh", _
                                                    "sustitucionmulti INNER JOIN admProductos mgw10005 ON sustitucionmulti.idprodh=mgw10005.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso mgw10026 ON mgw10005.CIDUNIDADBASE=mgw10026.cidunidad", "WHERE idprodp=" & NumProdR(i1).Item("Ccodigop01"), 0).Tables(0)
                    End If
                    ' Each substitute listed in sustitucionmulti with idprodp equal to this
                    ' component is appended straight after it, before any section 4
                    ' sub-components.
                    For i2 As Integer = 0 To dtablapsustitutos.Rows.Count - 1
                        ' For an Entrada, the substitute's quantity is the sum aliased SALIDAS
                        ' (CIDDOCUM02 33) minus the sum aliased DEVOLUCIONES (32 marked 'DEV'),
                        ' both over movements whose first extra text equals the combo text. For
                        ' example, 40 and 5 give 35. In other movements Requerido keeps the parent
                        ' component's figure.
                        If sMovimiento = "Entrada" Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                salpro = ConsultaParametros.Valor("SELECT nvl(sum(CUNIDADES), 0) as SALIDAS FROM mgw10010 WHERE CTEXTOEX01 = ? and CIDPRODU01 = " & dtablapsustitutos(i2).Item("idprodh") & " and CIDDOCUM02=33", "0", CmbOrdPro.Text)
                                devolusalpro = ConsultaParametros.Valor("SELECT nvl(sum(CUNIDADES), 0) as DEVOLUCIONES FROM mgw10010 WHERE CTEXTOEX01 = ? and CIDPRODU01 = " & dtablapsustitutos(i2).Item("idprodh") & " and CIDDOCUM02=32 and CTEXTOEX02 = 'DEV'", "0", CmbOrdPro.Text)
                            Else
                                salpro = ConsultaParametros.Valor("SELECT isnull(sum(CUNIDADES), 0) as SALIDAS FROM admMovimientos WHERE CTEXTOEXTRA1 = ? and CIDPRODUCTO = " & dtablapsustitutos(i2).Item("idprodh") & " and CIDDOCUMENTODE=33", "0", CmbOrdPro.Text)
                                devolusalpro = ConsultaParametros.Valor("SELECT isnull(sum(CUNIDADES), 0) as DEVOLUCIONES FROM admMovimientos WHERE CTEXTOEXTRA1 = ? and CIDPRODUCTO = " & dtablapsustitutos(i2).Item("idprodh") & " and CIDDOCUMENTODE=32 and CTEXTOEXTRA2 = 'DEV'", "0", CmbOrdPro.Text)
                            End If
                            Requerido = salpro - devolusalpro
                        End If
                        ' The mark is written before the first substitute row is added, so "SP"
                        ' lands in the reserve column of the component row itself, not on a
                        ' substitute.
                        If i2 = 0 Then
                            DgvComponente.Item(cReserv.Index, DgvComponente.RowCount - 1).Value = "SP"
                        End If
                        If sMovimiento = "Salida" Then
                            ValExiste = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(dtablapsustitutos(i2).Item("Ccodigo3").ToString.Trim, filtro2), iDecimal, TriState.True, TriState.False, TriState.False)
                            ValExiste = ValExiste - buscaCodigo(dtablapsustitutos(i2).Item("ccodigop01").ToString.Trim, idAlmMatComp)
                        End If
                        Dim factadic As Double = iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 and ctipodoc=102", "S")
                        If factadic = 2 Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                Dim factconvmultiprod As Double = iclsDevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join mgw10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "where CCODIGOP01='" & dtablapsustitutos(i2).Item("ccodigop01").ToString.Trim & "'", "I")
                                If factconvmultiprod > 0 Then
                                    ValExiste = FormatNumber((1 / factconvmultiprod) * ValExiste, iDecimal, TriState.True, TriState.False, TriState.False)
                                End If
                            Else
                                Dim factconvmultiprod As Double = iclsDevuelveDts.DevuelveValor("UC.factconv", "sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01", "where CCODIGOPRODUCTO='" & dtablapsustitutos(i2).Item("CCODIGOPRODUCTO").ToString.Trim & "'", "I")
                                If factconvmultiprod > 0 Then
                                    ValExiste = FormatNumber((1 / factconvmultiprod) * ValExiste, iDecimal, TriState.True, TriState.False, TriState.False)
                                End If
                            End If

                        End If
                        DgvComponente.Rows.Add(dtablapsustitutos(i2).Item("Cidprodu01").ToString.Trim, _
                                               dtablapsustitutos(i2).Item("cnombrep01").ToString.Trim, _
                                                FormatNumber(Requerido, iDecimal, TriState.True, TriState.UseDefault, TriState.True), _
                                               NumProdR(i1).Item("Cabrevia01"), _
                                               idAlmMatComp, _
                                               FormatNumber(ValExiste, iDecimal, TriState.True, TriState.True, TriState.False), _
                                               FormatNumber("0", iDecimal, TriState.False, TriState.True, TriState.True), _
                                               "", _
                                               NumProdR(i1).Item("CntoKit").ToString.Trim, _
                                               "N/A", _
                                               NumProdR(i1).Item("Cabrevia01").ToString.Trim, _
                                               NumProdR(i1).Item("ccodigop01").ToString.Trim)
                        ' Colours the row just added, which is the substitute, so substitutes
                        ' stand apart from their component.
                        DgvComponente.Rows(DgvComponente.RowCount - 1).DefaultCellStyle.BackColor = Color.LemonChiffon
                        ' lSustitutos records the substitute code against the parent component's
                        ' code with a quantity of 0, one entry for each substitute row put in the
                        ' grid.
                        With clsSustituto
                            .sCodigoH = dtablapsustitutos(i2).Item("cidprodu01").ToString.Trim
                            .sCodigoP = NumProdR(i1).Item("ccodigop01").ToString.Trim
                            .dCantidad = 0.0
                            lSustitutos.Add(New cSustitutos With {.sCodigoH = dtablapsustitutos(i2).Item("ccodigop01").ToString.Trim, .sCodigoP = NumProdR(i1).Item("ccodigop01").ToString.Trim, .dCantidad = 0.0})
                        End With
                    Next
                End If
                ' On a Salida, section 4 components get the group tag "P-Mz" plus the outer loop
                ' index, for example "P-Mz2" for the third component. The tag is written to
                ' whichever row was appended last, which is the component row unless substitute
                ' rows followed it. Every sub-component row below carries the same tag.
                If sMovimiento = "Salida" Then
                    If NumProdR(i1).Item("seccion").ToString.Trim = "4" Then
                        DgvComponente.Item(Column17.Index, DgvComponente.RowCount - 1).Value = "P-Mz" & i1
                        Dim prcmDtsa As DataTable
                        ' Sub-components are rows whose padre is this component's codigo, in
                        ' section 3 or above. They come from the same source that Serie chose at
                        ' the top, planea_produccion by order key or planeaseries by identpp.
                        If sSerie = "1" Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                prcmDtsa = ConsultaParametros.Consulta("SELECT ccodigop01,mgw10005.cnombrep01,Mgw10005.Cidprodu01,totalprod,Salida_act,Cabrevia01,padre,codigo,seccion,Ident,reservado" & _
                                                                    " From planea_produccion INNER JOIN Mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01  INNER JOIN Mgw10026 ON planea_produccion.unidad=Mgw10026.Cidunidad WHERE alltrim(str(orden)) + allTRIM(folio)+'->'+alltrim(tipodoc)+" & punto & "+alltrim(seriedoc)=? AND Padre='" & NumProdR(i1).Item("codigo").ToString.Trim & "' AND seccion>=3", CmbOrdPro.Text.Trim)
                            Else
                                prcmDtsa = ConsultaParametros.Consulta("SELECT CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,totalprod,Salida_act,CABREVIATURA,padre,codigo,seccion,Ident,reservado" & _
                                                                    " From planea_produccion INNER JOIN admProductos M5 ON planea_produccion.idprodu01 = M5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso M26 ON planea_produccion.unidad=M26.Cidunidad WHERE Rtrim(LTRIM(str(orden))) + LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+" & punto & "+LTRIM(RTRIM(seriedoc))=? AND Padre='" & NumProdR(i1).Item("codigo").ToString.Trim & "' AND seccion>=3", CmbOrdPro.Text.Trim)
                            End If
                        Else
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                prcmDtsa = iclsDevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,Mgw10005.Cidprodu01,totalprod,Salida_act,Cabrevia01,padre,codigo,seccion,Ident,pp.reservado", _
                                                                "planeaseries INNER JOIN Mgw10005 ON planeaseries.idprodu01 = mgw10005.cidprodu01  INNER JOIN Mgw10026 ON planeaseries.unidad=Mgw10026.Cidunidad", "WHERE identpp=" & identif & " AND Padre='" & NumProdR(i1).Item("codigo").ToString.Trim & "' AND seccion>=3", 0).Tables(0)
                            Else
                                prcmDtsa = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,totalprod,Salida_act,CABREVIATURA,padre,codigo,seccion,Ident,pp.reservado", _
                                                                "planeaseries INNER JOIN admProductos M5 ON planeaseries.idprodu01 = M5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso M26 ON planeaseries.unidad=M26.Cidunidad", "WHERE identpp=" & identif & " AND Padre='" & NumProdR(i1).Item("codigo").ToString.Trim & "' AND seccion>=3", 0).Tables(0)

                            End If

                        End If
                        For i2 As Integer = 0 To prcmDtsa.Rows.Count - 1
                            Dim UniMedComp As Object
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                UniMedComp = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & NumProdR(i1).Item("Cidprodu01").ToString.Trim, "S").Trim
                            Else
                                UniMedComp = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso M26 INNER JOIN admProductos M05 on m26.CIDUNIDAD=M05.CIDUNIDADBASE", "WHERE CIDPRODUCTO=" & NumProdR(i1).Item("codigo").ToString.Trim, "S").Trim
                            End If
                            ' Sub-component stock follows the component steps: fetched only on a
                            ' Salida, rounded through FormatNumber, and reduced by buscaCodigo for
                            ' the same code and warehouse.
                            Dim ValExisteComp As Double = 0.0
                            If sMovimiento = "Salida" Then
                                ValExisteComp = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(prcmDtsa(i2).Item("ccodigop01").ToString.Trim, filtro2), iDecimal, TriState.True, TriState.False, TriState.False)
                                ValExisteComp = ValExisteComp - buscaCodigo(prcmDtsa(i2).Item("ccodigop01").ToString.Trim, idAlmMatComp)
                            End If
                            If UniMedComp <> prcmDtsa(i2).Item("Ccodigo101").ToString.Trim Then
                                Dim ConversionUnidad As String = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & prcmDtsa(i2).Item("Ccodigo3").ToString.Trim & "'", "S")
                                If ConversionUnidad <> "NULL" Then
                                    Dim valConv As Double = (1 / ConversionUnidad) * ValExisteComp
                                    ValExisteComp = FormatNumber(valConv, iDecimal, TriState.True, TriState.False, TriState.False)
                                End If
                            End If

                            ' Inside this Salida-only block the quantity is (totalprod −
                            ' salida_act) − Cantidad, so 80, 10 and 25 give 45. That is before the
                            ' buscaRequerido amount for the P-Mz tag is taken off.
                            Dim k As Double = 0.0
                            If sMovimiento = "Salida" Then
                                k = (prcmDtsa(i2).Item("totalprod") - prcmDtsa(i2).Item("salida_act")) - prcmDtsa(i2).Item("Cantidad")
                            Else
                                k = prcmDtsa(i2).Item("totalprod")
                            End If

                            ' Passing the P-Mz tag instead of "N/A" lets buscaRequerido count
                            ' amounts for this component's sub-rows apart from the plain component
                            ' rows.
                            k = k - buscaRequerido(prcmDtsa(i2).Item("ccodigop01").ToString.Trim, TxtCodigo.Text, CmbOrdPro.Text, "P-Mz" & i1, prcmDtsa(i2).Item("cnombrep01").ToString.Trim, 0)

                            ' Sub-component rows put the parent's padre code where component rows
                            ' put Ident, and carry the P-Mz tag in the group column.
                            DgvComponente.Rows.Add(prcmDtsa(i2).Item("ccodigop01").ToString.Trim, _
                                                   prcmDtsa(i2).Item("cnombrep01").ToString.Trim, _
                                                   FormatNumber(k, iDecimal, TriState.True, TriState.True, TriState.False), _
                                                   prcmDtsa(i2).Item("Cidarticulo"), _
                                                   idAlmMatComp, _
                                                   FormatNumber(ValExisteComp, iDecimal, TriState.True, TriState.False, TriState.False), _
                                                   FormatNumber("0", iDecimal, TriState.False, TriState.True, TriState.True), _
                                                   "", _
                                                   prcmDtsa(i2).Item("padre").ToString.Trim, _
                                                   "P-Mz" & i1, _
                                                   prcmDtsa(i2).Item("seccion").ToString.Trim)
                        Next
                    End If
                End If
            Next
            '------------------------------------PRODUCTO PRINCIPAL
            Dim NumProd As DataTable
            ' Second pass: the main product rows, with the process name appended after "->" to the
            ' product name. The two mgw/adm layouts also filter by the series shown in txtSeriePla
            ' and by grupo, and read reservado as 0. The orgProduct layout reads the stored
            ' reservado.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                NumProd = ConsultaParametros.Consulta("SELECT m5.ccodigop01,ALLTRIM(m5.cnombrep01)+'->'+ALLTRIM(nombre)as cnombrep01,m5.Cidprodu01,pp.totalprod,pp.salida_act,m26.Cabrevia01,pp.padre,pp.codigo,pp.seccion,pp.Ident,0 reservado,pp.ident,pp.cantidad,totalprod" & _
                                               " From planea_produccion pp INNER JOIN Mgw10005 m5 ON pp.idprodu01 = m5.cidprodu01  INNER JOIN Mgw10026 m26 ON pp.unidad=m26.Cidunidad INNER JOIN procesos ON pp.proceso=procesos.clave WHERE alltrim(str(pp.orden)) + allTRIM(pp.folio) + '->' + alltrim(tipodoc)+" & punto & "+alltrim(seriedoc) =? AND pp.Padre='" & idprodr & "' AND pp.seccion<=3 and serie=" & txtSeriePla.Text & " and grupo=" & idgpo, CmbOrdPro.Text.Trim)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                NumProd = ConsultaParametros.Consulta("SELECT m5.CCODIGOPRODUCTO,RTRIM(LTRIM(m5.CNOMBREPRODUCTO))+'->'+RTRIM(LTRIM(nombre))as cnombrep01,m5.CIDPRODUCTO,pp.totalprod,pp.salida_act,m26.CABREVIATURA,pp.padre,pp.codigo,pp.seccion,pp.Ident,0 reservado,pp.ident,pp.cantidad,totalprod" & _
                                              " From planea_produccion pp INNER JOIN admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso m26 ON pp.unidad=m26.Cidunidad INNER JOIN procesos ON pp.proceso=procesos.clave WHERE LTRIM(RTRIM(str(pp.orden)))+LTRIM(RTRIM(pp.folio))+'->'+LTRIM(RTRIM(tipodoc))+" & punto & "+LTRIM(RTRIM(seriedoc))=? AND pp.Padre='" & idprodr & "' AND pp.seccion<3 and serie=" & txtSeriePla.Text & " and grupo=" & idgpo, CmbOrdPro.Text.Trim)
            Else
                NumProd = ConsultaParametros.Consulta("SELECT op.ProductKey,RTRIM(LTRIM(op.ProductName))+'->'+RTRIM(LTRIM(procesos.nombre))as cnombrep01,op.ProductID,pp.totalprod,pp.salida_act,op.Unit,pp.padre,pp.codigo,pp.seccion,pp.Ident,pp.reservado,pp.ident,pp.cantidad,producir" & _
                                              " From planea_produccion pp INNER JOIN orgProduct op ON pp.idprodu01 = op.ProductID INNER JOIN procesos ON pp.proceso=procesos.clave WHERE rtrim(ltrim(str(pp.orden)+pp.folio+'->'+pp.tipodoc+" & punto & "+seriedoc))=? AND pp.Padre='" & idprodr & "' AND pp.seccion<3", CmbOrdPro.Text.Trim)
            End If
            ' Each main product row gets the same unit and stock steps as the components, then a
            ' quantity to produce instead of a pending quantity.
            For i1 As Integer = 0 To NumProd.Rows.Count - 1
                Dim UniMed As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    UniMed = iclsDevuelveDts.DevuelveValor("Cabrevia01", "MGW10026 INNER JOIN Mgw10005 ON MGW10026.Cidunidad=Mgw10005.Cidunida01", "WHERE Cidprodu01=" & NumProd(i1).Item("Cidprodu01").ToString.Trim, "S").Trim
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    UniMed = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admUnidadesMedidaPeso INNER JOIN admProductos ON admUnidadesMedidaPeso.Cidunidad=admProductos.CIDUNIDADBASE", "WHERE Cidproducto=" & NumProd(i1).Item("CIDPRODUCTO").ToString.Trim, "S").Trim
                Else
                    UniMed = iclsDevuelveDts.DevuelveValor("Unit", "orgProduct", "WHERE ProductID=" & NumProd(i1).Item("ProductID").ToString.Trim, "S").Trim
                End If

                Dim ValExiste As Double = 0.0
                If sMovimiento = "Salida" Then
                    ValExiste = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(NumProd(i1)(2).ToString.Trim, filtro2), iDecimal, TriState.UseDefault, TriState.False, TriState.UseDefault)
                    ValExiste = ValExiste - buscaCodigo(NumProd(i1)(0).ToString.Trim, idAlmMatComp)
                End If
                Dim producirAlm As Double = 0.0
                Dim ordesreserv As DataTable
                ' The lots in tblreservado for this planning ident decide the row style below. Any
                ' reserved lot switches the row to the reserved layout.
                ordesreserv = iclsDevuelveDts.DevuelveDTS("lote", "tblreservado", "where idplanea=" & NumProd(i1).Item("ident"), 0).Tables(0)
                If sMovimiento = "Salida" Then
                    ' On a Salida the quantity still to produce is totalprod − reservado −
                    ' salida_act, so 500, 0 and 120 give 380. For other movements it is cantidad.
                    ' buscaRequerido is then subtracted, called with the planning codigo and 10 as
                    ' its last argument.
                    producirAlm = (NumProd(i1).Item("totalprod") - NumProd(i1).Item("reservado")) - NumProd(i1).Item("salida_act")
                Else
                    producirAlm = NumProd(i1).Item("cantidad")
                End If
                producirAlm = producirAlm - buscaRequerido(NumProd(i1).Item("codigo").ToString.Trim, TxtCodigo.Text, CmbOrdPro.Text, "N/A", NumProd(i1).Item("cnombrep01").ToString.Trim, 10)
                ' With reserved lots the earlier figure is replaced by totalprod − cantidad.
                ' Neither reservado, salida_act nor the buscaRequerido amount affects these rows,
                ' which are shown in DarkSalmon.
                If ordesreserv.Rows.Count > 0 Then
                    Dim lote As String = NumProd(i1).Item("lote").ToString.Trim
                    producirAlm = NumProd(i1).Item("totalprod") - NumProd(i1).Item("cantidad")

                    DgvComponente.Rows.Add(NumProd(i1).Item("Cidprodu01").ToString.Trim, _
                                          NumProd(i1).Item("cnombrep01").ToString.Trim, _
                                          FormatNumber(producirAlm, iDecimal, TriState.True, TriState.True, TriState.False), _
                                           NumProd(i1).Item("Cidarticulo"), _
                                          idAlmMatComp, _
                                          FormatNumber(ValExiste, iDecimal, TriState.True, TriState.False, TriState.False), _
                                          FormatNumber("0", iDecimal, TriState.False, TriState.True, TriState.True), _
                                          "", _
                                          NumProd(i1).Item("CntoKit"), _
                                          "N/A", _
                                          NumProd(i1).Item("codigo").ToString.Trim, _
                                          "", _
                                          NumProd(i1).Item("proceso").ToString.Trim)
                    DgvComponente.Rows(DgvComponente.Rows.Count - 1).DefaultCellStyle.BackColor = Color.DarkSalmon
                Else
                    ' Rows without reservations follow the component layout, but put the planning
                    ' codigo in the eleventh column instead of the section. A negative quantity
                    ' shows with a minus sign here, not in parentheses.
                    DgvComponente.Rows.Add(NumProd(i1)(0).ToString.Trim, _
                                          NumProd(i1).Item("cnombrep01").ToString.Trim, _
                                          FormatNumber(producirAlm, iDecimal, TriState.True, TriState.False, TriState.False), _
                                           NumProd(i1)(5), _
                                          idAlmMatComp, _
                                          FormatNumber(ValExiste, iDecimal, TriState.True, TriState.True, TriState.False), _
                                          FormatNumber("0", iDecimal, TriState.False, TriState.True, TriState.True), _
                                          "", _
                                          NumProd(i1).Item("ident").ToString.Trim, _
                                          "N/A", _
                                          NumProd(i1).Item("codigo").ToString.Trim)
                End If

            Next
        Catch ex As Exception
            ' Only the exception text is shown. Rows already added stay in the grid, and entries
            ' already added to lSustitutos stay too.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
