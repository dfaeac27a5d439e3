' Lets the user pick a product from the production order chosen in CmbOrdPro, then loads what the
' form needs to record its movement. buscaProducto writes the search columns, joined tables and
' filter into shared OdbConnection fields, choosing the SQL dialect by sTipoSistema. It opens the
' search through BuscaF3 and reads the chosen row back from FrmGen002_Busquedas. It then fills the
' unit, quantities, product id and status, and branches on tipoMovimiento. An entry checks for an
' existing lot, an estimated cost and by-products and may open a lot or series capture panel; any
' other movement checks stock first and opens a return panel.
Namespace COMERCIAL
    Partial Public Class FrmApt01
        Inherits System.Windows.Forms.Form

#Region "Subrutinas y Funciones "

#Region "Subrutinas"

        ''' <summary>
        ''' Runs the whole product-selection flow for the current order; any exception is caught at
        ''' the end and shown as a message, leaving whatever UI changes were already made.
        ''' </summary>
        Private Sub buscaProducto()
            Try
                ' Cleared first so a unit from a previous product does not stay visible when the
                ' search is cancelled or the product turns out to be inactive.
                MaskedTextBox1.Text = ""
                Dim Cve As String

                ' The concept key read here only decides which filter is used below: a blank or
                ' "NULL" key gives the looser filter that also lists closed orders.
                Cve = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 AND ident=2", "S").Trim

                ' GCampo1 becomes the search code as "code->serie", GCampo2 the description as
                ' "product-->process", and GCampo3 the row identifier. The split of GCodigo and
                ' GDescripcion further down relies on these two separators.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' This branch uses ALLTRIM and, below, the {/ /} empty-date literal, where the
                    ' other branches use RTRIM(LTRIM()) and IS NULL for the same checks.
                    OdbConnection.GCampo1 = "ALLTRIM(Ccodigop01) + '->' + ALLTRIM(STR(serie))"
                    OdbConnection.GCampo2 = "ALLTRIM(MGW10005.Cnombrep01)+'-->'+ ALLTRIM(nombre)"
                    OdbConnection.GCampo3 = "ident"
                    OdbConnection.Gtabla = "Planea_Produccion INNER JOIN MGW10005 ON Planea_Produccion.Idprodu01=MGW10005.Cidprodu01 INNER JOIN procesos ON planea_produccion.proceso=procesos.clave"

                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    OdbConnection.GCampo1 = "RTRIM(LTRIM(admProductos.CCODIGOPRODUCTO))+'->'+RTRIM(LTRIM(STR(serie)))"
                    OdbConnection.GCampo2 = "RTRIM(LTRIM(admProductos.CNOMBREPRODUCTO+'-->'+nombre))"
                    OdbConnection.GCampo3 = "ident"
                    OdbConnection.Gtabla = "Planea_Produccion INNER JOIN admProductos ON Planea_Produccion.Idprodu01=admProductos.CIDPRODUCTO INNER JOIN procesos ON planea_produccion.proceso=procesos.clave"
                Else
                    ' The remaining branch uses table aliases PP, OP and P, so its condition below
                    ' must prefix every column with the same aliases.
                    OdbConnection.GCampo1 = "RTRIM(LTRIM(OP.ProductKey))+'->'+RTRIM(LTRIM(STR(PP.serie)))"
                    OdbConnection.GCampo2 = "RTRIM(LTRIM(OP.ProductName+'-->'+P.nombre))"
                    OdbConnection.GCampo3 = "PP.ident"
                    OdbConnection.Gtabla = "Planea_Produccion PP INNER JOIN orgProduct OP ON PP.Idprodu01=OP.ProductID INNER JOIN procesos P ON PP.proceso=P.clave"
                End If

                ' Without a concept key, rows are filtered only by section, order text, product
                ' type and Movdestino, so closed (fcierre set) or non-zero Estado rows still
                ' appear.
                If Cve = "" Or Cve = "NULL" Then

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' An underscore in the order text means a series suffix, so the compared
                        ' key gets "_" plus seriedoc appended; without one, the filter requires an
                        ' empty SERIEDOC instead. Example: "12A->OP_B" compares against
                        ' orden+folio+'->'+tipodoc+'_'+seriedoc.
                        If CmbOrdPro.Text.Contains("_") Then
                            ' Every condition ends with a trailing AND and is not a complete WHERE
                            ' clause on its own. Quotes in the combo text are doubled so they
                            ' cannot end the SQL literal early.
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ ALLTRIM(tipodoc)+'_'+ALLTRIM(seriedoc)='" & CmbOrdPro.Text.Replace("'", "''") & "' AND Ctipopro01 <> 2 AND Movdestino=0 AND "
                        Else
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ ALLTRIM(tipodoc)='" & CmbOrdPro.Text.Replace("'", "''") & "' AND SERIEDOC = '' AND Ctipopro01 <> 2 AND Movdestino=0 AND "
                        End If

                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        If CmbOrdPro.Text.Contains("_") Then
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND CTIPOPRODUCTO <> 2 AND Movdestino=0 AND "
                        Else
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND SERIEDOC = '' AND CTIPOPRODUCTO <> 2 AND Movdestino=0 AND "
                        End If
                    Else
                        ' The remaining dialect has no series variant and excludes product type 4
                        ' rather than 2.
                        OdbConnection.GCondicion = "WHERE (PP.seccion=1 OR PP.seccion=2) AND RTRIM(LTRIM(STR(PP.orden)+PP.folio+'->'+PP.tipodoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND OP.ProductTypeID <> 4 AND PP.Movdestino=0 AND "
                    End If

                Else
                    ' sProdProd stays empty unless configuration ident 44 is on. When set, it
                    ' restricts the list to rows with quantity still to produce. The third
                    ' dialect's condition below does not append it.
                    Dim sProdProd As String = ""

                    ' The value returned by DevuelveValor is used directly as the If test, so it
                    ' must convert to a Boolean, for example "True" or "False".
                    If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S") Then
                        sProdProd = " and producir>0"
                    End If

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        If CmbOrdPro.Text.Contains("_") Then
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ ALLTRIM(tipodoc)+'_'+ALLTRIM(seriedoc)='" & CmbOrdPro.Text.Replace("'", "''") & "' AND Ctipopro01 <> 2 AND fcierre = {/ /} AND Estado=0 AND Movdestino=0" & sProdProd & " AND "
                        Else
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ tipodoc='" & CmbOrdPro.Text.Replace("'", "''") & "' AND Ctipopro01 <> 2 AND fcierre = {/ /} AND Estado=0 AND Movdestino=0" & sProdProd & " AND "
                        End If

                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        If CmbOrdPro.Text.Contains("_") Then
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND CTIPOPRODUCTO <> 2 AND fcierre IS NULL AND Estado=0 AND Movdestino=0" & sProdProd & " AND "
                        Else
                            OdbConnection.GCondicion = "WHERE (seccion=1 OR seccion=2) AND RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND CTIPOPRODUCTO <> 2 AND fcierre IS NULL AND Estado=0 AND Movdestino=0" & sProdProd & " AND "
                        End If
                    Else
                        OdbConnection.GCondicion = "WHERE (PP.seccion=1 OR PP.seccion=2) AND RTRIM(LTRIM(STR(PP.orden)+PP.folio+'->'+PP.tipodoc))='" & CmbOrdPro.Text.Replace("'", "''") & "' AND OP.ProductTypeID <> 4 AND PP.fcierre IS NULL AND PP.Estado=0 AND PP.Movdestino=0 AND "
                    End If
                End If

                ' BuscaF3 consumes the GCampo/Gtabla/GCondicion values set above. The user's
                ' choice comes back through FrmGen002_Busquedas; an empty GCodigo means nothing
                ' was chosen.
                iclsConfiguraControl.BuscaF3(TxtProd, 0, 0, Nothing)

                If FrmGen002_Busquedas.GCodigo <> "" Then
                    Dim sCadena As String = FrmGen002_Busquedas.GCodigo
                    ' Splits "code->serie" on the last ">". For "ABC->5", LastIndexOf gives 4
                    ' (zero-based), so Mid(…, 1, 3) yields "ABC" for the code and Mid(…, 6) yields
                    ' "5" for the serie.
                    TxtProd.Text = Mid(FrmGen002_Busquedas.GCodigo, 1, FrmGen002_Busquedas.GCodigo.LastIndexOf(">") - 1)
                    txtSerie.Text = Mid(FrmGen002_Busquedas.GCodigo, FrmGen002_Busquedas.GCodigo.LastIndexOf(">") + 2)

                    ' identif keys every later per-row lookup in planea_produccion (reservado,
                    ' producir/cantidad, Ent_prod, cidmovim01). sProces keeps the
                    ' "product-->process" description.
                    identif = FrmGen002_Busquedas.Gidentificador
                    sProces = FrmGen002_Busquedas.GDescripcion

                    Dim sUni As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Both queries look up the base unit name by product code. The second one
                        ' also serves the third dialect, since the If only tests for the first
                        ' system type.
                        sUni = ConsultaParametros.Valor("SELECT cnombreu01 FROM mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad WHERE ccodigop01=?", "NULL", TxtProd.Text)
                    Else
                        sUni = ConsultaParametros.Valor("SELECT CNOMBREUNIDAD FROM admProductos inner join admUnidadesMedidaPeso on admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.CIDUNIDAD where CCODIGOPRODUCTO=?", "NULL", TxtProd.Text)
                    End If

                    lblUnid1.Text = sUni
                    lblUnid2.Text = sUni
                    lblUnid3.Text = sUni

                    Dim sFolioDocuProd As String
                    Dim sResercado As String
                    Dim sCantidad As String
                    Dim sEntregado As String

                    Dim dFactConvProd As Double
                    Dim sStatus As String

                    sFolioDocuProd = Nothing

                    ' SQL fragment appended to the key expression below so the order text with a
                    ' "_serie" suffix still matches. Without an underscore it adds an empty
                    ' string.
                    If CmbOrdPro.Text.Contains("_") Then
                        sFolioDocuProd = "'_'+RTRIM(LTRIM(seriedoc))"
                    Else
                        sFolioDocuProd = "''"
                    End If


                    ' When configuration 44 is off, the code checks whether the whole order has
                    ' nothing left to produce in sections 1 and 2, and if so resets it.
                    Dim nCaso As Boolean = (iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S").Trim)

                    If nCaso = False Then
                        Dim nProd As Double = ConsultaParametros.Valor("SELECT sum(producir) FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" & sFolioDocuProd & " = ? and seccion <3", "NULL", CmbOrdPro.Text) 'SACA EL TOTAL DE LOS PRODUCTOS A PRODUCIR

                        ' When nothing is left to produce, each row's producir is set back to its
                        ' cantidad, so the order can be worked again from its full planned
                        ' quantities.
                        If nProd = 0 Then 'Si se termino todo
                            Dim dtsProdDePrd As DataTable
                            dtsProdDePrd = ConsultaParametros.Consulta("SELECT ident,cantidad FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" & sFolioDocuProd & "= ?", CmbOrdPro.Text)

                            Dim iU As Integer
                            For iU = 0 To dtsProdDePrd.Rows.Count - 1
                                iclsManttoTablas.operacion("UPDATE planea_produccion SET producir=" & dtsProdDePrd(iU).Item(1) & " WHERE ident=" & dtsProdDePrd(iU).Item(0))
                            Next
                        End If
                    End If

                    ' reservado, producir/cantidad and Ent_prod are read as strings and used in
                    ' arithmetic below through implicit numeric conversion.
                    sResercado = iclsDevuelveDts.DevuelveValor("reservado", "planea_produccion", "WHERE ident=" & identif, "S")
                    ' Configuration 44 also decides which quantity is shown: the remaining
                    ' producir when on, the planned cantidad when off.
                    If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S") Then
                        sCantidad = iclsDevuelveDts.DevuelveValor("producir", "planea_produccion", "WHERE ident=" & identif, "S").Trim
                    Else
                        sCantidad = iclsDevuelveDts.DevuelveValor("cantidad", "planea_produccion", "WHERE ident=" & identif, "S").Trim
                    End If

                    dFactConvProd = ConsultaParametros.Valor("SELECT factconv FROM unidad_conversion where codigop=?", "0", TxtProd.Text)

                    sEntregado = iclsDevuelveDts.DevuelveValor("Ent_prod", "planea_produccion", "WHERE ident=" & identif, "S").Trim

                    ' Example with quantity 10 and delivered 3: with reserved 0, txtCantProd is 10
                    ' and txtCantRes is 7; with reserved 4, txtCantProd is 6 and txtCantRes is 3.
                    ' Both are formatted to iDecimalesUnidades decimals.
                    If sResercado = 0 Then 'Ver si hay productos ya reservados en el caso de que la orden de manufactura tenga dos o mas productos a producir al mismo tiempo
                        txtCantProd.Text = FormatNumber(sCantidad, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)

                        ' txtCantProd.Text is the formatted string just written, so a group
                        ' separator inserted by FormatNumber must still convert back to a number
                        ' here.
                        txtCantRes.Text = FormatNumber(txtCantProd.Text - sEntregado, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                    Else
                        txtCantProd.Text = FormatNumber(sCantidad - sResercado, OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.False)

                        txtCantRes.Text = FormatNumber(sCantidad - sResercado - sEntregado, OdbConnection.iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.UseDefault)

                    End If

                    ' idprod is the product's internal id in the selected system. It is reused
                    ' below for the lot lookup, the by-product lists and llenarCapas.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        idprod = ConsultaParametros.Valor("SELECT Cidprodu01 FROM Mgw10005 WHERE Ccodigop01=?", "NULL", TxtProd.Text)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        idprod = ConsultaParametros.Valor("SELECT Cidproducto FROM AdmProductos WHERE Ccodigoproducto=?", "NULL", TxtProd.Text)
                    Else
                        idprod = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", TxtProd.Text)
                    End If


                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sStatus = ConsultaParametros.Valor("SELECT Cstatusp01 FROM mgw10005 WHERE Ccodigop01=?", "NULL", TxtProd.Text)
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        sStatus = ConsultaParametros.Valor("SELECT CSTATUSPRODUCTO FROM admProductos WHERE Ccodigoproducto=?", "NULL", TxtProd.Text)
                    Else
                        ' The third dialect has no status column, so it derives one: 0 once
                        ' DiscontinuedOn is in the past, otherwise 1. This matches the "1 means
                        ' active" test below.
                        sStatus = ConsultaParametros.Valor("SELECT case when DiscontinuedOn IS NOT NULL and DiscontinuedOn < GETDATE() then 0 else 1 end FROM orgProduct WHERE ProductKey=?", "NULL", TxtProd.Text)
                    End If

                    ' Only a status of 1 continues; any other value shows the inactive message and
                    ' clears the product code.
                    If sStatus = 1 Then
                        txtDescrip.Text = FrmGen002_Busquedas.GDescripcion

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            MaskedTextBox1.Text = ConsultaParametros.Valor("SELECT Cnombreu01 FROM Mgw10005 INNER JOIN Mgw10026 ON Mgw10005.Cidunida01=Mgw10026.Cidunidad WHERE Ccodigop01 =?", "NULL", TxtProd.Text)
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            MaskedTextBox1.Text = ConsultaParametros.Valor("SELECT CNOMBREUNIDAD FROM admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.Cidunidad WHERE CCODIGOPRODUCTO =?", "NULL", TxtProd.Text)
                        Else
                            MaskedTextBox1.Text = ConsultaParametros.Valor("SELECT Unit FROM orgProduct WHERE ProductKey =?", "NULL", TxtProd.Text)
                        End If

                        ' Movements other than "Entrada" take the return path further down, which
                        ' checks stock before opening a capture panel.
                        If OdbConnection.tipoMovimiento = "Entrada" Then 'Si es producto final como productos terminados
                            Dim sFolioDocuProdEntr As String
                            Dim sFolioDocuProdHijo As String

                            ' Builds the lot name to look for. It takes the character just before
                            ' the last four trimmed characters and replaces every occurrence of it
                            ' with "Z". Example: "7B->OPR" gives "7B-", whose last character "-"
                            ' is replaced, producing "7BZ>OPR". With four or fewer trimmed
                            ' characters Mid raises an exception, which the Catch reports.
                            sFolioDocuProdEntr = Mid(CmbOrdPro.Text, 1, Len(CmbOrdPro.Text.Trim) - 4)
                            sFolioDocuProdEntr = Mid(sFolioDocuProdEntr, Len(sFolioDocuProdEntr))

                            sFolioDocuProdHijo = CmbOrdPro.Text.Replace(sFolioDocuProdEntr, "Z").Trim

                            ' Concept ident 9 supplies the concept whose CIDALMASUM becomes
                            ' idAlmacen; its last character is dropped before the lookup. The
                            ' third dialect always uses warehouse 1.
                            Dim sCodAlmProd As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE Ctipodoc=1000 AND ident=9", "S").Trim

                            If sCodAlmProd <> "" Then
                                sCodAlmProd = Mid(sCodAlmProd, 1, sCodAlmProd.Length - 1)

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    idAlmacen = iclsDevuelveDts.DevuelveValor("CIDALMASUM", "mgw10006", "WHERE ccodigoc01='" & sCodAlmProd & "'", "S").Trim
                                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                    idAlmacen = iclsDevuelveDts.DevuelveValor("CIDALMASUM", "admConceptos", "WHERE CCODIGOCONCEPTO='" & sCodAlmProd & "'", "S").Trim
                                Else
                                    idAlmacen = 1
                                End If

                                ' A "NULL" result means no lot exists for this product and lot
                                ' name. A positive unit count opens pnlAdmon with that lot's
                                ' quantity and the concept's warehouse preselected.
                                Dim sLoteProd As String = ConsultaParametros.Valor("SELECT Cunidades FROM acumuladolotestk WHERE Cidprodu01=" & idprod & " AND Lote=?", "NULL", sFolioDocuProdHijo)
                                If sLoteProd <> "NULL" Then
                                    If sLoteProd > 0 Then
                                        txtAdmincant.Text = ""
                                        txtAdminLote.Text = ""

                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ' The warehouse list is bound before the panel is
                                            ' shown and before SelectedValue is set below, since
                                            ' the selected value must exist in the bound list.
                                            cmbAlmAdmon.DataSource = iclsDevuelveDts.DevuelveDTS("Ccodigoa01,Cnombrea01", "Mgw10003", "", 1).Tables(0)
                                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                            cmbAlmAdmon.DataSource = iclsDevuelveDts.DevuelveDTS("CCODIGOALMACEN,CNOMBREALMACEN", "admAlmacenes", "", 5).Tables(0)
                                        Else
                                            cmbAlmAdmon.DataSource = iclsDevuelveDts.DevuelveDTS("DepotID,DepotName", "orgDepot", "where OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & "", 0).Tables(0)
                                        End If

                                        ventana(True, pnlAdmon)

                                        ' This is the same product and lot condition that returned
                                        ' a value just above, so row 0 is expected to exist here.
                                        Dim dtsAdm As DataTable = ConsultaParametros.Consulta("SELECT Cunidades,Lote FROM acumuladolotestk WHERE Cidprodu01=" & idprod & " AND Lote=?", sFolioDocuProdHijo)

                                        txtAdmincant.Text = dtsAdm(0).Item(0)
                                        txtAdminLote.Text = dtsAdm(0).Item(1)

                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            cmbAlmAdmon.SelectedValue = iclsDevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10003", "WHERE Cidalmacen=" & idAlmacen, "S")
                                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                            cmbAlmAdmon.SelectedValue = iclsDevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes", "WHERE Cidalmacen=" & idAlmacen, "S")
                                        Else
                                            cmbAlmAdmon.SelectedValue = iclsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "where DepotID = " & idAlmacen & " and OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & "", "S")
                                        End If
                                    End If
                                End If
                            End If

                            ' Capture panels are only offered when there is still a positive
                            ' quantity to produce.
                            If CDbl(txtCantProd.Text) > 0 Then
                                Dim sTipoCap As String
                                Dim sAplicaAAA As String
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    sTipoCap = ConsultaParametros.Valor("SELECT CCONTROL01 FROM mgw10005 where CCODIGOP01=?", "NULL", TxtProd.Text)
                                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                    sTipoCap = ConsultaParametros.Valor("SELECT CCONTROLEXISTENCIA FROM admProductos where CCODIGOPRODUCTO=?", "NULL", TxtProd.Text)
                                Else
                                    sTipoCap = 0
                                End If


                                ' A "NULL" answer means the product has no by-product row as
                                ' parent. Any other value triggers a cost estimate, and only
                                ' "True" also opens the by-product panel.
                                sAplicaAAA = iclsDevuelveDts.DevuelveValor("activar", "subproducto", "WHERE idprodpadr=" & idprod, "S")

                                If sAplicaAAA <> "NULL" Then

                                    Dim sPro1 As String
                                    Dim sIdSubProd As String
                                    Dim sIdProceso As String
                                    Dim sFolioDocuProd2 As String

                                    sPro1 = CmbOrdPro.Text
                                    sPro1 = sPro1.Substring(0, sPro1.IndexOf("-")).Trim

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        sIdSubProd = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", TxtProd.Text)
                                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                        sIdSubProd = ConsultaParametros.Valor("SELECT cidproducto FROM admProductos WHERE ccodigoproducto=?", "NULL", TxtProd.Text)
                                    Else
                                        sIdSubProd = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", TxtProd.Text)
                                    End If

                                    ' GDescripcion has the form "product-->process", so the text
                                    ' after the first ">" is the process name. For example,
                                    ' "Tornillo-->Corte" gives "Corte", which is then mapped to
                                    ' its procesos.clave.
                                    sIdProceso = FrmGen002_Busquedas.GDescripcion
                                    sIdProceso = sIdProceso.Substring(sIdProceso.IndexOf(">") + 1)
                                    sIdProceso = iclsDevuelveDts.DevuelveValor("clave", "procesos", "WHERE nombre='" & sIdProceso & "'", "S").Trim

                                    ' Cleared before dCostoEst so this estimate does not start
                                    ' from the previous product's material and service cost
                                    ' strings.
                                    sCostoServ = ""
                                    sCostoMP = ""


                                    sFolioDocuProd2 = CmbOrdPro.Text.Trim

                                    ' Same series-suffix handling as sFolioDocuProd, written here
                                    ' with a leading "+" because it is concatenated right after
                                    ' the key expression.
                                    If sFolioDocuProd2.Contains("_") Then
                                        sFolioDocuProd2 = "+'_'+LTRIM(RTRIM(seriedoc))"
                                    Else
                                        sFolioDocuProd2 = ""
                                    End If

                                    ' cant is this product's planned quantity on the order. It is
                                    ' passed to the cost estimate and multiplies each by-product's
                                    ' afectar value.
                                    Dim cant As Double

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        cant = ConsultaParametros.Valor("SELECT cantidad FROM planea_produccion where idprodu01=" & sIdSubProd & "and ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)" & sFolioDocuProd2 & "=?", "NULL", CmbOrdPro.Text.Trim)
                                    Else
                                        cant = ConsultaParametros.Valor("SELECT cantidad FROM planea_produccion where idprodu01=" & sIdSubProd & "and LTRIM(RTRIM(STR(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))" & sFolioDocuProd2 & "=?", "NULL", CmbOrdPro.Text.Trim)
                                    End If

                                    txtCosto.Text = FormatNumber(iClsFuncionesTK.dCostoEst(sIdSubProd, CmbOrdPro.Text.Trim, sIdProceso, dCostoGI, dCostoGA, sCostoMP, sCostoServ, cant, 0, 0), OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.UseDefault)

                                    If sAplicaAAA = "True" Then

                                        ' Disabling the header, detail and toolbar keeps the user
                                        ' inside the by-product panel until something re-enables
                                        ' them.
                                        pnlSubProd.Visible = True

                                        grbDetalle.Enabled = False
                                        grbEncabezado.Enabled = False
                                        tstMenu.Enabled = False

                                        Dim dtsSubProd As DataTable

                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            dtsSubProd = iclsDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,costo,afectar,factor,tipocosto,idsubpro", "subproducto INNER JOIN mgw10005 ON subproducto.idprodhijo=mgw10005.cidprodu01", "WHERE idprodpadr=" & idprod, 0).Tables(0)
                                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                            dtsSubProd = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,costo,afectar,factor,tipocosto,idsubpro", "subproducto inner join admProductos on subproducto.idprodhijo=admProductos.CIDPRODUCTO", "where idprodpadr=" & idprod, 0).Tables(0)
                                        Else
                                            dtsSubProd = iclsDevuelveDts.DevuelveDTS("op.ProductKey,op.ProductName,sp.costo,sp.afectar,sp.factor,sp.tipocosto,sp.idsubpro", "subproducto sp inner join orgProduct op on sp.idprodhijo=op.ProductID", "where sp.idprodpadr=" & idprod, 0).Tables(0)
                                        End If

                                        dgvSubProd.Rows.Clear()

                                        Dim j As Integer
                                        Dim dFacti As Double
                                        For j = 0 To dtsSubProd.Rows.Count - 1
                                            ' A "%" cost type turns factor into a percentage of
                                            ' the estimated cost. Example: factor 5 with txtCosto
                                            ' 200 gives 10. Otherwise factor is shown as is.
                                            dFacti = dtsSubProd(j).Item(4).ToString.Trim
                                            If dtsSubProd(j).Item(5).ToString.Trim = "%" Then
                                                dFacti = (dFacti * CDbl(txtCosto.Text) / 100)
                                            End If
                                            ' The fourth column is afectar × cant; for example,
                                            ' 0.5 with a planned quantity of 20 gives 10. Every
                                            ' row starts with the My.Resources.si image and the
                                            ' value "1".
                                            dgvSubProd.Rows.Add(dtsSubProd(j).Item(0).ToString.Trim, dtsSubProd(j).Item(1).ToString.Trim, FormatNumber(dFacti, 4, TriState.True, TriState.False, TriState.False), FormatNumber((dtsSubProd(j).Item(3).ToString.Trim * cant), 4, TriState.True, TriState.True, TriState.False), My.Resources.si, "1")
                                        Next
                                    End If

                                End If

                                ' Control type "17" opens the lot capture panel, "4" the series
                                ' panel, and any other type clears sTipoCapa.
                                If sTipoCap = "17" Then
                                    Dim dtsLoteAlm As DataTable

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        dtsLoteAlm = iclsDevuelveDts.DevuelveDTS("cnombrea01", "mgw10003", "Where cidalmacen>0", 0).Tables(0)
                                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                        dtsLoteAlm = iclsDevuelveDts.DevuelveDTS("CNOMBREALMACEN", "admAlmacenes", "Where CIDALMACEN>0", 0).Tables(0)
                                    Else
                                        dtsLoteAlm = iclsDevuelveDts.DevuelveDTS("DepotName", "orgDepot", "Where DepotID>0 and OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & "", 7).Tables(0)
                                    End If

                                    ' C04 becomes a drop-down of warehouse names for the lot grid.
                                    C04.Items.Clear()

                                    Dim i As Integer
                                    For i = 0 To dtsLoteAlm.Rows.Count - 1
                                        C04.Items.Add(dtsLoteAlm(i).Item(0).ToString.Trim)
                                    Next

                                    sTipoCapa = "LOTES"
                                    pnlMovCapas.Visible = True
                                    grbDetalle.Enabled = False
                                    grbEncabezado.Enabled = False
                                    tstMenu.Enabled = False

                                    dgvCapas.Rows.Add()
                                    ' Configuration ident 67 shows the two extra lot columns. When
                                    ' they are hidden, each of the four remaining columns is
                                    ' widened by 108.
                                    If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=67 and ctipodoc=102", "S").Trim Then
                                        cLoteProd.Visible = True
                                        cLoteComer.Visible = True

                                        C01.Width = 125
                                        C02.Width = 50
                                        C03.Width = 50
                                        C04.Width = 201
                                    Else
                                        cLoteProd.Visible = False
                                        cLoteComer.Visible = False

                                        C01.Width = 125 + 108
                                        C02.Width = 50 + 108
                                        C03.Width = 50 + 108
                                        C04.Width = 201 + 108
                                    End If

                                    ' Seeds the single new grid row. The order text goes in column
                                    ' 0, today in C02, tomorrow in C03, the first warehouse name
                                    ' in C04 and zero in C05. With no warehouse rows,
                                    ' dtsLoteAlm(0) raises an exception, which the Catch reports.
                                    dgvCapas.Item(0, 0).Value = CmbOrdPro.Text.Trim
                                    dgvCapas.Item(C02.Index, 0).Value = FormatDateTime(Now, DateFormat.ShortDate)
                                    Dim dFechas As Date
                                    dFechas = FormatDateTime(Now, DateFormat.ShortDate)
                                    dFechas = DateAdd(DateInterval.Day, 1, dFechas)
                                    dgvCapas.Item(C03.Index, 0).Value = FormatDateTime(dFechas, DateFormat.ShortDate)
                                    dgvCapas.Item(C04.Index, 0).Value = dtsLoteAlm(0).Item(0).ToString.Trim
                                    dgvCapas.Item(C05.Index, 0).Value = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.UseDefault)
                                    dgvCapas.Focus()

                                ElseIf sTipoCap = "4" Then
                                    ' Series need a warehouse to draw from, so without one the
                                    ' product fields are cleared and focus moves to the warehouse
                                    ' box.
                                    If TxtAlm.Text = "" Or TxtAlm.Text = "(Ninguno)" Then
                                        MsgBox("Debes de seleccionar un almacén para hacer la asignación de las series de este producto")
                                        TxtProd.Text = ""
                                        txtDescrip.Text = ""
                                        TxtAlm.Focus()
                                        Exit Sub
                                    Else
                                        sTipoCapa = "SERIES"
                                        pnlSeries.Visible = True
                                        grbDetalle.Enabled = False
                                        grbEncabezado.Enabled = False
                                        tstMenu.Enabled = False

                                        dgvSeries.Rows.Clear()
                                        pnlSeries.Focus()
                                    End If

                                Else
                                    sTipoCapa = ""
                                End If
                            End If

                            ' A characteristics value other than "0" opens Frmvts09 to capture
                            ' them. The third dialect always stays at "0".
                            Dim sCara As String = "0"

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sCara = ConsultaParametros.Valor("SELECT CBANCARA01 FROM Mgw10005 WHERE Ccodigop01=?", "NULL", TxtProd.Text)
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                sCara = ConsultaParametros.Valor("SELECT CBANCARACTERISTICAS FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", TxtProd.Text)
                            Else
                                sCara = "0"
                            End If

                            If sCara <> "0" Then 'Llenando caracteristicas del producto del producto

                                ' Frmvts09 is configured through its fields and labels, with
                                ' banderaG = 3, before catalogoF3 shows it.
                                Frmvts09.renglonGrid = 1
                                Frmvts09.Label1.Text = TxtProd.Text
                                Frmvts09.Label2.Text = CmbOrdPro.Text.Trim
                                Frmvts09.banderaG = 3

                                ' GCampo1 is reused here to pass the product code, overwriting the
                                ' search column set at the start of the method.
                                OdbConnection.GCampo1 = TxtProd.Text

                                r.Height = 270
                                r.Width = 501
                                r.X = 80
                                r.Y = 170


                                ' A missing movement id becomes "0" before being stored in iIdMov.
                                Dim sMovento As String = iclsDevuelveDts.DevuelveValor("cidmovim01", "planea_produccion", "WHERE ident=" & identif, "S").Trim

                                If sMovento = "NULL" Then
                                    sMovento = "0"
                                End If

                                ' iIdMov and sTipo are shared state set only for the catalogoF3
                                ' call. sTipo is reset right afterwards so later calls do not see
                                ' "ALMACEN".
                                OdbConnection.iIdMov = sMovento
                                OdbConnection.sTipo = "ALMACEN"

                                ' catalogoF3 returns the quantity, which is written to txtCant.
                                ' Frmvts09 is disposed once the call returns.
                                txtCant.Text = catalogoF3(TxtProd.Text, "", "", "", "", Frmvts09)
                                OdbConnection.sTipo = ""

                                Frmvts09.Dispose()
                            End If
                        Else
                            Dim sTipoCapt As String

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sTipoCapt = ConsultaParametros.Valor("SELECT CCONTROL01 FROM mgw10005 where CCODIGOP01=?", "NULL", TxtProd.Text)
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                sTipoCapt = ConsultaParametros.Valor("SELECT CCONTROLEXISTENCIA FROM admProductos where CCODIGOPRODUCTO=?", "NULL", TxtProd.Text)
                            Else
                                sTipoCapt = 0
                            End If

                            If sTipoCapt = "17" Then 'Si el producto se controla por lote y solo se va a devolver el producto
                                ' existencias() is what fills txtExis. The stock check is skipped
                                ' when txtExis is hidden.
                                existencias()
                                If txtExis.Visible = True Then
                                    If CDbl(txtExis.Text) <= 0 Then
                                        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El producto no tiene existencias en este almacén", 3)
                                        TxtAlm.Focus()
                                        Exit Sub
                                    Else
                                        iclsLlenaControl.Mensaje(LblInfo, PicMsg)
                                    End If
                                End If

                                Dim dtsLoteDev As DataTable

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    dtsLoteDev = iclsDevuelveDts.DevuelveDTS("cnombrea01", "mgw10003", "Where cidalmacen>0", 0).Tables(0)
                                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                    dtsLoteDev = iclsDevuelveDts.DevuelveDTS("CNOMBREALMACEN", "admAlmacenes", "Where CIDALMACEN>0", 0).Tables(0)
                                Else
                                    dtsLoteDev = iclsDevuelveDts.DevuelveDTS("DepotName", "orgDepot", "Where DepotID>0 and OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & "", 0).Tables(0)
                                End If

                                C04.Items.Clear()

                                Dim i11 As Integer
                                For i11 = 0 To dtsLoteDev.Rows.Count - 1
                                    C04.Items.Add(dtsLoteDev(i11).Item(0).ToString.Trim)
                                Next

                                sTipoCapa = "LOTES"
                                pnlMovCapasDev.Visible = True
                                grbDetalle.Enabled = False
                                grbEncabezado.Enabled = False
                                tstMenu.Enabled = False

                                ' llenarCapas receives idprod, the form's sAlmacen and "LOTES" to
                                ' list the lots available for return.
                                llenarCapas(idprod, sAlmacen, sTipoCapa)
                            ElseIf sTipoCapt = "4" Then 'Si el producto se controla por series y solo se va a devolver el producto

                                If TxtAlm.Text = "" Or TxtAlm.Text = "(Ninguno)" Then
                                    MsgBox("Debes de seleccionar un almacén para hacer la asignación de las series de este producto")
                                    TxtProd.Text = ""
                                    txtDescrip.Text = ""
                                    TxtAlm.Focus()
                                    Exit Sub
                                End If

                                existencias()
                                If txtExis.Visible = True Then
                                    If CDbl(txtExis.Text) <= 0 Then
                                        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El producto no tiene existencias en este almacén", 17)
                                        TxtAlm.Focus()
                                        Exit Sub
                                    Else
                                        iclsLlenaControl.Mensaje(LblInfo, PicMsg)
                                    End If
                                End If

                                sTipoCapa = "SERIES"

                                ' The warehouse check above comes before existencias(), so
                                ' llenarSeries always receives a warehouse name.
                                llenarSeries(idprod, TxtAlm.Text.Trim)

                                pnlSeriesDev.Visible = True
                                grbDetalle.Enabled = False
                                grbEncabezado.Enabled = False
                                tstMenu.Enabled = False

                                dgvSeries.Rows.Clear()
                                pnlSeriesDev.Focus()
                            Else 'Si el producto no se controla por lotes o series se va a devolver normal
                                If sTipoCapt = "9" Then
                                    MsgBox("No se pueden devolver productos con pedimentos")
                                    sTipoCapa = ""
                                    Exit Sub
                                Else
                                    sTipoCapa = ""

                                    existencias()
                                End If
                            End If

                        End If


                        ' This final stock check runs after both the entry and the return
                        ' branches. It stops with an error when the visible stock is zero or less.
                        If txtExis.Visible = True Then
                            If CDbl(txtExis.Text) <= 0 Then
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El producto no tiene existencias en este almacén", itwERROR)
                                TxtAlm.Focus()
                                Exit Sub
                            Else
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg)
                            End If
                        End If

                    Else
                        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Este producto esta Inactivo... favor de llamar al administrador", itwERROR)
                        PicMsg.Focus()
                        TxtProd.Text = ""
                    End If
                Else
                    ' Reached when the search returns no code: the product, description and
                    ' quantity are reset.
                    TxtProd.Text = ""
                    txtDescrip.Text = ""
                    txtCant.Text = "0"

                End If

            Catch ex As Exception
                ' Only the exception message is shown; fields and panels changed before the
                ' failure keep their new values.
                MessageBox.Show(ex.Message)
            End Try

        End Sub


#End Region

#End Region

    End Class
End Namespace
