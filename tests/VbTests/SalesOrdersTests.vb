Imports COMERCIAL

' Sales and purchasing jobs of 001 not covered by the other sales, shipping and
' purchasing tests: partial deliveries removed and refused (FrmVts03), the customer's price list
' (FrmVts05), purchase orders saved through M80010 and made from requirements (FrmCmp01), the
' quantities by characteristic (Frmvts09). Each runs on a fresh company database of the SQL Server
' stand-in (Prueba), the form opened as the program opens it.
Public Class SalesOrdersTests
    ' A company of the host system with the purchase-order concept (17), the purchases concept (19)
    ' whose settings show the line columns, and the supplier PRV01; the SDK opens the database named
    ' by the last folder of the company's data path.
    Private Shared Sub Compras(ByVal prefijo As String, ParamArray tablas As String())
        Empresa(prefijo, {"seguimiento", "tblconceptostk", "tblconfiguraciontk"}.Concat(tablas).ToArray())
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, "C:\Compac\Empresas\" & Base)
        Decimales(2)
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CIMPUESTO1) VALUES (2, 2, 4, 16)")
        Ejecuta("INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (1, 'Peso Mexicano')")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'MP', 'Materia prima')")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILO')")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CTIPOCLIENTE, CIDMONEDA, CIDMONEDA2) VALUES (7, 'PRV01', 'Aceros del Norte', 1, 3, 1, 1)")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (17, '17', 'Orden de Compra', 17)")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CUSANOMBREPRODUCTO, CUSAALMACEN, CUSAPRECIO) VALUES (19, '19', 'Compra', 19, 1, 1, 2)")
    End Sub

    ' Raises the control's event as the user's action does.
    Private Shared Sub Dispara(ByVal ctl As Control, ByVal evento As String, ByVal args As EventArgs)
        ctl.GetType().GetMethod("On" & evento, Privado).Invoke(ctl, {args})
    End Sub

    ' M80010 "Compras" (FrmCmp01 through the menu): a new purchase order with its line and its
    ' observations and extra text is saved as the next order of the concept, and the program says so.
    <Fact>
    Public Sub Compras_M80010()
        Compras("CmpMenu")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'MP-01', 'Lamina', 1)")
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M80010", Sub(f)
                                                   Assert.Equal("1", Control(Of TextBox)(f, "txtFolio").Text)
                                                   Control(Of TextBox)(f, "TxtCodigo").Text = "PRV01"
                                                   Dispara(Control(Of TextBox)(f, "TxtCodigo"), "LostFocus", EventArgs.Empty)
                                                   Dim lineas As DataGridView = Control(Of DataGridView)(f, "DgvCompras")
                                                   lineas.Rows(0).Cells("Ccodigo").Value = "MP-01"
                                                   lineas.Rows(0).Cells("Calmacen").Value = "MP"
                                                   lineas.Rows(0).Cells("Ccantidad").Value = "10"
                                                   lineas.Rows(0).Cells("Cprecio").Value = "20"
                                                   lineas.Rows(0).Cells("Cdescuento1").Value = "0%"
                                                   lineas.Rows(0).Cells("Cdescuento2").Value = "0"
                                                   Pulsa(f, "ToolStripButton3")
                                                   Control(Of TextBox)(f, "txtobserv").Text = "Urgente"
                                                   Control(Of TextBox)(f, "txtExt1").Text = "OC-77"
                                                   For Each importe As String In {"txtImp1", "txtImp2", "txtImp3"}
                                                       Control(Of TextBox)(f, importe).Text = "0"
                                                   Next
                                                   Pulsa(f, "tsbAceptarRef")
                                                   Pulsa(f, "tsbGuardar")
                                               End Sub, mensajes)
        Assert.Equal(GetType(FrmCmp01), forma)
        Assert.Equal({"El documento: 1 se cargo correctamente"}, mensajes.ToArray)
        Assert.Equal(10.0, CDbl(Valor("SELECT CUNIDADES FROM admMovimientos")))
        Assert.Equal(20.0, CDbl(Valor("SELECT CPRECIO FROM admMovimientos")))
        Assert.Equal(7, CInt(Valor("SELECT CIDCLIENTEPROVEEDOR FROM admDocumentos WHERE CFOLIO = 1 AND CIDCONCEPTODOCUMENTO = 17")))
        Assert.Equal("Urgente", CStr(Valor("SELECT COBSERVACIONES FROM admDocumentos WHERE CFOLIO = 1")))
        Assert.Equal("OC-77", CStr(Valor("SELECT CTEXTOEXTRA1 FROM admDocumentos WHERE CFOLIO = 1")))
    End Sub

    ' A company with an open order 501 (concept 2, state 10) of client C001: line 1 of 10 units and
    ' line 2 of 4 still to ship, each with the client's date; no box multiple asked.
    Private Shared Sub PedidoAbierto(ByVal prefijo As String)
        Empresa(prefijo, "seguimiento", "seguimientolog", "mov_embarque", "tblconceptostk", "lista", "fecha_cliente", "log_entregas_parciales", "tblconfiguraciontk", "tbl00002tk")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'PIEZA')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'P01', 'Producto 1', 1)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CCANCELADO, CUNIDADESPENDIENTES, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA) VALUES (1, 501, 2, 2, 0, 14, 1, 'Cliente A', '20261201')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (1, 1, 1, 10, 10, '20261220', 5)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (2, 1, 1, 4, 4, '20261220', 5)")
        Ejecuta("INSERT INTO fecha_cliente (CFECHAEX01, CIDMOVIM01) VALUES ('20261218', 1)")
        Ejecuta("INSERT INTO fecha_cliente (CFECHAEX01, CIDMOVIM01) VALUES ('20261218', 2)")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (501, 10, 'P', '', 0)")
    End Sub

    ' FrmVts03 (M31002) open on the order, with line 2 selected as a user clicks it (under Mono the
    ' grid's binding position is moved, as SalesJobsTests does).
    Private Shared Function EnviosParciales() As FrmVts03
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f As New FrmVts03()
        f.Show()
        Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvPedidos")
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Espera(Function() pedidos.RowCount > 0 AndAlso partidas.Enabled)
        CType(partidas.BindingContext(partidas.DataSource), CurrencyManager).Position = 1
        Espera(Function() Control(Of TextBox)(f, "txtDCantSur").Text <> "" AndAlso partidas.Enabled AndAlso Not Cargando(f))
        Return f
    End Function

    ' What FrmVts03's partial deliveries rest on: a delivery due by tomorrow is not removed, a
    ' partial quantity of zero or above what is pending is not created, and deliveries that add up
    ' to less than the line asks for are not saved.
    <Fact>
    Public Sub EnviosParciales_Rechazos()
        PedidoAbierto("VtsRechazos")
        Ejecuta("INSERT INTO log_entregas_parciales (ident, FPEDIDO, IDMOV, IDDOC, CANTIDAD, cantidadr, FECHANUE, fechar, FECHAANT, embarque) VALUES (1, '501', 2, 1, 1, 1, '" & Today.ToString("yyyyMMdd") & "', '" & Today.ToString("yyyyMMdd") & "', '20261218', 0)")
        Dim f As FrmVts03 = EnviosParciales()
        Dim aviso As Label = Control(Of Label)(f, "lblMensajes")
        Pulsa(f, "tstEliminarEP")
        Assert.Equal("No se puede eliminar por que la fecha de entrega parcial es menor a la actual.", aviso.Text)
        Assert.Equal(1, Control(Of DataGridView)(f, "dgvEntregasP").RowCount)
        Control(Of TextBox)(f, "txtDCantPar").Text = "0"
        Pulsa(f, "tstCrearEP")
        Assert.Equal("La cantidad parcial no puede ser cero", aviso.Text)
        Control(Of TextBox)(f, "txtDCantPar").Text = "5"
        Pulsa(f, "tstCrearEP")
        Assert.Equal("La cantidad parcial no puede ser mayor a la cantidad pendiente por surtir", aviso.Text)
        Control(Of TextBox)(f, "txtDCantPar").Text = "2"
        Pulsa(f, "tstCrearEP")
        Pulsa(f, "tstGuardarCambiosEP")
        Espera(Function() aviso.Text.StartsWith("El total"))
        Assert.Equal("El total de unidades parciales no puede ser menor que lo solicitado por el cliente", aviso.Text)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales")))
    End Sub

    ' FrmVts03's changes to the order saved (M31002): the order's observations, and the delivery
    ' date of its first line moved up to 16/12/2026 with its
    ' observations, confirmed with Yes and the key of the user in session; the line and its
    ' production order take the new date, line 2 keeps its own.
    <Fact>
    Public Sub EnviosParciales_CambiaLaFechaDeEntrega()
        PedidoAbierto("VtsFechaEntrega")
        Ejecuta(Script("planea_produccionC"))
        Ejecuta("INSERT INTO planea_produccion (orden, folio, idprodu01, cidmovim01, CFECHAEX01) VALUES (501, '', 1, 1, '20261220'), (501, '', 1, 2, '20261220')")
        Usuario("K5")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f As New FrmVts03()
        f.Show()
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Espera(Function() partidas.RowCount > 0 AndAlso partidas.Enabled AndAlso Not Cargando(f))
        ' The first line picked as the grid reports a pick (its row already current).
        Dispara(partidas, "SelectionChanged", EventArgs.Empty)
        Espera(Function() Control(Of TextBox)(f, "txtDCantSur").Text <> "" AndAlso partidas.Enabled AndAlso Not Cargando(f))
        Control(Of TextBox)(f, "txtPObserva").Text = "Entregar en anden 2"
        Control(Of TextBox)(f, "txtDObserva").Text = "Adelantada"
        Control(Of DateTimePicker)(f, "dtpDFechaEN").Value = New Date(2026, 12, 16)
        Escribe(f, "mskAcceso", "K5")
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes, DialogResult.Yes)
            Pulsa(f, "tstGuardarCambiosP")
            Espera(Function() Not Cargando(f) AndAlso partidas.Enabled)
        End Using
        f.Close()
        Assert.Equal({"¿Desea modificar la fecha de entrega nueva?"}, mensajes.ToArray)
        Assert.Equal("Entregar en anden 2", CStr(Valor("SELECT COBSERVACIONES FROM admDocumentos WHERE CIDDOCUMENTO = 1")))
        Assert.Equal("20261216 Adelantada", CDate(Valor("SELECT CFECHAEXTRA FROM admMovimientos WHERE CIDMOVIMIENTO = 1")).ToString("yyyyMMdd") & " " & CStr(Valor("SELECT COBSERVAMOV FROM admMovimientos WHERE CIDMOVIMIENTO = 1")))
        Assert.Equal("20261216|20261220", String.Join("|", Consulta("SELECT CFECHAEX01 FROM planea_produccion ORDER BY cidmovim01").Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).ToString("yyyyMMdd"))))
        Assert.Equal("20261220", CDate(Valor("SELECT CFECHAEXTRA FROM admMovimientos WHERE CIDMOVIMIENTO = 2")).ToString("yyyyMMdd"))
    End Sub

    ' Frmvts09, the quantities by characteristic that FrmCmp01's quantity cell opens for a product
    ' sold by size: the product's values are its columns, and the total of what is typed comes
    ' back to the line.
    <Fact>
    Public Sub Caracteristicas_Frmvts09()
        Compras("CmpTallas")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CBANCARACTERISTICAS, CIDPADRECARACTERISTICA1) VALUES (1, 'MP-01', 'Playera', 1, 1, 4)")
        Ejecuta("INSERT INTO admCaracteristicas (CIDPADRECARACTERISTICA, CNOMBRECARACTERISTICA) VALUES (4, 'Talla')")
        Ejecuta("INSERT INTO admCaracteristicasValores (CIDVALORCARACTERISTICA, CIDPADRECARACTERISTICA, CNEMOCARACTERISTICA, CVALORCARACTERISTICA) VALUES (1, 4, 'CH', 'Chica')")
        Ejecuta("INSERT INTO admCaracteristicasValores (CIDVALORCARACTERISTICA, CIDPADRECARACTERISTICA, CNEMOCARACTERISTICA, CVALORCARACTERISTICA) VALUES (2, 4, 'M', 'Mediana')")
        Dim f As New FrmCmp01()
        f.Show()
        Dim lineas As DataGridView = Control(Of DataGridView)(f, "DgvCompras")
        lineas.Rows(0).Cells("Ccodigo").Value = "MP-01"
        lineas.CurrentCell = lineas.Rows(0).Cells("Ccantidad")
        Dispara(lineas, "CellClick", New DataGridViewCellEventArgs(lineas.Columns("Ccantidad").Index, 0))
        Dim columnas As String = Nothing
        Using reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       Dim v As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) TypeOf x Is Frmvts09 AndAlso x.Visible)
                                       If v Is Nothing Then Return
                                       reloj.Stop()
                                       Dim valores As DataGridView = Control(Of DataGridView)(v, "DgvValores")
                                       columnas = String.Join(",", valores.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
                                       valores.Rows(0).Cells(1).Value = "2"
                                       valores.Rows(0).Cells(2).Value = "3"
                                       Pulsa(v, "ToolStripButton5")
                                   End Sub
            reloj.Start()
            Dispara(Control(Of Button)(f, "btnGrid"), "Click", EventArgs.Empty)
        End Using
        ' The quantities by characteristic stay for the order's save, which then sends the lines
        ' with no units of their own; they are cleared for the next test.
        CType(Odb.GetField("lstCaracteristicas").GetValue(Nothing), List(Of String)).Clear()
        Assert.Equal(",CH,M", columnas)
        Assert.Equal("5", CStr(lineas.Rows(0).Cells("Ccantidad").Value))
        f.Close()
    End Sub

    ' Frmvts09 shown for the product given as FrmCmp01's quantity cell shows it, the products MP-01
    ' and MP-02 sold by size (CH, M) and the entries of the lines typed before in the list; runs the
    ' steps, its messages (kept in mensajes when given) answered as given, then gives back the list's entries.
    Friend Shared Function Tallas(ByVal producto As String, ByVal antes As String, ByVal pasos As Action(Of Form), Optional ByVal mensajes As List(Of String) = Nothing, Optional ByVal respuesta As DialogResult = DialogResult.None) As String
        Empresa("VtsTallas")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CBANCARACTERISTICAS, CIDPADRECARACTERISTICA1) VALUES (1, 'MP-01', 'Playera', 1, 1, 4), (2, 'MP-02', 'Sudadera', 1, 1, 4)",
                "INSERT INTO admCaracteristicas (CIDPADRECARACTERISTICA, CNOMBRECARACTERISTICA) VALUES (4, 'Talla')",
                "INSERT INTO admCaracteristicasValores (CIDVALORCARACTERISTICA, CIDPADRECARACTERISTICA, CNEMOCARACTERISTICA, CVALORCARACTERISTICA) VALUES (1, 4, 'CH', 'Chica'), (2, 4, 'M', 'Mediana')")
        Dim lista = CType(Odb.GetField("lstCaracteristicas").GetValue(Nothing), List(Of String))
        lista.Clear()
        If antes <> "" Then lista.Add(antes)
        Odb.GetField("GCampo1").SetValue(Nothing, producto)
        Dim forma As Form = NuevaForma("Frmvts09")
        Escribe(forma, "Label1", producto)
        Muestra(forma, Sub() pasos(forma), If(mensajes, New List(Of String)), respuesta)
        Dim resto As String = String.Join("|", lista)
        lista.Clear()
        Return resto
    End Function

    ' Frmvts09 opened for a second line's product: Aceptar keeps the sizes typed for the first
    ' line's product with it.
    <Fact>
    Public Sub Caracteristicas_OtroProductoConservaLasTallas()
        Assert.Equal("MP-01,CH=2.00|MP-02", Tallas("MP-02", "MP-01,CH=2", Sub(f) Pulsa(f, "ToolStripButton5")))
    End Sub

    ' Frmvts09: a quantity typed in one cell leaves the next cell its own count of keys, and a cell
    ' takes two decimals at most: "5.678" typed after "1234" comes in as "5.67".
    <Fact>
    Public Sub Caracteristicas_CadaCeldaTomaSusCifras()
        Dim tomadas As String = ""
        Tallas("MP-01", "", Sub(f)
                                Dim valores = Control(Of DataGridView)(f, "DgvValores")
                                For Each columna In {1, 2}
                                    valores.CurrentCell = valores.Rows(0).Cells(columna)
                                    valores.BeginEdit(True)
                                    For Each tecla As Char In If(columna = 1, "1234", "5.678")
                                        ScreenFaultsTests.Teclea(CType(valores.EditingControl, TextBox), tecla)
                                    Next
                                    tomadas = valores.EditingControl.Text
                                    valores.EndEdit()
                                Next
                            End Sub)
        Assert.Equal("5.67", tomadas)
    End Sub

    ' Presses FrmCmp01's "Requerimientos" (ToolStripButton1); in the MRP window it shows (FrmCmp02) the
    ' requirements are listed by folio, all chosen and sent to purchasing.
    Friend Shared Sub Requerimientos(ByVal f As Form)
        Using reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       Dim mrp As Form = Abierta("FrmCmp02")
                                       If mrp Is Nothing Then Return
                                       reloj.Stop()
                                       Control(Of RadioButton)(mrp, "rdbFolio").Checked = True
                                       Pulsa(mrp, "ToolStripButton3")
                                       Espera(Function() Control(Of DataGridView)(mrp, "dgvMateriasPrimas").RowCount > 0)
                                       Control(Of CheckBox)(mrp, "cbSelectTodos").Checked = True
                                       Pulsa(mrp, "tstCompras")
                                   End Sub
            reloj.Start()
            Pulsa(f, "ToolStripButton1")
        End Using
    End Sub

    ' FrmCmp01's "Requerimientos" (ToolStripButton1): the purchase lines that MRP (FrmCmp02, shown
    ' by the button) queues for each supplier fill one order per supplier, and the navigator moves
    ' to the next supplier's order with the next folio.
    <Fact>
    Public Sub OrdenDeCompra_DesdeRequerimientosUnaOrdenPorProveedor()
        Compras("CmpRequerimientos", "planea_produccion", "procesos")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CTIPOCLIENTE, CIDMONEDA, CIDMONEDA2) VALUES (8, 'PRV02', 'Tornillos Sur', 1, 3, 1, 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'MP-01', 'Lamina', 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'MP-02', 'Tornillo', 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (3, 'PT-1', 'Mesa', 1)")
        Ejecuta("INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (1, 7, 12.5)")
        Ejecuta("INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (2, 8, 3)")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'COR')")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1', 10, 'A01', 'P', '0', 3, 'COR', '', 1, 5, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1-1', 10, 'A01', 'P', 'PT-1', 1, 'COR', '', 3, 50, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1-2', 10, 'A01', 'P', 'PT-1', 2, 'COR', '', 3, 8, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (10, 21, 'P', '', 1)")
        CType(Odb.GetField("sCodProv").GetValue(Nothing), List(Of String)).Clear()
        Dim f As New FrmCmp01()
        f.Show()
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes)
            Requerimientos(f)
        End Using
        Assert.Equal("", String.Join("|", mensajes))
        Dim lineas As DataGridView = Control(Of DataGridView)(f, "DgvCompras")
        Dim folio As Integer = CInt(Control(Of TextBox)(f, "txtFolio").Text)
        Assert.Equal("1", Control(Of Label)(f, "lblContDoctos").Text)
        Assert.Equal("2", Control(Of Label)(f, "lblTotalDoctos").Text)
        Assert.Equal("PRV01", Control(Of TextBox)(f, "TxtCodigo").Text)
        Assert.Equal("MP-01", CStr(lineas.Rows(0).Cells("Ccodigo").Value))
        Assert.Equal(50.0, CDbl(lineas.Rows(0).Cells("Ccantidad").Value))
        Dispara(Control(Of PictureBox)(f, "ptbAdelante"), "Click", EventArgs.Empty)
        Assert.Equal("PRV02", Control(Of TextBox)(f, "TxtCodigo").Text)
        Assert.Equal("Tornillos Sur", Control(Of TextBox)(f, "TxtNombre").Text)
        Assert.Equal(folio + 1, CInt(Control(Of TextBox)(f, "txtFolio").Text))
        Assert.Equal("MP-02", CStr(lineas.Rows(0).Cells("Ccodigo").Value))
        Assert.Equal(8.0, CDbl(lineas.Rows(0).Cells("Ccantidad").Value))
        f.Close()
    End Sub

    ' FrmVts05 (M20002): the chosen customer's list is shown, and a product already in it is
    ' refused when added again.
    <Fact>
    Public Sub ListaDePrecios_MuestraLaListaDelClienteYRechazaUnProductoRepetido()
        Empresa("VtsListaCliente", "lista_v2", "log_precios_v2", "tbl00002tk", "tblconceptostk")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CTIPOCLIENTE, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1, 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CPRECIO1, CIMPORTEEXTRA1) VALUES (1, 'P01', 'Producto 1', 1, 1, 50, 12)")
        Ejecuta("INSERT INTO lista_v2 (CIDCLIEN01, CIDPRODU01, descuento, TIPOCAMBIO, FECHA_MOD, CLIENTEPRO) VALUES (1, 1, 80, 1, '20261201', 'CP-1')")
        Dim f As New FrmVts05()
        f.Show()
        Using reloj As Timer = EligeEnBusqueda("C001")
            Control(Of Button)(f, "cmdF3Clientes").PerformClick()
        End Using
        Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvListaClien")
        Assert.Equal(1, lista.RowCount)
        Assert.Equal("P01", Trim(CStr(lista.Rows(0).Cells("CCODIGOP01").Value)))
        Using reloj As Timer = EligeEnBusqueda("P01")
            Control(Of Button)(f, "cmdF3Productos").PerformClick()
        End Using
        Control(Of TextBox)(f, "txtDescuento").Text = "90"
        Pulsa(f, "tstAgregar")
        Assert.Equal("El producto ya fue asignado a este cliente", Control(Of Label)(f, "lblMensajes").Text)
        Assert.Equal(1, lista.RowCount)
        Assert.Equal(80.0, CDbl(Valor("SELECT descuento FROM lista_v2 WHERE CIDCLIEN01 = 1 AND CIDPRODU01 = 1")))
    End Sub

    ' FrmVts03's partial deliveries removed: the one still to come leaves the line and the log when
    ' saved, and the line is no longer marked as delivered in parts; the other line's stays.
    <Fact>
    Public Sub EnviosParciales_EliminaSoloLasEntregasPorVenir()
        PedidoAbierto("VtsQuita")
        Ejecuta("UPDATE admMovimientos SET CIMPORTEEXTRA2 = 1")
        Ejecuta("INSERT INTO log_entregas_parciales (ident, FPEDIDO, IDMOV, IDDOC, CANTIDAD, cantidadr, FECHANUE, fechar, FECHAANT, embarque) VALUES (1, '501', 1, 1, 10, 10, '" & Today.ToString("yyyyMMdd") & "', '" & Today.ToString("yyyyMMdd") & "', '20261218', 0)")
        Ejecuta("INSERT INTO log_entregas_parciales (ident, FPEDIDO, IDMOV, IDDOC, CANTIDAD, cantidadr, FECHANUE, fechar, FECHAANT, embarque) VALUES (2, '501', 2, 1, 4, 4, '" & Today.AddDays(5).ToString("yyyyMMdd") & "', '" & Today.AddDays(5).ToString("yyyyMMdd") & "', '20261218', 0)")
        Dim f As FrmVts03 = EnviosParciales()
        Dim entregas As DataGridView = Control(Of DataGridView)(f, "dgvEntregasP")
        Dim aviso As Label = Control(Of Label)(f, "lblMensajes")
        Assert.Equal(1, entregas.RowCount)
        Pulsa(f, "tstEliminarEP")
        Assert.Equal(0, entregas.RowCount)
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes)
            Pulsa(f, "tstGuardarCambiosEP")
            Espera(Function() aviso.Text.StartsWith("Proceso terminado") OrElse mensajes.Count > 0)
        End Using
        Assert.Equal("", String.Join("|", mensajes))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales WHERE ident = 2")))
        Assert.Equal(0.0, CDbl(Valor("SELECT CIMPORTEEXTRA2 FROM admMovimientos WHERE CIDMOVIMIENTO = 2")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales")))
    End Sub

    ' FrmVts03's partial deliveries saved on a line that already has one tied to a shipment: the new
    ' delivery is logged and the shipped one keeps its quantity and dates.
    <Fact>
    Public Sub EnviosParciales_GuardaJuntoAUnaEntregaEmbarcada()
        PedidoAbierto("VtsEmbarcada")
        Dim dia As String = Today.AddDays(5).ToString("yyyyMMdd")
        Ejecuta("INSERT INTO log_entregas_parciales (ident, FPEDIDO, IDMOV, IDDOC, CODIGOC, NOMBREC, CANTIDAD, cantidadr, FECHANUE, fechar, FECHAANT, PRECIOANT, PRECIONVO, OBSERVA, embarque) VALUES (1, '501', 2, 1, 'C001', 'Cliente A', 2, 2, '" & dia & "', '" & dia & "', '20261218', 5, 5, 'Embarcada', 1)")
        Dim f As FrmVts03 = EnviosParciales()
        Dim aviso As Label = Control(Of Label)(f, "lblMensajes")
        Control(Of TextBox)(f, "txtDCantPar").Text = "2"
        Pulsa(f, "tstCrearEP")
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes)
            Pulsa(f, "tstGuardarCambiosEP")
            Espera(Function() aviso.Text.StartsWith("Proceso terminado") OrElse mensajes.Count > 0)
        End Using
        f.Close()
        Assert.Equal("", String.Join("|", mensajes))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales WHERE IDMOV = 2 AND CANTIDAD = 2")))
        Assert.Equal(dia & " " & dia & " Embarcada", CDate(Valor("SELECT FECHANUE FROM log_entregas_parciales WHERE ident = 1")).ToString("yyyyMMdd") & " " & CDate(Valor("SELECT fechar FROM log_entregas_parciales WHERE ident = 1")).ToString("yyyyMMdd") & " " & CStr(Valor("SELECT OBSERVA FROM log_entregas_parciales WHERE ident = 1")))
    End Sub

    ' FrmVts03's partial delivery when the notice of the change cannot be sent (a recipient is set
    ' for it, no mail server): the program says the operation will not be done, and it is not logged.
    <Fact>
    Public Sub EnviosParciales_NoGuardaSinEnviarElAviso()
        PedidoAbierto("VtsSinAviso")
        Ejecuta("INSERT INTO tbl00002tk (ident, para_to, operacion, subopera, para_cc, para_bcc, descrip) VALUES (5, '1', '1', '1', '', '', 'Entregas parciales')")
        Dim f As FrmVts03 = EnviosParciales()
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Control(Of TextBox)(f, "txtDCantPar").Text = "4"
        Pulsa(f, "tstCrearEP")
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes)
            Pulsa(f, "tstGuardarCambiosEP")
            Espera(Function() Not Cargando(f) AndAlso partidas.Enabled)
        End Using
        Dim aviso As String = Control(Of Label)(f, "lblMensajes").Text
        f.Close()
        Assert.Contains("la operación solicitada no se realizará", aviso.ToLower())
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales")))
    End Sub

    ' FrmVts03's client date moved back with no access key typed (M31002): on Yes the program asks
    ' for the key and leaves the form open to type it; the client's date stays.
    <Fact>
    Public Sub EnviosParciales_PideLaClaveDeLaFechaDelCliente()
        PedidoAbierto("VtsSinClave")
        Dim f As FrmVts03 = EnviosParciales()
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Control(Of DateTimePicker)(f, "dtpDFechaCliN").Value = New Date(2026, 12, 10)
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes, DialogResult.Yes)
            Pulsa(f, "tstGuardarCambiosP")
            Espera(Function() Not Cargando(f) AndAlso partidas.Enabled)
        End Using
        Dim aviso As String = Control(Of Label)(f, "lblMensajes").Text
        Dim abierta As Boolean = partidas.Enabled
        f.Close()
        Assert.Equal("Se necesita clave de acceso", aviso)
        Assert.True(abierta)
        Assert.Equal("20261218", CDate(Valor("SELECT CFECHAEX01 FROM fecha_cliente WHERE CIDMOVIM01 = 2")).ToString("yyyyMMdd"))
    End Sub
End Class
