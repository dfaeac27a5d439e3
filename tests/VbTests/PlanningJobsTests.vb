''' <summary>
''' The planning jobs of 001 opened from FrmPrincipal's menu on a company database of the SQL Server
''' stand-in (Prueba): Cierre de Ordenes (FrmPrd01), Orden de producción (FrmPln06), Pizarrón
''' electrónico (FrmPln03), Marbetes (FrmRptIng21) and Capacidad de planta (FrmRpIng01). Runs under Xvfb.
''' </summary>
Public Class PlanningJobsTests
    Private ReadOnly mensajes As New List(Of String)

    ' M80005: the list opens on the orders closed or in process (statord >= 1), coloured by state;
    ' with "cerradas" ticked too it lists every order.
    <Fact>
    Public Sub CierreDeOrdenesListaLasOrdenesPorEstado()
        Empresa("PlnCierre", "planea_produccion", "tblconceptostk")
        Servidor()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO planea_produccion (orden, folio, idprodu01, proceso, maquina, seccion, producir, finicial, statord, cidmovim01, serie) VALUES (10, 'K01', 1, 'INY', 'M1', 1, 100, '20200101', 1, 5, 1), (11, 'K01', 1, 'INY', 'M2', 1, 100, '20200101', 0, 6, 1)")
        Dim primeras, todas As New List(Of String)
        Dim color As Color
        DesdeMenu("M80005",
            Sub(f)
                Dim grid = Control(Of DataGridView)(f, "dgvOProduccion")
                Espera(Function() f.ControlBox)
                For Each r As DataGridViewRow In grid.Rows
                    primeras.Add(CStr(r.Cells("oproduccion").Value))
                Next
                color = grid.Rows(0).DefaultCellStyle.BackColor
                Control(Of CheckBox)(f, "chkOCerradas").Checked = True
                For Each r As DataGridViewRow In grid.Rows
                    todas.Add(CStr(r.Cells("oproduccion").Value))
                Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"10K01"}, primeras)
        Assert.Equal(Color.PaleGreen, color)
        Assert.Equal({"10K01", "11K01"}, todas)
    End Sub

    ' The stock customer's production order with one line, its warehouse, unit and 3 days to deliver.
    Private Shared Sub DatosOrden(ByVal planeacion As Boolean)
        Empresa("PlnOrden", "transacciodocto", "transacciomovi", "seguimiento", "seguimientolog", "tblturnos", "tblconceptostk", "tblconfiguraciontk", "estruc_producto")
        Servidor()
        Ejecuta("UPDATE tblconfiguraciontk SET validar = " & If(planeacion, 1, 0) & " WHERE ident = 44 AND ctipodoc = 102",
                "UPDATE tblconfiguraciontk SET valor = 1 WHERE ident = 25 AND ctipodoc = 101", "UPDATE tblconfiguraciontk SET valor = 3 WHERE ident = 14 AND ctipodoc = 101",
                "INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO) VALUES (2, 2, 4)",
                "INSERT INTO tblturnos (Nombregrup, Diacomplet) VALUES ('Lunes a sábado', 6)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CRFC) VALUES (1, 'STOCK', 'Almacén propio', 'XAXX010101000')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'PT', 'Producto terminado')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo) VALUES ('0', '1', '1', 1, 1, 1)")
    End Sub

    ' Saves the order of 100 caps asked on Friday 6 March 2026, its remarks and its line's holding an
    ' apostrophe; the line's production date.
    Private Function GuardaOrden() As Date
        DesdeMenu("M32004",
            Sub(f)
                Control(Of DateTimePicker)(f, "dtpFechaPed").Value = New Date(2026, 3, 6)
                Escribe(f, "txtObservOp", "Tubo 1/2'")
                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                grid.Item("Ccodigo", 0).Value = "TAPA"
                grid.Item("Cnombre", 0).Value = "Tapa 38 mm"
                grid.Item("Calmacen", 0).Value = "PT"
                grid.Item("Ccantidad", 0).Value = "100"
                grid.Item("Cunidad", 0).Value = "Pieza"
                grid.Item("cObserv1", 0).Value = "Rosca 1/2'"
                Clic(f, "tsbGuardar")
            End Sub, mensajes)
        Assert.Equal({"Transacción realizada con éxito"}, mensajes)
        Return CDate(Valor("SELECT fechaprod FROM transacciomovi"))
    End Function

    ' M32004: the order is saved for the stock customer with its line, warehouse, unit and remarks, and
    ' starts its tracking in planning; a six-day shift leaves Sunday out of the 3 days to deliver.
    <Fact>
    Public Sub OrdenDeProduccionGuardaLaOrdenYSuSeguimiento()
        DatosOrden(True)
        Dim fecha = GuardaOrden()
        Dim linea = Consulta("SELECT d.folio, d.codcteprov, m.codprod, m.codalm, m.unidades, m.idalm, m.idunidad, d.observdoc, m.observmov FROM transacciodocto d JOIN transacciomovi m ON m.iddocto = d.iddocto WHERE d.concep = 'OP'").Rows
        Assert.Equal(1, linea.Count)
        Assert.Equal({"1", "STOCK", "TAPA", "PT", "100", "1", "1", "Tubo 1/2'", "Rosca 1/2'"}, linea(0).ItemArray.Select(Function(x) Convert.ToString(x).Trim()).ToArray())
        Assert.Equal(New Date(2026, 3, 10), fecha)
        Assert.Equal("EN PLANEACION", CStr(Valor("SELECT depto FROM seguimiento WHERE cfolio = 1 AND tipodoc = 'OP' AND partida = 1 AND estado = 20")).Trim())
    End Sub

    ' Without planning the days to deliver are counted on the calendar.
    <Fact>
    Public Sub OrdenDeProduccionSinPlaneacionCuentaDiasNaturales()
        DatosOrden(False)
        Assert.Equal(New Date(2026, 3, 9), GuardaOrden())
    End Sub

    ' M32004 with no line captured: nothing to save, and no order is written.
    <Fact>
    Public Sub OrdenDeProduccionSinPartidasNoSeGuarda()
        DatosOrden(False)
        Dim aviso As String = Nothing
        DesdeMenu("M32004",
            Sub(f)
                Clic(f, "tsbGuardar")
                aviso = Control(Of Label)(f, "LblInfo").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("No existe movimientos para guardar!!!", aviso)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM transacciodocto")))
    End Sub

    ' M32004, División por capacidad: an order of two products is not divided, nor a line into 0 lots.
    <Fact>
    Public Sub OrdenDeProduccionNoDivideDosProductosNiEnCero()
        DatosOrden(False)
        Dim lineas As Integer
        DesdeMenu("M32004",
            Sub(f)
                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                grid.Item("Ccodigo", 0).Value = "TAPA"
                grid.Item("Ccantidad", 0).Value = "10.00"
                grid.Rows.Add("VASO", "Vaso", "PT", "5.00")
                grid.Rows.Add()
                Clic(f, "btnDivProd")
                grid.Rows.RemoveAt(1)
                Clic(f, "btnDivProd")
                Control(Of RadioButton)(f, "rdbDivOrd").Checked = True
                Escribe(f, "txtDivPart", "0")
                Clic(f, "btnAcepDiv")
                lineas = Control(Of DataGridView)(f, "dgvDivPart").RowCount
            End Sub, mensajes)
        Assert.Equal({"Solo se puede dividir un solo producto por pedido", "Por favor introduce un valor diferente de 0"}, mensajes)
        Assert.Equal(0, lineas)
    End Sub

    ' Order 10-1 (ident 1, serie 1) of the caps planned on machine M1 with mould OP1 from today for three days.
    Private Shared Sub DatosPizarron()
        Empresa("PlnPizarron", "planea_produccion", "tblconceptostk", "seguimiento", "tblturnos", "procesos", "moldes", "moldes_maquina", "transacciodocto", "dias_no_laborales", "tiempome")
        Servidor()
        Ejecuta("INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari, Diaadi) VALUES ('Semana', 6, 1, 0)",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO moldes (codigo_m, nombre, proceso) VALUES ('OP1', 'Tapa', 'INY')",
                "INSERT INTO moldes_maquina (idprodu01, cve_molde, cve_maq, l_ensamble) VALUES (1, '1', 'M1', 0)",
                "INSERT INTO transacciodocto (folio, concep, serie) VALUES (10, 'OP', '')",
                "INSERT INTO seguimiento (cfolio, tipodoc, serie, ESTADO, partida) VALUES (10, 'OP', '', 21, 1)",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, idprodu01, cnombrep01, maquina, molde, proceso, seccion, producir, finicial, ffinal, tinicial, tfinal, dias, turnos, turno_ex, bnolaboral, bmanto, serie, idturno, ent_prod, cancel_vir, bcierrecos) VALUES (10, '', 'OP', '', '0', 1, 'Tapa 38 mm', 'M1', 'OP1', 'INY', 1, 100, '" & Date.Today.ToString("yyyyMMdd") & "', '" & Date.Today.AddDays(2).ToString("yyyyMMdd") & "', 1, 1, 2, 1, 0, 0, 0, 1, 1, 0, 0, 0)")
    End Sub

    ' M50005: the board puts the planned order on the row of its machine and mould, and a click on its
    ' cell finds the order for the detail (a balloon, read by no test) without an error; another range
    ' is reported only once picked.
    <Fact>
    Public Sub PizarronMuestraLaOrdenEnSuMaquina()
        DatosPizarron()
        Dim fila As String() = Nothing
        Dim aviso As String = Nothing
        DesdeMenu("M50005",
            Sub(f)
                Espera(Function() f.ControlBox AndAlso Not Cargando(f))
                Dim grid = Control(Of DataGridView)(f, "DgvMapa")
                fila = {Celda(grid, 0, 1), Celda(grid, 0, 2), Celda(grid, 0, 3)}
                grid.CurrentCell = grid.Rows(0).Cells(3)
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(3, 0)})
                Application.DoEvents()
                ' the report of another range runs only once the range was picked and accepted
                Clic(f, "TstEmbarque")
                aviso = Control(Of Label)(f, "LblInfo").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"M1", "OP1", "10-1"}, fila)
        Assert.Equal("No se puede ejecutar el reporte, corrija los parámetros", aviso)
    End Sub

    ' M50005, general view: once the board is redrawn (as its timer does) a click on the order's cell
    ' (its number and serie) opens a menu of the cell's orders, each with the order's detail and its
    ' dead times.
    <Fact>
    Public Sub PizarronGeneralMuestraElMenuDeLaOrden()
        DatosPizarron()
        Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('PNOP', 'Falta de material', 30, 70)",
                "INSERT INTO tiempome (fecha, horas, identpp, identtc) VALUES ('" & Date.Today.ToString("yyyyMMdd") & "', 2, 1, 30)")
        Dim items As New List(Of String)
        Dim detalle As String = Nothing
        DesdeMenu("M50005",
            Sub(f)
                Espera(Function() f.ControlBox AndAlso Not Cargando(f))
                Control(Of RadioButton)(f, "rdbGeneral").Checked = True
                Llama(f, "Timer1_Tick", Nothing, EventArgs.Empty)
                Dim grid = Control(Of DataGridView)(f, "DgvMapa")
                Dim celda = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.ColumnIndex > 2 AndAlso Trim(CStr(c.Value)) <> "")
                grid.CurrentCell = celda
                GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(celda.ColumnIndex, 0)})
                For Each item As ToolStripItem In f.ContextMenuStrip.Items
                    items.Add(item.Text)
                    detalle = item.ToolTipText
                Next
                f.ContextMenuStrip.Close()
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"10-11"}, items)
        Assert.StartsWith("Clave:    TAPA" & vbCr & "Producto: Tapa 38 mm", detalle)
        Assert.EndsWith("<<TIEMPOS MUERTOS>>" & vbCr & Mid(Date.Today.ToString(), 1, 10) & "   2   Falta de material" & vbCr, detalle)
    End Sub

    ' M50005, general view: an order begun before the board's first day shows its number and serie
    ' in that day's cell, and its row keeps the order in its first column.
    <Fact>
    Public Sub PizarronGeneralMuestraLaOrdenEmpezadaAntesEnElPrimerDia()
        DatosPizarron()
        Ejecuta("UPDATE planea_produccion SET finicial = '" & Date.Today.AddDays(-2).ToString("yyyyMMdd") & "'")
        Dim fila As String() = Nothing
        DesdeMenu("M50005",
            Sub(f)
                Espera(Function() f.ControlBox AndAlso Not Cargando(f))
                Control(Of RadioButton)(f, "rdbGeneral").Checked = True
                Llama(f, "Timer1_Tick", Nothing, EventArgs.Empty)
                Dim grid = Control(Of DataGridView)(f, "DgvMapa")
                fila = {Celda(grid, 0, 0), Trim(Celda(grid, 0, 3))}
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"10-1", "10-11"}, fila)
    End Sub

    ' Three finished orders (idents 1 to 3) of the caps, with labels, the orders' documents dated 2, 5 and 9 March 2026.
    Private Shared Sub DatosMarbetes()
        Empresa("PlnMarbetes", "planea_produccion", "tblconceptostk", "seguimiento", "tblMarbetes", "transacciodocto")
        Servidor()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, 'PED', 'Pedido', 2)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('T', 'Terminado', 22, 1)",
                "INSERT INTO seguimiento (cfolio, serie, ESTADO) VALUES (10, '', 22), (11, '', 22), (12, '', 22)",
                "INSERT INTO transacciodocto (folio, concep, fecha) VALUES (10, 'OP', '20260302'), (11, 'OP', '20260305'), (12, 'OP', '20260309')",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, idprodu01, seccion, producir, cantidad) VALUES (10, 'K01', 'OP', '', '0', 1, 1, 100, 100), (11, 'K01', 'OP', '', '0', 1, 1, 100, 100), (12, 'K01', 'OP', '', '0', 1, 1, 70, 70)",
                "INSERT INTO tblMarbetes (marb_ini, marb_fin, marb_total, observac, Id_docto) VALUES (1, 4, 4, 'a', 1), (5, 6, 2, 'b', 2), (7, 9, 3, 'c', 3)")
    End Sub

    ' M50020 with the user's choice made in pasos: the orders reported with their labels.
    Private Function Marbetes(ByVal pasos As Action(Of Form)) As List(Of String)
        Dim ordenes As New List(Of String)
        DesdeMenu("M50020",
            Sub(f)
                pasos(f)
                Clic(f, "tsbNuevo")
                Dim grid = Control(Of DataGridView)(f, "DgvReporte")
                For Each r As DataGridViewRow In grid.Rows
                    ordenes.Add(Celda(grid, r.Index, 2) & "|" & Celda(grid, r.Index, 8))
                Next
                Dim totales = Control(Of DataGridView)(f, "dgvConsolidado")
                If grid.RowCount > 0 Then ordenes.Add("totales " & String.Join(" ", totales.Rows.Cast(Of DataGridViewRow).Select(Function(r) Celda(totales, r.Index, 3)).OrderBy(Function(t) t)))
            End Sub, mensajes)
        Return ordenes
    End Function

    ' M50020: the labels of the orders in the folio range, listed, totalled by product and quantity, and written to a workbook
    ' whose Consolidado part gives each product and quantity with its total of labels.
    <Fact>
    Public Sub MarbetesDelRangoDeFolios()
        DatosMarbetes()
        Dim inicio = DateTime.Now.AddSeconds(-1)
        Dim ordenes = Marbetes(Sub(f)
                                   Control(Of RadioButton)(f, "rdbFolio").PerformClick()
                                   Control(Of ComboBox)(f, "cmbFolioFin").SelectedIndex = 1
                               End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"10K01->OP|4", "11K01->OP|2", "totales 6"}, ordenes)
        Dim hoja = LibroEscrito(inicio)
        Assert.NotNull(hoja)
        Dim filas = Enumerable.Range(1, 30).Select(Function(r) String.Join("|", Enumerable.Range(1, 4).Select(Function(c) Convert.ToString(hoja.Cells(r, c).Value)))).ToList()
        Assert.Contains("TAPA|Tapa 38 mm|100|6", filas)
    End Sub

    ' M50020 by date: the orders whose documents fall in the range.
    <Fact>
    Public Sub MarbetesDelRangoDeFechas()
        DatosMarbetes()
        Dim ordenes = Marbetes(Sub(f)
                                   Control(Of RadioButton)(f, "rdbFecha").PerformClick()
                                   Control(Of DateTimePicker)(f, "dtpFechaI").Value = New Date(2026, 3, 4)
                                   Control(Of DateTimePicker)(f, "dtpFechaF").Value = New Date(2026, 3, 10)
                               End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"11K01->OP|2", "12K01->OP|3", "totales 2 3"}, ordenes)
    End Sub

    ' M50020 by free choice: only the order moved to the chosen list; with none chosen, nothing is reported.
    <Fact>
    Public Sub MarbetesDeLaSeleccionLibre()
        DatosMarbetes()
        Dim ordenes = Marbetes(Sub(f)
                                   Control(Of RadioButton)(f, "rdbLibre").PerformClick()
                                   Clic(f, "btnRegresaTodo")
                                   Dim fuente = Control(Of DataGridView)(f, "dgvFuente")
                                   fuente.CurrentCell = fuente.Rows.Cast(Of DataGridViewRow).First(Function(r) Celda(fuente, r.Index, 0) = "12K01->OP").Cells(0)
                                   Clic(f, "btnAgregaUno")
                               End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"12K01->OP|3", "totales 3"}, ordenes)
        Marbetes(Sub(f)
                     Control(Of RadioButton)(f, "rdbLibre").PerformClick()
                     Clic(f, "btnRegresaTodo")
                 End Sub)
        Assert.Equal({"No existe ningún elemento seleccionado"}, mensajes)
    End Sub

    ' M50014: what the capacity report hands its viewer, read while the viewer is up.
    Private Function Capacidad(ByVal ocupado As Boolean) As List(Of String)
        Dim filas As New List(Of String)
        Dim lector As New Timer With {.Interval = 250}
        AddHandler lector.Tick,
            Sub()
                Dim reporte = Abierta("FrmReportes02")
                If reporte Is Nothing Then Return
                lector.Stop()
                Dim datos = CType(CType(reporte.GetType().GetField("dtts").GetValue(reporte), IDictionary)("DtsReportes_dttReportes"), DataTable)
                For Each r As DataRow In datos.Rows
                    filas.Add(r("Col1").ToString() & "|" & r("Col2").ToString() & "|" & r("Col4").ToString())
                Next
                reporte.Close()
            End Sub
        DesdeMenu("M50014",
            Sub(f)
                Control(Of RadioButton)(f, If(ocupado, "rdbOcupado", "rdbDisponible")).Checked = True
                Control(Of DateTimePicker)(f, "dtpInicial").Value = New Date(2026, 3, 1)
                Control(Of DateTimePicker)(f, "dtpFinal").Value = New Date(2026, 3, 31)
                Control(Of DateTimePicker)(f, "dtpFecha").Value = New Date(2026, 3, 10)
                lector.Start()
                Clic(f, "tsbAceptar")
                lector.Dispose()
            End Sub, mensajes)
        Return filas
    End Function

    ' M50014: in March machine M1 is busy with order 10K01 (M2's order is in January), and on 10 March
    ' only M2 is free.
    <Fact>
    Public Sub CapacidadDePlantaOcupadasYDisponibles()
        Empresa("PlnCapacidad", "planea_produccion", "tblconceptostk", "maquinas", "moldes")
        Servidor()
        Ejecuta("INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora 1', 0), ('M2', 'Inyectora 2', 0)",
                "INSERT INTO moldes (codigo_m, nombre) VALUES ('OP1', 'Tapa')",
                "INSERT INTO planea_produccion (orden, folio, maquina, molde, proceso, seccion, producir, finicial, ffinal) VALUES (10, 'K01', 'M1', 'OP1', 'INY', 1, 100, '20260305', '20260320'), (11, 'K01', 'M2', 'OP1', 'INY', 1, 100, '20260105', '20260120')")
        Assert.Equal({"Inyectora 1|Tapa|10K01"}, Capacidad(True))
        Assert.Equal({"M2|Inyectora 2|"}, Capacidad(False))
        Assert.Empty(mensajes)
    End Sub
    ' M32004, an order already saved: typing its folio loads it with its own remarks (not its line's)
    ' and its total; the changed quantity is saved on its line, and the changed remarks (with an
    ' apostrophe) on the order and on its line.
    <Fact>
    Public Sub OrdenDeProduccionAbiertaPorFolioGuardaElCambio()
        DatosOrden(True)
        Ejecuta("INSERT INTO transacciodocto (folio, serie, concep, fecha, codcteprov, observdoc, muestra) VALUES (1, '', 'OP', '20260306', 'STOCK', 'Urgente', 0)",
                "INSERT INTO transacciomovi (iddocto, consec, unidades, codprod, codalm, idprod, idalm, idunidad, observmov) VALUES (1, 2048, 100, 'TAPA', 'PT', 1, 1, 1, 'Azul')",
                "INSERT INTO seguimiento (cfolio, ESTADO, depto, tipodoc, serie, partida) VALUES (1, 20, 'PLN', 'OP', '', 1)")
        Dim cargada As String = Nothing, vista As String = Nothing
        DesdeMenu("M32004",
            Sub(f)
                Dim folio = Control(Of TextBox)(f, "txtFolio")
                folio.Focus()
                folio.Text = "1"
                Control(Of TextBox)(f, "txtObservOp").Focus()
                Application.DoEvents()
                vista = Control(Of TextBox)(f, "txtObservOp").Text & "|" & Control(Of TextBox)(f, "txtTotalProd").Text
                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                cargada = Celda(grid, 0, "Ccodigo") & "|" & Celda(grid, 0, "Ccantidad") & "|" & Celda(grid, 0, "CidMov")
                grid.Item("Ccantidad", 0).Value = "150"
                grid.Item("cObserv1", 0).Value = "Azul 1/2'"
                Escribe(f, "txtObservOp", "Urgente, tubo 1/2'")
                Clic(f, "tsbGuardar")
            End Sub, mensajes)
        Assert.Equal({"Transacción realizada con éxito"}, mensajes)
        Assert.Equal("Urgente|100.00", vista)
        Assert.Equal("TAPA|100|1", cargada)
        Assert.Equal(150.0, CDbl(Valor("SELECT unidades FROM transacciomovi WHERE idmovi = 1")))
        Assert.Equal("Urgente, tubo 1/2'|Azul 1/2'", CStr(Valor("SELECT d.observdoc + '|' + m.observmov FROM transacciodocto d JOIN transacciomovi m ON m.iddocto = d.iddocto")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM transacciomovi")))
    End Sub

    ' M32004, División por capacidad: 10 pieces in lots of 4 become lines of 4, 4 and 2.
    <Fact>
    Public Sub OrdenDeProduccionDivideLaPartidaPorCapacidad()
        DatosOrden(True)
        Decimales(2)
        Dim cantidades As New List(Of String)
        DesdeMenu("M32004",
            Sub(f)
                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                grid.Item("Ccodigo", 0).Value = "TAPA"
                grid.Item("Calmacen", 0).Value = "PT"
                grid.Item("Ccantidad", 0).Value = "10.00"
                grid.Item("Cunidad", 0).Value = "Pieza"
                Clic(f, "btnDivProd")
                Control(Of RadioButton)(f, "rdbPzaOrd").Checked = True
                Escribe(f, "txtDivPart", "4")
                Clic(f, "btnAcepDiv")
                Clic(f, "ToolStripButton9")
                For Each r As DataGridViewRow In grid.Rows
                    cantidades.Add(Celda(grid, r.Index, "Ccodigo") & " " & Celda(grid, r.Index, "Ccantidad"))
                Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA 4.00", "TAPA 4.00", "TAPA 2.00"}, cantidades)
    End Sub
End Class
