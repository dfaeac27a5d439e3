' Manages the order grid and the order header on this form. ubicarCelda decides for each column of
' DgvPedidos whether the floating btnGrid is shown, and ponerboton places it over the current cell
' and keeps that cell's rectangle in r. catalogoF3 later uses r to open a lookup dialog just below
' the cell and returns the value that fits the column held in columna. Product, warehouse,
' customer and folio queries go through iClsDevuelveDts, with table and column names chosen by
' sTipoSistema. btnFolio_Click and tsbGuardar_Click both end by redisplaying the order named in
' txtFolio through despliegaOrden.
Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens dialog f under the current cell and returns the picked value. The search dialog
    ''' receives its query through GCampo1 to GCampo3, Gtabla and GCondicion, so those fields are
    ''' set before it is shown. ponerboton must have run first, because r is read here.
    ''' </summary>
    Public Overloads Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        Dim r1 As Point
        Dim cadena As String
        Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
        r1.X = r.X
        r1.Y = r.Y
        ' r is in grid client coordinates, and PointToScreen turns it into the screen coordinates
        ' that a Manual StartPosition needs.
        r1 = DgvPedidos.PointToScreen(r1)
        cadena = ""
        f.StartPosition = FormStartPosition.Manual
        If f.Name = "FrmGen002_Busquedas" Then
            GCampo1 = cmp1
            GCampo2 = cmp2
            GCampo3 = cmp3
            Gtabla = tbl
            GCondicion = cond
            f.Left = r1.X
            ' Low cells open the dialog above themselves instead: for r1.Y = 600, Top = 600 + 20 -
            ' 300 = 320.
            If r1.Y > 500 Then
                f.Top = r1.Y + 20 - 300
            Else
                f.Top = r1.Y + 20
            End If
        Else
            f.Left = r1.X - 150
            f.Top = r1.Y + 20
            ' Any other dialog gets the current row's product code through GCampo1.
            GCampo1 = DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value.ToString.Trim
        End If
        ' ShowDialog blocks until the dialog closes, so the values read below are the ones the
        ' dialog left.
        f.ShowDialog()
        btnGrid.Visible = False
        ' The result follows columna, not the dialog that was shown. For the quantity column it
        ' comes back through GCampo1. Any other column returns "".
        If columna = 0 Or columna = 2 Then
            cadena = FrmGen002_Busquedas.GCodigo
        ElseIf columna = 1 Then
            cadena = FrmGen002_Busquedas.GDescripcion
        ElseIf columna = Ccantidad.Index Then
            cadena = GCampo1
        End If
        Return cadena
    End Function
    Private Sub ubicarCelda(ByVal col1 As Integer, ByVal ren1 As Integer)
        If col1 = Ccodigo.Index Then
            Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
            If Ccodigo.ReadOnly = False Then
                ponerboton()
            End If
        ElseIf col1 = Calmacen.Index Then
            Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
            If Calmacen.ReadOnly = False Then
                ponerboton()
            End If
        ElseIf col1 = Ccantidad.Index Then
            ' For the quantity column, the button appears only when the product's characteristics
            ' value reads "1". An unknown sTipoSistema uses "0", so the button stays hidden.
            Dim decimales As String = Nothing
            If sTipoSistema = "AdminPAQ" Then
                ' Doubling apostrophes keeps a product code that contains a quote inside the SQL
                ' string literal.
                decimales = iClsDevuelveDts.DevuelveValor("CBANCARA01", "Mgw10005", "WHERE Ccodigop01='" & Convert.ToString(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value).Replace("'", "''") & "'", "S")
            ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                decimales = iClsDevuelveDts.DevuelveValor("CBANCARACTERISTICAS", "admProductos", "WHERE CCODIGOPRODUCTO='" & Convert.ToString(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value).Replace("'", "''") & "'", "S")
            Else
                decimales = "0"
            End If
            If decimales = "1" Then
                If Ccantidad.ReadOnly = False Then
                    ponerboton()
                End If
            Else
                btnGrid.Visible = False
            End If
        ElseIf col1 = Cobserv.Index Then
            If Cobserv.ReadOnly = False Then
                ponerboton()
            End If
        Else
            btnGrid.Visible = False
        End If
    End Sub
    Private Sub ponerboton()
        ' r is kept at form level because catalogoF3 later positions its dialog from it.
        r = DgvPedidos.GetCellDisplayRectangle(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentCell.RowIndex, True)
        DgvPedidos.GetCellDisplayRectangle(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentCell.RowIndex, False)
        ' The button is right-aligned inside the cell. For a cell at X = 100 and Width = 80 and a
        ' 20-wide button, celdas = 160, so the button sits at 162, r.Y + 2.
        Dim celdas As Integer = r.X + r.Width - btnGrid.Width
        btnGrid.Location = New Point(celdas + 2, r.Y + 2)
        btnGrid.Visible = True
    End Sub
    ''' <summary>
    ''' Fills the current row from the product code in column 0: name, a starting quantity, unit and
    ''' warehouse. In all three queries, column 4 is the product id and columns 1 and 2 are name and
    ''' unit.
    ''' </summary>
    Private Sub obtenerPrd()
        Try
            Dim iRen_1 As Integer = DgvPedidos.CurrentRow.Index
            Dim dtsProductos As DataTable

            If sTipoSistema = "AdminPAQ" Then
                dtsProductos = iClsDevuelveDts.DevuelveDTS("M5.Ccodigop01,M5.Cnombrep01,M26.Cnombreu01,M5.Cprecio1,M5.Cidprodu01", "mgw10005 as M5 INNER JOIN Mgw10026 as M26 ON M5.Cidunida01=M26.Cidunidad", "WHERE Ccodigop01='" & Convert.ToString(DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index).Value).Replace("'", "''") & "'", 0).Tables(0)
            ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtsProductos = iClsDevuelveDts.DevuelveDTS("M5.Ccodigoproducto,M5.Cnombreproducto,M26.CNOMBREUNIDAD,M5.Cprecio1,M5.Cidproducto", "admProductos as M5 INNER JOIN admUnidadesMedidaPeso as M26 ON M5.CIDUNIDADBASE=M26.CIDUNIDAD", "WHERE Ccodigoproducto='" & Convert.ToString(DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index).Value).Replace("'", "''") & "'", 0).Tables(0)
            Else
                dtsProductos = iClsDevuelveDts.DevuelveDTS("ProductKey,ProductName,Unit,PriceList,ProductID", "orgProduct", "WHERE ProductTypeID<>4 and ProductKey='" & Convert.ToString(DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index).Value).Replace("'", "''") & "'", 0).Tables(0)
            End If
            ' The product needs a top-level structure row (padre='0'). When the lookup returns the
            ' text "NULL", the code is cleared and nothing else is filled in.
            Dim estruc As String = iClsDevuelveDts.DevuelveValor("codigo", "estruc_producto", "WHERE idprodu01=" & dtsProductos(0)(4).ToString.Trim & " AND padre='0'", "S")
            If estruc = "NULL" Then
                MsgBox("El producto no cuenta con estructura... Favor de avisar a ingenieria", MsgBoxStyle.Exclamation)
                DgvPedidos.Item(0, iRen_1).Value = ""
                Exit Sub
            End If
            If dtsProductos.Rows.Count > 0 Then
                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
                If Cnombre.Visible Then
                    DgvPedidos.Item(Cnombre.Index, iRen_1).Value = dtsProductos(0)(1).ToString.Trim
                End If
                ' The quantity starts at 1, formatted with decCantidad decimals, before totalProd
                ' recalculates the totals.
                DgvPedidos.Item("Ccantidad", iRen_1).Value = FormatNumber(1, decCantidad, TriState.True, TriState.False, TriState.True)
                DgvPedidos.Item(Cunidad.Index, iRen_1).Value = dtsProductos(0)(2).ToString.Trim
                totalProd()
                If sTipoSistema = "AdminPAQ" Then
                    ' The warehouse comes from the concept with code '2' joined to its warehouse
                    ' table. The last branch takes DepotID with no filter.
                    DgvPedidos.Item(Calmacen.Index, iRen_1).Value = iClsDevuelveDts.DevuelveValor("Ccodigoa01", "mgw10006 INNER JOIN mgw10003 ON mgw10006.cidalmasum = mgw10003.cidalmacen", "WHERE ccodigoc01='2'", "S").Trim
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                    DgvPedidos.Item(Calmacen.Index, iRen_1).Value = iClsDevuelveDts.DevuelveValor("Ccodigoalmacen", "admconceptos INNER JOIN admalmacenes ON admconceptos.cidalmasum = admalmacenes.cidalmacen", "WHERE CCODIGOCONCEPTO='2'", "S").Trim
                Else
                    DgvPedidos.Item(Calmacen.Index, iRen_1).Value = iClsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "", "S").Trim
                End If
            Else
                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de producto no existe", 1)
                DgvPedidos.Item(0, DgvPedidos.CurrentRow.Index).Value = ""
            End If
        Catch ex As Exception
            MsgBox("No se encontró el código", MsgBoxStyle.Exclamation)
            DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value = ""
        End Try
    End Sub
    Private Sub clienteStock()
        Try
            ' The configured value is a customer id, and "0" means no default customer is loaded.
            Dim iCliente As String = iClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ctipodoc=101 and ident=25", "S").Trim
            If iCliente <> "0" Then
                Dim dtsCliente As DataTable
                If sTipoSistema = "AdminPAQ" Then
                    dtsCliente = iClsDevuelveDts.DevuelveDTS("ccodigoc01,crazonso01,crfc", "mgw10002", "WHERE cidclien01=" & iCliente, 0).Tables(0)
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtsCliente = iClsDevuelveDts.DevuelveDTS("CCODIGOCLIENTE as ccodigoc01,CRAZONSOCIAL as crazonso01,CRFC", "admClientes", "WHERE CIDCLIENTEPROVEEDOR=" & iCliente, 0).Tables(0)
                Else
                    ' The aliases give every branch the same column names, so the loop below reads
                    ' all three alike.
                    dtsCliente = iClsDevuelveDts.DevuelveDTS("be.BusinessEntityKey as ccodigoc01,be.OfficialName as crazonso01,ik.IdentificationValue as CRFC", "orgCustomer c inner join orgBusinessEntity be on c.BusinessEntityID = be.BusinessEntityID inner join orgIdentificationKey ik on be.BusinessEntityID = ik.BusinessEntityID", "WHERE be.IsOwned = 0 and isnull(c.BlackListStatusID, 0) <> 3 and c.OwnedBusinessEntityID = " & iIdEmpresa & " and c.CustomerID =" & iCliente, 0).Tables(0)
                End If
                ' If there are several rows, the last one wins. No rows leaves the text boxes as
                ' they were.
                For Each dRow As DataRow In dtsCliente.Rows
                    TxtCodigo.Text = dRow("ccodigoc01").ToString.Trim
                    TxtNombre.Text = dRow("crazonso01").ToString.Trim
                    TxtRfc.Text = dRow("crfc").ToString.Trim
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The next folio is the highest folio with concep='OP' plus one. "NULL" or an empty result
    ''' gives 1, and "41" gives 42. On an exception, the message is shown and the default 0 is
    ''' returned.
    ''' </summary>
    Private Function dSiguienteFolio() As Double
        Dim dFolio As Double
        Try
            Dim sFolio As String = iClsDevuelveDts.DevuelveValor("MAX(folio)", "transacciodocto", "WHERE concep='OP'", "S").Trim
            If sFolio = "NULL" Or sFolio = "" Then
                dFolio = 1
            Else
                dFolio = CInt(sFolio) + 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return dFolio
    End Function
    Private Sub btnFolio_Click(sender As Object, e As EventArgs) Handles btnFolio.Click
        If sTipoSistema = "AdminPAQ" Then
            ' Every branch builds a display key of folio, or folio_serie when a series exists, and
            ' limits the search to concep='OP'.
            GCampo1 = "IIF(serie='              ', ALLTRIM(str(folio)),ALLTRIM(str(folio)+'_'+serie))"
            GCampo2 = "crazonso01"
            GCampo3 = "iddocto"
            Gtabla = "transacciodocto INNER JOIN mgw10002 ON transacciodocto.codcteprov = mgw10002.ccodigoc01 "
            GCondicion = "WHERE concep='OP' and "
        ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
            GCampo1 = "CASE WHEN (serie IS NULL or serie='') THEN str(folio) ELSE str(folio)+'_'+serie END"
            GCampo2 = "crazonsocial"
            GCampo3 = "iddocto"
            Gtabla = "transacciodocto INNER JOIN admclientes ON transacciodocto.codcteprov = admclientes.CCODIGOCLIENTE "
            GCondicion = "WHERE concep='OP' and "
        Else
            GCampo1 = "str(folio)"
            GCampo2 = "OfficialName"
            GCampo3 = "iddocto"
            Gtabla = "transacciodocto INNER JOIN orgBusinessEntity ON transacciodocto.codcteprov = orgBusinessEntity.BusinessEntityKey "
            GCondicion = "WHERE concep='OP' and "
        End If
        IClsConfiguraControl.BuscaF3(txtFolio, 1, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            Dim sFol1 As String
            sFol1 = FrmGen002_Busquedas.GCodigo
            ' The key is split at the first underscore: "125_A" gives folio "125" and series "A".
            If sFol1.Contains("_") Then
                txtFolio.Text = sFol1.Substring(0, sFol1.IndexOf("_"))
                Txtserie.Text = sFol1.Substring(sFol1.IndexOf("_") + 1).Trim
            Else
                txtFolio.Text = sFol1
                Txtserie.Text = ""
            End If
            ' CInt throws if the folio part is not numeric.
            despliegaOrden(CInt(txtFolio.Text))
        End If
    End Sub
    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        Try
            ' This warning does not stop the save that follows.
            If tienePlaneacion Then
                If comboTurnos.Items.Count = 0 Then
                    MsgBox("Debe crear jornadas productivas para poder calcular la fecha de producción", MsgBoxStyle.OkOnly)
                End If
            End If
            If DgvPedidos.RowCount > 0 Then
                LblInfo.Focus()
                ' A single row whose first cell is empty counts as nothing to save.
                If DgvPedidos.RowCount = 1 Then
                    If DgvPedidos.Item(0, 0).Value = "" Then
                        Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe movimientos para guardar!!!", 1)
                        picMensajes.Focus()
                        Exit Sub
                    End If
                End If
                guardar()
                MsgBox("Transacción realizada con éxito", MsgBoxStyle.OkOnly)
                ' After saving, the order is reloaded from txtFolio and sOperacion is set to
                ' MODIFICACION.
                despliegaOrden(CInt(txtFolio.Text))
                sOperacion = "MODIFICACION"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
