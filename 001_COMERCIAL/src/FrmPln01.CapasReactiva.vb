' Runs several panels of a production-planning form: a layer allocation panel, a reactivation
' panel, a concept picker and the click on a line item. The allocation panel writes
' "code=quantity" pairs into the selected explosion row (iRenglonRes), but only when they add up
' exactly to its reserved amount. The reactivation panel lists finished top-level planning rows
' and, for each one the user selects, returns its tracking state to 20, zeroes a cost or amount
' field and deletes its planning rows. Every SQL text is chosen by OdbConnection.sTipoSistema.
' Each panel's close path turns the same set of grids, panels and buttons back on.
Imports System.ServiceModel
Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepts the layer allocation. Rows with a code add their dgvCantVint to Total, and rows
    ''' without a code are reset to "0.00". Nothing is saved unless Total equals the reserved value
    ''' exactly. For example, a reserved 10 with quantities 4 and 6 on codes A and B stores
    ''' "A=4,B=6".
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Dim Total As Double
            For X As Integer = 0 To dgvCapas.Rows.Count - 1
                If dgvCapas.Item("dgvCodigo", X).Value <> "" Then
                    Total += dgvCapas.Item("dgvCantVint", X).Value
                Else
                    dgvCapas.Item("dgvCantVint", X).Value = "0.00"
                End If
            Next

            ' Both the over-reservation and under-reservation messages leave the panel open so the
            ' user can correct the quantities.
            If grdExplosion.Item("GrdReservado", iRenglonRes).Value < Total Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Las cantidades seleccionadas son mayores a lo reservado", 3)
            ElseIf grdExplosion.Item("GrdReservado", iRenglonRes).Value > Total Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Las cantidades selecionadas son menores a lo reservado", 3)
            Else
                Dim cad As String = Nothing
                For X As Integer = 0 To dgvCapas.Rows.Count - 1
                    ' Only positive quantities go into the list. If none are positive, cad stays
                    ' Nothing, Substring raises, and the Catch shows the message instead of
                    ' saving.
                    If dgvCapas.Item("dgvCantVint", X).Value > 0 Then
                        cad += dgvCapas.Item("dgvCodigo", X).Value & "=" & dgvCapas.Item("dgvCantVint", X).Value & ","
                    End If
                Next
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 3)
                ' Drops the trailing comma that the loop leaves after the last pair.
                cad = cad.Substring(0, cad.Length - 1)
                grdExplosion.Item("cLoteRes", iRenglonRes).Value = cad
                cargarRecalcularExplosion()
                pnlMovCapas.Visible = False


                grdFolios.Enabled = True
                Panel5.Enabled = True
                grdPartidas.Enabled = True
                grdExplosion.Enabled = True
                CboMotivoS.Enabled = True
                cmdSuspender.Enabled = True
                Panel6.Enabled = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Cancelling puts back the reserved value kept in GrdReservadoKg. It is formatted with two
        ' decimals, no leading zero and digit grouping, so 1234.5 becomes "1,234.50" and 0.5
        ' becomes ".50" under a culture using those separators.
        grdExplosion.Item(GrdReservado.Index, iRenglonRes).Value = FormatNumber(GrdReservadoKg, 2, TriState.False, TriState.False, TriState.True)
        pnlMovCapas.Visible = False


        grdFolios.Enabled = True
        Panel5.Enabled = True
        grdPartidas.Enabled = True
        grdExplosion.Enabled = True
        CboMotivoS.Enabled = True
        cmdSuspender.Enabled = True
        Panel6.Enabled = True


    End Sub

    Private Sub grdExplosion_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellContentClick

    End Sub

    ''' <summary>
    ''' Fills the reactivation list. Each row's key is orden+folio+"-&gt;"+tipodoc, with
    ''' "_"+seriedoc appended when a series exists. Only top-level rows (padre='0') qualify, and
    ''' only when their salida_act equals the sum of their children's salida_act. The first two
    ''' queries accept tracking states 21 and 22, while the last accepts only 21.
    ''' </summary>
    Private Sub tstReactiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstReactiva.Click
        Try
            dgvReactiva.Rows.Clear()


            Dim DtsReactiva As DataTable
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                DtsReactiva = ICLSDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END,CCODIGOPRODUCTO,CNOMBREPRODUCTO,cfolio,planea_produccion.tipodoc,orden,codigo,seriedoc,partida,cidmovim01", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and seguimiento.tipodoc=planea_produccion.tipodoc and seguimiento.serie=planea_produccion.seriedoc and cast(SUBSTRING(planea_produccion.folio,2,LEN(planea_produccion.folio)) as int)=seguimiento.PARTIDA) inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where padre='0' and (seguimiento.estado=21 or seguimiento.estado=22) and salida_act = (select sum(salida_act) from planea_produccion pp where pp.padre=planea_produccion.codigo and pp.orden=planea_produccion.orden and planea_produccion.tipodoc=pp.tipodoc and planea_produccion.seriedoc=pp.seriedoc)", 0).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "AdminPAQ" Then
                DtsReactiva = ICLSDevuelveDts.DevuelveDTS("IIF(seriedoc='',rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc)),rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc))),Ccodigop01,MGW10005.Cnombrep01,cfolio,planea_produccion.tipodoc,orden,codigo,seriedoc,partida,cidmovim01", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and seguimiento.tipodoc=planea_produccion.tipodoc and seguimiento.serie=planea_produccion.seriedoc AND VAL(SUBSTR(planea_produccion.folio,2))=seguimiento.partida) inner join MGW10005 on planea_produccion.idprodu01=MGW10005.Cidprodu01", "where padre='0' and (seguimiento.estado=21 or seguimiento.estado=22) and salida_act = (select sum(salida_act) from planea_produccion pp where pp.padre=planea_produccion.codigo and pp.orden=planea_produccion.orden and planea_produccion.tipodoc=pp.tipodoc and planea_produccion.seriedoc=pp.seriedoc)", 15).Tables(0)
            Else
                DtsReactiva = ICLSDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END,ProductKey,ProductName,cfolio,planea_produccion.tipodoc,orden,codigo,seriedoc", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and seguimiento.tipodoc=planea_produccion.tipodoc and seguimiento.serie=planea_produccion.seriedoc) inner join orgProduct on planea_produccion.idprodu01=orgProduct.ProductID", "where padre='0' and seguimiento.estado=21 and salida_act = (select sum(salida_act) from planea_produccion pp where pp.padre=planea_produccion.codigo and pp.orden=planea_produccion.orden)", 3).Tables(0)
            End If
            For x As Integer = 0 To DtsReactiva.Rows.Count - 1
                ' Column positions follow the first two queries: 0 is the key, 1 and 2 are the
                ' product code and name, then folio, type, series (7), partida (8) and movement id
                ' (9). Every added row gets the constant 1 in the fourth column.
                dgvReactiva.Rows.Add(DtsReactiva(x)(0), DtsReactiva(x)(1), DtsReactiva(x)(2), 1, DtsReactiva(x)(3), DtsReactiva(x)(4), DtsReactiva(x)(7), DtsReactiva(x)(8), DtsReactiva(x)(9))
            Next

            pnlReactiva.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        pnlReactiva.Visible = False


        grdFolios.Enabled = True
        Panel5.Enabled = True
        grdPartidas.Enabled = True
        grdExplosion.Enabled = True
        CboMotivoS.Enabled = True
        cmdSuspender.Enabled = True
        Panel6.Enabled = True


    End Sub

    ''' <summary>
    ''' Commits a checkbox edit as soon as it is clicked. Without this, the value read at cSeleccion
    ''' keeps its old state until the cell loses focus.
    ''' </summary>
    Private Sub dgvReactiva_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvReactiva.CurrentCellDirtyStateChanged
        If dgvReactiva.IsCurrentCellDirty Then
            dgvReactiva.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Opens the concept search for document type 2. When configuration ident 68 is on, the allowed
    ''' codes come from the current user's tblconceptostk entry. Otherwise every concept code of
    ''' document type 2 is joined into a comma list.
    ''' </summary>
    Private Sub btnProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProd.Click
        Dim Dts As DataTable

        Dim Cad As String
        If ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "S").Trim Then

            Cad = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=" & FrmPrincipal.Susuario & " and ctipodoc=1001", "S").Trim
        Else


            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Dts = ICLSDevuelveDts.DevuelveDTS("ccodigoc01", "mgw10006", "WHERE ciddocum01=2", 0).Tables(0)
            Else
                Dts = ICLSDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO", "admconceptos", "where CIDDOCUMENTODE=2", 0).Tables(0)
            End If
            Cad = Nothing
            For I As Integer = 0 To Dts.Rows.Count - 1
                Cad = Cad & Dts(I)(0).ToString.Trim & ","
            Next
            ' Cuts the list at its last comma, removing the trailing separator added by the loop.
            Cad = Cad.Substring(0, Cad.LastIndexOf(","))

        End If
        ' The literal "NULL" means no concept list. With the per-user check on, the handler stops
        ' with a message; otherwise Cad becomes "0" and is used as the filter text.
        If Cad = "NULL" Then
            If ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "S").Trim Then
                MessageBox.Show("No hay concepto configurado para este usuario" & Chr(13) & "Favor de ir a Configuración/ Configuración general/ Permisos por conceptos y seleccionar el usuario para darle los permisos necesarios...")
                Exit Sub
            Else
                Cad = "0"
            End If
        Else
            ' Doubles quotes and turns each comma into "','", so "A,B" becomes "Ccodigoc01 in
            ' ('A','B')".
            Cad = Cad.Replace("'", "''").Replace(",", "','")
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Cad = "Ccodigoc01 in ('" & Cad & "')"
            Else
                Cad = "CCODIGOCONCEPTO in ('" & Cad & "')"
            End If
        End If


        ' The search reads its columns, table and condition from these shared OdbConnection
        ' fields. The condition is left ending in "and ".
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "ccodigoc01"
            OdbConnection.GCampo2 = "cnombrec01"
            OdbConnection.GCampo3 = "cidconce01"
            OdbConnection.Gtabla = "mgw10006"
            OdbConnection.GCondicion = "WHERE " & Cad & " and ciddocum01=2 and "
        Else
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCondicion = "where " & Cad & " and CIDDOCUMENTODE=2 and "
        End If

        ' The chosen code, description and id are read from FrmGen002_Busquedas only after BuscaF3
        ' returns.
        ICLSConfiguraControl.BuscaF3(txtCodConcep, 0, 0, Nothing)
        txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        sIdConcep = FrmGen002_Busquedas.Gidentificador


        ' The background reload starts only when a concept was actually chosen.
        If txtCodConcep.Text <> "" Then
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Reactivates every row whose cSeleccion equals 1. Its tracking line goes back to state 20
    ''' with EXPLO=0, and a movement field is zeroed. Then every planning row whose computed key
    ''' matches the grid key is deleted. Afterwards the panel closes, the controls are turned back
    ''' on and the background worker runs.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try


            For X As Integer = 0 To dgvReactiva.Rows.Count - 1
                If dgvReactiva.Item("cSeleccion", X).Value = 1 Then

                    ' Numeric parts pass through ValorNumerico and text parts get their quotes
                    ' doubled. Appending "" turns an empty cell into an empty string before
                    ' Replace.
                    IClsManttoTablas.operacion("Update seguimiento set estado=20,EXPLO=0 where cfolio=" & ValorNumerico(dgvReactiva.Item("cFolio", X).Value) & " and tipodoc='" & Replace(dgvReactiva.Item("cTipo", X).Value & "", "'", "''") & "' and serie='" & Replace(dgvReactiva.Item("cSerieDoc", X).Value & "", "'", "''") & "' and partida=" & ValorNumerico(dgvReactiva.Item("cPartida", X).Value))
                    ' Type "P" zeroes the extra amount on the source movement, in the table of the
                    ' active system. Any other type zeroes costo in transacciomovi.
                    If dgvReactiva.Item("cTipo", X).Value = "P" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            IClsManttoTablas.operacion("update mgw10010 set cimporte01=0 WHERE cidmovim01=" & ValorNumerico(dgvReactiva.Item("cIdMovim", X).Value))
                        Else
                            IClsManttoTablas.operacion("update admMovimientos set CIMPORTEEXTRA1=0 WHERE CIDMOVIMIENTO=" & ValorNumerico(dgvReactiva.Item("cIdMovim", X).Value))
                        End If
                    Else
                        IClsManttoTablas.operacion("update transacciomovi set costo=0 WHERE idmovi=" & ValorNumerico(dgvReactiva.Item("cIdMovim", X).Value))
                    End If


                    ' The delete rebuilds the same key expression as the listing query, so it
                    ' matches the trimmed value shown in the grid.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion("delete from planea_produccion WHERE IIF(seriedoc='',rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc)),rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))='" & dgvReactiva.Item("DataGridViewTextBoxColumn64", X).Value.ToString.Trim.Replace("'", "''") & "'")
                    Else
                        IClsManttoTablas.operacion("delete from planea_produccion where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE rtrim(ltrim(STR(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END = '" & dgvReactiva.Item("DataGridViewTextBoxColumn64", X).Value.ToString.Trim.Replace("'", "''") & "'")
                    End If
                End If
            Next


            pnlReactiva.Visible = False


            grdFolios.Enabled = True
            Panel5.Enabled = True
            grdPartidas.Enabled = True
            grdExplosion.Enabled = True
            CboMotivoS.Enabled = True
            cmdSuspender.Enabled = True
            Panel6.Enabled = True

            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Validates a value before it is concatenated into SQL. The value is converted with the
    ''' invariant culture and trimmed. It must parse with only an optional leading sign and a
    ''' decimal point, so " 12.5 " returns "12.5", while "1,000", "1e3" and an empty cell raise
    ''' FormatException. The trimmed text is returned, not the parsed number.
    ''' </summary>
    Private Shared Function ValorNumerico(ByVal valor As Object) As String
        Dim texto As String = Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture).Trim()
        Dim numero As Decimal
        If Not Decimal.TryParse(texto, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, numero) Then
            Throw New FormatException("Valor numérico no válido: " & texto)
        End If
        Return texto
    End Function

    Private Sub grdExplosion_ColumnHeadersBorderStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdExplosion.ColumnHeadersBorderStyleChanged

    End Sub

    ''' <summary>
    ''' Loads the state of the clicked line item. FOLIO is the text before the first "-" of grdfolio
    ''' and pedido is the text after "&gt;", so "125-X-&gt;P" gives "125" and "P". A folio without
    ''' "-" makes Mid fail, because IndexOf returns -1.
    ''' </summary>
    Private Sub grdPartidas_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPartidas.CellClick

        Dim FOLIO As String = grdFolios.CurrentRow.Cells("grdfolio").Value

        FOLIO = Mid(FOLIO, 1, FOLIO.IndexOf("-"))
        Dim pedido As String = grdFolios.CurrentRow.Cells("grdfolio").Value.ToString.Trim
        Dim serie As String = grdFolios.CurrentRow.Cells("cSerie").Value
        pedido = pedido.Substring(pedido.IndexOf(">") + 1)

        Dim Partida As String = grdPartidas.CurrentRow.Cells(0).Value
        ' Takes the text starting two characters past where the configured marker (ctipodoc=1000,
        ' ident=3) is found. CInt then strips leading zeros or raises if the rest is not numeric.
        Partida = Partida.Substring(Partida.IndexOf(ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ctipodoc=1000 and ident=3", "S").Trim) + 2)
        Partida = CInt(Partida)

        Dim ObserPart As String = grdPartidas.CurrentRow.Cells("COBSERVA01").Value
        txtObservaciones.Text = ObserPart

        Dim DtsEstado As DataTable


        ' Joins tracking to the state catalogue (ctipodoc=0) to get the state name and id for this
        ' folio, type, series and partida.
        DtsEstado = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", _
        "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", _
        " where S.cFolio=" & ValorNumerico(FOLIO) & " and ctipodoc=" & 0 & " and tipodoc='" & pedido.Replace("'", "''") & "' and serie='" & Replace(serie, "'", "''") & "' and partida=" & ValorNumerico(Partida), 1).Tables(0)


        ' When no tracking row exists, lblEstadoM and IestadoPedido keep the previous item's
        ' values, and the check below uses them.
        If DtsEstado.Rows.Count >= 1 Then
            lblEstadoM.Text = Trim(DtsEstado.Rows(0)("Clave"))
            IestadoPedido = DtsEstado.Rows(0)("Ident")
        End If
        ' Only state 20 clears the message; any other state shows the out-of-area warning.
        If IestadoPedido = 20 Then
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 3)
        Else
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 3)
        End If

    End Sub
End Class
End Namespace
