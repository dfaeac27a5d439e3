''' <summary>
''' The planning and general jobs opened by their handlers: the groupings of
''' production-order lines (FRMPLN05, M80011) saved, opened with F3, edited and deleted, the
''' material list's planning, reservation and suspension of an order line (FrmPln01, M32001) and the
''' import of assigned activities (FrmGen21, M21011), each form opened from the main window's menu on a fresh company database of the SQL Server stand-in.
''' FRMPLN05 reads the order tables of the older host edition (MGW10008, MGW10010, MGW10005), which
''' the tests make in the company database. Runs under Xvfb.
''' </summary>
Public Class PlanningHandlersTests

    ' ---------------------------------------------------------------- M80011 FRMPLN05

    ' Order 101 of Cliente A (line 11, 100 TAPA) and order 102 of Cliente B (line 21, 30 TAPA),
    ' each line with its planning row in grouping movdestino (0: none).
    Private Shared Sub DosPartidasPlaneadas(ByVal movdestino As Integer)
        Empresa("Pln05", "planea_produccion")
        Ejecuta("CREATE TABLE MGW10005 (CIDPRODU01 int, CCODIGOP01 varchar(30), CNOMBREP01 varchar(60))",
                "CREATE TABLE MGW10008 (CIDDOCUM01 int, CIDDOCUM02 int, CFOLIO float, CFECHA datetime, CRAZONSO01 varchar(60))",
                "CREATE TABLE MGW10010 (CIDMOVIM01 numeric(18,0), CIDDOCUM01 int, CIDDOCUM02 int, CIDPRODU01 int, CUNIDADES float, CFECHAEX01 datetime)",
                "INSERT INTO MGW10005 VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO MGW10008 VALUES (1, 2, 101, '2026-12-01', 'Cliente A'), (2, 2, 102, '2026-12-02', 'Cliente B')",
                "INSERT INTO MGW10010 VALUES (11, 1, 2, 1, 100, '2026-12-20'), (21, 2, 2, 1, 30, '2026-12-21')",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, padre, codigo, cidmovim01, movdestino, seccion, idprodu01, sufijo) VALUES " &
                "(101, '01K01', 'P', '0', '1', 11, " & movdestino & ", 1, 1, 0), (102, '01K01', 'P', '0', '1', 21, " & movdestino & ", 1, 1, 0)")
    End Sub

    ' Checks or unchecks (Agregar) the line of each order listed.
    Private Shared Sub MarcaPartidas(ByVal f As Form, ByVal ParamArray marcas() As Boolean)
        Dim lista = Control(Of DataGridView)(f, "dgvPedidos")
        For i As Integer = 0 To marcas.Length - 1
            lista.CurrentCell = lista.Rows(i).Cells(0)
            Control(Of DataGridView)(f, "dgvDetalles").Rows(0).Cells("Agregar").Value = marcas(i)
        Next
    End Sub

    ' Opens the saved grouping 500 with the F3 of the Orden box.
    Private Shared Sub AbreAgrupacion(ByVal f As Form)
        Espera(Function() Not Cargando(f))
        Using EligeEnBusqueda("500")
            Clic(f, "cmdF3Produccion")
        End Using
    End Sub

    ' The planning rows of each line in order: line and grouping.
    Private Shared Function Agrupaciones() As String()
        Return Consulta("SELECT cidmovim01, movdestino FROM planea_produccion ORDER BY cidmovim01").Rows.Cast(Of DataRow).
            Select(Function(r) CInt(r(0)) & ">" & CInt(r(1))).ToArray()
    End Function

    ' Guardar of a new grouping: without the folio of its order it is refused; with it, the
    ' planning rows of the checked lines take that folio, and the grouping shows as opened.
    <Fact>
    Public Sub AgrupacionOP_GuardaLasPartidasMarcadas()
        DosPartidasPlaneadas(0)
        Dim mensajes As New List(Of String)
        Dim avisos As New List(Of String)
        DesdeMenu("M80011", Sub(f)
                                Espera(Function() Control(Of DataGridView)(f, "dgvPedidos").RowCount = 2)
                                MarcaPartidas(f, True, True)
                                Pulsa(f, "tsbAceptar")
                                avisos.Add(Control(Of Label)(f, "lblMensajes").Text)
                                Escribe(f, "txtFolio", "500")
                                Pulsa(f, "tsbAceptar")
                                Espera(Function() Not Cargando(f))
                                avisos.Add(Control(Of Label)(f, "lblMensajes").Text)
                                Assert.Equal(1, Control(Of DataGridView)(f, "dgvAgrupado").RowCount)
                            End Sub, mensajes)
        ' the components of a new grouping are read with the older host's empty-date literal
        Assert.All(mensajes, Sub(m) Assert.StartsWith("Incorrect syntax near '/'", m))
        Assert.Equal({"Escriba el folio de la orden de la agrupación.", "La agrupación 500 se guardó correctamente"}, avisos.ToArray())
        Assert.Equal({"11>500", "21>500"}, Agrupaciones())
    End Sub

    ' F3 opens a saved grouping: its lines show checked and its products grouped; Eliminar
    ' (confirmed) gives its lines back to no grouping.
    <Fact>
    Public Sub AgrupacionOP_SeAbreConF3YSeElimina()
        DosPartidasPlaneadas(500)
        Dim mensajes As New List(Of String)
        DesdeMenu("M80011", Sub(f)
                                AbreAgrupacion(f)
                                Dim agrupado = Control(Of DataGridView)(f, "dgvAgrupado")
                                Assert.Equal(1, agrupado.RowCount)
                                Assert.Equal("101, 102", Celda(agrupado, 0, 0))
                                Assert.Equal(130.0, CDbl(agrupado.Rows(0).Cells(3).Value))
                                Dim lista = Control(Of DataGridView)(f, "dgvPedidos")
                                lista.CurrentCell = lista.Rows(1).Cells(0)
                                Assert.True(CBool(Control(Of DataGridView)(f, "dgvDetalles").Rows(0).Cells("Agregar").Value))
                                Pulsa(f, "tsbCancelar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal("La agrupación 500 se eliminó correctamente", Control(Of Label)(f, "lblMensajes").Text)
                                Assert.Equal(0, agrupado.RowCount)
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿Borrar la agrupación 500?"}, mensajes.ToArray())
        Assert.Equal({"11>0", "21>0"}, Agrupaciones())
    End Sub

    ' Guardar of an opened grouping is refused until Editar; after it, the line unchecked leaves
    ' the grouping and the other stays.
    <Fact>
    Public Sub AgrupacionOP_EditadaDejaLaPartidaQuitada()
        DosPartidasPlaneadas(500)
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        DesdeMenu("M80011", Sub(f)
                                AbreAgrupacion(f)
                                Pulsa(f, "tsbAceptar")
                                aviso = Control(Of Label)(f, "lblMensajes").Text
                                Pulsa(f, "tsbEditar")
                                MarcaPartidas(f, True, False)
                                Pulsa(f, "tsbAceptar")
                                Espera(Function() Not Cargando(f))
                            End Sub, mensajes)
        Assert.All(mensajes, Sub(m) Assert.StartsWith("Incorrect syntax near '/'", m))
        Assert.Equal("Presione Editar para modificar la agrupación 500", aviso)
        Assert.Equal({"11>500", "21>0"}, Agrupaciones())
    End Sub

    ' ---------------------------------------------------------------- M21011 FrmGen21

    ' Opens the search with the button and picks the code.
    Private Shared Sub Elige(ByVal f As Form, ByVal boton As String, ByVal codigo As String)
        Using EligeEnBusqueda(codigo)
            Control(Of Button)(f, boton).PerformClick()
        End Using
    End Sub

    ' Answers the file dialog the form opens with the file, as the user picks it and presses Open.
    Private Shared Function EligeArchivo(ByVal archivo As String) As Timer
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick,
            Sub()
                Dim dialogo As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Open File")
                If dialogo Is Nothing Then Return
                reloj.Stop()
                ' first the file's folder, wherever the dialog starts (Mono's last folder may be gone)
                For Each nombre As String In {IO.Path.GetDirectoryName(archivo), archivo}
                    Todos(Of ComboBox)(dialogo).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = nombre
                    Todos(Of Button)(dialogo).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                Next
            End Sub
        reloj.Start()
        Return reloj
    End Function

    ' Products P10 and P20 whose preferred mould is M5: P10 with A1 (Lijar, sequence 1) and A3
    ' (Pulir, sequence 2) assigned, P20 with none; both activities of process Acabado.
    Private Shared Sub DosProductosConMolde()
        Empresa("Gen21", "estruc_producto", "moldes", "procesos", "tblActividades", "tblasignacion")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (10, 'P10', 'Producto 10'), (20, 'P20', 'Producto 20')",
                "INSERT INTO moldes (cve_molde, nombre, estado) VALUES ('M5', 'Molde 5', 1)",
                "INSERT INTO estruc_producto (padre, idprodu01, Id_Molde, n_optimo) VALUES ('0', 10, 1, 1), ('0', 20, 1, 1)",
                "INSERT INTO procesos (nombre, clave) VALUES ('Acabado', 'AC')",
                "INSERT INTO tblActividades (codactiv, nomactiv, COSTACTIV, IDPROCE, minactiv) VALUES ('A1', 'Lijar', 3, '1', 1), ('A3', 'Pulir', 4, '1', 2)",
                "INSERT INTO tblasignacion (idmolde, idactivida, secuencia, costo, IDPRODU01) VALUES (1, 1, 1, 3, 10), (1, 2, 2, 4, 10)")
    End Sub

    ' M21011 "Asignación de actividades", Importar: the activities of P10 exported to a workbook
    ' are imported into P20 (the entry row's suggested sequence 1 does not keep A1 out) and saved
    ' with their catalogue cost.
    <Fact>
    Public Sub AsignacionDeActividades_ImportaLoExportado()
        DosProductosConMolde()
        Dim desde As DateTime = DateTime.Now.AddSeconds(-1)
        Dim mensajes As New List(Of String)
        DesdeMenu("M21011", Sub(f)
                                Elige(f, "btnProducto", "P10")
                                Pulsa(f, "tsbExport")
                                Dim libro As String = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Libro*.xlsx").Where(Function(a) IO.File.GetLastWriteTime(a) >= desde).OrderByDescending(Function(a) IO.File.GetLastWriteTime(a)).First()
                                Elige(f, "btnProducto", "P20")
                                Using EligeArchivo(libro)
                                    Pulsa(f, "tsbImport")
                                End Using
                                Assert.Equal("Actividades importadas: 2", Control(Of Label)(f, "LblInfo").Text)
                                Pulsa(f, "tsbGuardar")
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Dim guardadas As DataTable = Consulta("SELECT idmolde, idactivida, secuencia, costo FROM tblasignacion WHERE IDPRODU01=20 ORDER BY secuencia")
        Assert.Equal({"1|1|1|3", "1|2|2|4"}, guardadas.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CDbl(v).ToString()))).ToArray())
    End Sub

    ' ---------------------------------------------------------------- M32001 FrmPln01

    ' Order 10 (concept PED) of Agua Pura SA: its line 1 (movement 5) of 100 TAPA in planning (state
    ' 20), TAPA's structure with 2.5 of resin a cap, the company key K.
    Private Shared Sub PartidaPorExplotar()
        Empresa("Pln01", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "seguimientolog", "transacciodocto", "transacciomovi", "procesos", "unidad_conversion", "planea_produccion")
        Ejecuta("UPDATE tblconceptostk SET clave = 'K' WHERE ident = 3 AND ctipodoc = 1000",
                "INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyección', 0)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, 'PED', 'Pedido', 2)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL) VALUES (1, 'AGUA', 'Agua Pura SA')",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CIDCLIENTEPROVEEDOR, CRAZONSOCIAL, CTOTALUNIDADES, CUNIDADESPENDIENTES) VALUES (1, 10, 2, 2, 1, 'Agua Pura SA', 100, 100)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1), (2, 'RESINA', 'Resina PP', 1, 1)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CNUMEROMOVIMIENTO, CUNIDADESPENDIENTES, CFECHAEXTRA, CIMPORTEEXTRA1) VALUES (5, 1, 1, 1, 100, '2026-12-20', 0)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, lineas, rh, proceso, comp_mt, cantidad, n_optimo, unidad, peso_u, peso_c, rango, RetirarMP, clasifi_presi) VALUES ('0', '1', '11', 1, 0, 1, 0, 'INY', '1', 1, 1, 1, 0, 0, 0, 0, 0), ('1', '2', '11', 2, 0, 0, 0, 'INY', '3', 2.5, 1, 1, 0, 0, 0, 0, 0)",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida, explo, Observacio) VALUES (10, 20, 'P', '', 1, 0, 0)")
    End Sub

    ' A click on the grid's row, as the user gives it: the cell is made current, then clicked.
    Friend Shared Sub ClicEnFila(ByVal grid As DataGridView, ByVal fila As Integer)
        Dim celda = grid.Rows(fila).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        grid.CurrentCell = celda
        grid.GetType().GetMethod("OnCellClick", Privado).Invoke(grid, {New DataGridViewCellEventArgs(celda.ColumnIndex, fila)})
    End Sub

    ' The order picked in the list and its line picked, as the user does; the lines it shows.
    Private Shared Function EligePartida(ByVal f As Form) As String()
        Espera(Function() Not Cargando(f))
        ClicEnFila(Control(Of DataGridView)(f, "grdFolios"), 0)
        Dim partidas = Control(Of DataGridView)(f, "grdPartidas")
        If partidas.RowCount > 0 Then ClicEnFila(partidas, 0)
        Return partidas.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("GrdOrden").Value & " " & r.Cells("GrdCodigo").Value & " " & CDbl(r.Cells("GrdUnidades").Value))).ToArray()
    End Function

    ' The order's line picked and Analizar: its material list.
    Private Shared Sub AnalizaPartida(ByVal f As Form)
        EligePartida(f)
        Pulsa(f, "tstAnalizar")
        Espera(Function() Control(Of DataGridView)(f, "grdExplosion").RowCount >= 1 AndAlso Not Cargando(f))
    End Sub

    ' The order in planning is listed by its folio; picked, it shows its line with the order's key
    ' (folio, company key, line); Analizar explodes the line's structure: its 100 caps and, under
    ' them, the 2.5 of resin a cap.
    <Fact>
    Public Sub ListaDeMateriales_ListaElPedidoYExplotaSuPartida()
        PartidaPorExplotar()
        Dim folios As String() = Nothing
        Dim lineas As String() = Nothing
        Dim filas As New List(Of String)
        DesdeMenu("M32001", Sub(f)
                                Espera(Function() Not Cargando(f))
                                folios = Control(Of DataGridView)(f, "grdFolios").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("grdfolio").Value)).ToArray()
                                lineas = EligePartida(f)
                                Pulsa(f, "tstAnalizar")
                                Espera(Function() Control(Of DataGridView)(f, "grdExplosion").RowCount >= 1 AndAlso Not Cargando(f))
                                For Each r As DataGridViewRow In Control(Of DataGridView)(f, "grdExplosion").Rows
                                    filas.Add(r.Cells("grdCodigo2").Value & "|" & CDbl(r.Cells("grdCantidad").Value) & "|" & r.Cells("GrdPadre").Value)
                                Next
                            End Sub)
        Assert.Equal({"10->P"}, folios)
        Assert.Equal({"00010K01 TAPA 100"}, lineas)
        Assert.Equal({"TAPA|100|0", "RESINA|250|1"}, filas)
    End Sub

    ' An order line in another state (21, en producción) is shown with the out-of-area notice and
    ' Analizar explodes nothing.
    <Fact>
    Public Sub ListaDeMateriales_NoAnalizaUnaPartidaFueraDePlaneacion()
        PartidaPorExplotar()
        Dim aviso As String = Nothing
        Dim explosion As Integer = -1
        DesdeMenu("M32001", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Ejecuta("UPDATE seguimiento SET ESTADO = 21")
                                EligePartida(f)
                                Pulsa(f, "tstAnalizar")
                                Espera(Function() Not Cargando(f))
                                aviso = Control(Of Label)(f, "Mensajes").Text
                                explosion = Control(Of DataGridView)(f, "grdExplosion").RowCount
                            End Sub)
        Assert.Equal("El folio se encuentra fuera del area de responsabilidad...", aviso)
        Assert.Equal(0, explosion)
    End Sub

    ' An order of the stock customer (configuration row 25) whose line was due before yesterday
    ' is not listed.
    <Fact>
    Public Sub ListaDeMateriales_NoListaElPedidoVencidoDelClienteDeStock()
        PartidaPorExplotar()
        Ejecuta("UPDATE tblconfiguraciontk SET valor = 1 WHERE ident = 25 AND ctipodoc = 101", "UPDATE admMovimientos SET CFECHAEXTRA = '2020-01-10'")
        Dim mensajes As New List(Of String)
        Dim folios As String() = Nothing
        DesdeMenu("M32001", Sub(f)
                                Espera(Function() Not Cargando(f))
                                folios = Control(Of DataGridView)(f, "grdFolios").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("grdfolio").Value)).ToArray()
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Empty(folios)
    End Sub

    ' Generar: the analysed material list becomes the line's planning under order 10 and folio K01,
    ' as its first series, neither cancelled nor closed (what the warehouse screens' order searches
    ' take), nothing entered yet (from which they count what is still required), and the line is
    ' exploded (state 21, explo 1, its movement marked) and leaves the list.
    <Fact>
    Public Sub ListaDeMateriales_GeneraLaPlaneacionDeLaPartida()
        PartidaPorExplotar()
        Dim folios As Integer = -1
        DesdeMenu("M32001", Sub(f)
                                AnalizaPartida(f)
                                Pulsa(f, "tstprogramar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal(0, Control(Of DataGridView)(f, "grdExplosion").RowCount)
                                folios = Control(Of DataGridView)(f, "grdFolios").RowCount
                            End Sub)
        Assert.Equal(0, folios)
        Dim plan = Consulta("SELECT orden, folio, tipodoc, padre, codigo, idprodu01, proceso, CANTIDAD, cidmovim01, idprodu01b, movdestino, serie, cancel_vir, bcierrecos, ent_prod FROM planea_produccion ORDER BY codigo")
        Assert.Equal({"10|K01|P|0|1|1|INY|100|5|1|0|1|False|0|0", "10|K01|P|1|2|2|INY|250|5|1|0|1|False|0|0"},
                     plan.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray())
        Assert.Equal("21|1", String.Join("|", Consulta("SELECT ESTADO, explo FROM seguimiento").Rows(0).ItemArray))
        Assert.Equal(21, CInt(Valor("SELECT Estado FROM seguimientolog WHERE cFolio=10 AND partida=1")))
        Assert.Equal(1.0, CDbl(Valor("SELECT CIMPORTEEXTRA1 FROM admMovimientos WHERE CIDMOVIMIENTO=5")))
    End Sub

    ' Reactivar undoes Generar: the generated line is listed ticked; accepted, its planning is
    ' deleted, its tracking is back in state 20 and not exploded, its movement unmarked, and the order
    ' is listed again.
    <Fact>
    Public Sub ListaDeMateriales_ReactivaLaPartidaGenerada()
        PartidaPorExplotar()
        Dim listada As String = Nothing
        Dim folios As Integer = -1
        DesdeMenu("M32001", Sub(f)
                                AnalizaPartida(f)
                                Pulsa(f, "tstprogramar")
                                Espera(Function() Not Cargando(f))
                                Pulsa(f, "tstReactiva")
                                Dim lista = Control(Of DataGridView)(f, "dgvReactiva")
                                listada = String.Join("|", lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value).Trim))))
                                Pulsa(f, "ToolStripButton4")
                                Espera(Function() Not Cargando(f))
                                folios = Control(Of DataGridView)(f, "grdFolios").RowCount
                            End Sub)
        Assert.Equal("10K01->P TAPA Tapa 38 mm 1 10 P  1 5", listada)
        Assert.Equal(1, folios)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
        Assert.Equal("20|0", String.Join("|", Consulta("SELECT ESTADO, explo FROM seguimiento").Rows(0).ItemArray))
        Assert.Equal(0.0, CDbl(Valor("SELECT CIMPORTEEXTRA1 FROM admMovimientos WHERE CIDMOVIMIENTO=5")))
    End Sub

    ' Excel: with nothing analysed there is nothing to export; the analysed line's material list
    ' goes to a workbook.
    <Fact>
    Public Sub ListaDeMateriales_ExportaAExcel()
        PartidaPorExplotar()
        Dim inicio = DateTime.Now.AddSeconds(-1)
        Dim antes As String = Nothing
        Dim despues As String = Nothing
        DesdeMenu("M32001", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Pulsa(f, "tstExcel")
                                antes = Control(Of Label)(f, "Mensajes").Text
                                AnalizaPartida(f)
                                Pulsa(f, "tstExcel")
                                despues = Control(Of Label)(f, "Mensajes").Text
                            End Sub)
        Assert.Equal("No hay datos para mostrar", antes)
        Assert.Equal("", despues)
        Assert.Contains(IO.Directory.GetFiles(IO.Path.GetTempPath(), "Libro*.xlsx"), Function(a) IO.File.GetLastWriteTime(a) >= inicio)
    End Sub

    ' A reserved quantity written on the material list recalculates what is still to produce: 40 of
    ' the 100 reserved leave 60.
    <Fact>
    Public Sub ListaDeMateriales_ReservarRecalculaElSaldo()
        PartidaPorExplotar()
        Dim saldo As Object = Nothing
        DesdeMenu("M32001", Sub(f)
                                AnalizaPartida(f)
                                Dim explosion = Control(Of DataGridView)(f, "grdExplosion")
                                explosion.CurrentCell = explosion.Rows(0).Cells("GrdReservado")
                                explosion.BeginEdit(True)
                                explosion.CurrentCell.Value = "40"
                                explosion.EndEdit()
                                explosion.CurrentCell = explosion.Rows(0).Cells("grdCodigo2")
                                Espera(Function() Not Cargando(f))
                                saldo = explosion.Rows(0).Cells("GrdSaldo").Value
                            End Sub)
        Assert.Equal(60.0, CDbl(saldo))
    End Sub

    ' Suspender Pedido: with the motive chosen, the confirmation and the user's password, the line's
    ' tracking keeps its state and takes the motive, with its log entry; a wrong password suspends nothing.
    <Fact>
    Public Sub ListaDeMateriales_SuspendeLaPartidaConSuMotivo()
        PartidaPorExplotar()
        Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('V', 'Cliente canceló', 7, 40)")
        Usuario("K7")
        Dim mensajes As New List(Of String)
        Dim avisos As New List(Of String)
        DesdeMenu("M32001", Sub(f)
                                EligePartida(f)
                                Control(Of ComboBox)(f, "CboMotivoS").SelectedIndex = 0
                                Escribe(f, "mskAcceso", "X")
                                Clic(f, "cmdSuspender")
                                avisos.Add(Control(Of Label)(f, "Mensajes").Text)
                                Escribe(f, "mskAcceso", "K7")
                                Clic(f, "cmdSuspender")
                                avisos.Add(Control(Of Label)(f, "Mensajes").Text)
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿El motivo de Suspensión es el correcto?", "¿El motivo de Suspensión es el correcto?"}, mensajes.ToArray())
        Assert.Equal({"Contraseña incorrecta", "Se suspendió la partida 1 del pedido 10"}, avisos.ToArray())
        Assert.Equal("20|7", String.Join("|", Consulta("SELECT ESTADO, Observacio FROM seguimiento").Rows(0).ItemArray))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM seguimientolog WHERE Observacio=7 AND Estado=20")))
    End Sub
End Class
