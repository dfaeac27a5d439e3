' Covers the invoice grid and saving. cmbTipo's change handler rebuilds DgvEntradas' columns and
' calls nuevo, which asks SDK_ADMW for the next folio and loads the series of the chosen concept.
' tsbGuardar_Click rejects a folio already stored for that concept. It then copies each
' DgvEntradas row, with its product, warehouse and unit ids, into DgvEntradas1 and passes that
' grid to IClsFuncionesSDK.documentoAltonivel between iniciaSDK and terminaSDK. Helpers search the
' grid by folio or product code and total its columns; other handlers reset the form and run the
' currency and agent searches through the shared OdbConnection fields.
Namespace COMERCIAL
Partial Public Class FrmVts11
    Inherits System.Windows.Forms.Form

#Region "Busca Folio"
    ''' <summary>
    ''' Returns 1 as soon as any row's CpedFol equals sFolio, and 0 when none does or the grid is
    ''' empty; the Byte serves only as a yes/no flag.
    ''' </summary>
    Public Function buscaFolio(ByRef sFolio As String) As Byte
        buscaFolio = 0
        For iRenglon = 0 To DgvEntradas.RowCount - 1
            If DgvEntradas.Item("CpedFol", iRenglon).Value = sFolio Then
                buscaFolio = 1
                Exit Function
            End If
        Next
    End Function
#End Region

#Region "Busca codigo"
    ''' <summary>
    ''' Adds up Ccantidad over every row with this product code, so rows of 2 and 3.5 for the same
    ''' code give 5.5; no match gives 0.
    ''' </summary>
    Public Function CantCodigo(ByRef sCodigoProd As String) As Double
        CantCodigo = 0
        For iRenglon = 0 To DgvEntradas.RowCount - 1
            If DgvEntradas.Item("Ccodigo", iRenglon).Value = sCodigoProd Then
                CantCodigo = CantCodigo + CDbl(DgvEntradas.Item("Ccantidad", iRenglon).Value)
            End If
        Next
    End Function
#End Region

#Region "Totales"
    Private Sub totales()
        Dim iRenglon As Integer
        Dim Neto As Double = 0
        Dim Descuento As Double = 0
        Dim Iva As Double = 0
        Dim Total As Double = 0
        Dim Cant As Double = 0

        ' Each row adds its net, its five discount columns, its three tax columns, its total and
        ' its quantity; a row with Cdesc1 10 and Cdesc2 5 and the other discounts 0 adds 15 to
        ' Descuento.
        For iRenglon = 0 To DgvEntradas.RowCount - 1
            Neto += CDbl(DgvEntradas.Item("Cneto", iRenglon).Value)
            Descuento = Descuento + CDbl(DgvEntradas.Item("Cdesc1", iRenglon).Value) + CDbl(DgvEntradas.Item("Cdesc2", iRenglon).Value) + _
                CDbl(DgvEntradas.Item("Cdesc3", iRenglon).Value) + CDbl(DgvEntradas.Item("Cdesc4", iRenglon).Value) + _
                CDbl(DgvEntradas.Item("Cdesc5", iRenglon).Value)
            Iva = Iva + CDbl(DgvEntradas.Item("Cimpuesto1", iRenglon).Value) + CDbl(DgvEntradas.Item("Cimpuesto2", iRenglon).Value) + _
                CDbl(DgvEntradas.Item("Cimpuesto3", iRenglon).Value)
            Total += CDbl(DgvEntradas.Item("Ctotal", iRenglon).Value)
            Cant += CDbl(DgvEntradas.Item("Ccantidad", iRenglon).Value)
        Next
        ' FormatNumber rounds to two decimals with the current culture's grouping, so 1234.5 shows
        ' as 1,234.50 under a comma-grouping culture.
        txtSub.Text = FormatNumber(Neto, 2)
        txtDesc.Text = FormatNumber(Descuento, 2)
        txtIva.Text = FormatNumber(Iva, 2)
        txtTotal.Text = FormatNumber(Total, 2)
        txtTotalProd.Text = FormatNumber(Cant, 2)
    End Sub

#End Region

#Region "Cambio de tipo"
    Private Sub cmbTipo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipo.SelectedValueChanged
        If cmbTipo.Items.Count > 0 = True Then
            Dim vRVar1 As String = cmbTipo.SelectedText
            ' llenarColumnaConceptos sets up the concept's columns first; the two columns added
            ' after it are read by name elsewhere, CpedFol by buscaFolio and CidMov when a save
            ' copies rows into DgvEntradas1.
            iclsLlenaControl.llenarColumnaConceptos(DgvEntradas, cmbTipo.SelectedValue)
            Dim Columna As DataGridViewTextBoxColumn

            Columna = New DataGridViewTextBoxColumn
            Columna.HeaderText = "idMov"
            Columna.Width = 70
            Columna.Name = "CidMov"
            ' Visible = 0 converts to False and hides the movement id; the Pedido column gets 1
            ' and is shown.
            Columna.Visible = 0
            DgvEntradas.Columns.Add(Columna)

            Columna = New DataGridViewTextBoxColumn
            Columna.HeaderText = "Pedido"
            Columna.Width = 75
            Columna.Name = "CpedFol"
            Columna.Visible = 1
            DgvEntradas.Columns.Add(Columna)
            ' A new document type needs its own folio and series, so nuevo runs once the columns
            ' are in place.
            nuevo()
        End If

    End Sub
