Imports System.Reflection

''' <summary>
''' General and utility jobs of 001: inventory lots (FrmGen01), treasury's credit
''' decision (FrmTes01), activity assignment (FrmGen21), the main window's Salir and licence
''' registration; each opened through the main window's menu on a fresh company database.
''' </summary>
Public Class GeneralUtilitiesTests

    ' Opens the search with the button and picks the code.
    Private Shared Sub Elige(ByVal f As Form, ByVal boton As String, ByVal codigo As String)
        Using EligeEnBusqueda(codigo)
            Control(Of Button)(f, boton).PerformClick()
        End Using
    End Sub

    ' ---------------------------------------------------------------- M41004 FrmGen01

    Private Shared Sub ProductoYAlmacen()
        Empresa("GenLotes", "acumuladolotestk", "tblconceptostk")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO) VALUES (10, 'P10', 'Producto 10', 1, 1)",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (3, 'A3', 'Almacen 3')")
    End Sub

    Private Shared Sub Lote(ByVal f As Form, ByVal lote As String, ByVal cantidad As String)
        Escribe(f, "txtLote", lote)
        Escribe(f, "txtcantidad", cantidad)
        Pulsa(f, "tstAgregar")
    End Sub

    ' M41004 "Cargar inventario por lotes": a lot of the product and warehouse picked with F3 is
    ' listed and, once saved, stored in acumuladolotestk as available stock.
    <Fact>
    Public Sub CargarInventarioPorLotes_GuardaElLote()
        ProductoYAlmacen()
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M41004", Sub(f)
                                                    Elige(f, "cmdF3P", "P10")
                                                    Assert.Equal("PRODUCTO 10", Control(Of TextBox)(f, "txtNombreP").Text)
                                                    Elige(f, "Button3", "A3")
                                                    Lote(f, "L-01", "12.5")
                                                    Dim lotes As DataGridView = Control(Of DataGridView)(f, "dgvLotesD")
                                                    Assert.Equal(1, lotes.RowCount)
                                                    Assert.Equal("P10", Celda(lotes, 0, "Producto"))
                                                    Pulsa(f, "tstGravar")
                                                    Assert.Equal(0, lotes.RowCount)
                                                End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(GetType(COMERCIAL.FrmGen01), forma)
        Assert.Equal({"Desea Guardar la información ...", "Información Guardada, puede continuar ..."}, mensajes.ToArray)
        Dim guardado As DataTable = Consulta("SELECT cidalmacen, existencia, cunidades, disponible FROM acumuladolotestk WHERE cidprodu01=10 AND lote='L-01'")
        Assert.Equal(1, guardado.Rows.Count)
        Assert.Equal(3, CInt(guardado.Rows(0)("cidalmacen")))
        Assert.Equal(12.5, CDbl(guardado.Rows(0)("existencia")))
        Assert.Equal(12.5, CDbl(guardado.Rows(0)("cunidades")))
        Assert.Equal(1.0, CDbl(guardado.Rows(0)("disponible")))
    End Sub

    ' FrmGen01: a product code typed in its box, not picked with F3, is looked up when the box is
    ' left, so the lot is stored under that product.
    <Fact>
    Public Sub CargarInventarioPorLotes_CodigoTecleado()
        ProductoYAlmacen()
        DesdeMenu("M41004", Sub(f)
                                Dim caja As TextBox = Control(Of TextBox)(f, "txtCodigoP")
                                GetType(Control).GetMethod("OnKeyDown", Privado).Invoke(caja, {New KeyEventArgs(Keys.P)})
                                caja.Text = "P10"
                                GetType(Control).GetMethod("OnLostFocus", Privado).Invoke(caja, {EventArgs.Empty})
                                Assert.Equal("Producto 10", Control(Of TextBox)(f, "txtNombreP").Text)
                                Elige(f, "Button3", "A3")
                                Lote(f, "L-01", "2")
                                Pulsa(f, "tstGravar")
                            End Sub, New List(Of String), DialogResult.Yes)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM acumuladolotestk WHERE cidprodu01=10 AND lote='L-01'")))
    End Sub

    ' FrmGen01: a lot without its number or with quantity 0 is not listed, the same product, lot and
    ' warehouse is listed once, a listed lot is removed on Eliminar, and an empty list saves nothing.
    <Fact>
    Public Sub CargarInventarioPorLotes_DatosRepetidosYEliminar()
        ProductoYAlmacen()
        Dim mensajes As New List(Of String)
        DesdeMenu("M41004", Sub(f)
                                Dim lotes As DataGridView = Control(Of DataGridView)(f, "dgvLotesD")
                                Elige(f, "cmdF3P", "P10")
                                Elige(f, "Button3", "A3")
                                Lote(f, "", "5")
                                Lote(f, "L-02", "0")
                                Assert.Equal(0, lotes.RowCount)
                                Lote(f, "L-02", "5")
                                Lote(f, "L-02", "7")
                                Assert.Equal(1, lotes.RowCount)
                                Lote(f, "L-03", "7")
                                Assert.Equal(2, lotes.RowCount)
                                lotes.CurrentCell = lotes.Rows(0).Cells("Producto")
                                Pulsa(f, "tstEliminar")
                                Assert.Equal(1, lotes.RowCount)
                                Assert.Equal("L-03", Celda(lotes, 0, "Lote"))
                                Pulsa(f, "tstEliminar")
                                Pulsa(f, "tstGravar")
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Deseas eliminar el renglon seleccionado", "Deseas eliminar el renglon seleccionado"}, mensajes.ToArray)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM acumuladolotestk")))
    End Sub

    ' FrmGen01: a lot of a product with no warehouse chosen is not listed, so it is not stored under
    ' warehouse 0.
    <Fact>
    Public Sub CargarInventarioPorLotes_SinAlmacen()
        ProductoYAlmacen()
        DesdeMenu("M41004", Sub(f)
                                Elige(f, "cmdF3P", "P10")
                                Lote(f, "L-01", "5")
                                Assert.Equal(0, Control(Of DataGridView)(f, "dgvLotesD").RowCount)
                                Assert.Equal("", Control(Of TextBox)(f, "TxtAlm").Text)
                            End Sub)
    End Sub

    ' ---------------------------------------------------------------- M30001 FrmTes01

    ' An order of concept 2 (Pedido) of client C001 waiting for credit (state 15) with two lines, and
    ' the client's earlier charge (1500) and payment (700); the signed-in user's password.
    Private Shared Function PedidoACredito() As String
        Empresa("TesCredito", "seguimiento", "seguimientolog", "tblconceptostk", "tblconfiguraciontk", "tiempos_de_liberacion")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO) VALUES (2, 2, 2)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, 'PED', 'Pedido', 2)",
                "INSERT INTO tblconceptostk (Ident, Clave, Descrip, Depto, ctipodoc) VALUES (7, 'T', 'Sin credito', '', 40)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CLIMITECREDITOCLIENTE) VALUES (1, 'C001', 'Cliente A', 1, 5000)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (10, 'P10', 'Producto 10'), (11, 'P11', 'Producto 11')",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CIDCONCEPTODOCUMENTO, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA, CFECHAVENCIMIENTO, CNETO, CIMPUESTO1, CTOTAL, CIMPORTEEXTRA1, CIMPRESO, CNATURALEZA) VALUES (1, 101, 2, 2, 1, 'Cliente A', '20261201', '20261231', 100, 16, 116, 1, 0, 2), (2, 90, 4, 4, 1, 'Cliente A', '20261101', '20261201', 0, 0, 1500, 0, 0, 0), (3, 91, 13, 13, 1, 'Cliente A', '20261102', '20261202', 0, 0, 700, 0, 0, 1)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CNUMEROMOVIMIENTO, CIDPRODUCTO, CUNIDADES, CPRECIO, CTOTAL, CIMPUESTO1) VALUES (1, 1, 1, 10, 5, 10, 58, 8), (2, 1, 2, 11, 5, 10, 58, 8)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida, Observacio) VALUES (101, 15, 'P', '', 1, 0), (101, 15, 'P', '', 2, 0)")
        Dim clave As String = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Return clave
    End Function

    ' Types the order number key by key (each goes into the box unless its KeyPress refuses it) and
    ' leaves the box, once the form's load has finished.
    Private Shared Sub CargaPedido(ByVal f As Form, ByVal folio As String)
        Espera(Function() Not Cargando(f))
        Dim caja As TextBox = Control(Of TextBox)(f, "TxtNoPedido")
        For Each c As Char In folio
            Dim tecla As New KeyPressEventArgs(c)
            GetType(Control).GetMethod("OnKeyPress", Privado).Invoke(caja, {tecla})
            If Not tecla.Handled Then caja.SelectedText = c
        Next
        Llama(f, "TxtNoPedido_LostFocus", f, EventArgs.Empty)
    End Sub

    ' M30001 "Tesorería": the order waiting for credit shows its lines, state, the client's limit and
    ' balance (charges + this order - payments); with the user's password the credit is authorized,
    ' every line released (state 90) and the order marked.
    <Fact>
    Public Sub Tesoreria_AutorizaElCredito()
        Dim clave As String = PedidoACredito()
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M30001", Sub(f)
                                                    CargaPedido(f, "101")
                                                    Assert.Equal("PED", Control(Of TextBox)(f, "txtCodCon").Text)
                                                    Assert.Equal(2, Control(Of DataGridView)(f, "DgvPedidos").RowCount)
                                                    Assert.Equal("Cliente A", Control(Of TextBox)(f, "TxtNombre").Text)
                                                    Assert.Equal("C001", Control(Of TextBox)(f, "TxtCodigo").Text.Trim)
                                                    Assert.Equal("CREDITO", Control(Of Label)(f, "LblEdo").Text)
                                                    Assert.Equal(116D, CDec(Control(Of TextBox)(f, "TxtTotal").Text))
                                                    Assert.Equal(5000D, CDec(Control(Of Label)(f, "Label16").Text))
                                                    Assert.Equal(916D, CDec(Control(Of Label)(f, "Label17").Text))
                                                    Escribe(f, "txtPwd", clave)
                                                    Pulsa(f, "TstEmbarque")
                                                    Assert.Equal("", Control(Of TextBox)(f, "TxtNoPedido").Text)
                                                End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(GetType(COMERCIAL.FrmTes01), forma)
        Assert.Equal({"¿Desea autorizar el crédito?"}, mensajes.ToArray)
        Assert.Equal(1, CInt(Valor("SELECT CIMPRESO FROM admDocumentos WHERE CIDDOCUMENTO=1")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM seguimiento WHERE cfolio=101 AND ESTADO=90")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM seguimientolog WHERE cFolio=101 AND Estado=90 AND Depto='Credito'")))
    End Sub

    ' FrmTes01: a wrong password is cleared and changes nothing, without asking; a credit refused clears the order's release and
    ' print marks and puts every line in the rejection state with the reason chosen.
    <Fact>
    Public Sub Tesoreria_ContrasenaYRechazo()
        Dim clave As String = PedidoACredito()
        Dim mensajes As New List(Of String)
        DesdeMenu("M30001", Sub(f)
                                CargaPedido(f, "101")
                                Escribe(f, "txtPwd", clave & "x")
                                Pulsa(f, "TstEmbarque")
                                Assert.Equal("", Control(Of TextBox)(f, "txtPwd").Text)
                                Assert.Empty(mensajes)
                                Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM seguimiento WHERE ESTADO=15")))
                                Escribe(f, "txtPwd", clave)
                                Pulsa(f, "TstEmbarque")
                            End Sub, mensajes, DialogResult.No)
        Assert.Equal("¿Desea autorizar el crédito?", mensajes(0))
        Assert.Equal("El crédito del pedido: 101 ha sido rechazado", mensajes.Last)
        Assert.Equal(0, CInt(Valor("SELECT CIMPORTEEXTRA1 FROM admDocumentos WHERE CIDDOCUMENTO=1")))
        Assert.Equal(0, CInt(Valor("SELECT CIMPRESO FROM admDocumentos WHERE CIDDOCUMENTO=1")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM seguimiento WHERE cfolio=101 AND ESTADO=126 AND Observacio=7")))
    End Sub

    ' FrmTes01: an order whose credit is not yet released goes to material explosion, and its
    ' first line takes that state (109) under its own line number.
    <Fact>
    Public Sub Tesoreria_SinLiberarMarcaSusPartidas()
        Dim clave As String = PedidoACredito()
        Ejecuta("UPDATE admDocumentos SET CIMPORTEEXTRA1=0 WHERE CIDDOCUMENTO=1",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CNUMEROMOVIMIENTO, CIDPRODUCTO, CUNIDADES, CPRECIO, CTOTAL, CIMPUESTO1) VALUES (3, 1, 3, 10, 5, 10, 58, 8)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida, Observacio) VALUES (101, 15, 'P', '', 3, 0)")
        DesdeMenu("M30001", Sub(f)
                                CargaPedido(f, "101")
                                Escribe(f, "txtPwd", clave)
                                Pulsa(f, "TstEmbarque")
                            End Sub, New List(Of String), DialogResult.Yes)
        Assert.Equal(109, CInt(Valor("SELECT ESTADO FROM seguimiento WHERE cfolio=101 AND partida=1")))
    End Sub

    ' FrmTes01: with the delivery-days check on, the lines without a customer date are listed,
    ' and the release goes on.
    <Fact>
    Public Sub Tesoreria_PartidasSinFechaDeCliente()
        Dim clave As String = PedidoACredito()
        Ejecuta("UPDATE admDocumentos SET CIMPORTEEXTRA1=0 WHERE CIDDOCUMENTO=1",
                "UPDATE tblconfiguraciontk SET validar=1, valor=3 WHERE ident=14 AND ctipodoc=101")
        Dim mensajes As New List(Of String)
        DesdeMenu("M30001", Sub(f)
                                CargaPedido(f, "101")
                                Escribe(f, "txtPwd", clave)
                                Pulsa(f, "TstEmbarque")
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(2, mensajes.Count)
        Assert.StartsWith("Las siguientes partidas no tienen fecha de cliente", mensajes(1))
    End Sub

    ' ---------------------------------------------------------------- M21011 FrmGen21

    ' Product P10 whose preferred mould is M5 with activity A1 (Lijar, sequence 1) assigned, and
    ' activity A3 (Pulir); both of process Acabado.
    Private Shared Sub ProductoConMolde()
        Empresa("GenAsigna", "estruc_producto", "moldes", "procesos", "tblActividades", "tblasignacion")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (10, 'P10', 'Producto 10')",
                "INSERT INTO moldes (cve_molde, nombre, estado) VALUES ('M5', 'Molde 5', 1)",
                "INSERT INTO estruc_producto (padre, idprodu01, Id_Molde, n_optimo) VALUES ('0', 10, 1, 1)",
                "INSERT INTO procesos (nombre, clave) VALUES ('Acabado', 'AC')",
                "INSERT INTO tblActividades (codactiv, nomactiv, COSTACTIV, IDPROCE, minactiv) VALUES ('A1', 'Lijar', 3, '1', 1), ('A3', 'Pulir', 4, '1', 2)",
                "INSERT INTO tblasignacion (idmolde, idactivida, secuencia, costo, IDPRODU01) VALUES (1, 1, 1, 3, 10)")
    End Sub

    ' Picks the product with F3, then the activity with F1, and adds it with its sequence and cost.
    Private Shared Sub Asigna(ByVal f As Form)
        Elige(f, "btnProducto", "P10")
        Assert.Equal("M5", Control(Of TextBox)(f, "txtCodOpe").Text)
        Dim actividad As TextBox = Control(Of TextBox)(f, "txtCodOpe")
        Using EligeEnBusqueda("A3")
            Llama(f, "txtCodAct_KeyUp", actividad, New KeyEventArgs(Keys.F1))
        End Using
        Assert.Equal("PULIR", Control(Of TextBox)(f, "txtNomOpe").Text)
        Escribe(f, "txtSec", "3")
        Escribe(f, "txtCosto", "12.5")
        Pulsa(f, "tsbAgregar")
    End Sub

    ' M21011 "Asignación de actividades": the activity added to the product's mould is saved in
    ' tblasignacion and listed back from it after the one already assigned; Exportar writes the list
    ' to a workbook.
    <Fact>
    Public Sub AsignacionDeActividades_GuardaYExporta()
        ProductoConMolde()
        Dim desde As DateTime = DateTime.Now.AddSeconds(-1)
        Dim forma As Type = DesdeMenu("M21011", Sub(f)
                                                    Asigna(f)
                                                    ' Agregar empties the code box that Guardar requires: the mould's code is typed again.
                                                    Escribe(f, "txtCodOpe", "M5")
                                                    Pulsa(f, "tsbGuardar")
                                                    Assert.Equal("La transacción se completo de forma correcta", Control(Of Label)(f, "LblInfo").Text)
                                                    Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvAsignacion")
                                                    Assert.Equal("A3", Celda(lista, 1, 0).Trim)
                                                    Assert.Equal("Acabado", Celda(lista, 1, 10).Trim)
                                                    Pulsa(f, "tsbExport")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen21), forma)
        Dim guardada As DataTable = Consulta("SELECT idmolde, idactivida, secuencia, costo, IDPRODU01 FROM tblasignacion WHERE idactivida=2")
        Assert.Equal(1, guardada.Rows.Count)
        Assert.Equal({1.0, 2.0, 3.0, 12.5, 10.0}, guardada.Rows(0).ItemArray.Select(Function(v) CDbl(v)).ToArray)
        Dim hoja = LibroEscrito(desde)
        Assert.Equal({"A1", "Lijar", "A3", "Pulir"}, {hoja.Cells(20, 2).Value, hoja.Cells(20, 3).Value, hoja.Cells(21, 2).Value, hoja.Cells(21, 3).Value}.Select(Function(v) Convert.ToString(v).Trim).ToArray)
    End Sub

    ' FrmGen21: a sequence already listed is refused; Eliminar (confirmed) deletes every
    ' assignment of the product's mould.
    <Fact>
    Public Sub AsignacionDeActividades_SecuenciaRepetidaYEliminar()
        ProductoConMolde()
        Ejecuta("INSERT INTO tblasignacion (idmolde, idactivida, secuencia, costo, IDPRODU01) VALUES (1, 1, 5, 3, 11)")
        Dim mensajes As New List(Of String)
        DesdeMenu("M21011", Sub(f)
                                Elige(f, "btnProducto", "P10")
                                Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvAsignacion")
                                Assert.Equal(2, lista.RowCount)
                                Escribe(f, "txtSec", "1")
                                Escribe(f, "txtCosto", "2")
                                Escribe(f, "txtNomOpe", "Pulir")
                                Escribe(f, "txtCodOpe", "A9")
                                Pulsa(f, "tsbAgregar")
                                Assert.Equal("El número de secuencia ya existe en la colección", Control(Of Label)(f, "LblInfo").Text)
                                Assert.Equal(2, lista.RowCount)
                                Pulsa(f, "tsbEliminar")
                            End Sub, mensajes, DialogResult.OK)
        Assert.Single(mensajes)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tblasignacion WHERE IDPRODU01=10")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblasignacion WHERE IDPRODU01=11")))
    End Sub

    ' ---------------------------------------------------------------- M70002, M10008

    ' M70002 "Registro": the activation wizard of the licence client is asked and refuses here; no
    ' window opens and the licence keeps no serial.
    <Fact>
    Public Sub Registro_SigueSinLicencia()
        Empresa("GenRegistro")
        Dim mensajes As New List(Of String)
        Assert.Null(DesdeMenu("M70002", Sub(f) Assert.True(False, f.Name), mensajes))
        Assert.Empty(mensajes)
        Dim api As Object = Activator.CreateInstance(GetType(COMERCIAL.FrmPrincipal).Assembly.GetReferencedAssemblies().Select(Function(a) Assembly.Load(a)).Select(Function(a) a.GetType("com.cyvafen.api.CShellApi")).First(Function(t) t IsNot Nothing))
        Dim serie As Object() = {Nothing}
        Assert.NotEqual(0, CInt(api.GetType().GetMethod("querySerial").Invoke(api, serie)))
        Assert.Equal("", CStr(serie(0)))
    End Sub

    ' M10008 "Salir": the main window closes (and is let go, so the program's next use makes a new one).
    <Fact>
    Public Sub Salir_CierraLaVentanaPrincipal()
        Empresa("GenSalir")
        Dim ventana As COMERCIAL.FrmPrincipal = Principal()
        Dim menu As ToolStripItem = Opcion(Control(Of MenuStrip)(ventana, "tsmPrincipal").Items, "M10008")
        menu.Visible = True
        menu.Enabled = True
        menu.PerformClick()
        Application.DoEvents()
        Assert.True(ventana.IsDisposed)
        Assert.NotSame(ventana, Principal())
    End Sub

End Class
