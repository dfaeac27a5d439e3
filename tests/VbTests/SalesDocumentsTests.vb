Imports System.Data.SqlClient
Imports COMERCIAL

' Sales document jobs of 001 (FrmVts03, FrmVts07) against the SQL Server stand-in (SQLSERVER_INSTANCE),
' on a company database of the host system ("LORLEREL I COMERCIAL"), each form opened as
' FrmPrincipal's menu handler opens it.
Public Class SalesDocumentsTests
    ' The company with the tables given and the host's decimals for quantities, prices, rates and costs.
    Private Shared Sub Empresa(ByVal prefijo As String, ParamArray tablas As String())
        Prueba.Empresa(prefijo, tablas)
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
    End Sub

    Private Shared Sub Embarque(ByVal folio As Integer, ByVal estatus As Integer, ByVal pedido As Integer)
        Ejecuta("INSERT INTO doc_embarque (folio, elaboro, unidad, estatus) VALUES (" & folio & ", 'ANA', 1, " & estatus & ")")
        Ejecuta("INSERT INTO mov_embarque (folio, PEDIDO, CANTIDAD, movfinal, idclien01, Smaquila, Cidalmacen) VALUES (" & folio & ", " & pedido & ", 5, 0, 1, 0, 1)")
    End Sub

    ' M31005 "Factura": FrmVts07 lists the closed shipments (estatus 1) not yet invoiced.
    <Fact>
    Public Sub Factura_ListaLosEmbarquesPorFacturar()
        Empresa("VtsFactura", "doc_embarque", "mov_embarque", "cat_unidades", "seguimiento")
        Ejecuta("INSERT INTO cat_unidades (Nombre, unidad, Estado) VALUES ('TORTON', 1, 1)")
        Embarque(7, 1, 301)
        Embarque(8, 0, 302)
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Facturas")
        Dim f As New FrmVts07()
        f.Show()
        Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvFacturasP")
        Espera(Function() lista.RowCount > 0)
        Assert.Equal(1, lista.RowCount)
        Assert.Equal(7, CInt(lista.Rows(0).Cells(0).Value))
        Assert.Equal("TORTON", CStr(lista.Rows(0).Cells(1).Value))
        Assert.Equal("Facturar", Boton(f, "tsbFactura").Text)
    End Sub

    ' M31005: Hoja Embarque lists the shipments again under the headers Folio, Transporte and Elaboró.
    <Fact>
    Public Sub Factura_HojaEmbarqueVuelveALosEmbarques()
        Empresa("VtsHoja", "doc_embarque", "mov_embarque", "cat_unidades", "seguimiento")
        Ejecuta("INSERT INTO cat_unidades (Nombre, unidad, Estado) VALUES ('TORTON', 1, 1)")
        Embarque(7, 1, 301)
        Dim mensajes As New List(Of String)
        Dim lista As String = ""
        Abre("M31005", Sub(f)
                           Espera(Function() Not Cargando(f))
                           Pulsa(f, "tsbEmbarques")
                           Dim embarques As DataGridView = Control(Of DataGridView)(f, "dgvFacturasP")
                           lista = String.Join("|", embarques.Columns(1).HeaderText, embarques.Columns(2).HeaderText, embarques.RowCount)
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("Transporte|Elaboró|1", lista)
    End Sub

    ' M31002 "Envios Parciales de Productos": FrmVts03 lists the open orders (concept 2, state 10) with
    ' the lines that still have units to ship.
    <Fact>
    Public Sub EnviosParciales_ListaPedidosYPartidasPorSurtir()
        Empresa("VtsParcial", "seguimiento", "mov_embarque", "tblconceptostk", "lista", "fecha_cliente", "log_entregas_parciales")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS) VALUES (1, 'C001', 'Cliente A', 1)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'PIEZA')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'P01', 'Producto 1', 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'P02', 'Producto 2', 1)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CCANCELADO, CUNIDADESPENDIENTES, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA) VALUES (1, 501, 2, 2, 0, 10, 1, 'Cliente A', '20261201')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (1, 1, 1, 10, 10, '20261220', 5)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CPRECIO) VALUES (2, 1, 2, 4, 0, '20261220', 5)")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (501, 10, 'P', '', 0)")
        ' The form's date pickers take dates as the program's users write them (day first).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Dim f As New FrmVts03()
        f.Show()
        Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvPedidos")
        Dim partidas As DataGridView = Control(Of DataGridView)(f, "dgvDetallesP")
        Espera(Function() pedidos.RowCount > 0)
        Assert.Equal(1, pedidos.RowCount)
        Assert.Equal(501, CInt(pedidos.Rows(0).Cells("folioP").Value))
        Assert.Equal(1, partidas.RowCount)
        Assert.Equal("P01", CStr(partidas.Rows(0).Cells("codigoD").Value))
    End Sub

    ' M31004 "Remisión": with no closed shipment waiting, FrmVts07 opens for remissions and says so.
    <Fact>
    Public Sub Remision_SinEmbarquesLoAvisa()
        Empresa("VtsRemision", "doc_embarque", "mov_embarque", "cat_unidades", "seguimiento")
        Embarque(9, 0, 303)
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Remisiones")
        Dim f As New FrmVts07()
        f.Show()
        Dim aviso As Label = Control(Of Label)(f, "LblInfo")
        Espera(Function() aviso.Text = "No hay embarques para remisionar")
        Assert.Equal("No hay embarques para remisionar", aviso.Text)
        Assert.Equal(0, Control(Of DataGridView)(f, "dgvFacturasP").RowCount)
        Assert.Equal("Remisión", Boton(f, "tsbFactura").Text)
    End Sub

    ' Released shipment 41 of order 301 (document documento, 20 units of PT-5 for customer C3), with the
    ' address Hidalgo 10 in the host's catalogue tipoCatalogo (1 the customer's, 3 the document's).
    Private Shared Sub EmbarqueLiberado(ByVal documento As Integer, ByVal tipoCatalogo As Integer)
        Empresa("VtsFacturar", "doc_embarque", "mov_embarque", "cat_unidades", "seguimiento", "sustitucionmulti", "unidad_conversion")
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Ejecuta("INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (1, 'Peso mexicano')",
                "INSERT INTO admAgentes (CIDAGENTE, CCODIGOAGENTE, CNOMBREAGENTE) VALUES (1, 'A1', 'Agente 1')",
                "INSERT INTO admDocumentosModelo (CIDDOCUMENTODE) VALUES (12)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CVERFACELE) VALUES (4, '4', 'Factura', 12, '0')",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CRFC, CESTATUS) VALUES (3, 'C3', 'Cliente A', 'CAA010101AB1', 1)",
                "INSERT INTO admDomicilios (CIDDIRECCION, CIDCATALOGO, CTIPOCATALOGO, CTIPODIRECCION, CNOMBRECALLE, CCOLONIA) VALUES (1, 3, " & tipoCatalogo & ", 0, 'Hidalgo 10', 'Centro')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Producto terminado')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (5, 'PT-5', 'Tapa roscada', 1)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CIDAGENTE, CUNIDADESPENDIENTES) VALUES (" & documento & ", 301, 2, 2, 3, 'Cliente A', 1, 20)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CUNIDADESPENDIENTES, CPRECIO) VALUES (1, " & documento & ", 5, 1, 20, 20, 5)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (301, 10, 'P', '', 0)",
                "INSERT INTO cat_unidades (unidad, Nombre, Estado) VALUES (7, 'TORTON', 1)",
                "INSERT INTO doc_embarque (folio, elaboro, unidad, estatus) VALUES (41, 'JUAN', 7, 1)",
                "INSERT INTO mov_embarque (folio, pedido, idclien01, cidprodu01, cnombrep01, lote, cantidad, movorigen, Smaquila, movfinal, Cidalmacen) VALUES (41, 301, 3, 5, 'Tapa roscada', 'L-01', 12, 1, 0, 0, 1)")
    End Sub

    ' M31005 as the user: the first shipment of the list ticked, Facturar, then Guardar, then the user's
    ' further steps (despues); the customer, address and total the invoice showed.
    Private Shared Function FacturaElPrimero(ByVal mensajes As List(Of String), Optional ByVal despues As Action(Of Form) = Nothing) As String
        Dim factura As String = ""
        AbreComoUsuario("M31005", Sub(f)
                                      Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvFacturasP")
                                      Espera(Function() lista.RowCount > 0 AndAlso Not Cargando(f))
                                      lista.Rows(0).Cells("Column4").Value = True
                                      Pulsa(f, "tsbFactura")
                                      Espera(Function() Not Cargando(f) AndAlso Boton(f, "TsbGuardar").Enabled)
                                      factura = String.Join("|", Control(Of TextBox)(f, "txtCli").Text, Control(Of TextBox)(f, "txtDir").Text, Control(Of TextBox)(f, "txtTotal").Text)
                                      Pulsa(f, "TsbGuardar")
                                      despues?.Invoke(f)
                                  End Sub, mensajes)
        Return factura
    End Function

    ' M31005 "Factura": the released shipment ticked in the list is invoiced (Facturar, then Guardar) in the
    ' host's document of the concept chosen; the order line keeps what is still to invoice and the
    ' shipment line points at the invoice's movement.
    <Fact>
    Public Sub Factura_FacturaElEmbarqueElegido()
        EmbarqueLiberado(1, 1)
        Dim mensajes As New List(Of String)
        Dim factura As String = FacturaElPrimero(mensajes)
        Assert.Equal({"El documento con folio 1 se guardó correctamente", "El registro se grabo correctamente"}, mensajes)
        Assert.Equal("Cliente A|Hidalgo 10 Centro|69.60", factura)
        Assert.Equal("1|4|1", String.Join("|", Consulta("SELECT CFOLIO, CIDCONCEPTODOCUMENTO, CIMPRESO FROM admDocumentos WHERE CIDDOCUMENTODE = 12").Rows(0).ItemArray))
        Dim movimiento As DataRow = Consulta("SELECT m.CIDMOVIMIENTO, p.CCODIGOPRODUCTO, a.CCODIGOALMACEN, m.CUNIDADES, m.CIDMOVTOORIGEN FROM admMovimientos m INNER JOIN admProductos p ON m.CIDPRODUCTO = p.CIDPRODUCTO " &
                                                 "INNER JOIN admAlmacenes a ON m.CIDALMACEN = a.CIDALMACEN WHERE m.CIDDOCUMENTODE = 12").Rows(0)
        Assert.Equal("PT-5|1|12|1", String.Join("|", movimiento.ItemArray.Skip(1)))
        Assert.Equal(8.0, CDbl(Valor("SELECT CUNIDADESPENDIENTES FROM admMovimientos WHERE CIDMOVIMIENTO = 1")))
        Assert.Equal(8.0, CDbl(Valor("SELECT CUNIDADESPENDIENTES FROM admDocumentos WHERE CIDDOCUMENTO = 1")))
        Assert.Equal(CInt(movimiento(0)), CInt(Valor("SELECT movfinal FROM mov_embarque WHERE folio = 41")))
    End Sub

    ' M31005 "Ver Facturas": the invoice just saved, picked in the search, shows its line.
    <Fact>
    Public Sub Factura_VerFacturasMuestraSuRenglon()
        EmbarqueLiberado(1, 1)
        Dim mensajes As New List(Of String)
        Dim renglon As String = ""
        FacturaElPrimero(mensajes, Sub(f)
                                       EligeConF3(f, "tsbVer", "1")
                                       Dim fila As DataGridViewRow = Control(Of DataGridView)(f, "dgvDocumento").Rows(0)
                                       renglon = String.Join("|", fila.Cells("codigo").Value, fila.Cells("descrip").Value, fila.Cells("cant").Value)
                                   End Sub)
        Assert.Equal({"El documento con folio 1 se guardó correctamente", "El registro se grabo correctamente"}, mensajes)
        Assert.Equal("PT-5|Tapa roscada|12.00", renglon)
    End Sub

    ' M31005: a customer with no address of its own (the list shows the address its order, document 3,
    ' holds) is invoiced as well, and the order line keeps only what is still to invoice.
    <Fact>
    Public Sub Factura_ClienteSinDomicilioBajaLoPendiente()
        EmbarqueLiberado(3, 3)
        Dim mensajes As New List(Of String)
        FacturaElPrimero(mensajes)
        Assert.Equal({"El documento con folio 1 se guardó correctamente", "El registro se grabo correctamente"}, mensajes)
        Assert.Equal(8.0, CDbl(Valor("SELECT CUNIDADESPENDIENTES FROM admMovimientos WHERE CIDMOVIMIENTO = 1")))
    End Sub

    ' M31006 "Factura Posfechada": a client allowed pesos and dollars (currencies 1 and 2) who picks
    ' dollars in the currency search gets dollars on the invoice.
    <Fact>
    Public Sub FacturaPosfechada_TomaLaSegundaMonedaDelCliente()
        Empresa("VtsPosfechada")
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Ejecuta("CREATE TABLE MGW10006 (CCODIGOC01 varchar(30), CNOMBREC01 varchar(60), CIDDOCUM01 int, CSERIEPO01 varchar(11))",
                "CREATE TABLE MGW10001 (CIDAGENTE int, CCODIGOA01 varchar(30), CNOMBREA01 varchar(60))",
                "CREATE TABLE MGW10002 (CCODIGOC01 varchar(30), CIDMONEDA int, CIDMONEDA2 int)",
                "CREATE TABLE MGW10034 (CIDMONEDA int, CNOMBREM01 varchar(60), CDESCRIP01 varchar(60))",
                "INSERT INTO MGW10001 VALUES (0, '(Ninguno)', '(Ninguno)')",
                "INSERT INTO MGW10002 VALUES ('C1', 1, 2)",
                "INSERT INTO MGW10034 VALUES (1, 'Peso', 'Pesos'), (2, 'Dolar', 'Dolares')")
        Dim moneda As String = Nothing
        Abre("M31006", Sub(f)
                           Escribe(f, "txtCodCli", "C1")
                           EligeConF3(f, "Button1", "2")
                           moneda = Control(Of TextBox)(f, "txtMoneda").Text
                       End Sub)
        Assert.Equal("DOLAR", moneda)
    End Sub
End Class
