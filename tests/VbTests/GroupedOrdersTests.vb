''' <summary>
''' The grouping jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE): the sales orders
''' grouped by product (FRMPLN04, M80008) and the production-order lines grouped with their planning
''' (FRMPLN05, M80011), each form shown as the menu shows it on a company database of its own (EngineeringFormsTests' helpers). These forms read
''' the order tables of the older host edition (MGW10008, MGW10010, MGW10005...); the tests make them
''' in the company database. Runs under Xvfb.
''' </summary>
Public Class GroupedOrdersTests
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>FRMPLN04's worker has ended its last task (the load ends on Operacion 99).</summary>
    Private Shared Function Cargado(ByVal forma As Form) As Boolean
        Return CInt(Campo(Of Object)(forma, "Operacion")) = 99
    End Function

    ''' <summary>
    ''' Two sales orders in tracking state 20: 101 of Cliente A (100 TAPA, 50 FRASCO) and 102 of
    ''' Cliente B (30 TAPA), and the settings FRMPLN04 reads when it opens.
    ''' </summary>
    Private Sub DosPedidos()
        Empresa("Agr", "tblconfiguraciontk", "seguimiento", "tbl00005tk", "planea_produccion")
        Ejecuta("CREATE TABLE MGW10002 (CIDCLIEN01 int, CCODIGOC01 varchar(30))")
        Ejecuta("CREATE TABLE MGW10005 (CIDPRODU01 int, CCODIGOP01 varchar(30), CNOMBREP01 varchar(60))")
        Ejecuta("CREATE TABLE MGW10006 (CIDCONCE01 int, CCODIGOC01 varchar(30), CSERIEPO01 varchar(11))")
        Ejecuta("CREATE TABLE MGW10008 (CIDDOCUM01 int, CIDDOCUM02 int, CFOLIO float, CFECHA datetime, CRAZONSO01 varchar(60))")
        Ejecuta("CREATE TABLE MGW10010 (CIDMOVIM01 numeric(18,0), CIDDOCUM01 int, CIDDOCUM02 int, CIDPRODU01 int, CUNIDADES float, CFECHAEX01 datetime)")
        Ejecuta("INSERT INTO MGW10002 VALUES (9, 'STOCK')")
        Ejecuta("INSERT INTO MGW10005 VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'FRASCO', 'Frasco 1 l')")
        Ejecuta("INSERT INTO MGW10008 VALUES (1, 2, 101, '2026-12-01', 'Cliente A'), (2, 2, 102, '2026-12-02', 'Cliente B')")
        Ejecuta("INSERT INTO MGW10010 VALUES (11, 1, 2, 1, 100, '2026-12-20'), (12, 1, 2, 2, 50, '2026-12-20'), (21, 2, 2, 1, 30, '2026-12-21')")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (101, 20, 'P', '', 1), (102, 20, 'P', '', 1)")
        ' the line range of the grouping (none), the days to the delivery date and the stock customer
        Ejecuta("UPDATE tblconfiguraciontk SET valor = 3 WHERE ident = 14 AND ctipodoc = 101", "UPDATE tblconfiguraciontk SET valor = 9 WHERE ident = 25 AND ctipodoc = 101")
    End Sub

    ''' <summary>FRMPLN04 opened as M80008 opens it, loaded, with a new grouping of both orders.</summary>
    Private Sub AgrupaLosDosPedidos(ByVal forma As Form)
        Espera(Function() Cargado(forma))
        Clic(forma, "tsbNuevo")
        Dim pedidos = Busca(Of DataGridView)(forma, "dgvPedidos")
        Assert.Equal(2, pedidos.RowCount)
        Busca(Of CheckBox)(forma, "cbSelectTodos").Checked = True
        Clic(forma, "tsbAgrupar")
    End Sub

    ' M80008 "Agrupación de Pedidos Pedido": the lines of the chosen orders become one line a
    ' product, with the units added and the customers listed; each order line is mapped to the
    ' position of its product's line in the new order.
    <Fact>
    Public Sub AgrupacionDePedidosJuntaLasPartidasPorProducto()
        DosPedidos()
        Dim forma = NuevaForma("FRMPLN04")
        Dim filas As New List(Of String)
        Muestra(forma,
            Sub()
                AgrupaLosDosPedidos(forma)
                For Each fila As DataGridViewRow In Busca(Of DataGridView)(forma, "dgvDetallesNP").Rows
                    filas.Add(fila.Cells(2).Value & "|" & fila.Cells(4).Value & "|" & fila.Cells(5).Value)
                Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"FRASCO|50|Cliente A(50)", "TAPA|130|Cliente A(100) / Cliente B(30)"}, filas.ToArray())
        Dim lineas = CType(Campo(Of Object)(forma, "PedidosAgrupados"), IEnumerable).Cast(Of COMERCIAL.agrupaPedido)().ToList()
        Assert.Equal({"12>0", "11>1", "21>1"}, lineas.Select(Function(l) l.idMovimientoOrigen & ">" & l.idMovimientoDestino).ToArray())
    End Sub

    ' Units with fractions (weights): the lines of a product add up with their fractions.
    <Fact>
    Public Sub AgrupacionDePedidosSumaLasFraccionesDeLasUnidades()
        DosPedidos()
        Ejecuta("UPDATE MGW10010 SET CUNIDADES = 2.5 WHERE CIDMOVIM01 = 11", "UPDATE MGW10010 SET CUNIDADES = 1.25 WHERE CIDMOVIM01 = 21")
        Dim forma = NuevaForma("FRMPLN04")
        Dim tapa As Object = Nothing
        Muestra(forma,
            Sub()
                AgrupaLosDosPedidos(forma)
                tapa = Busca(Of DataGridView)(forma, "dgvDetallesNP").Rows(1).Cells(4).Value
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(3.75, CDbl(tapa))
    End Sub

    ' The line of a grouping: with the line range of the settings (characters 3 to 4 of the code),
    ' only the products of the line written are grouped.
    <Fact>
    Public Sub AgrupacionDePedidosDeUnaLineaTomaSoloSusProductos()
        DosPedidos()
        Ejecuta("UPDATE tblconfiguraciontk SET valor=3 WHERE ident=28")
        Ejecuta("UPDATE tblconfiguraciontk SET valor=4 WHERE ident=29")
        Dim forma = NuevaForma("FRMPLN04")
        Dim filas As New List(Of String)
        Muestra(forma,
            Sub()
                Espera(Function() Cargado(forma))
                Clic(forma, "tsbNuevo")
                Busca(Of TextBox)(forma, "txtLinea").Text = "PA"
                Busca(Of CheckBox)(forma, "cbSelectTodos").Checked = True
                Clic(forma, "tsbAgrupar")
                For Each fila As DataGridViewRow In Busca(Of DataGridView)(forma, "dgvDetallesNP").Rows
                    filas.Add(fila.Cells(2).Value & "|" & fila.Cells(4).Value)
                Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA|130"}, filas.ToArray())
    End Sub

    ' What Agrupar and Guardar refuse: nothing chosen to group, no grouping to save, and a line to be
    ' delivered after the order's delivery date; nothing is saved.
    <Fact>
    Public Sub AgrupacionDePedidosRechazaSinSeleccionYFechasPosteriores()
        DosPedidos()
        Dim forma = NuevaForma("FRMPLN04")
        Dim avisos As New List(Of String)
        Muestra(forma,
            Sub()
                Espera(Function() Cargado(forma))
                Dim aviso = Busca(Of Label)(forma, "lblMensajes")
                Clic(forma, "tsbNuevo")
                Clic(forma, "tsbAgrupar")
                avisos.Add(aviso.Text)
                Clic(forma, "tsbAceptar")
                avisos.Add(aviso.Text)
                Busca(Of CheckBox)(forma, "cbSelectTodos").Checked = True
                Clic(forma, "tsbAgrupar")
                Dim agrupado = Busca(Of DataGridView)(forma, "dgvDetallesNP")
                agrupado.Rows(1).Cells(6).Value = Busca(Of DateTimePicker)(forma, "dtpFechaEnt").Value.AddDays(5)
                Clic(forma, "tsbAceptar")
                avisos.Add(aviso.Text)
                Assert.True(Cargado(forma))
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"No ha seleccionado pedidos para procesar", "Debe de definir una agrupación.",
                      "Ningún Movimiento puede tener una fecha mayor a la de la fecha de entrega del pedido."}, avisos.ToArray())
        Assert.Equal(0, Consulta("SELECT * FROM tbl00005tk").Rows.Count)
    End Sub

    ' Borrar on an opened grouping (103, of order 101's TAPA line), answered Yes: the form is locked,
    ' toolbar and all, while the worker deletes, and given back when it ends. (Its document is read
    ' with the older host's == , which SQL Server refuses, so the order asked for is 0.)
    <Fact>
    Public Sub AgrupacionDePedidosBloqueaLaFormaMientrasBorra()
        DosPedidos()
        Ejecuta("INSERT INTO MGW10008 VALUES (3, 2, 103, '2026-12-03', 'STOCK')", "INSERT INTO MGW10010 VALUES (31, 3, 2, 1, 100, '2026-12-20')",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (103, 20, 'P', '', 1)",
                "INSERT INTO tbl00005tk (ociddocum, ocidmovim, dciddocum, dcidmovim) VALUES (1, 11, 3, 31)")
        Dim forma = NuevaForma("FRMPLN04")
        Dim barra = Busca(Of ToolStrip)(forma, "tstMenu")
        Dim durante, despues As Boolean
        Muestra(forma,
            Sub()
                Espera(Function() Cargado(forma))
                Busca(Of TextBox)(forma, "txtFolio").Text = "103"
                Espera(Function() Not Cargando(forma))
                Clic(forma, "tsbCancelar")
                durante = barra.Enabled
                Espera(Function() Not Cargando(forma))
                despues = barra.Enabled
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿Borrar el pedido 0?"}, mensajes.ToArray())
        Assert.False(durante)
        Assert.True(despues)
    End Sub

    ' M80011 "Agrupación de Pedidos OP": the order lines with planning of no grouping are listed;
    ' the lines checked in two orders show as one grouped product with both orders and customers.
    <Fact>
    Public Sub AgrupacionDePedidosOPMuestraLosProductosAgrupados()
        DosPedidos()
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, codigo, cidmovim01, movdestino, seccion, idprodu01, sufijo) VALUES (101, '01K01', 'P', '0', '1', 11, 0, 1, 1, 0), (102, '01K01', 'P', '0', '1', 21, 0, 1, 1, 0)")
        Dim forma = NuevaForma("FRMPLN05")
        Dim agrupado As DataGridView = Nothing
        Dim pedidos As Integer
        Muestra(forma,
            Sub()
                Dim lista = Busca(Of DataGridView)(forma, "dgvPedidos")
                Espera(Function() lista.RowCount > 0)
                Dim detalles = Busca(Of DataGridView)(forma, "dgvDetalles")
                pedidos = lista.RowCount
                For i As Integer = 0 To lista.RowCount - 1
                    lista.CurrentCell = lista.Rows(i).Cells(0)
                    Assert.Equal(1, detalles.RowCount)
                    detalles.Rows(0).Cells("Agregar").Value = True
                Next
                agrupado = Busca(Of DataGridView)(forma, "dgvAgrupado")
            End Sub, mensajes)
        ' the components of the grouping are read with the older host's empty-date literal ({ / / }),
        ' which SQL Server refuses: the message of that query is the only one
        Assert.All(mensajes, Sub(m) Assert.StartsWith("Incorrect syntax near '/'", m))
        Assert.Equal(2, pedidos)
        Assert.Equal(1, agrupado.RowCount)
        Assert.Equal("101, 102", CStr(agrupado.Rows(0).Cells(0).Value))
        Assert.Equal("TAPA", CStr(agrupado.Rows(0).Cells(1).Value))
        Assert.Equal(130.0, CDbl(agrupado.Rows(0).Cells(3).Value))
        Assert.Equal("Cliente A, Cliente B", CStr(agrupado.Rows(0).Cells(4).Value))
    End Sub
End Class
