' Closes and reopens production orders in planea_produccion by setting their bcierrecos flag.
' Orders are shown as a folio text built from orden, folio, tipodoc and, when present, seriedoc.
' terminar turns a folio range, a date range or a free list of those texts into a WHERE clause. It
' then sets bcierrecos to 1 on each matching row and refills the lists through llenarFiltros.
' cerrar wraps terminar and compares the open-order combo before and after; with rdbReal checked
' it also reprices the closed orders' cost lines. btnActivar fills the reopen combos with closed
' orders.
Namespace COMERCIAL
Partial Public Class frmCos09
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        cerrar()
    End Sub

    ''' <summary>
    ''' Shows the reopen panel and locks the menu and the process group; Button1 unlocks them once
    ''' the reopen is done.
    ''' </summary>
    Private Sub btnActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivar.Click
        Try
            pnlAbrir.Visible = True
            pnlMenu.Enabled = False
            grbproceso.Enabled = False
            Dim coincidir As String
            Dim recibetb As DataTable

            ' The values .T. and 1 select closed orders (bcierrecos true), the opposite of the
            ' filter that llenarFiltros uses for open ones.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                coincidir = ".T."
            Else
                coincidir = "1"
            End If

            cmbAbrir1.Items.Clear()
            cmbAbrir2.Items.Clear()

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The folio text is built the same way as in llenarFiltros, so Button1 can match
                ' it back to rows. Rows here are sorted by orden.
                recibetb = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND padre='0' and bcierrecos=" & coincidir & " order by orden", CInt(eTipoBase.Comercial)).Tables(0)
            Else
                recibetb = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND padre='0' and bcierrecos=" & coincidir & " order by orden", CInt(eTipoBase.Comercial)).Tables(0)
            End If

            ' Both combos get the same list in the same order, because Button1 reads cmbAbrir1's
            ' items from positions counted on cmbAbrir2.
            If recibetb.Rows.Count > 0 Then
                For i As Integer = 0 To recibetb.Rows.Count - 1
                    cmbAbrir1.Items.Add(recibetb(i)(0).ToString().Trim())
                    cmbAbrir2.Items.Add(recibetb(i)(0).ToString().Trim())
                Next
                cmbAbrir1.Text = recibetb(0)(0).ToString().Trim()
                cmbAbrir2.Text = recibetb(0)(0).ToString().Trim()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the chosen orders with a recost. terminar closes them and lists the open orders
    ''' again, so the orders that left the list are the ones closed. With "Actual" (rdbReal) the
    ''' cost lines of those orders (tblmovcostos) take the latest cost of their product; with "Por
    ''' movimiento" they keep the cost of their movements.
    ''' </summary>
    Private Sub cerrar()
        ' Holds the open folios before terminar runs. For example, if A, B and C are open before
        ' and only C after, the list ends as A and B.
        Dim lstAbiertas As New List(Of String)
        For Each oFolio As Object In cmbFolioInicio.Items
            lstAbiertas.Add(oFolio.ToString.Trim)
        Next
        ' If terminar fails or stops early, the combo is not refilled, so the list empties and no
        ' repricing happens.
        terminar()
        For Each oFolio As Object In cmbFolioInicio.Items
            lstAbiertas.Remove(oFolio.ToString.Trim)
        Next
        ' Repricing needs both rdbReal checked and at least one order that was closed now.
        If rdbReal.Checked = False Or lstAbiertas.Count = 0 Then Exit Sub
        Try
            ' The update goes through the SqlClient second connection, whichever sTipoSistema is
            ' set.
            OdbConnection.SQLConnection2 = OdbConnection.getConnectionSQL2
            If OdbConnection.SQLConnection2.State = ConnectionState.Closed Then
                OdbConnection.SQLConnection2.Open()
            End If
            For Each sOrdProd As String In lstAbiertas
                ' Each cost line of the order takes the newest historic cost (latest CFECHACOSTOH)
                ' of its product in almacen 0. The EXISTS condition leaves lines whose product has
                ' no history untouched, instead of setting costo to NULL.
                Dim SQLComm As New SqlClient.SqlCommand("UPDATE tblmovcostos SET costo=(SELECT TOP 1 H.CCOSTOH FROM admCostosHistoricos H WHERE H.CIDPRODUCTO=tblmovcostos.idprodu01 AND H.CIDALMACEN=0 ORDER BY H.CFECHACOSTOH DESC) " &
                                                        "WHERE ordprod=@ordprod AND EXISTS(SELECT 1 FROM admCostosHistoricos H WHERE H.CIDPRODUCTO=tblmovcostos.idprodu01 AND H.CIDALMACEN=0)", OdbConnection.SQLConnection2)
                ' The parameter is bound to the folio text exactly as it appears in the combo.
                SQLComm.Parameters.AddWithValue("@ordprod", sOrdProd)
                SQLComm.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The connection is closed even when an update fails. Orders updated before the
            ' failure keep their new cost.
            OdbConnection.SQLConnection2.Close()
        End Try
    End Sub

    Private Sub btnTerminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminar.Click
        terminar()
    End Sub

    Private Sub terminar()
        Try
            Dim filtro As String = Nothing
            Dim llavePrincipalInicio As String
            Dim llavePrincipalFin As String
            Dim dtsRecibido As DataTable
            Dim valores As New List(Of Object)
            '********************************
            'por FOLIO
            '********************************
            If rdbFolio.Checked = True Then
                '###################################
                'MOSTRAR SELECCIONADOS
                '###################################
                pnlProceso.Visible = True
                '###################################
                'EL FILTRO
                '###################################
                Dim adicional As String
                ' Only the start folio decides whether seriedoc is added. The same choice is then
                ' used for the end folio in the range lookups.
                If cmbFolioInicio.Text.Contains("_") = True Then
                    adicional = "+'_'+seriedoc"
                Else
                    adicional = ""
                End If
                'PARTICULAR
                If cmbFolioInicio.Text.Trim = cmbFolioFin.Text.Trim Then
                    '-----SABER SI ES ADMIN PAQ---
                    If OdbConnection.sTipo = "AdminPAQ" Then
                        filtro = "WHERE seccion=1 AND padre='0' and alltrim(str(orden)+folio+'->'+tipodoc" + adicional + ")=?"
                    Else
                        filtro = "WHERE seccion=1 AND padre='0' and ltrim(rtrim(str(orden)+folio))+'->'+LTRIM(RTRIM(tipodoc" + adicional + "))=?"
                    End If
                    ' The value fills the single ? placeholder of the filter.
                    valores.Add(cmbFolioInicio.Text)
                    '----------------------------
                Else
                    'YA CON LOS DATOS REGRESO SU ID
                    'AQUI SE CARGA EL RANGO
                    Dim coincidir As String = "0"
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        coincidir = ".T."
                    End If
                    ' Both folios become ident values of open orders. The filter then covers every
                    ' section-1, padre '0' row between them; for example, idents 12 and 15 give
                    ' ident>=12 and ident<=15.
                    llavePrincipalInicio = ConsultaParametros.Valor("SELECT ident FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc" + adicional + "))=? AND padre='0' and bcierrecos=" + coincidir, "NULL", cmbFolioInicio.Text.Trim())
                    llavePrincipalFin = ConsultaParametros.Valor("SELECT ident FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc" + adicional + "))=? AND padre='0' and bcierrecos=" + coincidir, "NULL", cmbFolioFin.Text.Trim())
                    '------
                    '--------CARGAR------
                    filtro = "WHERE seccion=1 AND padre='0' and ident>=" + llavePrincipalInicio + " and ident<=" + llavePrincipalFin
                    '#############
                End If
                '####################
                'por FECHA
                '####################
            ElseIf rdbFecha.Checked = True Then
                pnlProceso.Visible = True
                Dim fechai, fechaf As Date
                ' Going through short-date text and back to Date drops the time of day, so the
                ' range compares whole days.
                fechai = FormatDateTime(dtpFechaI.Value, DateFormat.ShortDate)
                fechaf = FormatDateTime(dtpFechaF.Value, DateFormat.ShortDate)
                '----------idsistema--------
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' AdminPAQ takes a braced ^ date literal. The other back end gets a quoted
                    ' yyyyMMdd string, which SQL Server reads the same under any language setting.
                    filtro = "WHERE seccion=1 AND padre='0' and cfechaex01>=" + fechai.ToString("{^yyyy/MM/dd}") + " and cfechaex01<=" + fechaf.ToString("{^yyyy/MM/dd}")
                Else
                    filtro = "WHERE seccion=1 AND padre='0' and cfechaex01>='" + fechai.ToString("yyyyMMdd") + "' and cfechaex01<='" + fechaf.ToString("yyyyMMdd") + "'"
                End If
                '---------------------------
                '################
            ElseIf rdbLibre.Checked = True Then
                '---------------EN LIBRE------------

                If lsbDestino.Items.Count = 0 Then
                    ' With nothing chosen, the controls are restored and no order is closed.
                    MsgBox("Selecciona al menos 1 elemento")
                    pnlProceso.Visible = False
                    pnlMenu.Enabled = True
                    grbproceso.Enabled = True
                    Exit Sub
                End If

                For i As Integer = 0 To lsbDestino.Items.Count - 1
                    Dim adicional As String
                    If lsbDestino.Items(i).ToString.Contains("_") = True Then
                        adicional = "+'_'+seriedoc"
                    Else
                        adicional = ""
                    End If
                    ' Each chosen folio adds one "=? OR " term and one value, so placeholders and
                    ' values stay in step. For example, two folios give "expr=? OR expr=? OR "
                    ' before the cut.
                    filtro = filtro + "RTRIM(LTRIM(str(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc" & adicional & "))=? OR "
                    valores.Add(lsbDestino.Items(i))
                Next
                ' Removes the final " OR ", which is four characters.
                filtro = filtro.Substring(0, filtro.Length - 4)
                filtro = "WHERE seccion=1 AND padre='0' and (" & filtro & ")"
                '-----------------------------------------
            End If
            '#######################################

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Dim stocar As String = "orden,folio,tipodoc,idprodu01,seriedoc"
                Dim debase As String = "planea_produccion"
                Dim stotal As String = stocar + debase + filtro
                ' On AdminPAQ only, if the column list, table name and filter together pass 4000
                ' characters, the close stops before any update.
                If stotal.Length > 4000 Then
                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino", CType(MsgBoxResult.Ok + MsgBoxResult.Retry, MsgBoxStyle), Nothing)
                    'regresar a la ventana de proceso
                    Exit Sub
                End If
                dtsRecibido = ConsultaParametros.Consulta("SELECT " + stocar + " From " + debase + " " + filtro, valores.ToArray)
            Else
                dtsRecibido = ConsultaParametros.Consulta("SELECT orden,folio,tipodoc,idprodu01,seriedoc From planea_produccion " + filtro, valores.ToArray)
            End If



            'pero cuanda un elemento se cerro ya no puede volver a reabrirse, su estatus cambio
            'no se podra regresar
            For i As Integer = 0 To dtsRecibido.Rows.Count - 1
                ' Each row read is closed by its orden, folio, tipodoc and seriedoc, with one
                ' update per row.
                ConsultaParametros.Ejecuta("update planea_produccion set bcierrecos=1 where orden=? and folio=? and tipodoc=? and seriedoc=?", dtsRecibido(i)(0), dtsRecibido(i)(1).ToString.Trim, dtsRecibido(i)(2).ToString.Trim, dtsRecibido(i)(4).ToString)
            Next

            MsgBox("El proceso término de forma satisfactoria", MsgBoxStyle.Information, Nothing)

            ' The refill drops the orders that were just closed from the lists, which is the
            ' change that cerrar's before-and-after comparison depends on.
            llenarFiltros()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
End Namespace
