Imports System.Data.SqlClient

''' <summary>
''' General queries and reports of 001: stock by lot, order status, pending orders,
''' production log, production calendar, catalogue migration, company change and about, each opened
''' through the main window's menu as the program does, on a fresh company database of the SQL
''' Server stand-in for each test (Prueba), in the program's users' culture (day first).
''' </summary>
Public Class GeneralReportsTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    ''' <summary>The company (Prueba.Empresa) with the given tables and the settings table, in the users' culture.</summary>
    Private Shared Sub Compania(ByVal ParamArray tablas() As String)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Empresa("Rep", tablas.Concat({"tblconfiguraciontk"}).Distinct.ToArray)
        Odb.GetField("sBaseDatos").SetValue(Nothing, "CompacWAdmin")
    End Sub

    ''' <summary>The user of CompacWAdmin with the given password and processes (autoproces), as the signed-in user.</summary>
    Private Shared Sub Usuario(ByVal clave As String, ByVal procesos As Integer)
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As SqlException
            ' made by an earlier test
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso, autoproces) VALUES ('ANA', 'RUIZ', 'SOTO', '" & clave & "', 0, " & procesos & ")")
        Using cn As New SqlConnection(Conexion("CompacWAdmin"))
            cn.Open()
            Principal().Susuario = CStr(New SqlCommand("SELECT MAX(iduser) FROM tbl00001tk WHERE clave='" & clave & "'", cn).ExecuteScalar())
        End Using
    End Sub

    Private Shared Function Mensaje(ByVal f As Form) As String
        Return Control(Of Label)(f, "lblMensajes").Text.Trim
    End Function

    Private Shared Function Columna(ByVal g As DataGridView, ByVal nombre As String) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(nombre).Value).Trim).ToList
    End Function

    Private Shared Sub Producto(ByVal id As Integer, ByVal codigo As String, ByVal nombre As String)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO) VALUES (" & id & ", '" & codigo & "', '" & nombre & "', 1, 1)")
    End Sub

    ''' <summary>Product 7 with lots L1 (5 units) and L2 (none) in warehouse 1, and its total stock of the month.</summary>
    Private Shared Sub Lotes(ByVal existencia As Double)
        Compania("acumuladolotestk", "tblconceptostk")
        Producto(7, "P7", "Vaso")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'A1', 'General')",
                "INSERT INTO acumuladolotestk (cidprodu01, lote, cunidades, disponible, cidalmacen) VALUES (7, 'L1', 5, 0, 1), (7, 'L2', 0, 0, 1)",
                "INSERT INTO tblconceptostk (ident, clave, descrip, ctipodoc) VALUES (1, '1,', 'Almacenes', 1000)",
                "INSERT INTO admEjercicios (CIDEJERCICIO, CFECINIPERIODO1) VALUES (1, '" & Now.Year & "0101')",
                "INSERT INTO admExistenciaCosto (CIDEJERCICIO, CIDPRODUCTO, CIDALMACEN, CENTRADASPERIODO" & Now.Month & ") VALUES (1, 7, 1, " & existencia & ")")
    End Sub

    ''' <summary>Types the product code in FrmGen04 and leaves the box, as the user does, and waits for the lots.</summary>
    Private Shared Function ConsultaLotes(ByVal f As Form) As DataGridView
        Dim codigo As TextBox = Control(Of TextBox)(f, "txtCodigoP")
        codigo.Text = "P7"
        Llama(f, "txtCodigoP_KeyDown", codigo, New KeyEventArgs(Keys.P))
        Llama(f, "txtCodigoP_LostFocus", codigo, EventArgs.Empty)
        Espera(Function() Not Cargando(f))
        Return Control(Of DataGridView)(f, "dgvLotesD")
    End Function

    ' M50001 "Existencias de producto" (FrmGen04): the product's lots with units, their total beside
    ' the product's stock; "all lots" adds the empty one.
    <Fact>
    Public Sub ExistenciasDeProducto_ListaLosLotesConExistencia()
        Lotes(5)
        Dim forma As Type = DesdeMenu("M50001", Sub(f)
                                                    Dim lotes As DataGridView = ConsultaLotes(f)
                                                    Assert.Equal("Vaso", Control(Of TextBox)(f, "txtNombreP").Text)
                                                    Assert.Equal({"L1"}, Columna(lotes, "Lote").ToArray)
                                                    Assert.Equal("General", Columna(lotes, "Descripción")(0))
                                                    Assert.Equal(5.0, CDbl(Control(Of TextBox)(f, "txtELote").Text))
                                                    Assert.False(Control(Of TextBox)(f, "txtETotal").Visible)
                                                    Control(Of CheckBox)(f, "chkExistenciasCero").Checked = True
                                                    Assert.Equal({"L1", "L2"}, Columna(lotes, "Lote").ToArray)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen04), forma)
    End Sub

    ' FrmGen04 "Guardar": with a key authorized for it, the lot marked available is saved.
    <Fact>
    Public Sub ExistenciasDeProducto_GuardaElLoteDisponible()
        Lotes(5)
        Dim clave As String = "g" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave, 1)
        DesdeMenu("M50001", Sub(f)
                                Dim lotes As DataGridView = ConsultaLotes(f)
                                Escribe(f, "mskAcceso", clave)
                                lotes.CurrentCell = lotes.Rows(0).Cells("Disp")
                                Llama(f, "dgvLotesD_CellClick", lotes, New DataGridViewCellEventArgs(4, 0))
                                Assert.False(lotes.Columns("Disp").ReadOnly)
                                lotes.Rows(0).Cells("Disp").Value = "1"
                                Pulsa(f, "tstGuardar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal("Proceso terminado... Puede continuar", Mensaje(f))
                            End Sub)
        Assert.Equal(1.0, CDbl(Valor("SELECT disponible FROM acumuladolotestk WHERE lote='L1'")))
        Assert.Equal(0.0, CDbl(Valor("SELECT disponible FROM acumuladolotestk WHERE lote='L2'")))
    End Sub

    ' FrmGen04: availability opens only to a known key, and only while lot stock and total stock agree.
    <Fact>
    Public Sub ExistenciasDeProducto_DisponibleSoloConClaveYExistenciasIguales()
        Lotes(8)
        Dim clave As String = "g" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave, 1)
        DesdeMenu("M50001", Sub(f)
                                Dim lotes As DataGridView = ConsultaLotes(f)
                                Assert.True(Control(Of TextBox)(f, "txtETotal").Visible)
                                lotes.CurrentCell = lotes.Rows(0).Cells("Disp")
                                Llama(f, "dgvLotesD_CellClick", lotes, New DataGridViewCellEventArgs(4, 0))
                                Assert.Equal("Se necesita clave de acceso", Mensaje(f))
                                Escribe(f, "mskAcceso", clave & "x")
                                Llama(f, "dgvLotesD_CellClick", lotes, New DataGridViewCellEventArgs(4, 0))
                                Assert.Equal("El usuario no tiene privilegios para realizar esta acción", Mensaje(f))
                                Escribe(f, "mskAcceso", clave)
                                Llama(f, "dgvLotesD_CellClick", lotes, New DataGridViewCellEventArgs(4, 0))
                                Assert.Equal("Favor de verificar existencias", Mensaje(f))
                                Assert.True(lotes.Columns("Disp").ReadOnly)
                            End Sub)
    End Sub

    ' FrmGen04 with no warehouses configured (concept 1 missing, as in the try data): the total stock
    ' counts every warehouse, so it agrees with the lots.
    <Fact>
    Public Sub ExistenciasDeProducto_SinAlmacenesConfiguradosCuentaTodos()
        Lotes(5)
        Ejecuta("DELETE FROM tblconceptostk WHERE ident=1 AND ctipodoc=1000")
        DesdeMenu("M50001", Sub(f)
                                ConsultaLotes(f)
                                Assert.False(Control(Of TextBox)(f, "txtETotal").Visible)
                            End Sub)
    End Sub

    ''' <summary>Order 101 (10 units of P7, 5 pending) in planning, order 102 (4 units) in sales.</summary>
    Private Shared Sub Pedidos(ByVal ParamArray tablas() As String)
        Compania(tablas)
        Producto(7, "P7", "Vaso")
        Ejecuta("INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CTIPOCLIENTE) VALUES (3, 'C3', 'Cliente Tres', 1)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CIDCONCEPTODOCUMENTO, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CFECHA, CUNIDADESPENDIENTES, CTOTALUNIDADES) VALUES (1, 101, 2, 2, 3, 'Cliente Tres', '20261201', 5, 10), (2, 102, 2, 2, 3, 'Cliente Tres', '20261201', 4, 4)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CUNIDADESPENDIENTES, CFECHAEXTRA, CNUMEROMOVIMIENTO) VALUES (1, 1, 7, 10, 5, '" & Now.AddDays(3).ToString("yyyyMMdd") & "', 100), (2, 2, 7, 4, 4, '" & Now.AddDays(4).ToString("yyyyMMdd") & "', 100)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, DEPTO, FECHA) VALUES (101, 20, 'P', '', 'PLANEACION', '20261205'), (102, 0, 'P', '', 'VENTAS', '20261205')")
    End Sub

    ' M50003 "Estado de pedidos" (FrmGen05): each department lists its open order lines, and the
    ' selected line's department and status are shown.
    <Fact>
    Public Sub EstadoDePedidos_ListaLosPedidosDelDepartamento()
        Pedidos("seguimiento", "tblconceptostk", "log_entregas_parciales")
        Dim forma As Type = DesdeMenu("M50003", Sub(f)
                                                    Espera(Function() Control(Of RadioButton)(f, "rbDA").Checked)
                                                    Dim reporte As DataGridView = Control(Of DataGridView)(f, "dgvReporte")
                                                    Control(Of RadioButton)(f, "rdoFPlaneacion").Checked = True
                                                    Llama(f, "rdoFPlaneacion_Click", f, EventArgs.Empty)
                                                    Assert.Equal({"101"}, Columna(reporte, "CFOLIO").ToArray)
                                                    Assert.Equal("PLANEACION", Control(Of TextBox)(f, "txtdepto").Text)
                                                    Assert.Equal("EN PLANEACION", Control(Of TextBox)(f, "txtEdoA").Text)
                                                    Control(Of RadioButton)(f, "rdoFVentas").Checked = True
                                                    Llama(f, "rdoFVentas_Click", f, EventArgs.Empty)
                                                    Assert.Equal({"102"}, Columna(reporte, "CFOLIO").ToArray)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen05), forma)
    End Sub

    ' FrmGen05: an order with no tracking row yet is listed under Ventas.
    <Fact>
    Public Sub EstadoDePedidos_PedidoSinSeguimientoEnVentas()
        Pedidos("seguimiento", "tblconceptostk", "log_entregas_parciales")
        Ejecuta("DELETE FROM seguimiento WHERE cfolio = 102")
        DesdeMenu("M50003", Sub(f)
                                Espera(Function() Control(Of RadioButton)(f, "rbDA").Checked)
                                Control(Of RadioButton)(f, "rdoFVentas").Checked = True
                                Llama(f, "rdoFVentas_Click", f, EventArgs.Empty)
                                Assert.Equal({"102"}, Columna(Control(Of DataGridView)(f, "dgvReporte"), "CFOLIO").ToArray)
                            End Sub)
    End Sub

    ' FrmGen05 by folio: the order's status history; a folio with none says so.
    <Fact>
    Public Sub EstadoDePedidos_HistoriaDelFolio()
        Pedidos("seguimiento", "seguimientolog", "tblconceptostk", "log_entregas_parciales")
        Ejecuta("INSERT INTO seguimientolog (cfolio, estado, depto, fecha, tipodoc) VALUES (101, 0, 'VENTAS', '20261201', 'P'), (101, 20, 'PLANEACION', '20261205', 'P')")
        DesdeMenu("M50003", Sub(f)
                                Espera(Function() Control(Of RadioButton)(f, "rbDA").Checked)
                                Dim historia As DataGridView = Control(Of DataGridView)(f, "dgvRepFolio")
                                Control(Of RadioButton)(f, "rbNF").Checked = True
                                Escribe(f, "txtFFolio", "101")
                                Pulsa(f, "tstConsultar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal({"SIN LIBERAR", "EN PLANEACION"}, historia.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value).Trim).ToArray)
                                Escribe(f, "txtFFolio", "999")
                                Pulsa(f, "tstConsultar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal(0, historia.RowCount)
                                Assert.False(Control(Of Panel)(f, "Panel3").Enabled)
                            End Sub)
    End Sub

    ' M50002 "Pedidos pendientes por entregar" (FrmGen10): the report of the ticked status lists
    ' the pending order line; a line invoiced in full is no longer pending.
    <Fact>
    Public Sub PedidosPendientes_ReportaLasPartidasPendientes()
        Pedidos("seguimiento", "tblconceptostk", "planea_produccion", "lista", "fecha_cliente")
        ' Order 102 is in planning too, but invoiced in full (concept 4, from its movement 2).
        Ejecuta("UPDATE seguimiento SET ESTADO = 20 WHERE cfolio = 102",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDCLIENTEPROVEEDOR) VALUES (3, 1, 4, 3)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CUNIDADES, CIDMOVTOORIGEN) VALUES (3, 3, 7, 4, 2)")
        Dim reporte As System.Data.DataTable = Nothing
        Dim forma As Type = DesdeMenu("M50002", Sub(f)
                                                    Espera(Function() Not Cargando(f))
                                                    For Each r As DataGridViewRow In Control(Of DataGridView)(f, "dgvTipEstatus").Rows
                                                        If CInt(r.Cells("ident").Value) = 20 Then r.Cells("selec").Value = 1
                                                    Next
                                                    ' The report window is modal: its data is read and it is closed.
                                                    Using vigia As New Timer With {.Interval = 100}
                                                        AddHandler vigia.Tick, Sub()
                                                                                   Dim visor As COMERCIAL.FrmReportes02 = Application.OpenForms.OfType(Of COMERCIAL.FrmReportes02).FirstOrDefault
                                                                                   If visor IsNot Nothing AndAlso visor.Visible Then
                                                                                       vigia.Stop()
                                                                                       reporte = CType(visor.dtts("dtsReportes_dttReportes"), System.Data.DataTable)
                                                                                       visor.Close()
                                                                                   End If
                                                                               End Sub
                                                        vigia.Start()
                                                        Pulsa(f, "tstConsulta")
                                                    End Using
                                                    Assert.Equal("Proceso terminado... Puede continuar", Mensaje(f))
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen10), forma)
        Assert.NotNull(reporte)
        Assert.Equal({"101"}, reporte.Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r("Col3"))).ToArray)
        Assert.Equal("A Tiempo", CStr(reporte.Rows(0)("Col19")))
    End Sub

    ' FrmGen10: the load ends also where dates are written month first, and no report is made without a status.
    <Fact>
    Public Sub PedidosPendientes_CargaYPideUnEstado()
        Pedidos("seguimiento", "tblconceptostk", "planea_produccion", "lista", "fecha_cliente")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        DesdeMenu("M50002", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Assert.Equal("Proceso terminado... Puede continuar", Mensaje(f))
                                Assert.Equal(8, Control(Of DataGridView)(f, "dgvTipEstatus").RowCount)
                                Assert.Equal(Now.Date.AddDays(-15), Control(Of DateTimePicker)(f, "dtpFechaIni").Value.Date)
                                Pulsa(f, "tstConsulta")
                                Assert.Null(Campo(Of System.Data.DataRow())(f, "rowsPedPenFiltro"))
                            End Sub)
    End Sub

    ' M50004 "Bitácora de producción" (FrmGen09): the jobs planned for the coming month by machine,
    ' exported to Excel.
    <Fact>
    Public Sub BitacoraDeProduccion_ListaPorMaquinaYExporta()
        Compania("tblconceptostk", "planea_produccion", "maquinas", "moldes", "procesos", "fecha_cliente", "dias_no_laborales", "planeaseries", "log_reprograma", "motivo_rep")
        Producto(7, "P7", "Vaso")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyeccion')",
                "INSERT INTO moldes (codigo_m, nombre, n_cav) VALUES ('MD1', 'Molde vaso', 4)",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, codigo, seccion, idprodu01, maquina, molde, proceso, finicial, ffinal, tinicial, tfinal, statord, cancel_vir, serie, producir) VALUES " &
                "(5, 'A', 'OP', '', '0', 'P7', 1, 7, 'M1', 'MD1', 'INY', '" & Now.AddDays(1).ToString("yyyyMMdd") & "', '" & Now.AddDays(2).ToString("yyyyMMdd") & "', 1, 2, 0, 0, 1, 100), " &
                "(6, 'A', 'OP', '', '0', 'P7', 1, 7, 'M1', 'MD1', 'INY', '" & Now.AddDays(60).ToString("yyyyMMdd") & "', '" & Now.AddDays(61).ToString("yyyyMMdd") & "', 1, 2, 0, 0, 1, 50)")
        Dim antes As DateTime = Now.AddSeconds(-1)
        Dim forma As Type = DesdeMenu("M50004", Sub(f)
                                                    Espera(Function() Campo(Of Byte)(f, "datCargados") = 1 AndAlso Not Cargando(f))
                                                    Dim bitacora As DataGridView = Control(Of DataGridView)(f, "dgvReporteProd")
                                                    Assert.Equal({"5A->OP"}, Columna(bitacora, "ordenprod").ToArray)
                                                    Assert.Equal("Molde vaso", CStr(bitacora.Rows(0).Cells("nombreMolde").Value).Trim)
                                                    Pulsa(f, "tstExportar")
                                                    Espera(Function() Not Cargando(f))
                                                    Assert.Equal(0, Campo(Of Byte)(f, "datExportados"))
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen09), forma)
        Dim hoja As Microsoft.Office.Interop.Excel.Worksheet = LibroEscrito(antes)
        Assert.True(Enumerable.Range(1, 20).Any(Function(r) {"5A->OP", "M1", "Molde vaso"}.All(Function(t) Enumerable.Range(1, 20).Any(Function(c) Convert.ToString(hoja.Cells(r, c).Value) = t))))
    End Sub

    ' M50004 "Bitácora de producción" (FrmGen09): a job that starts before the period and ends
    ' after it is listed too.
    <Fact>
    Public Sub BitacoraDeProduccion_ListaLaOrdenQueAbarcaElPeriodo()
        Compania("tblconceptostk", "planea_produccion", "maquinas", "moldes", "procesos", "fecha_cliente", "dias_no_laborales", "planeaseries", "log_reprograma", "motivo_rep")
        Producto(7, "P7", "Vaso")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyeccion')",
                "INSERT INTO moldes (codigo_m, nombre, n_cav) VALUES ('MD1', 'Molde vaso', 4)",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, codigo, seccion, idprodu01, maquina, molde, proceso, finicial, ffinal, tinicial, tfinal, statord, cancel_vir, serie, producir) VALUES " &
                "(5, 'A', 'OP', '', '0', 'P7', 1, 7, 'M1', 'MD1', 'INY', '" & Now.AddDays(-2).ToString("yyyyMMdd") & "', '" & Now.AddDays(40).ToString("yyyyMMdd") & "', 1, 2, 0, 0, 1, 100)")
        DesdeMenu("M50004", Sub(f)
                                Espera(Function() Campo(Of Byte)(f, "datCargados") = 1 AndAlso Not Cargando(f))
                                Assert.Equal({"5A->OP"}, Columna(Control(Of DataGridView)(f, "dgvReporteProd"), "ordenprod").ToArray)
                            End Sub)
    End Sub

    ' M50007 "Calendario de producción por pedidos" (FrmGen13): the order's products, then the
    ' chosen product's OPs with their machine and mould.
    <Fact>
    Public Sub CalendarioDeProduccion_MuestraLasOrdenesDelProducto()
        Compania("planea_produccion", "maquinas", "moldes")
        Producto(7, "P7", "Vaso")
        Producto(8, "P8", "Tapa")
        ' The list shows code and folio together; the folio is read back from its last characters.
        Ejecuta("INSERT INTO maquinas (clave, nombre) VALUES ('M1', 'Inyectora')",
                "INSERT INTO moldes (codigo_m, nombre, n_cav) VALUES ('MD1', 'Molde vaso', 4)",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, seccion, idprodu01, cnombrep01, maquina, molde, finicial, ffinal, tinicial, tfinal, sufijo, cfechaex01) VALUES " &
                "(5, 'AB ', 'OP', '', '0', 1, 7, 'Vaso', 'M1', 'MD1', '20261210', '20261212', 1, 2, 1, '" & Now.AddDays(5).ToString("yyyyMMdd") & "'), (5, 'CD ', 'OP', '', '0', 1, 8, 'Tapa', 'M1', 'MD1', '20261213', '20261214', 1, 1, 1, '20261221')")
        Dim calendario As Form = Nothing
        Dim forma As Type = DesdeMenu("M50007", Sub(f)
                                                    Espera(Function() Not Cargando(f))
                                                    Escribe(f, "txtPedido", "5")
                                                    Llama(f, "txtPedido_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                                    Espera(Function() Not Cargando(f))
                                                    Dim productos As ComboBox = Control(Of ComboBox)(f, "cbOrdenProd")
                                                    Assert.Equal(3, productos.Items.Count)
                                                    productos.SelectedIndex = 1
                                                    Espera(Function() Not Cargando(f))
                                                    Assert.Equal({"P7"}, Columna(Control(Of DataGridView)(f, "dgvOrdenesP"), "Codigo").ToArray)
                                                    Assert.Equal(Now.AddDays(5).Date, CDate(Control(Of Label)(f, "lblFE").Text).Date)
                                                    Assert.Equal("M1", Control(Of TextBox)(f, "txtcentrot").Text)
                                                    Assert.Equal("MD1", Control(Of TextBox)(f, "txtoperacion").Text)
                                                    calendario = f
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen13), forma)
        ' The window closed is kept by the program for the next time; the next test opens a new one.
        calendario.Dispose()
    End Sub

    ' FrmGen13: an order of one product only is taken as not found.
    <Fact>
    Public Sub CalendarioDeProduccion_OrdenDeUnSoloProducto()
        Compania("planea_produccion", "maquinas", "moldes")
        Producto(7, "P7", "Vaso")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, sufijo) VALUES (6, 'AB ', 'OP', '0', 1, 7, 1)")
        DesdeMenu("M50007", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Escribe(f, "txtPedido", "6")
                                Llama(f, "txtPedido_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                Espera(Function() Not Cargando(f))
                                Assert.Equal(2, Control(Of ComboBox)(f, "cbOrdenProd").Items.Count)
                                Assert.Equal("", Control(Of TextBox)(f, "txtPedido").Text)
                            End Sub)
    End Sub

    ' FrmGen13: an OP whose start date is the empty date shows that date blank.
    <Fact>
    Public Sub CalendarioDeProduccion_FechaVaciaEnBlanco()
        Compania("planea_produccion", "maquinas", "moldes")
        Producto(7, "P7", "Vaso")
        Producto(8, "P8", "Tapa")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, cnombrep01, finicial, ffinal, tinicial, tfinal, sufijo, cfechaex01) VALUES " &
                "(5, 'AB ', 'OP', '0', 1, 7, 'Vaso', '18991230', '20261212', 1, 2, 1, '20261221'), (5, 'CD ', 'OP', '0', 1, 8, 'Tapa', '20261213', '20261214', 1, 1, 1, '20261221')")
        DesdeMenu("M50007", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Escribe(f, "txtPedido", "5")
                                Llama(f, "txtPedido_KeyDown", f, New KeyEventArgs(Keys.Enter))
                                Espera(Function() Not Cargando(f))
                                Control(Of ComboBox)(f, "cbOrdenProd").SelectedIndex = 1
                                Espera(Function() Not Cargando(f))
                                Dim ordenes As DataGridView = Control(Of DataGridView)(f, "dgvOrdenesP")
                                Assert.Equal("", Celda(ordenes, 0, "FechaI"))
                                Assert.Equal(New Date(2026, 12, 12), CDate(ordenes.Rows(0).Cells("FechaF").Value))
                            End Sub)
    End Sub

    ' M10004 "Migración de catálogos" (FrmUti02): on the SQL company each option whose target
    ' table the company holds is offered ticked, and the options panel opens. Choosing the source
    ' company (F3) and the import itself read an AdminPAQ company through VFP's OLE DB provider.
    <Fact>
    Public Sub MigracionDeCatalogos_OfreceLasTablasDeLaEmpresa()
        Compania("procesos", "moldes", "maquinas", "tblturnos", "grupos", "cat_sustitutos", "unidad_conversion", "tbloperarios", "tblactividades", "tblasignacion", "dias_no_laborales", "lista_v2", "cat_unidades")
        Dim forma As Type = DesdeMenu("M10004", Sub(f)
                                                    For i As Integer = 1 To 13
                                                        Assert.True(Control(Of CheckBox)(f, "chk" & i.ToString("00")).Checked, "chk" & i)
                                                    Next
                                                    Pulsa(f, "ToolStripButton1")
                                                    Assert.True(Control(Of Panel)(f, "pnlConfig").Visible)
                                                    Pulsa(f, "tsbCancelarObserv")
                                                    Assert.False(Control(Of Panel)(f, "pnlConfig").Visible)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmUti02), forma)
    End Sub

    ' FrmUti02: Aceptar takes the options and closes their panel.
    <Fact>
    Public Sub MigracionDeCatalogos_AceptarCierraLasOpciones()
        Compania("procesos", "moldes", "maquinas", "tblturnos", "grupos", "cat_sustitutos", "unidad_conversion", "tbloperarios", "tblactividades", "tblasignacion", "dias_no_laborales", "lista_v2", "cat_unidades")
        DesdeMenu("M10004", Sub(f)
                                Pulsa(f, "ToolStripButton1")
                                Pulsa(f, "tsbAceptarObserv")
                                Assert.False(Control(Of Panel)(f, "pnlConfig").Visible)
                            End Sub)
    End Sub

    ' M10002 "Empresas": the company list opens again, and the company chosen becomes the main
    ' window's company.
    <Fact>
    Public Sub Empresas_CambiaLaEmpresaAbierta()
        Compania()
        Dim nombre As String = "Empresa " & Base
        EjecutaEn("CompacWAdmin", "INSERT INTO Empresas (CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01) VALUES (" & (New Random).Next(1000, 1000000000) & ", '" & nombre & "', 'C:\Compac\Empresas\" & Base & "', '')")
        Principal().PRutaEmpresa = ""
        Dim mensajes As New List(Of String)
        Dim elige As Action(Of Form) = Sub(f)
                                           Dim lista As DataGridView = Control(Of DataGridView)(f, "GrdEmpresas")
                                           lista.CurrentCell = lista.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Cnombree01").Value).Trim = nombre).Cells("Cnombree01")
                                           Control(Of ToolStrip)(f, "ToolStrip1").Items("Abrir").PerformClick()
                                       End Sub
        ' The main window was never shown here: its Load shows it (Me.Visible), which runs the Load and the
        ' company list once more, as at the program's start; the user picks the company there too.
        Dim otra As New Timer With {.Interval = 200}
        AddHandler otra.Tick, Sub()
                                  Dim lista = Abierta("FrmGen001_Empresas")
                                  If lista IsNot Nothing AndAlso Principal().Visible Then elige(lista)
                              End Sub
        otra.Start()
        Dim forma As Type = DesdeMenu("M10002", elige, mensajes)
        otra.Dispose()
        Dim visible As Boolean = Principal().Visible
        Assert.Equal(GetType(COMERCIAL.FrmGen001_Empresas), forma)
        Assert.Contains(nombre, Principal().Text)
        Assert.Equal(Base, Principal().PRutaEmpresa)
        Assert.Equal(Base, CStr(Odb.GetField("ruta").GetValue(Nothing)))
        Assert.True(visible)
    End Sub

    ' The host company's backup list that the company's open keeps (ClsGeneraTablas.GenereArchivoRespaldo):
    ' every table of the program goes into ADMINRESP.dat, the last ones of the list too.
    <Fact>
    Public Sub Empresas_ListaDeRespaldoTieneTodasLasTablas()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "ADMINRESP.dat"), "")
        Call New COMERCIAL.ClsGeneraTablas().GenereArchivoRespaldo(carpeta)
        Dim lineas = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "ADMINRESP.dat"))
        IO.Directory.Delete(carpeta, True)
        Assert.Contains("tblcostosgraltk.*", lineas)
        Assert.Contains("tblReservado.*", lineas)
    End Sub

    ' M70001 "Acerca de..." (FrmGen17): the program's version.
    <Fact>
    Public Sub AcercaDe_MuestraLaVersion()
        Compania()
        Dim forma As Type = DesdeMenu("M70001", Sub(f) Assert.Equal(CStr(Odb.GetField("sVersion").GetValue(Nothing)), Control(Of Label)(f, "lblVersion").Text))
        Assert.Equal(GetType(COMERCIAL.FrmGen17), forma)
    End Sub
End Class
