' Validates the capture fields and adds the product, warehouse, quantity and order to DgvEntradas,
' or adds the quantity to a matching row already there. Along the way it checks that the warehouse
' exists, that the quantity is not "0", that the order has a started planning row when a
' configuration flag asks for it, and that the order and product pair exists in planea_produccion.
' For an Entrada movement it may queue datosCorreo notices in ldatos. When the form's serie is one
' of the configured concepts and lots are found, it opens PnlMovAuto with extra movement rows
' instead of adding. Otherwise it derives the row's cost from iClsFuncionesTK.dCostoEst minus any
' subproduct credit, and it depends on form state set elsewhere: idprod, identif, serie, sProces
' and sTipoCapa.
Imports System.Data.SqlClient
Imports System.ServiceModel
Imports COMERCIAL.FrmApt01
Imports Microsoft.VisualBasic.Compatibility
Imports COMERCIAL.ModCOMERCIAL
Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each rejection shows a message and returns without touching DgvEntradas. Any exception,
    ''' including a failed conversion of a text field or an empty query result, ends in the
    ''' MessageBox of the Catch.
    ''' </summary>
    Private Sub agregar()
        Try
            Dim inum As Integer, glote As Long, letra, cant As String, p As Boolean
            cant = Nothing
            ' And evaluates every operand, so p is False if any one of the four required fields is
            ' empty.
            p = ((TxtProd.Text <> "") And (TxtAlm.Text <> "") And (MkTCant.Text <> "") And (CmbOrdPro.Text <> ""))
            If p = False Then
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Se debe llenar todos los campos obligatorios", itwERROR)
            Else

                ' From here on, cant is a SQL fragment appended to the order key. When the chosen
                ' order text contains '_', the key gets '_' plus the seriedoc column, so with
                ' seriedoc 3 the text '15A->PT_3' can match. Otherwise an empty literal leaves the
                ' key as it is. The fragment is concatenated into every key comparison below.
                cant = CmbOrdPro.Text
                If cant.Contains("_") Then
                    cant = "'_'+seriedoc"
                Else
                    cant = "''"
                End If

                Dim seralm As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Each branch looks up the warehouse code in its own system's warehouse table.
                    ' The check below treats the "NULL" default passed here as "not found".
                    seralm = ConsultaParametros.Valor("SELECT Ccodigoa01 FROM Mgw10003 WHERE Ccodigoa01=?", "NULL", TxtAlm.Text)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    seralm = ConsultaParametros.Valor("SELECT CCODIGOALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN=?", "NULL", TxtAlm.Text)
                Else
                    seralm = ConsultaParametros.Valor("SELECT DepotID FROM orgDepot WHERE DepotID=?", "NULL", TxtAlm.Text)
                End If

                If seralm = "NULL" Then
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El código del almacén no existe", itwERROR)
                    Return
                Else
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", itwNOERR)
                End If

                ' Only the exact text "0" is rejected here; "0.00" passes this check.
                If txtCant.Text = "0" Then
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Cantidad no debe de ser 0", itwERROR)
                    Return
                Else
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", itwNOERR)
                End If

                ' (Ninguno) is checked only after the lookup above has succeeded, so this test
                ' only matters when a warehouse with that code exists.
                If TxtAlm.Text = "(Ninguno)" Then
                    MsgBox("Debes de seleccionar un almacén existente")
                    Return
                End If

                ' When txtCant is empty, everything below is skipped and the final Else shows its
                ' message.
                If txtCant.Text <> "" Then
                    ' The flag is the tblconfiguraciontk row with ident 44 and ctipodoc 102. The
                    ' trimmed string is converted to Boolean, so only text such as True or a
                    ' nonzero number turns on the start-date check.
                    If iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S").Trim Then
                        Dim finicio As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Looks for the planning row with this order key and product code
                            ' whose finicial is set. In this branch {/ /} is the empty-date
                            ' literal; the other branches compare with ''.
                            finicio = ConsultaParametros.Valor("SELECT ident FROM planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01 WHERE ALLTRIM(STR(orden)) + ALLTRIM(folio) + '->' + ALLTRIM(tipodoc)+ALLTRIM(" & cant & ")=? AND ccodigop01=? AND finicial<>{/ /}", "NULL", CmbOrdPro.Text.Trim, TxtProd.Text)
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            finicio = ConsultaParametros.Valor("SELECT ident FROM planea_produccion INNER JOIN admProductos ON planea_produccion.idprodu01 = admProductos.CIDPRODUCTO WHERE RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+RTRIM(LTRIM(" & cant & "))=? AND CCODIGOPRODUCTO=? AND finicial<>''", "NULL", CmbOrdPro.Text.Trim, TxtProd.Text)
                        Else
                            finicio = ConsultaParametros.Valor("SELECT pp.ident FROM planea_produccion pp INNER JOIN orgProduct p ON pp.idprodu01 = p.ProductID WHERE RTRIM(LTRIM(STR(pp.orden))) + RTRIM(LTRIM(pp.folio)) + '->' + pp.tipodoc+" & cant & "=? AND p.ProductKey=? AND pp.finicial<>''", "NULL", CmbOrdPro.Text.Trim, TxtProd.Text)
                        End If
                        ' When no started row is found, the fields are cleared before the error is
                        ' shown, so the user has to enter the product again.
                        If finicio = "NULL" Then
                            limpiaCampos()
                            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El producto que intenta agregar no tiene fecha de inicio de producción", itwERROR)
                            PicMsg.Focus()
                            Return
                        End If
                    End If

                    Dim tor As String
                    tor = CmbOrdPro.Text.Trim
                    ' The lot parts come from the text before the first '-'. For '15A->PT', tor is
                    ' '15A', inum is 3, letra is Mid from position 2, '5A', and glote is Mid(tor,
                    ' 2, 1), which is 5. An order text with no '-' makes Substring throw.
                    tor = tor.Substring(0, tor.IndexOf("-"))
                    inum = Len(tor)
                    letra = Mid(tor, inum - 1)
                    glote = Mid(tor, 2, inum - 2)
                    ' Checks that a planning row exists for this order key and the form's idprod,
                    ' which is concatenated into the SQL. With zero rows, the method only shows
                    ' the message and adds nothing.
                    If ConsultaParametros.Consulta("SELECT RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio)) as lote FROM Planea_Produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+RTRIM(LTRIM(" & cant & "))=? and Idprodu01=" & idprod, CmbOrdPro.Text.Trim).Rows.Count = 0 Then
                        LblInfo.Text = "No se encontró ningún registro con esa orden de producción"
                        PicMsg.Visible = True
                    Else
                        ' The Entrada branch may queue notices and may divert to the automatic
                        ' movements panel. Other movement types go straight to the stock and cost
                        ' steps.
                        If OdbConnection.tipoMovimiento = "Entrada" Then
                            ' Notices are built only when the tblconceptostk concept with ctipodoc
                            ' 1000 and ident 7 has a clave containing the form's serie.
                            If iclsDevuelveDts.DevuelveBand("clave", "tblconceptostk", "WHERE clave like '%" & serie & "%' and ctipodoc=1000 AND ident=7") <> 0 Then
                                Dim dt As DataTable
                                ' Indexes read below refer to this select list: 2 producir, 4
                                ' Finicial, 5 Tinicial, 6 maquina, 8 diacomplet, 9 turnodiari, 10
                                ' Horaini, 11 Diaadi, 13 Idturno, 14 Ent_prod, 15 bnolaboral, 16
                                ' Durhoras, 17 Ffinal, 18 Tfinal, 19 Horas_ext and 20 producir
                                ' again. Reordering these columns changes every value read.
                                ' txtSerie.Text is spliced into the SQL as a bare number, and only
                                ' the first row is used.
                                dt = ConsultaParametros.Consulta("SELECT serie,proceso,producir,pxhora,Finicial,Tinicial,maquina,molde,diacomplet,turnodiari,Horaini,Diaadi,Turnoadi,tblturnos.Idturno,Ent_prod,bnolaboral,Durhoras,Ffinal,Tfinal,Horas_ext,producir FROM planea_produccion INNER JOIN tblturnos ON planea_produccion.idturno =tblturnos.idturno WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+RTRIM(LTRIM(" & cant & "))=? and Idprodu01=" & idprod & " AND serie=" & txtSerie.Text, CmbOrdPro.Text.Trim)
                                ' ind keeps 19 when the current time falls after every shift slot.
                                Dim ind As Integer = 19
                                Dim shora As String = dt.AsEnumerable.ElementAtOrDefault(0).Item(10)
                                ' Horaini is stored with '.' as its separator, so '7.30' becomes
                                ' '7:30' and fdiah becomes today at 7:30.
                                shora = shora.Replace(".", ":")
                                Dim fdiah As DateTime = CDate(FormatDateTime(Now, DateFormat.ShortDate) & " " & shora)
                                Dim tempdia As DateTime = fdiah
                                Dim ahora As DateTime = Now
                                Dim hrst As Double
                                ' Adds Horat1 to Horat19 of the row's shift to the start time one
                                ' after another. ind is the first slot whose running end time
                                ' passes now. For example, with a start of 7:00, Horat1 of 8 and
                                ' now at 10:00, the first step gives 15:00, which is after 10:00,
                                ' so ind is 1.
                                For x = 1 To 19
                                    hrst = iclsDevuelveDts.DevuelveValor("Horat" & x, "tblturnos", "WHERE idturno=" & dt.AsEnumerable.ElementAtOrDefault(0).Item(13), "S")
                                    tempdia = tempdia.AddHours(hrst)
                                    If ahora < tempdia Then
                                        ind = x
                                        Exit For
                                    End If
                                Next
                                Dim df As DateTime = dt.AsEnumerable.ElementAtOrDefault(0).Item(8)
                                Dim actp As Integer = dt.AsEnumerable.ElementAtOrDefault(0).Item(5)
                                Dim diasact As Integer = dt.AsEnumerable.ElementAtOrDefault(0).Item(20)
                                Dim incpt As Integer = dt.AsEnumerable.ElementAtOrDefault(0).Item(9)
                                Dim six As Integer = dt.AsEnumerable.ElementAtOrDefault(0).Item(19)
                                Dim dae As Double = dt.AsEnumerable.ElementAtOrDefault(0).Item(17)
                                Dim sefos As Boolean = dt.AsEnumerable.ElementAtOrDefault(0).Item(15)
                                Dim fp1 As Integer = dt.AsEnumerable.ElementAtOrDefault(0).Item(13)
                                Dim ft1 As String = dt.AsEnumerable.ElementAtOrDefault(0).Item(15)
                                Dim dt1 As Double = dt.AsEnumerable.ElementAtOrDefault(0).Item(16)
                                ' Verifica_Tiempos receives values taken by index from the first
                                ' row, together with now and the slot index. Its result is then
                                ' used as a number in the cantlib arithmetic.
                                Dim ffin As String = iClsFuncionesTK.Verifica_Tiempos(df, actp, diasact, incpt, six, dae, sefos, fp1, ft1, dt1, Now, ind)
                                Dim capa As Double = iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ctipodoc=101 AND ident=31", "S")
                                ' caplo divides producir (index 2) by the value at index 13.
                                Dim caplo As Double = dt.AsEnumerable.ElementAtOrDefault(0).Item(2) / dt.AsEnumerable.ElementAtOrDefault(0).Item(13)
                                Dim cantlib As Double
                                ' bnolaboral (index 15) chooses the formula. When it is 0, cantlib
                                ' is ffin − (capa + index 13) × caplo; otherwise it is ffin −
                                ' (capa + index 19) × index 11. For example, ffin 1000, capa 2,
                                ' index 13 equal to 3 and caplo 50 give 1000 − 5 × 50 = 750.
                                If dt.AsEnumerable.ElementAtOrDefault(0).Item(15) = 0 Then
                                    cantlib = (ffin - (capa + dt.AsEnumerable.ElementAtOrDefault(0).Item(13)) * caplo)
                                Else
                                    cantlib = (ffin - (capa + dt.AsEnumerable.ElementAtOrDefault(0).Item(19)) * dt.AsEnumerable.ElementAtOrDefault(0).Item(11))
                                End If
                                ' An OR notice is queued when the quantity already entered (index
                                ' 14) plus this quantity is still below cantlib. With 600 entered,
                                ' 100 typed and cantlib 750, 700 < 750, so the notice is queued.
                                If CDbl(dt.AsEnumerable.ElementAtOrDefault(0).Item(14)) + CDbl(txtCant.Text) < cantlib Then
                                    Dim drorptar As New datosCorreo
                                    drorptar.sOrdenProd = CmbOrdPro.Text
                                    drorptar.sCodigProd = TxtProd.Text
                                    drorptar.sDescrProd = txtDescrip.Text
                                    drorptar.sCodigoMaq = dt.AsEnumerable.ElementAtOrDefault(0).Item(6)
                                    drorptar.sDescriMaq = iclsDevuelveDts.DevuelveValor("Nombre", "maquinas", "WHERE clave='" & dt.AsEnumerable.ElementAtOrDefault(0).Item(6) & "'", "S")
                                    drorptar.sFechaInic = dt.AsEnumerable.ElementAtOrDefault(0).Item(4)
                                    drorptar.sTurnoInic = dt.AsEnumerable.ElementAtOrDefault(0).Item(5)
                                    drorptar.sFechaFin = dt.AsEnumerable.ElementAtOrDefault(0).Item(17)
                                    drorptar.sTurnoFin = dt.AsEnumerable.ElementAtOrDefault(0).Item(18)
                                    drorptar.dCantidad = txtCant.Text
                                    drorptar.dCantIngre = dt.AsEnumerable.ElementAtOrDefault(0).Item(14)
                                    drorptar.dCantTotal = dt.AsEnumerable.ElementAtOrDefault(0).Item(2)
                                    drorptar.sFechaMovi = TxtFecha.Text
                                    drorptar.sSerie = Me.txtSerie.Text
                                    drorptar.sEstatus = "OR"
                                    drorptar.bActivo = "1"
                                    ldatos.Add(drorptar)
                                End If

                                ' A CM notice is tested separately, against the order quantity in
                                ' txtCantProd, so one capture can queue both an OR and a CM
                                ' notice. The two records differ only in sEstatus.
                                If CDbl(dt.AsEnumerable.ElementAtOrDefault(0).Item(14)) + CDbl(txtCant.Text) < txtCantProd.Text Then
                                    Dim drcambtur As New datosCorreo
                                    drcambtur.sOrdenProd = CmbOrdPro.Text
                                    drcambtur.sCodigProd = TxtProd.Text
                                    drcambtur.sDescrProd = txtDescrip.Text
                                    drcambtur.sCodigoMaq = dt.AsEnumerable.ElementAtOrDefault(0).Item(6)
                                    drcambtur.sDescriMaq = iclsDevuelveDts.DevuelveValor("Nombre", "maquinas", "WHERE clave='" & dt.AsEnumerable.ElementAtOrDefault(0).Item(6) & "'", "S")
                                    drcambtur.sFechaInic = dt.AsEnumerable.ElementAtOrDefault(0).Item(4)
                                    drcambtur.sTurnoInic = dt.AsEnumerable.ElementAtOrDefault(0).Item(5)
                                    drcambtur.sFechaFin = dt.AsEnumerable.ElementAtOrDefault(0).Item(17)
                                    drcambtur.sTurnoFin = dt.AsEnumerable.ElementAtOrDefault(0).Item(18)
                                    drcambtur.dCantidad = txtCant.Text
                                    drcambtur.dCantIngre = dt.AsEnumerable.ElementAtOrDefault(0).Item(14)
                                    drcambtur.dCantTotal = dt.AsEnumerable.ElementAtOrDefault(0).Item(2)
                                    drcambtur.sFechaMovi = TxtFecha.Text
                                    drcambtur.sSerie = Me.txtSerie.Text
                                    drcambtur.sEstatus = "CM"
                                    drcambtur.bActivo = "1"
                                    ldatos.Add(drcambtur)
                                End If

                            End If
                            Dim mov As Boolean = False
                            ' mov becomes True when serie equals one of the comma-separated claves
                            ' of the concept with ctipodoc 1000 and ident 2. The comparison is
                            ' exact, so a space after a comma prevents a match.
                            Dim movimientos As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 AND ident=2", "S")
                            Dim smov() As String = movimientos.Split(",")
                            For i = 0 To smov.Length - 1
                                If smov(i) = serie Then
                                    mov = True
                                End If
                            Next

                            If mov Then
                                Dim r As DataTable
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' Looks for lots with Serie 1 and lote equal to the order text
                                    ' in acumuladolotestk, limited to products planned in sections
                                    ' 1 or 2 under a parent that matches this order and idprod.
                                    ' The three positional values fill the ? marks in order: the
                                    ' untrimmed order text for the key, then the trimmed text for
                                    ' lote and for the subquery.
                                    r = ConsultaParametros.Consulta("SELECT Ccodigop01,Mgw10005.Cnombrep01,cunidades,Ccodigoa01,ident,Mgw10005.Cidprodu01,Mgw10003.Cidalmacen,Cidunida01 FROM acumuladolotestk INNER JOIN Mgw10005 ON acumuladolotestk.cidprodu01 =mgw10005.cidprodu01 INNER JOIN Mgw10003 ON acumuladolotestk.cidalmacen = mgw10003.cidalmacen INNER JOIN planea_produccion ON acumuladolotestk.cidprodu01=planea_produccion.idprodu01 WHERE ALLTRIM(STR(planea_produccion.orden))+ALLTRIM(planea_produccion.folio) + '->' + tipodoc+" & cant & "=? AND Serie=1 AND lote=? AND acumuladolotestk.cidprodu01 IN (SELECT p1.idprodu01 FROM planea_produccion p1 INNER JOIN planea_produccion p2 ON  p1.padre=p2.codigo where ALLTRIM(STR(p2.orden))+ALLTRIM(p2.folio+" & cant & ")=? AND p2.idprodu01=" & idprod & " AND (p1.seccion=1 OR p1.seccion=2))", CmbOrdPro.Text, CmbOrdPro.Text.Trim, CmbOrdPro.Text.Trim)
                                Else
                                    r = ConsultaParametros.Consulta("SELECT CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,cunidades,CCODIGOALMACEN,ident,admProductos.CIDPRODUCTO,admAlmacenes.Cidalmacen,CIDUNIDADBASE FROM acumuladolotestk INNER JOIN admProductos ON acumuladolotestk.cidprodu01 =admProductos.CIDPRODUCTO INNER JOIN admAlmacenes ON acumuladolotestk.cidalmacen = admAlmacenes.cidalmacen INNER JOIN planea_produccion ON acumuladolotestk.cidprodu01=planea_produccion.idprodu01 WHERE RTRIM(LTRIM(STR(planea_produccion.orden)))+RTRIM(LTRIM(planea_produccion.folio)) + '->' + tipodoc+" & cant & "=? AND Serie=1 AND lote=? AND acumuladolotestk.cidprodu01 IN (SELECT p1.idprodu01 FROM planea_produccion p1 INNER JOIN planea_produccion p2 ON  p1.padre=p2.codigo where RTRIM(LTRIM(STR(p2.orden)))+RTRIM(LTRIM(p2.folio+" & cant & "))=? AND p2.idprodu01=" & idprod & " AND (p1.seccion=1 OR p1.seccion=2))", CmbOrdPro.Text, CmbOrdPro.Text.Trim, CmbOrdPro.Text.Trim)
                                End If
                                ' When lots are found, each lot adds one row to dgvMovExtra with
                                ' the typed quantity, and PnlMovAuto is shown at 180,135. The
                                ' method then returns without adding to DgvEntradas. When no lots
                                ' are found, the capture continues as usual.
                                If r.Rows.Count > 0 Then
                                    For i = 0 To r.Rows.Count - 1
                                        ' dgvMovExtra columns are filled in this order: product
                                        ' code, name, warehouse id, quantity with two decimals,
                                        ' order, ident, product id, unit id, cunidades, warehouse
                                        ' code, and 0.
                                        dgvMovExtra.Rows.Add(r.AsEnumerable.ElementAtOrDefault(i).Item(0).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(1).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(6).ToString.Trim,
                                                             FormatNumber(txtCant.Text, 2, TriState.False, TriState.False, TriState.True),
                                                             CmbOrdPro.Text.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(4).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(5).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(7).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(2).ToString.Trim, r.AsEnumerable.ElementAtOrDefault(i).Item(3).ToString.Trim, 0)
                                    Next
                                    tstMenu.Enabled = True
                                    grbEncabezado.Enabled = True
                                    grbDetalle.Enabled = True
                                    Dim pnlb As New Point()
                                    pnlb.X = 180
                                    pnlb.Y = 135
                                    PnlMovAuto.Location = pnlb
                                    PnlMovAuto.Visible = True
                                    Return
                                End If
                            End If
                        End If
                        ' The stock check applies only while txtExis is visible. A quantity above
                        ' the stock resets txtCant to 0.00 and stops.
                        If txtExis.Visible = True Then
                            If CDbl(txtCant.Text) > CDbl(txtExis.Text) Then
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "La cantidad debe ser menor o igual a las existencias", 6)
                                txtCant.Text = "0.00"
                                txtCant.Focus()
                                Return
                            Else
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", 15)
                            End If
                        End If
                        inum = DgvEntradas.RowCount
                        ' tsbGuardar is enabled only when RowCount is exactly 10 at this point;
                        ' any other count leaves it as it was.
                        If inum = 10 Then
                            tsbGuardar.Enabled = True
                        End If
                        'operación consume capacidad
                        Dim idp, dorden As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            idp = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", TxtProd.Text)
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            idp = ConsultaParametros.Valor("SELECT cidproducto FROM admProductos WHERE ccodigoproducto=?", "NULL", TxtProd.Text)
                        Else
                            idp = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", TxtProd.Text)
                        End If
                        dorden = CmbOrdPro.Text
                        ' sProces keeps only the text after its first '>', so 'A->Moldeo' gives
                        ' 'Moldeo'. It is then replaced by that process name's clave from
                        ' procesos. Because sProces is a form field, every call strips and
                        ' replaces its current value again.
                        sProces = sProces.Substring(sProces.IndexOf(">") + 1)

                        sProces = iclsDevuelveDts.DevuelveValor("clave", "procesos", "WHERE nombre='" & sProces & "'", "S").Trim

                        Dim cantentp As Double
                        ' The two cost strings are reset before the estimate. Afterwards they are
                        ' stored in cells 14 and 19 of the new row.
                        sCostoServ = ""
                        sCostoMP = ""
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' cantentp is the planned quantity of this product (idp) on the order,
                            ' and it is passed to the cost estimate.
                            cantentp = ConsultaParametros.Valor("SELECT cantidad FROM planea_produccion where idprodu01=" & idp & "and ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)+ALLTRIM(" & cant & ")=?", "NULL", dorden.Trim)
                        Else
                            cantentp = ConsultaParametros.Valor("SELECT cantidad FROM planea_produccion where idprodu01=" & idp & "and LTRIM(RTRIM(STR(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+LTRIM(RTRIM(" & cant & "))=?", "NULL", dorden)
                        End If
                        Dim incpr As Integer
                        ' incpr is identif when the order has at least one planning row of idprod
                        ' in process sProces; otherwise it is 0. It feeds the cost estimate.
                        If CInt(ConsultaParametros.Valor("SELECT count(codigo) FROM planea_produccion WHERE LTRIM(RTRIM(STR(orden)))+LTRIM(RTRIM(folio))+'->'+LTRIM(RTRIM(tipodoc))+LTRIM(RTRIM(" & cant & "))=? AND idprodu01=" & idprod & " AND proceso='" & sProces & "'", "NULL", dorden)) >= 1 Then
                            incpr = identif
                        Else
                            incpr = 0
                        End If
                        ' Outgoing movements under LOTES or SERIES capacity carry a cost of 0.
                        ' Every other case gets the estimate, formatted to iDecimalesUnidades
                        ' decimals.
                        If (OdbConnection.tipoMovimiento = "Salida" And sTipoCapa = "LOTES") Or (OdbConnection.tipoMovimiento = "Salida" And sTipoCapa = "SERIES") Then
                            txtCosto.Text = "0"
                        Else
                            Dim sgb As String
                            sgb = iclsDevuelveDts.DevuelveValor("SUBGRUPO", "planea_produccion", "where ident=" & identif, "S")
                            txtCosto.Text = FormatNumber(iClsFuncionesTK.dCostoEst(CInt(idp), dorden, sProces, dCostoGI, dCostoGA, sCostoMP, sCostoServ, cantentp, incpr, sgb), OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                        End If
                        Dim fsuban As String
                        ' A subproduct credit applies when the subproducto row of idprod has
                        ' activar True; "NULL" means there is no such row. Each DgvEntradas row
                        ' whose column 8 equals the current product code adds its quantity (column
                        ' 3) times that child's factor, and the total is subtracted from the cost.
                        ' For example, a cost of 120 with one row of 10 and factor 2 gives 100.
                        fsuban = iclsDevuelveDts.DevuelveValor("activar", "subproducto", "WHERE idprodpadr=" & idprod, "S")
                        If fsuban <> "NULL" Then
                            If fsuban = "True" Then
                                Dim costsuban As Double = 0
                                For i = 0 To DgvEntradas.RowCount - 1
                                    If DgvEntradas.Item(8, i).Value = TxtProd.Text Then
                                        Dim idsuban As String
                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            idsuban = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", Convert.ToString(DgvEntradas.Item(0, i).Value))
                                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                            idsuban = ConsultaParametros.Valor("SELECT cidproducto FROM admproductos WHERE ccodigoproducto=?", "NULL", Convert.ToString(DgvEntradas.Item(0, i).Value))
                                        Else
                                            idsuban = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", Convert.ToString(DgvEntradas.Item(0, i).Value))
                                        End If
                                        Dim fact As Double = iclsDevuelveDts.DevuelveValor("factor", "subproducto", "WHERE idprodpadr=" & idprod & " and idprodhijo=" & idsuban, "S")
                                        costsuban = costsuban + (CDbl(DgvEntradas.Item(3, i).Value) * fact)
                                    End If
                                Next
                                txtCosto.Text = txtCosto.Text - costsuban
                            End If
                        End If
                        Dim desc As String
                        ' Merge rule: a row with the same product, order, series and description
                        ' tail gets the new quantity added to column 3, and no new row is created.
                        ' The tail is the text two characters after the first '>', so 'P1> Tapa'
                        ' gives 'Tapa'.
                        For i = 0 To DgvEntradas.RowCount - 1
                            desc = txtDescrip.Text
                            desc = desc.Substring(desc.IndexOf(">") + 2)
                            If TxtProd.Text = DgvEntradas.Item(0, i).Value And CmbOrdPro.Text.Trim = DgvEntradas.Item(9, i).Value And txtSerie.Text = DgvEntradas.Item(7, i).Value And DgvEntradas.Item(6, i).Value = desc Then
                                DgvEntradas.Item(3, i).Value = FormatNumber(CDbl(DgvEntradas.Item(3, i).Value) + CDbl(txtCant.Text), 2, TriState.UseDefault, TriState.True, TriState.False)
                                limpiaCampos()
                                Return
                            End If
                        Next
                        ' Cells 0, 3, 6, 7 and 9 written here are the ones the merge loop above
                        ' compares and adds to, so later captures of the same line merge into this
                        ' row.
                        DgvEntradas.Rows.Add()
                        DgvEntradas.Rows(inum).Cells(0).Value = TxtProd.Text
                        DgvEntradas.Rows(inum).Cells(1).Value = txtDescrip.Text
                        DgvEntradas.Rows(inum).Cells(2).Value = TxtAlm.Text
                        DgvEntradas.Rows(inum).Cells(3).Value = FormatNumber(txtCant.Text, CInt(OdbConnection.iDecimalesUnidades), TriState.False, TriState.False, TriState.True)
                        DgvEntradas.Rows(inum).Cells(9).Value = CmbOrdPro.Text.Trim
                        DgvEntradas.Rows(inum).Cells(10).Value = idprod
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            DgvEntradas.Rows(inum).Cells(13).Value = ConsultaParametros.Valor("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01=?", "NULL", TxtAlm.Text.Trim)
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            DgvEntradas.Rows(inum).Cells(13).Value = ConsultaParametros.Valor("SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN=?", "NULL", TxtAlm.Text.Trim)
                        Else
                            DgvEntradas.Rows(inum).Cells(13).Value = ConsultaParametros.Valor("SELECT DepotID FROM orgDepot WHERE DepotID=?", "NULL", TxtAlm.Text.Trim)
                        End If
                        ' The unit id goes to a different cell for each system: 17 for the first,
                        ' 20 for the second and 15 for the third. Each is looked up by the unit
                        ' name typed in MaskedTextBox1.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            DgvEntradas.Rows(inum).Cells(17).Value = iclsDevuelveDts.DevuelveValor("Cidunidad", "Mgw10026", "WHERE Cnombreu01 ='" & MaskedTextBox1.Text & "'", "S")
                        Else
                            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                DgvEntradas.Rows(inum).Cells(20).Value = iclsDevuelveDts.DevuelveValor("CIDUNIDAD", "admUnidadesMedidaPeso", "WHERE CNOMBREUNIDAD ='" & MaskedTextBox1.Text & "'", "S")
                            Else
                                DgvEntradas.Rows(inum).Cells(15).Value = iclsDevuelveDts.DevuelveValor("top 1 engRefCombo.ComboID", "planea_produccion INNER JOIN orgProduct ON planea_produccion.idprodu01 = orgProduct.ProductID inner join engRefCombo on orgProduct.Unit = engRefCombo.ItemValue", "WHERE orgProduct.Unit ='" & MaskedTextBox1.Text & "'", "S")
                            End If
                        End If
                        DgvEntradas.Rows(inum).Cells(18).Value = identif
                        DgvEntradas.Rows(inum).Cells(4).Value = movExtra()
                        DgvEntradas.Rows(inum).Cells(7).Value = txtSerie.Text
                        Dim v As Double = txtCosto.Text
                        DgvEntradas.Rows(inum).Cells(11).Value = FormatNumber(v, CInt(OdbConnection.iDecimalesUnidades), TriState.True, TriState.True, TriState.UseDefault)
                        Dim desc2 As String = txtDescrip.Text
                        desc2 = desc2.Substring(desc2.IndexOf(">") + 2)
                        DgvEntradas.Rows(inum).Cells(6).Value = desc2
                        ' Makes the new row current before the capture fields are cleared.
                        DgvEntradas.CurrentCell = DgvEntradas.Rows(inum).Cells(0)
                        DgvEntradas.Rows(inum).Cells(14).Value = sCostoMP
                        DgvEntradas.Rows(inum).Cells(19).Value = sCostoServ
                        limpiaCampos()
                    End If
                Else
                    ' This message is reached only when txtCant is empty.
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El campo cantidad debe de existir o debe ser mayor a 0", 4)
                    txtCant.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
