Imports System.Data.SqlClient
Imports COMERCIAL

' Sales document jobs of 001 (FrmVts03, FrmVts07) against the SQL Server stand-in (SQLSERVER_INSTANCE),
' on a company database of the host system ("LORLEREL I COMERCIAL"), each form opened as
' FrmPrincipal's menu handler opens it.
Public Class SalesDocumentsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Odb As Type = GetType(FrmVts07).Assembly.GetType("COMERCIAL.OdbConnection")

    Private Shared Sub Empresa(ByVal prefijo As String, ParamArray tablas As String())
        Dim nombre As String = prefijo & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=master;User Id=sa;Password=Prueba.01")
            cn.Open()
            Using cmd As New SqlCommand("CREATE DATABASE " & nombre, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {nombre, "LORLEREL I COMERCIAL"})
        For Each tabla As String In tablas
            Ejecuta(New System.Resources.ResourceManager("COMERCIAL.Resources", Odb.Assembly).GetString(tabla))
        Next
        Principal().PRutaEmpresa = nombre
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
    End Sub

    ' The main window the program runs (My.Forms' default instance): the forms read the company from it.
    Private Shared Function Principal() As FrmPrincipal
        Dim todas As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        Dim formas As Object = Odb.Assembly.GetType("My.MyProject").GetProperty("Forms", todas).GetValue(Nothing)
        Return CType(formas.GetType.GetProperty("FrmPrincipal", todas).GetValue(formas), FrmPrincipal)
    End Function

    Private Shared Function Conexion() As String
        Return "Data Source=" & Instancia & ";Initial Catalog=" & CStr(Odb.GetField("ruta").GetValue(Nothing)) & ";User Id=sa;Password=Prueba.01"
    End Function

    Private Shared Sub Ejecuta(ByVal sql As String)
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Lets the form's background workers finish: their completion runs on this thread.
    Private Shared Sub Espera(ByVal listo As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(30)
        Do Until listo() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Application.DoEvents()
    End Sub

    Private Shared Function Control(Of T As Control)(ByVal f As Form, ByVal nombre As String) As T
        Return CType(f.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Boton(ByVal f As Form, ByVal nombre As String) As ToolStripItem
        For Each barra As ToolStrip In f.Controls.Find("ToolStrip1", True).OfType(Of ToolStrip)()
            If barra.Items.ContainsKey(nombre) Then Return barra.Items(nombre)
        Next
        Return Nothing
    End Function

    Private Shared Sub Embarque(ByVal folio As Integer, ByVal estatus As Integer, ByVal pedido As Integer)
        Ejecuta("INSERT INTO doc_embarque (folio, elaboro, unidad, estatus) VALUES (" & folio & ", 'ANA', 1, " & estatus & ")")
        Ejecuta("INSERT INTO mov_embarque (folio, PEDIDO, CANTIDAD, movfinal, idclien01, Smaquila, Cidalmacen) VALUES (" & folio & ", " & pedido & ", 5, 0, 1, 0, 1)")
    End Sub

    ' M31005 "Factura": FrmVts07 lists the closed shipments (estatus 1) not yet invoiced.
    <Fact>
    Public Sub Factura_ListaLosEmbarquesPorFacturar()
        Empresa("VtsFactura", "doc_embarqueC", "mov_embarqueC", "cat_unidadesC")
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
    ' M31002 "Envios Parciales de Productos": FrmVts03 lists the open orders (concept 2, state 10) with
    ' the lines that still have units to ship.
    <Fact>
    Public Sub EnviosParciales_ListaPedidosYPartidasPorSurtir()
        Empresa("VtsParcial", "seguimientoC", "mov_embarqueC", "tblconceptostkC", "listaC", "fecha_clienteC", "log_entregas_parcialesC")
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
        Empresa("VtsRemision", "doc_embarqueC", "mov_embarqueC", "cat_unidadesC")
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
End Class