#End Region

#Region "Guardar"
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            Dim dFecha As DateTime
            Dim sMoneda As String
            'FOLIO DUPLICADO 
            If iCLSdevuelveDts.DevuelveValor("Cfolio", "mgw10008 INNER JOIN mgw10006 ON mgw10008.cidconce01 = mgw10006.cidconce01", "WHERE ccodigoc01='" & cmbTipo.SelectedValue & "' AND cfolio=" & CDbl(txtFolio.Text).ToString(System.Globalization.CultureInfo.InvariantCulture), "S").Trim <> "NULL" Then
                MsgBox("El folio de la factura ya existe")
            Else
                If DgvEntradas.RowCount > 0 Then
                    Dim iRenglonGrid1 As Integer
                    Dim sId, iIdAlmacen, iIdUnidad As String
                    Dim dCant As Double = 0

                    ' DgvEntradas1 is rebuilt from scratch on each save, so rows from an earlier
                    ' attempt do not carry over.
                    DgvEntradas1.Rows.Clear()
                    For iRenglonGrid1 = 0 To DgvEntradas.RowCount - 1
                        ' Three lookups per row turn the product code, the warehouse code and the
                        ' product's unit into ids; a code with no match gives the text NULL, as
                        ' the folio check shows, and that text is copied unchanged.
                        sId = iCLSdevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & DgvEntradas.Item("Ccodigo", iRenglonGrid1).Value & "'", "S").Trim
                        iIdAlmacen = iCLSdevuelveDts.DevuelveValor("Cidalmacen", "Mgw10003", "WHERE ccodigoa01='" & DgvEntradas.Item("Calmacen", iRenglonGrid1).Value & "'", "S").Trim
                        iIdUnidad = iCLSdevuelveDts.DevuelveValor("Cidunidad", "Mgw10026 INNER JOIN mgw10005 ON mgw10026.cidunidad = mgw10005.cidunida01", "WHERE Mgw10005.Ccodigop01='" & DgvEntradas.Item("Ccodigo", iRenglonGrid1).Value & "'", "S").Trim

                        ' Ten cells in fixed order: code, name, warehouse code, quantity, price,
                        ' product id, warehouse id, unit id, a constant "0" and the hidden CidMov;
                        ' DgvEntradas1 needs at least ten columns for Rows.Add to accept the
                        ' array.
                        DgvEntradas1.Rows.Add({DgvEntradas.Item("Ccodigo", iRenglonGrid1).Value, DgvEntradas.Item("Cnombre", iRenglonGrid1).Value, DgvEntradas.Item("Calmacen", iRenglonGrid1).Value, DgvEntradas.Item("Ccantidad", iRenglonGrid1).Value, DgvEntradas.Item("Cprecio", iRenglonGrid1).Value, sId, iIdAlmacen, iIdUnidad, "0", DgvEntradas.Item("CidMov", iRenglonGrid1).Value})
                    Next
                    ' The document date comes from the server clock, not from dtpFechaPed, which
                    ' only drives the exchange-rate lookup.
                    dFecha = iclsLlenaControl.FechaServer
                    ' The currency id is found by the name shown in txtMoneda, so a blank or
                    ' unmatched name yields no id.
                    sMoneda = iCLSdevuelveDts.DevuelveValor("Cidmoneda", "Mgw10034", "WHERE Cnombrem01='" & txtMoneda.Text.Trim & "'", "S").Trim
                    IClsFuncionesSDK.iniciaSDK()
                    ' Passes CARGO, SI_POR_RECIBIR, DOC_GenerarRecepcion.NO and
                    ' IDMA_C_PreguntarFechaMovimientos.NO as fixed options, with Txtserie as the
                    ' series and the client and agent codes taken from the header.
                    Dim idDoc As Long = IClsFuncionesSDK.documentoAltonivel(IClsFuncionesSDK.FechaSDK(dFecha), cmbTipo.SelectedValue, DgvEntradas1, "Alta LorrelinProd", sMoneda, txtCodCli.Text, txtCodAgente.Text.Trim, 1, IDMA_C_Cargos_Abonos.CARGO, IDMA_C_PorRecibir.SI_POR_RECIBIR, Txtserie.Text, 0, DOC_GenerarRecepcion.NO, 0, 0, "", IDMA_C_PreguntarFechaMovimientos.NO)
                    IClsFuncionesSDK.terminaSDK()

                    ' A returned id of 0 leads to registering the client's addresses through
                    ' altaClienteDir with IClsFuncionesSDK.slIdDocumento; any other id ends the
                    ' save here.
                    If idDoc = CLng(0) Then
                        'VERIFICAR SI EL CLIENTE EXISTE HASTA LA MATRIZ
                        Dim DtsCliente As DataTable = iCLSdevuelveDts.DevuelveDTS("*", "mgw10011 INNER JOIN Mgw10002 ON Mgw10011.cidcatal01 = Mgw10002.cidclien01", "WHERE Mgw10002.ccodigoc01 = '" & txtCodCli.Text.Replace("'", "''") & "' AND mgw10011.ctipocat01 =1", 0).Tables(0)
                        Dim RenglonCliente As Integer = 0
                        If DtsCliente.Rows.Count > 0 = True Then
                            ' Row 0 is sent first with "0" as the second-to-last argument.
                            IClsFuncionesSDK.altaClienteDir(txtCodCli.Text, DtsCliente(0)("Cnombrec01").ToString.Trim(), DtsCliente(0)("Cnumeroe01").ToString.Trim(), DtsCliente(0)("Cnumeroi01").ToString.Trim(), DtsCliente(0)("Ccolonia").ToString.Trim(), DtsCliente(0)("Ccodigop01").ToString.Trim, DtsCliente(0)("Ctelefono1").ToString.Trim(), DtsCliente(0)("Ctelefono2").ToString.Trim(), DtsCliente(0)("Ctelefono3").ToString.Trim(), DtsCliente(0)("Ctelefono4").ToString.Trim(), DtsCliente(0)("Cemail").ToString.Trim(), DtsCliente(0)("Cdirecci01").ToString.Trim(), DtsCliente(0)("Cciudad").ToString.Trim(), DtsCliente(0)("Cestado").ToString.Trim(), DtsCliente(0)("Cpais").ToString.Trim(), IClsFuncionesSDK.slIdDocumento, "0", DtsCliente(0)("Cmunicipio").ToString.Trim)

                            'REVISAMOS CLIENTE PARA ACTUALIZAR LAS DIRECCIONES
                            If DtsCliente.Rows.Count = 2 Then
                                RenglonCliente = 1
                            Else
                                RenglonCliente = 0
                            End If
                            ' The second call passes "1" and uses row 1 when exactly two address
                            ' rows exist, otherwise row 0 again, so a client with one row has the
                            ' same data sent twice with the two flags.
                            IClsFuncionesSDK.altaClienteDir(txtCodCli.Text, DtsCliente(RenglonCliente)("Cnombrec01").ToString.Trim(), DtsCliente(RenglonCliente)("Cnumeroe01").ToString.Trim(), DtsCliente(RenglonCliente)("Cnumeroi01").ToString.Trim(), DtsCliente(RenglonCliente)("Ccolonia").ToString.Trim(), DtsCliente(RenglonCliente)("Ccodigop01").ToString.Trim, DtsCliente(RenglonCliente)("Ctelefono1").ToString.Trim(), DtsCliente(RenglonCliente)("Ctelefono2").ToString.Trim(), DtsCliente(RenglonCliente)("Ctelefono3").ToString.Trim(), DtsCliente(RenglonCliente)("Ctelefono4").ToString.Trim(), DtsCliente(RenglonCliente)("Cemail").ToString.Trim(), DtsCliente(RenglonCliente)("Cdirecci01").ToString.Trim(), DtsCliente(RenglonCliente)("Cciudad").ToString.Trim(), DtsCliente(RenglonCliente)("Cestado").ToString.Trim(), DtsCliente(RenglonCliente)("Cpais").ToString.Trim(), IClsFuncionesSDK.slIdDocumento, "1", DtsCliente(RenglonCliente)("Cmunicipio").ToString.Trim)
                        End If
                    End If

                Else
                    ' Reached only when the folio is new but the grid has no rows.
                    iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No hay partidas por guardar", 1)
                    LblInfo.Focus()
                End If
            End If

        Catch ex As Exception
            ' Any failure in the lookups, conversions or SDK calls ends here as a message box, and
            ' rows already copied stay in DgvEntradas1.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Nuevo"
    Private Sub nuevo()
        IClsFuncionesSDK.iniciaSDK()
        ' Assigning Nothing to a Double gives 0; fSiguienteFolio fills the value by reference with
        ' the next folio for the concept and the series currently in Txtserie.
        Dim sFolioCot As Double = Nothing
        Dim Tipo As String = cmbTipo.SelectedValue
        SDK_ADMW.fSiguienteFolio(Tipo, Txtserie.Text, sFolioCot)
        IClsFuncionesSDK.terminaSDK()
        txtFolio.Text = CStr(sFolioCot)
        ' The series of the selected concept is loaded only after the folio request, so that
        ' request used the series left by the previous concept or typed by the user.
        Txtserie.Text = iCLSdevuelveDts.DevuelveValor("Cseriepo01", "Mgw10006", "WHERE Ccodigoc01='" & cmbTipo.SelectedValue & "'", "S").Trim
    End Sub
