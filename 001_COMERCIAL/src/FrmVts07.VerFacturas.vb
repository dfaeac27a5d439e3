' Lets the user look up an existing sales document and show its header, lines and currency, and
' fills the lists of orders or shipments waiting to be invoiced. Each database read is written
' twice: a legacy branch that reads the mgw tables and a branch that reads the adm tables, picked
' by comparing OdbConnection.sTipoSistema with a fixed string. The adm queries alias their columns
' to the legacy names, so the code that fills the grids reads one set of column names. State
' passes between handlers through form fields such as tipoFactura, idMoneda, idcliente and
' fechaFac, and through the shared OdbConnection settings.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Math

Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits Form

    ''' <summary>
    ''' Runs a document search filtered by the selected concept, then loads the chosen document into
    ''' the form. The toolbar buttons are disabled at the start and turned back on only when the
    ''' search returns nothing. Any error, such as a non-numeric identifier, goes to the Catch and
    ''' is shown as a message box.
    ''' </summary>
    Private Sub tstCancelar_Click(sender As Object, e As EventArgs) Handles tsbVer.Click
        Try

            IClsLlenaControl.Mensaje(LblInfo, PictureBox2)
            tsbFactura.Enabled = False
            tsbPedido.Enabled = False

            Dim Tabla As DataTable
            Dim idConcepto As String

            ' Only this exact system type reads the concept id from admConceptos; every other
            ' value, including the one tested further down, reads Mgw10006. Single quotes in the
            ' concept name are doubled so the literal stays closed.
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                idConcepto = IClsDevuelveDts.DevuelveValor("CIDCONCEPTODOCUMENTO",
                                                         "admConceptos",
                                                         "WHERE CNOMBRECONCEPTO ='" & cmbTipo.Text.Replace("'", "''") & "'",
                                                         "S")

            Else
                idConcepto = IClsDevuelveDts.DevuelveValor("cidconce01", "Mgw10006", "WHERE Cnombrec01 ='" & cmbTipo.Text.Replace("'", "''") & "'", "S")
            End If

            Panel11.Visible = True
            ' The search fields, table and condition are placed on OdbConnection just before
            ' BuscaF3 runs. The condition ends with AND, so it is not a complete WHERE clause by
            ' itself.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "STR(cfolio)"
                OdbConnection.GCampo2 = "crazonso01"
                OdbConnection.GCampo3 = "Ciddocum01"
                OdbConnection.Gtabla = "mgw10008"
                OdbConnection.GCondicion = "WHERE ciddocum02=" & opc & " AND Ccancelado=0 AND CidConce01=" & cmbTipo.SelectedValue & " AND "

            Else

                OdbConnection.GCampo1 = "STR(cfolio)"
                OdbConnection.GCampo2 = "CRAZONSOCIAL"
                OdbConnection.GCampo3 = "CIDDOCUMENTO"
                OdbConnection.Gtabla = "admDocumentos"
                OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE=" & opc & " AND Ccancelado=0 AND CIDCONCEPTODOCUMENTO=" & cmbTipo.SelectedValue & " AND "

            End If

            IClsConfiguraControl.BuscaF3(TXT1, 0, 0)
            ' An empty identifier after the search means nothing was picked, which takes the Else
            ' branch that hides Panel3 again.
            TXT1.Text = FrmGen002_Busquedas.Gidentificador
            Panel11.Visible = False
            Panel3.Visible = True
            chkGli.Checked = True


            If TXT1.Text <> "" Then


                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' Joins the document to its movements and products, giving one row per
                    ' movement with the document columns repeated on each row. CLng throws if the
                    ' identifier is not numeric.
                    Tabla = IClsDevuelveDts.DevuelveDTS("M8.Cfolio,M8.Cidclien01,M8.Crazonso01,M8.Crfc,M8.Cneto,M8.Cimpuesto1,M8.Ctotal,M8.Ctotalun01," &
                                                        "M5.Ccodigop01," & "M5.Cnombrep01," & "M10.Cunidades," & "M10.Cprecio," & "M10.Cneto," & "M8.Cfecha," &
                                                        "M5.Cidprodu01," & "M10.Cidmovim01," & "M8.CidMoneda," & "M8.Cseriedo01",
                                          "mgw10008 as M8 " &
                                          "INNER JOIN mgw10010 as M10 ON M8.ciddocum01=M10.ciddocum01 " &
                                          "INNER JOIN mgw10005 as M5 ON M10.CidProdu01=M5.CidProdu01",
                                          "WHERE M8.Ciddocum01=" & CLng(TXT1.Text)).Tables(0)

                Else
                    Tabla = IClsDevuelveDts.DevuelveDTS("M8.Cfolio,M8.CIDCLIENTEPROVEEDOR as Cidclien01,M8.CRAZONSOCIAL as Crazonso01,M8.Crfc,M8.Cneto,M8.Cimpuesto1,M8.Ctotal,M8.CTOTALUNIDADES as Ctotalun01," &
                                                        "M5.CCODIGOPRODUCTO as Ccodigop01," & "M5.CNOMBREPRODUCTO as Cnombrep01," & "M10.Cunidades," & "M10.Cprecio," & "M10.Cneto," & "M8.Cfecha," &
                                                        "M5.CIDPRODUCTO as Cidprodu01," & "M10.CIDMOVIMIENTO as Cidmovim01," & "M8.CidMoneda," & "M8.CSERIEDOCUMENTO as Cseriedo01",
                                          "admDocumentos M8 " &
                                          "INNER JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO " &
                                          "INNER JOIN admProductos as M5 ON M10.CIDPRODUCTO=M5.CIDPRODUCTO",
                                          "WHERE M8.CIDDOCUMENTO=" & CLng(TXT1.Text)).Tables(0)

                End If

                ' The header fields come from row 0 because every row carries the same document
                ' values. A document with no movements returns no rows from the inner joins, so
                ' Tabla(0) throws.
                Dt1.DataSource = Tabla
                lblFolio.Text = Tabla(0)("Cfolio").ToString
                lblSerie.Text = Tabla(0)("Cseriedo01").ToString
                txtCli.Text = Tabla(0)("Crazonso01").ToString
                txtrfc.Text = Tabla(0)("Crfc").ToString
                ' The arguments after decPrecio set leading digit, parentheses for negatives and
                ' digit grouping. For example, 1234.5 with decPrecio = 2 and grouping on shows as
                ' 1,234.50 under a comma-grouping culture.
                txtSub.Text = FormatNumber(Tabla(0)("Cneto").ToString, decPrecio, TriState.UseDefault, TriState.True, TriState.True)
                txtIva.Text = FormatNumber(Tabla(0)("Cimpuesto1").ToString, decPrecio, TriState.UseDefault, TriState.False, TriState.True)
                txtTotal.Text = FormatNumber(Tabla(0)("Ctotal").ToString, decPrecio, TriState.False, TriState.UseDefault, TriState.UseDefault)

                ' Kept in form-level fields, so these values stay available after this handler
                ' ends.
                idcliente = Tabla(0)("Cidclien01").ToString
                fechaFac = Tabla(0)("Cfecha").ToString


                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' The currency's description and plural name are looked up separately, keyed
                    ' by the CidMoneda of row 0.
                    moneda = Trim(IClsDevuelveDts.DevuelveValor("Cdescrip01", "mgw10034", "WHERE Cidmoneda=" & Tabla(0)("CidMoneda").ToString, "S"))
                    monedaDescrip = Trim(IClsDevuelveDts.DevuelveValor("Cplural", "mgw10034", "WHERE Cidmoneda=" & Tabla(0)("CidMoneda").ToString, "S"))

                Else
                    moneda = Trim(IClsDevuelveDts.DevuelveValor("CDESCRIPCIONPROTEGIDA", "admMonedas", "WHERE Cidmoneda=" & Tabla(0)("CidMoneda").ToString, "S"))
                    monedaDescrip = Trim(IClsDevuelveDts.DevuelveValor("Cplural", "admMonedas", "WHERE Cidmoneda=" & Tabla(0)("CidMoneda").ToString, "S"))
                End If


                ' The grid is cleared first, so each Rows.Add lands at index i. The counter column
                ' is 1-based: row 0 shows 1.
                dgvDocumento.Rows.Clear()
                For i As Integer = 0 To Tabla.Rows.Count - 1
                    dgvDocumento.Rows.Add()
                    dgvDocumento(colCont.Index, i).Value = i + 1
                    dgvDocumento(colCodigo.Index, i).Value = Trim(Tabla(i)("Ccodigop01").ToString)
                    dgvDocumento(descrip.Index, i).Value = Trim(Tabla(i)("Cnombrep01").ToString)

                    dgvDocumento(colKilos.Index, i).Value = FormatNumber(Trim(Tabla(i)("Cunidades").ToString), decCantidad, TriState.UseDefault, TriState.UseDefault, TriState.True)
                    dgvDocumento(colPin.Index, i).Value = FormatNumber(Trim(Tabla(i)("Cprecio").ToString), decPrecio, TriState.True, TriState.True, TriState.True)
                    ' Both the document and the movement tables supply a Cneto column. A data
                    ' adapter fill names the second one Cneto1, so this reads the line's net
                    ' amount, while the subtotal above uses the document's Cneto.
                    dgvDocumento(colTotal.Index, i).Value = FormatNumber(Trim(Tabla(i)("Cneto1").ToString), decPrecio, TriState.True, TriState.True, TriState.True)


                    ' The movement id and product id are stored in grid cells next to the visible
                    ' line data.
                    dgvDocumento(colAgente.Index, i).Value = Trim(Tabla(i)("Cidmovim01").ToString)
                    dgvDocumento(Column6.Index, i).Value = Trim(Tabla(i)("Cidprodu01").ToString)
                Next
                ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                ' loading a document does not start the background worker.
                cmbMonedas.SelectedValue = CInt(Tabla(0)("CidMoneda").ToString)
                azx.Text = "Consulta de Facturas"

                ' Switches the action panel to view mode, relabelling and re-imaging its buttons
                ' as print, cancel and exit.
                btnSig.Visible = True
                Label7.Visible = True
                Label8.Visible = True
                Label11.Visible = True
                PictureBox4.Image = My.Resources.Can_Pedido
                Button2.Image = My.Resources.Can_Pedido
                PictureBox1.Image = My.Resources.print2
                btnSig.Image = My.Resources.print2
                btnAtras.Image = My.Resources.salir
                Label7.Text = "Imprimir"
                Label5.Text = "Cancelar"
                Label6.Text = "Salir"
            Else
                Panel3.Visible = False
                tsbFactura.Enabled = True
                tsbPedido.Enabled = True

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbMonedas_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMonedas.SelectionChangeCommitted
        Try

            ' The chosen currency is saved in the form field before the worker starts, and the
            ' form is locked while it runs. RunWorkerAsync throws if the worker is already busy,
            ' and that error is shown by the Catch.
            idMoneda = CInt(cmbMonedas.SelectedValue)
            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... proceso activo", carga)
            IClsLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub chkGli_CheckedChanged(sender As Object, e As EventArgs) Handles chkGli.CheckedChanged

    End Sub

    ''' <summary>
    ''' Click fires only on user clicks and runs after Checked has toggled. Setting Checked = True
    ''' in code, as the document view does, does not refresh these labels.
    ''' </summary>
    Private Sub chkGli_Click(sender As Object, e As EventArgs) Handles chkGli.Click

        If chkGli.Checked Then

            lblGli1.Text = "D. FINAL 2000"
            lblGli2.Text = "REF. IVA 2673/14/PT"
            lblGli3.Text = "VENDEDOR 3BX"

        Else

            lblGli1.Text = "D. FINAL 251"
            lblGli2.Text = "REF. IVA 25737/14/PT"
            lblGli3.Text = "Clav. SOLICITANTE 2931"

        End If

    End Sub

    ''' <summary>
    ''' Lists orders from dtDocumento whose Cnombrer01, trimmed, equals the button's text, one grid
    ''' row per folio.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles tsbPedido.Click
        Try
            azx.Text = "Pedidos para Facturar"
            dgvFacturasP.Rows.Clear()
            dgvFacturasP.Columns("Documento").HeaderText = "Pedidos"
            dgvFacturasP.Columns("Cliente").HeaderText = "Cliente"
            dgvFacturasP.Columns("FechaFac").HeaderText = "Fecha"

            Dim pedidos = From pedido In dtDocumento Where pedido("Cnombrer01").ToString.Trim = tsbPedido.Text _
                Select New With {.folio = pedido("Cfolio"), _
                                 .cliente = pedido.Field(Of Object)("Crazonso01"), _
                                 .fecha = pedido.Field(Of Object)("Cfecha")}

            ' Duplicates are skipped only when they are next to each other: folios 5, 5, 7, 5 give
            ' rows 5, 7, 5. docAnterior starts as Nothing, which VB compares as an empty string,
            ' so a first folio that is empty after trimming is skipped.
            Dim i As Integer = 0
            Dim docAnterior As String = Nothing
            For Each d In pedidos
                If docAnterior <> d.folio.ToString.Trim Then
                    dgvFacturasP.Rows.Add()
                    dgvFacturasP("Pedido", i).Value = d.folio.ToString.Trim
                    dgvFacturasP("Cliente", i).Value = d.cliente.ToString.Trim
                    ' CDate parses the stored date text, and a value that cannot be parsed ends in
                    ' the Catch. column5 starts unticked for every order.
                    dgvFacturasP("FechaFac", i).Value = FormatDateTime(CDate(d.fecha.ToString.Trim), DateFormat.ShortDate)
                    dgvFacturasP("column5", i).Value = False
                    docAnterior = d.folio.ToString.Trim
                    i = i + 1
                Else
                End If
            Next

            tipoFactura = "pedido"
            IClsLlenaControl.Mensaje(LblInfo, PictureBox2)

            ' After the loop, an empty grid means no order matched the button text.
            If dgvFacturasP.RowCount = 0 Then
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "No hay pedidos para facturar", sinInfo)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the series box from the selected concept. The Items.Count guard skips the lookup while
    ''' the combo has no items.
    ''' </summary>
    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        Try
            If cmbTipo.Items.Count > 0 Then

                Dim verFactura As Integer
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The lookup result is a string that is implicitly converted to Integer, so a
                    ' non-numeric value throws and is reported by the Catch.
                    verFactura = IClsDevuelveDts.DevuelveValor("Cverfacele", "mgw10006", "WHERE Cidconce01=" & cmbTipo.SelectedValue, "S").Trim
                Else
                    verFactura = IClsDevuelveDts.DevuelveValor("Cverfacele", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=" & cmbTipo.SelectedValue, "S").Trim
                End If

                ' Values 1 and 3 take the concept's default series; 2 takes the series from the
                ' digital-folio table for the concept. Any other value leaves txtserie unchanged.
                If verFactura = 3 Or verFactura = 1 Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cseriepo01", "mgw10006", "WHERE Cidconce01=" & cmbTipo.SelectedValue, "S").Trim
                    Else
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=" & cmbTipo.SelectedValue, "S").Trim
                    End If

                ElseIf verFactura = 2 Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cserie", "Mgw10045", "WHERE Cidcptodoc=" & cmbTipo.SelectedValue, "S").Trim
                    Else
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cserie", "admFoliosDigitales", "WHERE Cidcptodoc=" & cmbTipo.SelectedValue, "S").Trim
                    End If

                End If

                Dim concepto As String

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    concepto = IClsDevuelveDts.DevuelveValor("ccodigoc01", "mgw10006", " WHERE Cidconce01 =" & cmbTipo.SelectedValue, "S").Trim
                Else
                    concepto = IClsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", " WHERE CIDCONCEPTODOCUMENTO =" & cmbTipo.SelectedValue, "S").Trim
                End If


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the form for shipment invoicing and relabels the grid headers before llenarGridFactura
    ''' fills the grid.
    ''' </summary>
    Private Sub ToolStripButton1_Click_2(sender As Object, e As EventArgs) Handles tsbEmbarques.Click
        IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "")
        tipoFactura = "embarques"
        dgvFacturasP.Columns(0).HeaderText = "Folio"
        dgvFacturasP.Columns.Item("Column14").HeaderText = "Transporte"
        dgvFacturasP.Columns.Item("Column16").HeaderText = "Elaboró"
        azx.Text = "Embarques para Facturar"
        llenarGridFactura()
    End Sub

End Class
End Namespace
