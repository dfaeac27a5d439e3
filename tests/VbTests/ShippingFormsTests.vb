Imports System.Data.SqlClient
Imports System.Reflection
Imports COMERCIAL

' Shipping jobs of 001 (FrmEmb01 "Hoja de embarque", FrmEmb03 "Unidades de embarque") against the SQL
' Server stand-in (SQLSERVER_INSTANCE), on a company database of the host system, each form opened as
' the program opens it.
Public Class ShippingFormsTests
    ' The company with the tables of orders, shipments, units, settings and lots.
    Private Shared Sub Empresa(ByVal prefijo As String)
        Prueba.Empresa(prefijo, "seguimiento", "mov_embarque", "doc_embarque", "cat_unidades", "tblconceptostk", "tblconfiguraciontk", "acumuladolotestk")
    End Sub

    ' The settings the shipping sheet reads when it opens: unit decimals, the order filter (row 44) and
    ' the last shipping folio (row 19), here 41.
    Private Shared Sub Configuracion()
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES) VALUES (2)")
        Ejecuta("UPDATE tblconfiguraciontk SET valor = 41 WHERE ident = 19 AND ctipodoc = 1000", "UPDATE tblconceptostk SET clave = 'L' WHERE ident = 3 AND ctipodoc = 1000")
    End Sub

    Private Shared Sub Pedido(ByVal id As Integer, ByVal folio As Integer, ByVal cliente As String, ByVal pendientes As Integer)
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CRAZONSOCIAL, CUNIDADESPENDIENTES) VALUES (" & id & ", " & folio & ", 2, '" & cliente & "', " & pendientes & ")")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (" & folio & ", 10, 'P', '', 0)")
    End Sub

    ' FrmEmb01 loads its orders in the background: the folio is on screen once the load has ended.
    Private Shared Function HojaAbierta() As FrmEmb01
        Dim f As New FrmEmb01()
        f.Show()
        Dim limite As Date = Date.Now.AddSeconds(30)
        Do While Control(Of TextBox)(f, "txtFolio").Text = "" AndAlso Date.Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return f
    End Function

    ' M32003 "Hoja de embarque": the sheet lists the orders still to ship, takes the next shipping folio,
    ' and hands it back when it is left unsaved.
    <Fact>
    Public Sub HojaDeEmbarque_ListaPedidosPendientesYTomaElFolio()
        Empresa("EmbHoja")
        Configuracion()
        Pedido(1, 301, "Cliente A", 5)
        Pedido(2, 302, "Cliente B", 0)
        Dim f As FrmEmb01 = HojaAbierta()
        Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvDocumento")
        Assert.Equal(1, pedidos.RowCount)
        Assert.Equal(301, CInt(pedidos.Rows(0).Cells("Column1").Value))
        Assert.Equal("42", Control(Of TextBox)(f, "txtFolio").Text)
        Assert.Equal(42, CInt(Valor("SELECT valor FROM tblconfiguraciontk WHERE ident=19 AND ctipodoc=1000")))
        f.Close()
        Assert.Equal(41, CInt(Valor("SELECT valor FROM tblconfiguraciontk WHERE ident=19 AND ctipodoc=1000")))
    End Sub

    ' A sheet left unsaved hands its folio back only while no later sheet has taken the next one.
    <Fact>
    Public Sub HojaDeEmbarque_NoDevuelveElFolioSiOtraHojaTomoElSiguiente()
        Empresa("EmbFolios")
        Configuracion()
        Dim primera As FrmEmb01 = HojaAbierta()
        Dim segunda As FrmEmb01 = HojaAbierta()
        Assert.Equal("43", Control(Of TextBox)(segunda, "txtFolio").Text)
        primera.Close()
        Assert.Equal(43, CInt(Valor("SELECT valor FROM tblconfiguraciontk WHERE ident=19 AND ctipodoc=1000")))
        segunda.Close()
        Assert.Equal(42, CInt(Valor("SELECT valor FROM tblconfiguraciontk WHERE ident=19 AND ctipodoc=1000")))
    End Sub

    ' An order clicked in the sheet's list shows its tracking state (the key of its state), as the
    ' first order shows it when the sheet opens.
    <Fact>
    Public Sub HojaDeEmbarque_ElPedidoElegidoMuestraSuEstado()
        Empresa("EmbEstado")
        Configuracion()
        Pedido(1, 301, "Cliente A", 5)
        Pedido(2, 302, "Cliente B", 3)
        Ejecuta("UPDATE seguimiento SET ESTADO = 22 WHERE cfolio = 302")
        Dim f As FrmEmb01 = HojaAbierta()
        Dim pedidos As DataGridView = Control(Of DataGridView)(f, "dgvDocumento")
        Dim estado As Label = Control(Of Label)(f, "Label23")
        Dim mensajes As New List(Of String)
        Using vigia As Timer = Cierra(mensajes)
            pedidos.CurrentCell = pedidos.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("Column1").Value) = 302).Cells("Column1")
            GetType(Control).GetMethod("OnClick", Privado).Invoke(pedidos, {EventArgs.Empty})
        End Using
        Assert.Equal("", String.Join("|", mensajes))
        Assert.Equal("SURTIDO", estado.Text)
        f.Close()
    End Sub

    ' Adding a line to the sheet runs the licence test first; the licence can't be had, so the line is
    ' refused and the sheet stays as it was.
    <Fact>
    Public Sub HojaDeEmbarque_AgregarSinLicenciaNoAgregaLaPartida()
        Empresa("EmbLicencia")
        Configuracion()
        Pedido(1, 301, "Cliente A", 5)
        Dim f As FrmEmb01 = HojaAbierta()
        Boton(f, "tstNuevo").PerformClick()
        Dim agregar As ToolStripItem = Boton(f, "tstAgregar")
        Assert.True(agregar.Enabled)
        Control(Of TextBox)(f, "txtCantidad").Text = "5"
        Assert.Throws(Of UnauthorizedAccessException)(Sub() agregar.PerformClick())
        Assert.Equal(0, Control(Of DataGridView)(f, "dgvEmbarques").RowCount)
        f.Close()
    End Sub

    ' The sheet is saved only with lines, a transport unit and who made it: an empty sheet writes nothing.
    <Fact>
    Public Sub HojaDeEmbarque_GuardarSinPartidasNoGuardaNada()
        Empresa("EmbVacia")
        Configuracion()
        Dim f As FrmEmb01 = HojaAbierta()
        Boton(f, "tstNuevo").PerformClick()
        Control(Of TextBox)(f, "TxtElabora").Text = "JUAN"
        Boton(f, "tstaceptar").PerformClick()
        Assert.Equal("Faltan datos obligatorios", Control(Of Label)(f, "LblInfo").Text)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM doc_embarque")))
        f.Close()
    End Sub

    ' Enter on the unit code shows the active transport unit of that code; a unit out of service is not
    ' offered.
    <Fact>
    Public Sub HojaDeEmbarque_UnidadDeTransporteMuestraSoloUnidadesActivas()
        Empresa("EmbUnidad")
        Configuracion()
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (7, 'TORTON', 'ABC123', 3, 1)")
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (8, 'RABON', 'XYZ789', 2, 2)")
        Dim f As FrmEmb01 = HojaAbierta()
        Dim codigo As TextBox = Control(Of TextBox)(f, "TxtCodUni")
        Dim teclaArriba As MethodInfo = GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic)
        codigo.Text = "7"
        teclaArriba.Invoke(codigo, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("TORTON", Control(Of TextBox)(f, "txtNomUni").Text)
        codigo.Text = "8"
        teclaArriba.Invoke(codigo, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("", Control(Of TextBox)(f, "txtNomUni").Text)
        f.Close()
    End Sub

    ' M20003 "Unidades de embarque" (FrmEmb03): the unit picked in the list is changed and saved.
    <Fact>
    Public Sub UnidadesDeTransporte_CambioGuardaLaUnidadElegida()
        Empresa("EmbCambio")
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (7, 'TORTON', 'ABC123', 3, 1)")
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (9, 'PIPA', 'JKL456', 5, 1)")
        Using f As New FrmEmb03()
            f.Show()
            Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvTransportes")
            lista.CurrentCell = lista.Rows(1).Cells("nombre")
            Assert.Equal("PIPA", Control(Of TextBox)(f, "txtTrans").Text)
            Control(Of TextBox)(f, "txtTrans").Text = "RABON"
            Boton(f, "TstEmbarque").PerformClick()
            Assert.Equal("RABON", CStr(Valor("SELECT Nombre FROM cat_unidades WHERE unidad=9")))
            Assert.Equal("TORTON", CStr(Valor("SELECT Nombre FROM cat_unidades WHERE unidad=7")))
            Assert.Equal(2, lista.RowCount)
            f.Close()
        End Using
    End Sub

    ' A unit with a shipment from today on is not put into maintenance: the new state picked and
    ' saved, the form tells why and the unit keeps its state.
    <Fact>
    Public Sub UnidadesDeTransporte_UnidadConEmbarquePendienteNoCambiaDeEstado()
        Empresa("EmbPendiente")
        Ejecuta("INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (7, 'TORTON', 'ABC123', 3, 1)")
        Ejecuta("INSERT INTO doc_embarque (folio, unidad, estatus, Fecha) VALUES (41, 7, 0, '" & Date.Today.AddDays(1).ToString("yyyyMMdd") & "')")
        Dim mensajes As New List(Of String)
        Dim aviso As String
        Using f As New FrmEmb03(), vigia As Timer = Cierra(mensajes)
            f.Show()
            Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvTransportes")
            lista.CurrentCell = lista.Rows(0).Cells("estado")
            Control(Of ComboBox)(f, "CmbEstadoTrans").SelectedValue = 2
            Boton(f, "TstEmbarque").PerformClick()
            aviso = Control(Of Label)(f, "LblInfo").Text
            f.Close()
        End Using
        Assert.Empty(mensajes)
        Assert.Equal("La unidad tiene embarque pendientes por surtir, no se puede programar para mantenimiento", aviso)
        Assert.Equal(1, CInt(Valor("SELECT Estado FROM cat_unidades WHERE unidad=7")))
    End Sub

End Class
