''' <summary>
''' The jobs of 001 that ask Yes/No before they change anything, answered by the test's timer
''' (Prueba.Cierra): the production order deleted (FrmPln06, M32004), an order closed and cancelled
''' (FrmPrd01, M80005), a transport unit deleted (FrmEmb03, M20003), a product taken off a
''' customer's price list (FrmVts05, M20002), a row of quantities by characteristic deleted
''' (Frmvts09) and a line's client date changed (FrmVts03, M31002), each on a fresh company database
''' of the SQL Server stand-in; with No nothing changes.
''' </summary>
Public Class ConfirmedJobsTests
    Private ReadOnly mensajes As New List(Of String)

    ' Production order 1 of the stock customer, one line, its tracking at the state given.
    Private Shared Sub OrdenDeProduccion(ByVal estado As Integer)
        Empresa("ConfOrden", "transacciodocto", "transacciomovi", "seguimiento", "seguimientolog", "tblturnos", "tblconceptostk", "tblconfiguraciontk", "estruc_producto")
        Servidor()
        Ejecuta("UPDATE tblconfiguraciontk SET valor = 1 WHERE ident = 25 AND ctipodoc = 101", "UPDATE tblconfiguraciontk SET valor = 3 WHERE ident = 14 AND ctipodoc = 101",
                "INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO) VALUES (2, 2, 4)",
                "INSERT INTO tblturnos (Nombregrup, Diacomplet) VALUES ('Lunes a sábado', 6)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL) VALUES (1, 'STOCK', 'Almacén propio')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'PT', 'Producto terminado')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1)",
                "INSERT INTO transacciodocto (folio, serie, concep, fecha, codcteprov, observdoc, muestra) VALUES (1, '', 'OP', '20260306', 'STOCK', '', 0)",
                "INSERT INTO transacciomovi (iddocto, consec, unidades, codprod, codalm, idprod, idalm, idunidad, observmov) VALUES (1, 2048, 100, 'TAPA', 'PT', 1, 1, 1, '')",
                "INSERT INTO seguimiento (cfolio, ESTADO, depto, tipodoc, serie, partida) VALUES (1, " & estado & ", 'PLN', 'OP', '', 1)")
    End Sub

    ' M32004: the order typed by folio and deleted with the answer given; the rows of order 1 left.
    Private Function EliminaOrden(ByVal respuesta As DialogResult) As Integer
        DesdeMenu("M32004",
            Sub(f)
                Dim folio = Control(Of TextBox)(f, "txtFolio")
                folio.Focus()
                folio.Text = "1"
                Control(Of TextBox)(f, "txtObservOp").Focus()
                Application.DoEvents()
                Clic(f, "tsbEliminar")
            End Sub, mensajes, respuesta)
        Return CInt(Valor("SELECT (SELECT COUNT(*) FROM transacciodocto) + (SELECT COUNT(*) FROM transacciomovi) + (SELECT COUNT(*) FROM seguimiento)"))
    End Function

    ' M32004 "Orden de producción": an order not yet in production is deleted with its lines and
    ' tracking once the user says Yes.
    <Fact>
    Public Sub OrdenDeProduccion_EliminaLaOrden()
        OrdenDeProduccion(1)
        Assert.Equal(0, EliminaOrden(DialogResult.Yes))
        Assert.Equal({"¿Deseas eliminar la orden de producción seleccionada?", "Transacción realizada con éxito"}, mensajes)
    End Sub

    ' M32004: with No, or once the order is in production (state 4 on), nothing is deleted.
    <Fact>
    Public Sub OrdenDeProduccion_NoEliminaSinConfirmarNiEnProduccion()
        OrdenDeProduccion(1)
        Assert.Equal(3, EliminaOrden(DialogResult.No))
        Ejecuta("UPDATE seguimiento SET ESTADO = 4")
        Assert.Equal(3, EliminaOrden(DialogResult.Yes))
        Assert.Equal({"¿Deseas eliminar la orden de producción seleccionada?", "¿Deseas eliminar la orden de producción seleccionada?"}, mensajes)
    End Sub

    ' Orders 10K01 (in process) and 11K01 (programmed, statord 0) of the cap; the user ANA with the
    ' key K1 and the processes given (AutorizaProceso grants process 64 when the value mod 128 is below 64).
    Private Shared Sub Ordenes(ByVal procesos As Integer)
        Empresa("ConfCierre", "planea_produccion", "tblconceptostk", "tbl00002tk")
        Servidor()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO planea_produccion (orden, folio, idprodu01, proceso, maquina, seccion, producir, finicial, statord, cidmovim01, serie) VALUES (10, 'K01', 1, 'INY', 'M1', 1, 100, '20200101', 1, 5, 1), (11, 'K01', 1, 'INY', 'M2', 1, 100, '20200101', 0, 6, 1)")
        Usuario("K1")
        EjecutaEn("CompacWAdmin", "UPDATE tbl00001tk SET autoproces = " & procesos & " WHERE clave = 'K1'")
    End Sub

    ' M80005, opened anew: with every order listed, the key typed and the order of movement 'movimiento' picked,
    ' the button is clicked and answered.
    Private Sub CierreDeOrdenes(ByVal boton As String, ByVal movimiento As Integer, ByVal respuesta As DialogResult)
        SueltaFormas()
        DesdeMenu("M80005",
            Sub(f)
                Espera(Function() f.ControlBox)
                Control(Of CheckBox)(f, "chkOCerradas").Checked = True
                Dim grid = Control(Of DataGridView)(f, "dgvOProduccion")
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("cidmovim01").Value) = movimiento).Cells("oproduccion")
                Escribe(f, "mskAcceso", "K1")
                Clic(f, "tst" & boton & "OP")
            End Sub, mensajes, respuesta)
    End Sub

    ' The state and closing date of each order, by movement.
    Private Shared Function Estados() As String
        Return String.Join("|", Consulta("SELECT cidmovim01, statord, fcierre FROM planea_produccion ORDER BY cidmovim01").Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & If(IsDBNull(r(2)), "", CDate(r(2)).ToString("yyyyMMdd"))))
    End Function

    ' M80005 "Cierre de Ordenes": on Yes, with a key whose user holds the order control, the order
    ' is closed (statord 1) or cancelled (statord 2) with today's date.
    <Fact>
    Public Sub CierreDeOrdenes_CierraYCancelaLaOrden()
        Ordenes(1)
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        CierreDeOrdenes("Cerrar", 6, DialogResult.Yes)
        Assert.Equal("5:1:|6:1:" & hoy, Estados())
        CierreDeOrdenes("Cancelar", 5, DialogResult.Yes)
        Assert.Equal("5:2:" & hoy & "|6:1:" & hoy, Estados())
        Assert.Equal({"¿Desea Cerrar de la Orden: K01, Serie: 1, Producto: TAPA?", "¿Desea Cancelar de la Orden: K01, Serie: 1, Producto: TAPA?"}, mensajes)
    End Sub

    ' M80005: on No, or with a key whose user lacks the order control, no order changes.
    <Fact>
    Public Sub CierreDeOrdenes_NoCambiaSinConfirmarNiSinPrivilegio()
        Ordenes(64)
        CierreDeOrdenes("Cerrar", 6, DialogResult.No)
        CierreDeOrdenes("Cancelar", 6, DialogResult.Yes)
        Assert.Equal("5:1:|6:0:", Estados())
        Assert.Equal(2, mensajes.Count)
    End Sub

    ' M80005: Cerrar answered Yes with no key typed asks for the key and leaves the form usable to type it.
    <Fact>
    Public Sub CierreDeOrdenes_SinClaveLaFormaSigueUsable()
        Ordenes(1)
        Dim usable As Boolean
        DesdeMenu("M80005",
            Sub(f)
                Espera(Function() f.ControlBox)
                Clic(f, "tstCerrarOP")
                usable = f.ControlBox AndAlso Control(Of MaskedTextBox)(f, "mskAcceso").Enabled
            End Sub, mensajes, DialogResult.Yes)
        Assert.True(usable)
        Assert.Equal("5:1:|6:0:", Estados())
    End Sub

    ' M20003: the units 7 and 9, the shipping sheet given on unit 9; unit 'unidad' picked in the
    ' list and deleted with the answer given; the units left.
    Private Function EliminaUnidad(ByVal unidad As Integer, ByVal respuesta As DialogResult) As String
        DesdeMenu("M20003",
            Sub(f)
                Dim lista = Control(Of DataGridView)(f, "dgvTransportes")
                lista.CurrentCell = lista.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("unidad").Value) = unidad).Cells("nombre")
                Clic(f, "ToolStripButton1")
            End Sub, mensajes, respuesta)
        Return String.Join(",", Consulta("SELECT unidad FROM cat_unidades ORDER BY unidad").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Function

    Private Shared Sub Unidades()
        Empresa("ConfUnidades", "tblconceptostk", "cat_unidades", "doc_embarque")
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (7, 'TORTON', 'ABC123', 3, 1), (9, 'PIPA', 'JKL456', 5, 1)",
                "INSERT INTO doc_embarque (folio, unidad, fecha) VALUES (1, 9, '20261201')")
    End Sub

    ' M20003 "Unidades de embarque" (FrmEmb03): the unit picked is deleted on Yes.
    <Fact>
    Public Sub UnidadesDeEmbarque_EliminaLaUnidad()
        Unidades()
        Assert.Equal("9", EliminaUnidad(7, DialogResult.Yes))
        Assert.Equal({"Deseas eliminar la celda seleccionada"}, mensajes)
    End Sub

    ' M20003: on No, or for a unit that has shipping sheets, the unit stays.
    <Fact>
    Public Sub UnidadesDeEmbarque_NoEliminaSinConfirmarNiConHojas()
        Unidades()
        Assert.Equal("7,9", EliminaUnidad(7, DialogResult.No))
        Assert.Equal("7,9", EliminaUnidad(9, DialogResult.Yes))
        Assert.Equal(2, mensajes.Count)
    End Sub

    ' M20002: customer C001's list of products P01 and P02 shown (the first search, blank under
    ' Mono, left with Esc), P02 picked and deleted with the answer given; the products left in the
    ' list and in the grid.
    Private Function EliminaDeLaLista(ByVal respuesta As DialogResult) As String
        Empresa("ConfLista", "lista_v2", "log_precios_v2", "tbl00002tk", "tblconceptostk")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CTIPOCLIENTE, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1, 1)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CPRECIO1, CIMPORTEEXTRA1) VALUES (1, 'P01', 'Producto 1', 1, 1, 50, 12), (2, 'P02', 'Producto 2', 1, 1, 70, 12)",
                "INSERT INTO lista_v2 (CIDCLIEN01, CIDPRODU01, descuento, TIPOCAMBIO, FECHA_MOD, CLIENTEPRO) VALUES (1, 1, 80, 1, '20261201', 'CP-1'), (1, 2, 90, 1, '20261201', 'CP-2')")
        Dim f As New COMERCIAL.FrmVts05()
        Dim vigia As Timer = Cierra(mensajes, respuesta)
        f.Show()
        Using reloj As Timer = EligeEnBusqueda(Nothing)
            Control(Of Button)(f, "cmdF3Clientes").PerformClick()
        End Using
        Using reloj As Timer = EligeEnBusqueda("C001")
            Control(Of Button)(f, "cmdF3Clientes").PerformClick()
        End Using
        Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvListaClien")
        lista.CurrentCell = lista.Rows(1).Cells("CCODIGOP01")
        Pulsa(f, "tstEliminar")
        Dim enGrid As String = String.Join(",", lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("CCODIGOP01").Value))))
        f.Close()
        vigia.Dispose()
        Return String.Join(",", Consulta("SELECT CIDPRODU01 FROM lista_v2 ORDER BY CIDPRODU01").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))) & "|" & enGrid
    End Function

    ' M20002 "Lista de Precios Cliente/Producto" (FrmVts05): the product picked leaves the customer's
    ' list on Yes.
    <Fact>
    Public Sub ListaDePrecios_EliminaElProducto()
        Assert.Equal("1|P01", EliminaDeLaLista(DialogResult.Yes))
        Assert.Equal({"¿Desea eliminar este registro?"}, mensajes)
    End Sub

    ' M20002: on No the customer's list stays whole.
    <Fact>
    Public Sub ListaDePrecios_NoEliminaSinConfirmar()
        Assert.Equal("1,2|P01,P02", EliminaDeLaLista(DialogResult.No))
    End Sub

    ' Frmvts09, opened as the finished goods entry (frmApt01) opens it for the shirt MP-01 sold by
    ' size (its code in Label1 and GCampo1), with the sizes already typed for it kept: its row
    ' deleted with the answer given, then accepted; the quantities by characteristic left.
    Private Function EliminaCaracteristicas(ByVal respuesta As DialogResult) As String
        Return SalesOrdersTests.Tallas("MP-01", "MP-01,CH=2,M=3",
            Sub(forma)
                Dim valores = Control(Of DataGridView)(forma, "DgvValores")
                valores.CurrentCell = valores.Rows(0).Cells(1)
                GetType(Control).GetMethod("OnKeyDown", Privado).Invoke(valores, {New KeyEventArgs(Keys.Delete)})
                Clic(forma, "ToolStripButton5")
            End Sub, mensajes, respuesta)
    End Function

    ' Frmvts09: the product's row of quantities by characteristic is deleted on Yes.
    <Fact>
    Public Sub Caracteristicas_EliminaElRenglon()
        Assert.Equal("", EliminaCaracteristicas(DialogResult.Yes))
        Assert.Equal({"Desea eliminar el registro seleccionado"}, mensajes)
    End Sub

    ' Frmvts09: on No the row and its quantities stay.
    <Fact>
    Public Sub Caracteristicas_NoEliminaSinConfirmar()
        Assert.Equal("MP-01,CH=2.00,M=3.00", EliminaCaracteristicas(DialogResult.No))
    End Sub

    ' M31002: open order 501 of client C001, its line 2 of 4 units with the client's date 18/12/2026
    ' (changed no time yet), shown as the user picks it; the client's date set to 10/12/2026 with
    ' the key of a user granted process 17 (value 1), saved and answered; the line's client date and
    ' count of changes.
    Private Function CambiaFechaCliente(ByVal respuesta As DialogResult) As String
        Empresa("ConfFecha", "seguimiento", "seguimientolog", "mov_embarque", "tblconceptostk", "lista", "fecha_cliente", "log_entregas_parciales", "tblconfiguraciontk", "tbl00002tk")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1)",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'PIEZA')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'P01', 'Producto 1', 1)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CCANCELADO, CUNIDADESPENDIENTES, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA) VALUES (1, 501, 2, 2, 0, 14, 1, 'Cliente A', '20261201')",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (1, 1, 1, 10, 10, '20261220', 5), (2, 1, 1, 4, 4, '20261220', 5)",
                "INSERT INTO fecha_cliente (CFECHAEX01, CIDMOVIM01, NUMMOVFC) VALUES ('20261218', 1, 0), ('20261218', 2, 0)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (501, 10, 'P', '', 0)",
                "INSERT INTO tblconfiguraciontk (ident, ctipodoc, Validar) VALUES (15, 101, 0)")
        Usuario("K2")
        EjecutaEn("CompacWAdmin", "UPDATE tbl00001tk SET autoproces = 1 WHERE clave = 'K2'")
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f As New COMERCIAL.FrmVts03()
        Using vigia As Timer = Cierra(mensajes, respuesta)
            f.Show()
            Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvPedidos")
            Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
            Espera(Function() pedidos.RowCount > 0 AndAlso partidas.Enabled)
            CType(partidas.BindingContext(partidas.DataSource), CurrencyManager).Position = 1
            Espera(Function() Control(Of TextBox)(f, "txtDCantSur").Text <> "" AndAlso partidas.Enabled AndAlso Not Cargando(f))
            Control(Of DateTimePicker)(f, "dtpDFechaCliN").Value = New Date(2026, 12, 10)
            Escribe(f, "mskAcceso", "K2")
            Pulsa(f, "tstGuardarCambiosP")
            Espera(Function() Not Cargando(f) AndAlso partidas.Enabled)
        End Using
        f.Close()
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Dim linea = Consulta("SELECT CFECHAEX01, NUMMOVFC FROM fecha_cliente WHERE CIDMOVIM01 = 2").Rows(0)
        Return CDate(linea(0)).ToString("yyyyMMdd") & ":" & CStr(linea(1)) & "|" & CDate(Valor("SELECT CFECHAEX01 FROM fecha_cliente WHERE CIDMOVIM01 = 1")).ToString("yyyyMMdd")
    End Function

    ' M31002 "Envios Parciales de Productos" (FrmVts03): the client's date of the line is changed on
    ' Yes, with the key of a user granted the change, and the change is counted.
    <Fact>
    Public Sub EnviosParciales_CambiaLaFechaDelCliente()
        Assert.Equal("20261210:1|20261218", CambiaFechaCliente(DialogResult.Yes))
        Assert.Equal({"¿Desea modificar la fecha del cliente?"}, mensajes)
    End Sub

    ' M31002: on No the client's date stays.
    <Fact>
    Public Sub EnviosParciales_NoCambiaLaFechaSinConfirmar()
        Assert.Equal("20261218:0|20261218", CambiaFechaCliente(DialogResult.No))
    End Sub
End Class