#End Region

#Region "Nuevo"
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        txtCodCli.Text = ""
        TxtRfc.Text = ""
        TxtNombre.Text = ""
        TxtDirCli.Text = ""
        txtMoneda.Text = ""
        txtTipoCamb.Text = ""
        ' The agent returns to the default one, with Cidagente 0.
        txtCodAgente.Text = iCLSdevuelveDts.DevuelveValor("Ccodigoa01", "mgw10001", "WHERE Cidagente=0", "S").Trim
        txtAgente.Text = ""
        nuevo()
        ' The grid is cleared after nuevo, keeping the columns built for the current concept.
        DgvEntradas.Rows.Clear()
        ' Focus passes through CmbOrdPro and ends on txtCodCli.
        CmbOrdPro.Focus()
        CmbOrdPro.Text = ""
        txtCodCli.Focus()
    End Sub
#End Region

#Region "Boton busqueda moneda"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' str(Cidmoneda) converts the numeric currency id to text for the search column.
        OdbConnection.GCampo1 = "str(Cidmoneda)"
        OdbConnection.GCampo2 = "Cnombrem01"
        OdbConnection.GCampo3 = "Cdescrip01"
        OdbConnection.Gtabla = "Mgw10034"
        OdbConnection.GCondicion = "WHERE "
        IClsConfiguraControl.BuscaF3(txtMoneda, 1, 2, Nothing)

        If FrmGen002_Busquedas.GCodigo <> "" Then
            Dim IdMonedaCte As String = iCLSdevuelveDts.DevuelveValor("cidmoneda", "mgw10002", "WHERE Ccodigoc01='" & txtCodCli.Text.Replace("'", "''") & "'", "S").Trim
            Dim IdMonedaCte2 As String = iCLSdevuelveDts.DevuelveValor("cidmoneda2", "mgw10002", "WHERE Ccodigoc01='" & txtCodCli.Text.Replace("'", "''") & "'", "S").Trim
            ' Currency 1 is accepted for any client; GCodigo is compared with 1 through implicit
            ' conversion.
            If FrmGen002_Busquedas.GCodigo = 1 Then
                txtMoneda.Text = FrmGen002_Busquedas.GDescripcion
            ElseIf IdMonedaCte = IdMonedaCte2 Then
                If IdMonedaCte <> FrmGen002_Busquedas.GCodigo Then
                    MsgBox("Para este cliente solo se permiten modenas" & Chr(13) & iCLSdevuelveDts.DevuelveValor("Cnombrem01", "Mgw10034", "WHERE Cidmoneda=" & IdMonedaCte, "S").Trim & Chr(13) & iCLSdevuelveDts.DevuelveValor("Cnombrem01", "Mgw10034", "WHERE Cidmoneda=1", "S").Trim)
                Else
                    txtMoneda.Text = FrmGen002_Busquedas.GDescripcion
                End If
            ElseIf IdMonedaCte = FrmGen002_Busquedas.GCodigo.Trim Or IdMonedaCte2 = FrmGen002_Busquedas.GCodigo.Trim Then
                txtMoneda.Text = FrmGen002_Busquedas.GDescripcion
            End If

        End If
    End Sub
#End Region

#Region "Boton busqueda Agente"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        catalogoAgente()
    End Sub

    ''' <summary>
    ''' Sets the shared OdbConnection fields before BuscaF3, as catalogoCliente does, and fills both
    ''' the agent code and the name when a row is picked.
    ''' </summary>
    Private Sub catalogoAgente()
        OdbConnection.GCampo1 = "Ccodigoa01"
        OdbConnection.GCampo2 = "Cnombrea01"
        OdbConnection.GCampo3 = "cidagente"
        OdbConnection.Gtabla = "Mgw10001"
        OdbConnection.GCondicion = "WHERE "
        IClsConfiguraControl.BuscaF3(txtCodAgente, 9, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodAgente.Text = FrmGen002_Busquedas.GCodigo
            txtAgente.Text = FrmGen002_Busquedas.GDescripcion
        End If
    End Sub

#End Region

#Region "sendKeys"

    Private Sub txtCodAgente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodAgente.KeyPress
        ' Enter becomes Tab to move to the next field, as in txtCodCli.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region
End Class
End Namespace
