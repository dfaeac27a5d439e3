Imports System.Data.SqlClient
Imports COMERCIAL

' Sales jobs of 001 not covered by SalesFormsTests/SalesDocumentsTests (partial deliveries saved,
' the order release, the customer price list) against the SQL Server stand-in (SQLSERVER_INSTANCE),
' on a company database of the host system, each form opened as FrmPrincipal's menu handler opens it.
Public Class SalesJobsTests
    ' The company with the tables given and the host's decimals for quantities, prices, rates and costs.
    Private Shared Sub Empresa(ByVal prefijo As String, ParamArray tablas As String())
        Prueba.Empresa(prefijo, tablas)
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
    End Sub

    ' An open order (concept 2, state 10) of client C001 with two lines still to ship, each with the
    ' client's date.
    Private Shared Sub PedidoAbierto()
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'PIEZA')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'P01', 'Producto 1', 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'P02', 'Producto 2', 1)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CCANCELADO, CUNIDADESPENDIENTES, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA) VALUES (1, 501, 2, 2, 0, 14, 1, 'Cliente A', '20261201')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (1, 1, 1, 10, 10, '20261220', 5)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (2, 1, 2, 4, 4, '20261220', 5)")
        Ejecuta("INSERT INTO fecha_cliente (CFECHAEX01, CIDMOVIM01) VALUES ('20261218', 1)")
        Ejecuta("INSERT INTO fecha_cliente (CFECHAEX01, CIDMOVIM01) VALUES ('20261218', 2)")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (501, 10, 'P', '', 0)")
    End Sub

    ' FrmVts03 with the open order listed and the line of row 'partida' selected as a user clicks it.
    Private Shared Function EnviosParciales(ByVal partida As Integer) As FrmVts03
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f As New FrmVts03()
        f.Show()
        Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvPedidos")
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Espera(Function() pedidos.RowCount > 0 AndAlso partidas.Enabled)
        ' Mono's grid raises SelectionChanged while it still sets the clicked cell as current (its
        ' binding position changes first, with no current row yet); the grid's binding position is
        ' moved instead, which selects the line with its row current, as a click does under .NET.
        CType(partidas.BindingContext(partidas.DataSource), CurrencyManager).Position = partida
        Espera(Function() Control(Of TextBox)(f, "txtDCantSur").Text <> "" AndAlso partidas.Enabled)
        Return f
    End Function

    ' M31002 "Envios Parciales de Productos": a partial delivery of the selected line, created and
    ' saved, is logged for the order with its quantity and date.
    <Fact>
    Public Sub EnviosParciales_GuardaLaEntregaParcial()
        Empresa("VtsEntrega", "seguimiento", "seguimientolog", "mov_embarque", "tblconceptostk", "lista", "fecha_cliente", "log_entregas_parciales", "tblconfiguraciontk", "tbl00002tk")
        PedidoAbierto()
        Dim f As FrmVts03 = EnviosParciales(1)
        Assert.Equal("4.000", Control(Of TextBox)(f, "txtDCantSur").Text)
        Control(Of TextBox)(f, "txtDCantPar").Text = "4"
        Boton(f, "tstCrearEP").PerformClick()
        Boton(f, "tstGuardarCambiosEP").PerformClick()
        Espera(Function() CInt(Valor("SELECT COUNT(*) FROM log_entregas_parciales")) > 0)
        Assert.Equal(4.0, CDbl(Valor("SELECT CANTIDAD FROM log_entregas_parciales WHERE FPEDIDO = '501' AND IDMOV = 2")))
    End Sub

    ' FrmVts05 with customer C001 and product P01 (list price 50) chosen through their searches.
    Private Shared Function ListaDePrecios(ByVal prefijo As String) As FrmVts05
        Empresa(prefijo, "lista_v2", "log_precios_v2", "tbl00002tk", "tblconceptostk")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CTIPOCLIENTE, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1, 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CPRECIO1, CIMPORTEEXTRA1) VALUES (1, 'P01', 'Producto 1', 1, 1, 50, 12)")
        Dim f As New FrmVts05()
        f.Show()
        Using reloj As Timer = EligeEnBusqueda("P01")
            Control(Of Button)(f, "cmdF3Productos").PerformClick()
        End Using
        Using reloj As Timer = EligeEnBusqueda("C001")
            Control(Of Button)(f, "cmdF3Clientes").PerformClick()
        End Using
        Return f
    End Function

    ' M20002 "Lista de Precios Cliente/Producto": a product added to the customer's list with its %
    ' of adjustment is saved in the list.
    <Fact>
    Public Sub ListaDePrecios_GuardaElProductoAgregadoAlCliente()
        Dim f As FrmVts05 = ListaDePrecios("VtsLista")
        Assert.Equal("50.00", Control(Of TextBox)(f, "txtPrecioL").Text)
        Control(Of TextBox)(f, "txtDescuento").Text = "80"
        Boton(f, "tstAgregar").PerformClick()
        Assert.Equal(1, Control(Of DataGridView)(f, "dgvListaClien").RowCount)
        Boton(f, "tstGuardarCambios").PerformClick()
        Assert.Equal(80.0, CDbl(Valor("SELECT descuento FROM lista_v2 WHERE CIDCLIEN01 = 1 AND CIDPRODU01 = 1")))
        Assert.Equal(1, Control(Of DataGridView)(f, "dgvListaClien").RowCount)
    End Sub

    ' M20002: the % of adjustment cleared by a click in its box is refused on adding, and 80 typed
    ' key by key shows 80% of the list price; the product is then added.
    <Fact>
    Public Sub ListaDePrecios_AjusteBorradoYTecleado()
        Dim f As FrmVts05 = ListaDePrecios("VtsListaAjuste")
        Dim ajuste As TextBox = Control(Of TextBox)(f, "txtDescuento")
        StructureHandlersTests.Evento(ajuste, "OnClick", EventArgs.Empty)
        Boton(f, "tstAgregar").PerformClick()
        Assert.Equal("El % de ajuste no puede ser igual a 0", Control(Of Label)(f, "lblMensajes").Text)
        For Each c As Char In "80"
            ScreenFaultsTests.Teclea(ajuste, c)
        Next
        Assert.Equal("40.00", Control(Of TextBox)(f, "txtPrecioProd").Text)
        Boton(f, "tstAgregar").PerformClick()
        Assert.Equal(1, Control(Of DataGridView)(f, "dgvListaClien").RowCount)
        f.Close()
    End Sub

    ' M20002: F3 in the product box picks the product and, on leaving the box, its code is looked up
    ' again (name, list price and packing from the one table DevuelveDTS returns) with no error
    ' shown.
    <Fact>
    Public Sub ListaDePrecios_F3EnElProductoLoBuscaAlSalir()
        Empresa("VtsListaF3", "lista_v2", "log_precios_v2", "tbl00002tk", "tblconceptostk")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CTIPOCLIENTE, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1, 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CPRECIO1, CIMPORTEEXTRA1) VALUES (1, 'P01', 'Producto 1', 1, 1, 50, 12)")
        Dim mensajes As New List(Of String)
        Dim f As New FrmVts05()
        f.Show()
        Using reloj As Timer = EligeEnBusqueda("C001")
            Control(Of Button)(f, "cmdF3Clientes").PerformClick()
        End Using
        Dim producto As TextBox = Control(Of TextBox)(f, "txtCProducto")
        producto.Focus()
        Using vigia As Timer = Cierra(mensajes), reloj As Timer = EligeEnBusqueda("P01")
            GetType(Control).GetMethod("OnKeyDown", Privado).Invoke(producto, {New KeyEventArgs(Keys.F3)})
            GetType(Control).GetMethod("OnLostFocus", Privado).Invoke(producto, {EventArgs.Empty})
            Application.DoEvents()
        End Using
        Assert.Empty(mensajes)
        Assert.Equal("PRODUCTO 1", Control(Of TextBox)(f, "txtNomProducto").Text)
        Assert.Equal("50.00", Control(Of TextBox)(f, "txtPrecioL").Text)
        f.Close()
    End Sub
End Class
