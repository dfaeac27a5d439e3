' Loads production-order lots into cboOrdenP and, on search, fills grdPartidas with the planning
' lines of the picked order. CARGARFOLIOS builds a LOTE label for each order in the SQL dialect of
' the active system. cboOrdenP is bound to a multi-column table, so each column is read by
' switching ValueMember and then reading SelectedValue, and that order of steps matters.
' SeleccionaOrden sets the form field sLote, which ValidaRegistro later compares against. It also
' checks the order's status and shows lines only in two states. Changing the picked order clears
' the details, and clicking a grid row hands off to SeleccionaReg.
Imports System.Data.SqlClient

Imports vb = Microsoft.VisualBasic


Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists only rows whose padre is '0', whose state is iEstadoComp and whose serie is 1, and
    ''' whose partida equals the folio read from its second character on. LOTE joins orden, folio
    ''' and tipodoc, plus "_" and seriedoc when a series exists: orden 7, folio "A01", tipodoc "P"
    ''' gives "7A01-&gt;P", and with seriedoc "B" it gives "7A01-&gt;P_B". Details are cleared only
    ''' when bLimpiaD equals CFalse.
    ''' </summary>
    Sub CARGARFOLIOS(ByRef bLimpiaD As Byte)
        Try
            Dim dtDatos As DataTable

            ' AdminPAQ needs IIF, VAL and SUBSTR, while the other branch uses CASE, convert and
            ' SUBSTRING to build the same columns.
            If sTipoSistema = "AdminPAQ" Then
                dtDatos = ICLSDevuelveDts.DevuelveDTS("IIF(seriedoc='', LTRIM(RTRIM(str(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(PP.tipodoc)), LTRIM(RTRIM(str(" +
                                                      "orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as LOTE,cf" +
                                                      "echaex01,padre,S.estado,CIDMOVIM01,CANCEL_VIR,CODIGO,ORDEN,FOLIO,IDENT,SERIEDOC",
                                                      "seguimiento S inner join planea_produccion PP on (S.cfolio=PP.orden and s.tipodoc=pp.tipodoc and s." +
                                                      "SERIE=pp.SERIEDOC)", _
                                                      "where padre='0' and s.estado=" & iEstadoComp & " and pp.serie=1 and partida=VAL(SUBSTR(folio,2))",
                                                      CByte(LOTE + PARTIDA)).Tables([CSTR])
            Else
                dtDatos = ICLSDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or SERIEDOC='')  THEN LTRIM(RTRIM(str(orden)+folio+'->'+PP.tipodoc)) ELSE L" +
                                                      "TRIM(RTRIM(str(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc))" +
                                                      " END as LOTE,cfechaex01,padre,S.estado,CIDMOVIM01,CANCEL_VIR,CODIGO,ORDEN,FOLIO,IDENT,SERIEDOC",
                                                      "seguimiento S inner join planea_produccion PP on (S.cfolio=PP.orden and s.tipodoc=pp.tipodoc and s." +
                                                      "SERIE=pp.SERIEDOC)", _
                                                      "where padre='0' and s.estado=" & iEstadoComp & " and pp.serie=1 and partida=convert(numeric,SUBSTRIN" +
                                                      "G(folio,2,LEN(folio)))",
                                                      CByte(LOTE + PARTIDA)).Tables([CSTR])
            End If
            ' After rebinding, SERIEDOC is read so txtSerieDoc matches the first selected row.
            cboOrdenP.DataSource = dtDatos
            cboOrdenP.ValueMember = "SERIEDOC"
            txtSerieDoc.Text = cboOrdenP.SelectedValue
            If bLimpiaD = CFalse Then
                LimpiaDatos()
                limpiaGridArr()
            End If
        Catch ex As Exception
            ' Any failure, including in the query, is only shown to the user and is not rethrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The search button is the only entry point here that fills the grid.
    ''' </summary>
    Private Sub rbtBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtBuscar.Click
        SeleccionaOrden()
    End Sub

    ''' <summary>
    ''' ValueMember is reset because SeleccionaOrden leaves it on another column. Clearing the
    ''' details keeps the grid from showing lines of the previously picked order.
    ''' </summary>
    Private Sub cboOrdenP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOrdenP.SelectedIndexChanged
        cboOrdenP.ValueMember = "SERIEDOC"
        txtSerieDoc.Text = cboOrdenP.SelectedValue
        LimpiaDatos()
        limpiaGridArr()
    End Sub

    Private Sub SeleccionaOrden()
        Try
            Dim sVarianteFolio As String
            Dim iIdent As Integer
            Dim iFolioS As Integer

            Dim dttSDvlt As DataTable

            ' An empty text clears any earlier message before the new lookup.
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "")

            ' Each ValueMember switch reads a different column of the same selected row, so
            ' SelectedValue must be read right after its own switch.
            cboOrdenP.ValueMember = "SERIEDOC"
            txtSerieDoc.Text = cboOrdenP.SelectedValue

            cboOrdenP.ValueMember = "CFECHAEX01"
            txtFechaE.Text = cboOrdenP.SelectedValue

            cboOrdenP.ValueMember = "CIDMOVIM01"
            Dim sIdMovim As String = cboOrdenP.SelectedValue

            cboOrdenP.ValueMember = "LOTE"

            sVarianteFolio = Trim(cboOrdenP.SelectedValue)

            ' With a series suffix only the text between ">" and "_" is kept; otherwise the whole
            ' tipodoc is. For example, "7A01->P" gives "P".
            If sVarianteFolio.Contains("_") Then
                sVarianteFolio = sVarianteFolio.Substring(sVarianteFolio.IndexOf(">") + 1, sVarianteFolio.IndexOf("_", sVarianteFolio.IndexOf(">")) - sVarianteFolio.IndexOf(">") - 1).Trim
            Else
                sVarianteFolio = sVarianteFolio.Substring(sVarianteFolio.IndexOf(">") + 1).Trim
            End If

            ' In VB, comparing a String with Nothing treats Nothing as "", so both a missing and
            ' an empty movement id skip the whole block.
            If sIdMovim <> Nothing Then
                Dim sClavet As String

                ' Observations come from a different table for each system. In the first two they
                ' are loaded only for variant "P", and in any other system for every variant.
                If sTipoSistema = "AdminPAQ" Then
                    If sVarianteFolio = "P" Then
                        txtobservaciones.Text = Trim(ICLSDevuelveDts.DevuelveValor("LEFT(COBSERVA01,150)",
                              "MGW10010", "WHERE CIDMOVIM01==" & sIdMovim, "S"))
                    End If
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                    If sVarianteFolio = "P" Then
                        txtobservaciones.Text = ICLSDevuelveDts.DevuelveValor("COBSERVAMOV",
                              "admMovimientos", "WHERE CIDMOVIMIENTO=" & sIdMovim, "S").Trim
                    End If
                Else
                    txtobservaciones.Text = ICLSDevuelveDts.DevuelveValor("comments",
                          "docDocumentItem", "WHERE DocumentItemID=" & sIdMovim, "S").Trim
                End If


                ' A lookup result of the text "NULL" is shown as blank.
                If txtobservaciones.Text = "NULL" Then txtobservaciones.Text = ""

                cboOrdenP.ValueMember = "LOTE"

                sLote = Trim(cboOrdenP.SelectedValue)

                ' Dropping the series suffix makes sLote comparable to the LOTE column that
                ' ValidaRegistro checks: "7A01->P_B" becomes "7A01->P".
                If sLote.Contains("_") Then
                    sLote = sLote.Substring(0, sLote.IndexOf("_"))
                End If

                cboOrdenP.ValueMember = "ORDEN"
                Dim vOrden As String = cboOrdenP.SelectedValue
                Dim sClave As String
                sClave = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=3 and ctipodoc=1000", "S").Trim

                ' Takes the six characters after the first occurrence of sClave. With sClave "A"
                ' and sLote "7A000012->P", IndexOf gives 1, so characters 2 to 7 are "000012",
                ' which gives 12. If sClave is absent, IndexOf gives -1 and the six characters are
                ' taken from the start. A lot that is too short raises an exception, which the
                ' Catch shows.
                iFolioS = CType(sLote.Substring(sLote.IndexOf(sClave) + 1, 6), Integer)

                ' This exit comes after the observations are already filled, so they stay visible.
                If vOrden Is Nothing Then
                    Exit Sub
                End If

                ' Mid is 1-based, so position Len-6 is the seventh character from the end of
                ' sLote.
                Dim data As Char = Mid(sLote, Len(sLote) - 6, 1)

                ' Unless that character is X, the status is read from seguimiento. With X, the
                ' status is taken as IDCOMPROMETIDO without a query.
                If data <> "X" Then

                    ' sClaveT ends up as the tipodoc text after "->", which is matched against
                    ' seguimiento.tipodoc.
                    sClaveT = sLote
                    sClaveT = sClaveT.Substring(sClaveT.IndexOf(">") + 1)

                    ' Text values have their quotes doubled, while vOrden and iFolioS are inserted
                    ' as they are.
                    dttSDvlt = ICLSDevuelveDts.DevuelveDTS("Clave, Ident",
                             "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado",
                             " where S.cFolio=" & vOrden & " and ctipodoc=10 and S.tipodoc='" & sClaveT.Replace("'", "''") & "' and S.serie='" & txtSerieDoc.Text.Replace("'", "''") & "' and" & " s.partida=" & iFolioS).Tables([CSTR])

                    ' With no matching row, lblEstadoM is not changed and iIdent keeps its initial
                    ' 0.
                    If dttSDvlt.Rows.Count >= 1 Then
                        lblEstadoM.Text = Trim(dttSDvlt.Rows(0)("Clave"))
                        iIdent = dttSDvlt.Rows(0)("Ident")
                    End If
                Else
                    iIdent = IDCOMPROMETIDO
                End If

                ' Only these two states show the lines. Any other state shows the
                ' responsibility-area message instead.
                If iIdent = ICOMPROMETIDOM1 Or iIdent = IINICIOSURTIDO Then
                    Dim sSerieDoc As String = txtSerieDoc.Text.Trim

                    ' Joins the cached planning and product tables in memory on IDPRODU01 =
                    ' CIDPRODU01, keeps the rows that ValidaRegistro accepts, and sorts them by
                    ' ZSecuencia descending, then SUFIJO, then SERIE. VB anonymous-type properties
                    ' declared this way are writable, and ToArray fixes the elements, so the loop
                    ' below changes the very objects the grid shows.
                    Dim OrdenProduc = (From OrdenProd In dttPlaneaProd.AsEnumerable()
                                      Join Productos In dttproductos.AsEnumerable()
                                      On OrdenProd.Item("IDPRODU01") Equals Productos.Item("CIDPRODU01")
                                      Where ValidaRegistro(OrdenProd, sSerieDoc, iFolioS)
                                      Order By OrdenProd("ZSecuencia") Descending, OrdenProd("SUFIJO"), OrdenProd("SERIE")
                                      Select New With {.CCODIGOP01 = Productos("CCODIGOP01"), .CNOMBREP01 = Productos("CNOMBREP01"),
                                             .ASIGNA_T = OrdenProd("ASIGNA_T"), .FINICIAL = OrdenProd("FINICIAL"),
                                             .TINICIAL = OrdenProd("TINICIAL"), .FFINAL = OrdenProd("FFINAL"),
                                             .TFINAL = OrdenProd("TFINAL"), .SERIE = OrdenProd("SERIE"),
                                             .IDPRODU01 = OrdenProd("IDPRODU01"), .CANTIDAD = OrdenProd("CANTIDAD"),
                                             .CANTIDAD_U = OrdenProd("CANTIDAD_U"), .RESERVADO = OrdenProd("RESERVADO"),
                                             .PRODUCIR = OrdenProd("PRODUCIR"), .TOTALPROD = OrdenProd("TOTALPROD"),
                                             .MOLDE = OrdenProd("MOLDE"), .MAQUINA = OrdenProd("MAQUINA"),
                                             .BTCAMBIOM = OrdenProd("BTCAMBIOM"), .SUFIJO = OrdenProd("SUFIJO"),
                                             .IDENT = OrdenProd("IDENT"), .CODIGO = OrdenProd("CODIGO"),
                                             .ORDEN = OrdenProd("ORDEN"), .FOLIO = OrdenProd("FOLIO"),
                                             .BMANTO = OrdenProd("BMANTO"), .BNOLABORAL = OrdenProd("BNOLABORAL"),
                                             .PXHORA = OrdenProd("PXHORA").ToString(), .PROCESO = OrdenProd("PROCESO"),
                                             .SECCION = OrdenProd("SECCION"), .UNIDAD = OrdenProd("UNIDAD"),
                                             .PADRE = OrdenProd("PADRE"), .RECHUMANO = OrdenProd("RECHUMANO"),
                                             .MRP = OrdenProd("MRP"), .CTEXTOEX01 = Productos("CTEXTOEX01"), .CIMPORTE01 = Productos("CIMPORTE01"),
                                             .CANCEL_VIR = OrdenProd("CANCEL_VIR"), .IDPRODU01B = OrdenProd("IDPRODU01B"),
                                             .PRODUCTO = OrdenProd("PRODUCTO"), .CFECHAEX01 = OrdenProd("CFECHAEX01"),
                                             .DURHORAS = OrdenProd("DURHORAS"),
                                             .HORAS_EXT = OrdenProd("HORAS_EXT"), .CIDVALOR04 = Productos("CIDVALOR04"), .CIDMOVIM01 = OrdenProd("CIDMOVIM01"),
                                             .DIAS = OrdenProd("DIAS"), .TURNOS = OrdenProd("TURNOS"),
                                             .TURNO_EX = OrdenProd("TURNO_EX"), .SALIDA_ACT = OrdenProd("SALIDA_ACT"), .GOP = OrdenProd("GOP"), .ZSECUENCIA = OrdenProd("ZSecuencia"),
                                             .MOVDESTINO = OrdenProd("MOVDESTINO"), .TMUERTO = OrdenProd("TMUERTO"), .TIPODOC = OrdenProd("TIPODOC")}).ToArray()

                    Dim dI As Integer
                    Dim dC As Double
                    Dim iP As String
                    Dim iMDestino As Integer
                    Dim sT As String
                    For Each a In OrdenProduc
                        dI = a.IDPRODU01
                        iP = a.PROCESO
                        dC = a.CANTIDAD
                        iMDestino = a.MOVDESTINO
                        sT = a.TINICIAL
                        ' For rows with SECCION at or below 0, the amount still open is CANTIDAD
                        ' minus the summed producir and reservado of the same order, product and
                        ' tipodoc. For example, 100 - 60 gives 40, which sets ASIGNA_T and
                        ' TOTALPROD 40.
                        If a.SECCION <= 0 Then
                            Dim sProcReserv As String

                            sProcReserv = ICLSDevuelveDts.DevuelveValor("sum(producir)+sum(reservado)", "planea_produccion",
                                                               "WHERE orden=" & a.ORDEN &
                                                               " AND idprodu01=" & a.IDPRODU01 &
                                                               " AND tipodoc='" & a.TIPODOC.ToString.Replace("'", "''") & "'",
                                                               "S").Trim
                            ' A "NULL" sum, meaning no rows, counts as 0. The string is then
                            ' converted implicitly in the subtraction.
                            If sProcReserv = "NULL" Then sProcReserv = "0"

                            Dim dRestaP As Double = dC - sProcReserv
                            If dRestaP > 0 Then
                                a.ASIGNA_T = True
                                a.TOTALPROD = dRestaP
                            End If
                            ' A MOVDESTINO below 1 marks the row as assigned whatever amount is
                            ' left.
                            If iMDestino < 1 Then
                                a.ASIGNA_T = True
                            End If
                        End If
                    Next

                    grdPartidas.DataSource = OrdenProduc.ToArray

                    ' Puts the suffix column first and the lot column second.
                    grdPartidas.Columns(CLOTE).DisplayIndex = 1
                    grdPartidas.Columns(CSUFIJO).DisplayIndex = 0
                    ICLSLlenaControl.TrimDataGridView(grdPartidas)
                    grdPartidas.ClearSelection()

                    txtSufijo.Text = "0"

                    ' Every grid row is checked.
                    For iRow = 0 To grdPartidas.RowCount - 1
                        ' In AdminPAQ, a row whose FINICIAL and FFINAL cells both show 30/12/1899
                        ' is blanked and marked assigned. Other systems instead test for DBNull in
                        ' the start date and start time.
                        If sTipoSistema = "AdminPAQ" Then
                            If grdPartidas.Item(CFINICIAL, iRow).Value = "30/12/1899" And _
                               grdPartidas.Item(CFFINAL, iRow).Value = "30/12/1899" Then
                                grdPartidas.Item(COrden, iRow).Value = ""
                                grdPartidas.Item(CSUFIJO, iRow).Value = ""
                                grdPartidas.Item("ASIGNA_T", iRow).Value = True
                            End If
                        Else
                            If grdPartidas.Item(CFINICIAL, iRow).Value Is DBNull.Value And _
                               grdPartidas.Item(CTINICIAL, iRow).Value Is DBNull.Value Then
                                grdPartidas.Item(COrden, iRow).Value = ""
                                grdPartidas.Item(CSUFIJO, iRow).Value = ""
                                grdPartidas.Item("ASIGNA_T", iRow).Value = True
                            End If
                        End If
                    Next
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, _
                        "La orden de Producción no se encuentra en el area de responsabilidad correspondiente")

                End If
            End If
        Catch ex As Exception
            ' Any failure along the way is only shown to the user, so the grid may keep its
            ' previous contents.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A planning line belongs to the order picked in cboOrdenP when its lot is the order's lot
    ''' (sLote, without the series suffix), its document series is the order's and its folio,
    ''' after the key letter, is the order's folio (iFolio).
    ''' </summary>
    Private Function ValidaRegistro(ByVal OrdenProd As DataRow, ByVal sSerieDoc As String, ByVal iFolio As Integer) As Boolean
        ' Trim lets padded columns match. Val(Mid(...,2)) skips the first character and reads the
        ' leading digits, so "A012" gives 12 and a folio without digits gives 0.
        Return Trim(OrdenProd("LOTE").ToString) = sLote AndAlso
               Trim(OrdenProd("SERIEDOC").ToString) = sSerieDoc AndAlso
               Val(Mid(Trim(OrdenProd("FOLIO").ToString), 2)) = iFolio
    End Function

    ''' <summary>
    ''' Exceptions from SeleccionaReg are shown to the user rather than left to reach the form.
    ''' </summary>
    Private Sub grdPartidas_Click(sender As Object, e As EventArgs) Handles grdPartidas.Click
        Try
            SeleccionaReg()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
