Imports System.Data.SqlClient
Imports COMERCIAL

' Purchasing jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database
' of the host system ("LORLEREL I COMERCIAL"), each form opened as the program opens it.
Public Class PurchasingFormsTests
    ' The company with a supplier, two raw materials and the purchase concepts.
    Private Shared Function Empresa(ByVal prefijo As String) As String
        Dim nombre As String = Prueba.Empresa(prefijo, "seguimiento", "tblconceptostk", "tblconfiguraciontk")
        ' The company's data path, as the company list sets it; the SDK opens the database named by
        ' its last folder.
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, "C:\Compac\Empresas\" & nombre)
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CIMPUESTO1) VALUES (2, 2, 4, 16)")
        Ejecuta("INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (1, 'Peso Mexicano')")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'MP', 'Materia prima')")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILO')")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CTIPOCLIENTE, CIDMONEDA, CIDMONEDA2) VALUES (7, 'PRV01', 'Aceros del Norte', 1, 3, 1, 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'MP-01', 'Lamina', 1)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'MP-02', 'Tornillo', 1)")
        ' The purchase-order concept (document 17) and the purchases concept (19) whose settings
        ' show the line columns.
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (17, '17', 'Orden de Compra', 17)")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CUSANOMBREPRODUCTO, CUSAALMACEN, CUSAPRECIO) VALUES (19, '19', 'Compra', 19, 1, 1, 2)")
        Return nombre
    End Function

    ''' <summary>A purchase order of the supplier PRV01 with one line per product given.</summary>
    Private Shared Sub Orden(ByVal id As Integer, ByVal folio As Integer, ByVal fecha As String, ParamArray lineas() As Object)
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CIDCONCEPTODOCUMENTO, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CIDMONEDA, CTIPOCAMBIO, CFECHA, CFECHAVENCIMIENTO, CFECHAENTREGARECEPCION, CREFERENCIA, CNETO, CIMPUESTO1, CTOTAL, CTOTALUNIDADES, CUNIDADESPENDIENTES) VALUES (" &
                id & ", " & folio & ", 17, 17, 7, 'Aceros del Norte', 1, 1, '" & fecha & "', '" & fecha & "', '" & fecha & "', 'REF-" & folio & "', 250, 40, 290, 15, 15)")
        For i As Integer = 0 To lineas.Length - 1 Step 3
            Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CIDALMACEN, CIDUNIDAD, CUNIDADES, CPRECIO, CNETO, CTOTAL, CFECHAEXTRA) VALUES (" &
                    id * 100 + i & ", " & id & ", " & lineas(i) & ", 1, 1, " & lineas(i + 1) & ", " & lineas(i + 2) & ", " & CInt(lineas(i + 1)) * CInt(lineas(i + 2)) & ", " & CInt(lineas(i + 1)) * CInt(lineas(i + 2)) & ", '" & fecha & "')")
        Next
    End Sub

    Private Shared Sub Dispara(ByVal ctl As Control, ByVal evento As String)
        GetType(Control).GetMethod("On" & evento, Privado).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A production order 10 released to production (seguimiento estado 21) for product PT-1, with
    ''' the raw materials MP-01 (50 required) and MP-02 (8 required), nothing issued yet.
    ''' </summary>
    Private Shared Sub OrdenDeProduccion()
        Ejecuta(Script("planea_produccionC"), Script("procesosC"))
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'COR')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (3, 'PT-1', 'Mesa', 1)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1', 10, 'A01', 'P', '0', 3, 'COR', '', 1, 5, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1-1', 10, 'A01', 'P', 'PT-1', 1, 'COR', '', 3, 50, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1-2', 10, 'A01', 'P', 'PT-1', 2, 'COR', '', 3, 8, 1, 0, 0, 1, '2026-12-01')")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (10, 21, 'P', '', 1)")
    End Sub

    ' M45001 "Orden de compra" (FrmCmp01): the form opens on the purchase-order concept with its next
    ' folio; a folio typed in loads that order with its supplier and lines.
    <Fact>
    Public Sub OrdenDeCompra_ConsultaLaOrdenDelFolio()
        Empresa("CmpOrden")
        Orden(1, 5, "2026-12-01", 1, 10, 20, 2, 5, 10)
        Dim f As New FrmCmp01()
        f.Show()
        Assert.Equal("6", Busca(f, "txtFolio").Text)
        Busca(f, "txtFolio").Text = "5"
        Dispara(Busca(f, "txtFolio"), "LostFocus")
        Dim lineas = CType(Busca(f, "DgvCompras"), DataGridView)
        Espera(Function() Busca(f, "TxtCodigo").Text <> "")
        Assert.Equal("PRV01", Busca(f, "TxtCodigo").Text)
        Assert.Equal("Aceros del Norte", Busca(f, "TxtNombre").Text)
        Assert.Equal("REF-5", Busca(f, "txtRef").Text)
        Assert.Equal("MP-01", CStr(lineas.Rows(0).Cells("Ccodigo").Value))
        Assert.Equal("Tornillo", CStr(lineas.Rows(1).Cells("Cnombre").Value))
        Assert.Equal("Sin liberar", Busca(f, "LblEdo").Text)
        f.Close()
    End Sub

    ' FrmCmp01: an order of one line, loaded by its folio, shows that line.
    <Fact>
    Public Sub OrdenDeCompra_ConsultaLaOrdenDeUnaLinea()
        Empresa("CmpUnaLinea")
        Orden(1, 5, "2026-12-01", 1, 10, 20)
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "txtFolio").Text = "5"
        Dispara(Busca(f, "txtFolio"), "LostFocus")
        Espera(Function() Busca(f, "TxtCodigo").Text <> "")
        Dim lineas = CType(Busca(f, "DgvCompras"), DataGridView)
        Assert.Equal("MP-01", CStr(lineas.Rows(0).Cells("Ccodigo").Value))
        f.Close()
    End Sub

    ' FrmCmp01's line columns follow the purchases concept's settings: the first discount's
    ' percentage shown does not show the tax percentage, which has its own setting.
    <Fact>
    Public Sub OrdenDeCompra_ElPorcentajeDeIvaSigueSuPropiaConfiguracion()
        Empresa("CmpColumnas")
        Ejecuta("UPDATE admConceptos SET CUSAPORCENTAJEDESCUENTO1 = 1 WHERE CIDCONCEPTODOCUMENTO = 19")
        Dim f As New FrmCmp01()
        f.Show()
        Dim lineas = Busca(Of DataGridView)(f, "DgvCompras")
        Dim descuento As Boolean = lineas.Columns("Cdescuento2").Visible
        Dim iva As Boolean = lineas.Columns("CporcenIva").Visible
        f.Close()
        Assert.True(descuento)
        Assert.False(iva)
    End Sub

    ' FrmCmp01's "Nuevo": after an order was shown, the form is cleared for a new order with the
    ' concept's next folio.
    <Fact>
    Public Sub OrdenDeCompra_NuevaLimpiaYDaElSiguienteFolio()
        Empresa("CmpNueva")
        Orden(1, 5, "2026-12-01", 1, 10, 20, 2, 5, 10)
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "txtFolio").Text = "5"
        Dispara(Busca(f, "txtFolio"), "LostFocus")
        Espera(Function() Busca(f, "TxtCodigo").Text <> "")
        CType(Busca(f, "ToolStrip1"), ToolStrip).Items("TsbNuevo").PerformClick()
        Assert.Equal("6", Busca(f, "txtFolio").Text)
        Assert.Equal("", Busca(f, "TxtCodigo").Text)
        Dim lineas = CType(Busca(f, "DgvCompras"), DataGridView)
        Assert.Equal(1, lineas.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.Null(lineas.Rows(0).Cells("Ccodigo").Value)
        f.Close()
    End Sub

    ' What FrmCmp01's save rests on: a supplier code that is not in the catalogue is refused when
    ' typed, and an order without supplier is not saved.
    <Fact>
    Public Sub OrdenDeCompra_SinProveedorValidoNoSeGuarda()
        Empresa("CmpSinProv")
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "TxtCodigo").Text = "NOEXISTE"
        Dispara(Busca(f, "TxtCodigo"), "LostFocus")
        Assert.Equal("El código de proveedor no existe", Busca(f, "LblInfo").Text)
        Busca(f, "TxtCodigo").Text = ""
        CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbGuardar").PerformClick()
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Assert.Equal(0, CInt(New SqlCommand("SELECT COUNT(*) FROM admDocumentos", cn).ExecuteScalar()))
        End Using
        f.Close()
    End Sub

    ' FrmCmp01's delete: an order that production has already taken up (its seguimiento stage is
    ' past 0) is refused with a message and stays.
    <Fact>
    Public Sub OrdenDeCompra_NoEliminaUnaOrdenConEtapa()
        Empresa("CmpElimina")
        Orden(1, 5, "2026-12-01", 1, 10, 20, 2, 5, 10)
        Ejecuta("INSERT INTO tblconceptostk (Ident, Clave, Descrip, ctipodoc) VALUES (5, 'Liberado', 'Liberado', 10)")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie) VALUES (5, 5, 'P', '')")
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "txtFolio").Text = "5"
        Dispara(Busca(f, "txtFolio"), "LostFocus")
        Espera(Function() Busca(f, "LblEdo").Text <> "")
        Assert.Equal("Liberado", Busca(f, "LblEdo").Text)
        CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbEliminar").PerformClick()
        Assert.Equal("El pedido no se puede eliminar", Busca(f, "LblInfo").Text)
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Assert.Equal(1, CInt(New SqlCommand("SELECT COUNT(*) FROM admDocumentos WHERE CFOLIO = 5", cn).ExecuteScalar()))
        End Using
        f.Close()
    End Sub


    ' FrmCmp01's delete and cancel look the order up under concept 2: here the company's purchase-order
    ' concept is that one, and order 5 (no serie) is under it.
    Private Shared Function OrdenConceptoDos() As FrmCmp01
        Empresa("CmpConcepto2")
        Orden(1, 5, "2026-12-01", 1, 10, 20, 2, 5, 10)
        Ejecuta("UPDATE admConceptos SET CIDCONCEPTODOCUMENTO = 2, CCODIGOCONCEPTO = '2' WHERE CIDCONCEPTODOCUMENTO = 17",
                "UPDATE admDocumentos SET CIDCONCEPTODOCUMENTO = 2, CSERIEDOCUMENTO = ''")
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "txtFolio").Text = "5"
        Dispara(Busca(f, "txtFolio"), "LostFocus")
        Espera(Function() Busca(f, "TxtCodigo").Text <> "")
        Assert.Equal("Sin liberar", Busca(f, "LblEdo").Text)
        Return f
    End Function

    ' FrmCmp01's delete of an order not taken up by production: answered Yes, the order and its
    ' lines are gone and the form offers the concept's next folio.
    <Fact>
    Public Sub OrdenDeCompra_EliminaLaOrdenSinEtapa()
        Dim f As FrmCmp01 = OrdenConceptoDos()
        Dim mensajes As New List(Of String)
        Using vigia = Cierra(mensajes, DialogResult.Yes)
            CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbEliminar").PerformClick()
        End Using
        Assert.Equal({"Realmente deseas borrar el pedido"}, mensajes.ToArray)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM admDocumentos")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM admMovimientos")))
        Assert.Equal("1", Busca(f, "txtFolio").Text)
        f.Close()
    End Sub

    ' FrmCmp01's cancel: answered Yes, the order stays marked cancelled and the user is told so.
    <Fact>
    Public Sub OrdenDeCompra_CancelaLaOrden()
        Dim f As FrmCmp01 = OrdenConceptoDos()
        Dim mensajes As New List(Of String)
        Using vigia = Cierra(mensajes, DialogResult.Yes)
            CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbCancelar").PerformClick()
        End Using
        Assert.Equal({"Realmente deseas cancelar la Orden de compra", "El pedido se cancelo de forma correcta"}, mensajes.ToArray)
        Assert.Equal(1, CInt(Valor("SELECT CCANCELADO FROM admDocumentos WHERE CFOLIO = 5")))
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM admMovimientos")))
        f.Close()
    End Sub

    ' FrmCmp01's save of a new order whose line carries the client's date: the line takes it, and
    ' fecha_cliente gets the line's row with that date and the order's date as its plan date.
    <Fact>
    Public Sub OrdenDeCompra_GuardaLaFechaDelClienteDeLaLinea()
        Empresa("CmpFechaCli")
        Ejecuta(Script("fecha_clienteC"))
        Decimales(2)
        Dim mensajes As New List(Of String)
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "TxtCodigo").Text = "PRV01"
        Dispara(Busca(f, "TxtCodigo"), "LostFocus")
        Busca(Of DateTimePicker)(f, "dtpFechaPed").Value = New Date(2026, 12, 10)
        Dim lineas = Busca(Of DataGridView)(f, "DgvCompras")
        lineas.Rows(0).Cells("Ccodigo").Value = "MP-01"
        lineas.Rows(0).Cells("Calmacen").Value = "MP"
        lineas.Rows(0).Cells("Ccantidad").Value = "10"
        lineas.Rows(0).Cells("Cprecio").Value = "20"
        lineas.Rows(0).Cells("Cdescuento1").Value = "0%"
        lineas.Rows(0).Cells("Cdescuento2").Value = "0"
        lineas.Rows(0).Cells("Cfechaext").Value = "2026-12-20"
        Using vigia = Cierra(mensajes, DialogResult.OK)
            CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbGuardar").PerformClick()
            Espera(Function() Not Cargando(f))
        End Using
        f.Close()
        Assert.Equal({"El documento: 1 se cargo correctamente"}, mensajes.ToArray)
        Dim movimiento As Integer = CInt(Valor("SELECT CIDMOVIMIENTO FROM admMovimientos"))
        Assert.Equal("20261220", CDate(Valor("SELECT CFECHAEXTRA FROM admMovimientos")).ToString("yyyyMMdd"))
        Dim fila As DataRow = Consulta("SELECT CIDMOVIM01, CFECHAEX01, fechaplan, NUMMOVFC FROM fecha_cliente").Rows.Cast(Of DataRow).Single()
        Assert.Equal(movimiento & " 20261220 20261210 0", fila(0) & " " & CDate(fila(1)).ToString("yyyyMMdd") & " " & CDate(fila(2)).ToString("yyyyMMdd") & " " & fila(3))
    End Sub

    ' FrmCmp01's save of a new order zeroes the company's first tax while the order is created: the
    ' company keeps its 16 afterwards, for its next documents.
    <Fact>
    Public Sub OrdenDeCompra_GuardarDejaElImpuestoDeLaEmpresa()
        Empresa("CmpImpuesto")
        Dim f As New FrmCmp01()
        f.Show()
        Busca(f, "TxtCodigo").Text = "PRV01"
        Dispara(Busca(f, "TxtCodigo"), "LostFocus")
        Dim lineas = Busca(Of DataGridView)(f, "DgvCompras")
        lineas.Rows(0).Cells("Ccodigo").Value = "MP-01"
        lineas.Rows(0).Cells("Calmacen").Value = "MP"
        lineas.Rows(0).Cells("Ccantidad").Value = "10"
        lineas.Rows(0).Cells("Cprecio").Value = "20"
        lineas.Rows(0).Cells("Cdescuento2").Value = "0"
        Dim mensajes As New List(Of String)
        Using vigia = Cierra(mensajes, DialogResult.OK)
            CType(Busca(f, "ToolStrip1"), ToolStrip).Items("tsbGuardar").PerformClick()
            Espera(Function() Not Cargando(f))
        End Using
        f.Close()
        Assert.Equal({"El documento: 1 se cargo correctamente"}, mensajes.ToArray)
        Assert.Equal(16.0, CDbl(Valor("SELECT CIMPUESTO1 FROM admParametros")))
    End Sub


    ' M50021 "Órdenes de compra" (FrmRpCmp01): the orders of the folio range go to Excel, grouped by
    ' order, one line per product.
    <Fact>
    Public Sub ReporteOrdenesDeCompra_ExportaElRangoDeFolios()
        Empresa("CmpReporte")
        Orden(1, 5, "2026-12-01", 1, 10, 20)
        Orden(2, 6, "2026-12-02", 2, 5, 10)
        Orden(3, 7, "2026-12-03", 1, 1, 20)
        Dim antes = DateTime.Now
        Dim f As New FrmRpCmp01()
        f.Show()
        Dim folio = CType(Busca(f, "rdbFolio"), RadioButton)
        folio.Checked = True
        Dispara(folio, "Click")
        Dim fin = CType(Busca(f, "cmbFolioFin"), ComboBox)
        fin.SelectedIndex = 1
        CType(Busca(f, "ToolStrip6"), ToolStrip).Items("tsbAceptarMovEnl").PerformClick()
        Dim reporte = CType(Busca(f, "DgvReporte"), DataGridView)
        Assert.Equal(2, reporte.RowCount)
        Dim hoja = LibroEscrito(antes)
        ' The title on row 2, the print date on row 4, then each order: its header, the column
        ' titles and its lines, one block after the other.
        Assert.Equal("Reporte Ordenes de Compra", CStr(hoja.Cells(2, 1).Value))
        Assert.StartsWith("5 -> PRV01", CStr(hoja.Cells(5, 1).Value))
        Assert.Equal("MP-01", CStr(hoja.Cells(7, 1).Value))
        Assert.Equal("MP-02", CStr(hoja.Cells(10, 1).Value))
        f.Close()
    End Sub

    ' M80009 "MRP" (FrmCmp02): the raw materials of the chosen production orders are listed, the
    ' ticked ones summed into what is still to buy, and "Crear Orden" queues one purchase line per
    ' supplier price for the purchase-order form.
    <Fact>
    Public Sub Mrp_ListaLosRequerimientosYCreaLasLineasDeCompra()
        Empresa("CmpMrp")
        OrdenDeProduccion()
        Ejecuta("INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (1, 7, 12.5)")
        Ejecuta("INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (2, 7, 3)")
        Dim cola = CType(Odb.GetField("lDatosComp").GetValue(Nothing), List(Of ClsCompMRP))
        Dim proveedores = CType(Odb.GetField("sCodProv").GetValue(Nothing), List(Of String))
        cola.Clear()
        proveedores.Clear()
        Dim f As New FrmCmp02()
        f.Show()
        CType(Busca(f, "rdbFolio"), RadioButton).Checked = True
        Boton(f, "ToolStripButton3").PerformClick()
        Dim materias = CType(Busca(f, "dgvMateriasPrimas"), DataGridView)
        Espera(Function() materias.RowCount > 0)
        Assert.Equal(2, materias.RowCount)
        CType(Busca(f, "cbSelectTodos"), CheckBox).Checked = True
        Dim resumen = CType(Busca(f, "dgvResumen"), DataGridView)
        Assert.Equal(2, resumen.RowCount)
        Dim pedir = resumen.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells("Codigo").Value), Function(r) CDbl(r.Cells("Solicitados").Value))
        Assert.Equal(50, pedir("MP-01"))
        Assert.Equal(8, pedir("MP-02"))
        Boton(f, "tstCompras").PerformClick()
        Assert.False(f.Visible)
        Assert.Equal({"PRV01"}, proveedores.ToArray())
        Assert.Equal(2, cola.Count)
        Dim lamina = cola.Single(Function(c) CStr(c.sCodigo_CompMRP) = "MP-01")
        Assert.Equal("Lamina", CStr(lamina.sDescrip_CompMrp))
        Assert.Equal("PRV01", CStr(lamina.sCodPro_CompMRP))
        Assert.Equal(50.0, CDbl(lamina.dCantidad_CompMRP))
        Assert.Equal(12.5, CDbl(lamina.dPrecio_CompMRP))
        Assert.Equal("MP", CStr(lamina.sCodAlm_CompMRP))
    End Sub

    ' FrmCmp02's export: the purchase projection of the ticked materials goes to an Excel sheet.
    <Fact>
    Public Sub Mrp_ExportaLaProyeccionAExcel()
        Empresa("CmpMrpExcel")
        OrdenDeProduccion()
        Dim antes = DateTime.Now
        Dim f As New FrmCmp02()
        f.Show()
        CType(Busca(f, "rdbFolio"), RadioButton).Checked = True
        Boton(f, "ToolStripButton3").PerformClick()
        Dim materias = CType(Busca(f, "dgvMateriasPrimas"), DataGridView)
        Espera(Function() materias.RowCount > 0)
        CType(Busca(f, "cbSelectTodos"), CheckBox).Checked = True
        Boton(f, "tstExcel").PerformClick()
        Dim hoja = LibroEscrito(antes)
        Dim textos As New List(Of String)
        For fila As Integer = 1 To 40
            For columna As Integer = 1 To 12
                textos.Add(CStr(hoja.Cells(fila, columna).Value))
            Next
        Next
        Assert.Contains("MP-01", textos)
        Assert.Contains("Tornillo", textos)
        Assert.Equal("", Busca(f, "lblMensajes").Text)
        f.Close()
    End Sub

    ' FrmCmp01's quantity cell of a product sold by size opens Frmvts09 on that product: the sizes
    ' typed are kept under the product's code, and opened again for the line they come back.
    <Fact>
    Public Sub OrdenDeCompra_CantidadesPorTallaQuedanConElProducto()
        Empresa("CmpTallaProducto")
        Ejecuta("UPDATE admProductos SET CBANCARACTERISTICAS = 1, CIDPADRECARACTERISTICA1 = 4 WHERE CIDPRODUCTO = 1")
        Ejecuta("INSERT INTO admCaracteristicas (CIDPADRECARACTERISTICA, CNOMBRECARACTERISTICA) VALUES (4, 'Talla')")
        Ejecuta("INSERT INTO admCaracteristicasValores (CIDVALORCARACTERISTICA, CIDPADRECARACTERISTICA, CNEMOCARACTERISTICA, CVALORCARACTERISTICA) VALUES (1, 4, 'CH', 'Chica'), (2, 4, 'M', 'Mediana')")
        Dim f As New FrmCmp01()
        f.Show()
        Dim lineas = CType(Busca(f, "DgvCompras"), DataGridView)
        Espera(Function() lineas.RowCount > 0)
        lineas.Rows(0).Cells("Ccodigo").Value = "MP-01"
        Dim vistas As New List(Of String)
        ' Opens Frmvts09 from the quantity cell, keeps its product and quantities, types CH and M
        ' when given and accepts.
        Dim abre = Sub(chica As String, mediana As String)
                       lineas.CurrentCell = lineas.Rows(0).Cells("Ccantidad")
                       GetType(DataGridView).GetMethod("OnCellClick", Privado).Invoke(lineas, {New DataGridViewCellEventArgs(lineas.Columns("Ccantidad").Index, 0)})
                       Using reloj As New Timer With {.Interval = 100}
                           AddHandler reloj.Tick, Sub()
                                                      Dim v As Form = Abierta("Frmvts09")
                                                      If v Is Nothing Then Return
                                                      reloj.Stop()
                                                      Dim valores = CType(Busca(v, "DgvValores"), DataGridView)
                                                      vistas.Add(String.Join(",", Enumerable.Range(0, 3).Select(Function(c) CStr(valores.Rows(0).Cells(c).Value))))
                                                      If chica IsNot Nothing Then
                                                          valores.Rows(0).Cells(1).Value = chica
                                                          valores.Rows(0).Cells(2).Value = mediana
                                                      End If
                                                      Pulsa(v, "ToolStripButton5")
                                                  End Sub
                           reloj.Start()
                           Dispara(Busca(f, "btnGrid"), "Click")
                       End Using
                   End Sub
        abre("2", "3")
        abre(Nothing, Nothing)
        Dim guardadas As List(Of String) = CType(Odb.GetField("lstCaracteristicas").GetValue(Nothing), List(Of String))
        Dim lista As String = String.Join("|", guardadas)
        ' The quantities by characteristic stay for the order's save; they are cleared for the next test.
        guardadas.Clear()
        Dim cantidad As String = CStr(lineas.Rows(0).Cells("Ccantidad").Value)
        f.Close()
        Assert.Equal({"MP-01,,", "MP-01,2.00,3.00"}, vistas.ToArray)
        Assert.Equal("MP-01,CH=2.00,M=3.00", lista)
        Assert.Equal("5", cantidad)
    End Sub

End Class
