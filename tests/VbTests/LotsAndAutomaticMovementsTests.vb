Imports System.Reflection

''' <summary>
''' M10001 "Consulta de lotes de producción" (FrmGen03) and M36000 "Movimientos en automático"
''' (FrmAlm05), on a fresh company database of the SQL Server stand-in (SQLSERVER_INSTANCE) for each
''' test (Prueba's helpers). The menu shows both forms modally; a path that opens the F3 search
''' (a modal window of its own) is driven on the form shown modeless, as the other tests do, since
''' a second top-level window over a modal one ends X under Xvfb.
''' </summary>
Public Class LotsAndAutomaticMovementsTests
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>
    ''' Product P01 with lots L1 (10 and 5 in, 4 out: 11), L2 (3 in) and L3 (7 in, in warehouse 9
    ''' that the catalogue lacks), and 20 in stock in warehouse 1 this month.
    ''' </summary>
    Private Shared Sub Lotes()
        Empresa("Lotes", "tblconceptostk", "mov_embarque")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'P01', 'Producto 1', 1, 1)",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO) VALUES (34, '34', 'Entrada'), (35, '35', 'Salida')",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (1, 34, 33, 1, '20261201'), (2, 35, 32, 1, '20261202')",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CAFECTAEXISTENCIA, CTEXTOEXTRA2) VALUES " &
                "(1, 1, 1, 1, 10, 1, 'L1'), (2, 1, 1, 2, 5, 1, 'L1'), (3, 1, 1, 1, 3, 1, 'L2'), (4, 2, 1, 1, 4, 2, 'L1'), (5, 1, 1, 9, 7, 1, 'L3')",
                "INSERT INTO admEjercicios (CIDEJERCICIO, CFECINIPERIODO1) VALUES (1, '" & Date.Today.Year & "0101')",
                "INSERT INTO admExistenciaCosto (CIDEJERCICIO, CIDPRODUCTO, CIDALMACEN, CENTRADASPERIODO" & Date.Today.Month & ") VALUES (1, 1, 1, 20)")
    End Sub

    ' The lots the form lists (lot: units) and its lot total.
    Private Shared Function Listados(ByVal f As Form) As String
        Dim grid = Control(Of DataGridView)(f, "GrdLotesP")
        Return String.Join(" ", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(CStr(r.Cells("gdrLote").Value)) & ":" & CDbl(r.Cells("gdrExistencias").Value))) &
            " = " & Control(Of TextBox)(f, "txtELote").Text
    End Function

    ' A product code typed and left (no F3) loads its lots, in the catalogue's warehouses only.
    <Fact>
    Public Sub ConsultaDeLotes_CodigoEscritoCargaLosLotesDeLosAlmacenes()
        Lotes()
        Dim forma As Form = Nothing
        Dim listados As String = Nothing
        Dim texto = mensajes.Concat(Menu("M10001_Click", "FrmGen03",
            Function(f)
                forma = f
                Escribe(f, "txtCodigoP", "P01")
                GetType(Control).GetMethod("OnLostFocus", Privado).Invoke(Busca(f, "txtCodigoP"), {EventArgs.Empty})
                Return True
            End Function,
            Function(f)
                If Cargando(f) Then Return False
                listados = LotsAndAutomaticMovementsTests.Listados(f)
                Return True
            End Function)).ToList()
        forma.Dispose()
        Assert.Empty(texto)
        Assert.Equal("L1:11 L2:3 = 14.000", listados)
    End Sub

    ' The F3 search fills the product and loads its lots; the warehouses' stock (20) differs from the lots' (14) and shows.
    <Fact>
    Public Sub ConsultaDeLotes_BusquedaF3CargaLosLotesYMuestraLaExistenciaTotal()
        Lotes()
        Dim f = NuevaForma("FrmGen03")
        f.Show()
        Using vigia = Cierra(mensajes)
            EligeConF3(f, "cmdF3P", "P01")
            Espera(Function() Not Cargando(f))
        End Using
        Try
            Assert.Empty(mensajes)
            Assert.Equal("PRODUCTO 1", Control(Of TextBox)(f, "txtNombreP").Text)
            Assert.Equal("L1:11 L2:3 = 14.000", Listados(f))
            Assert.Equal("20.000", Control(Of TextBox)(f, "txtETotal").Text)
            Assert.True(Control(Of TextBox)(f, "txtETotal").Visible)
        Finally
            f.Dispose()
        End Try
    End Sub
    ' M36000's order search lists the open orders of the order concept chosen (5, as its own search
    ' returns it) and fills the order.
    <Fact>
    Public Sub MovimientosEnAutomatico_BuscaLaOrdenAbiertaDelConcepto()
        Empresa("Auto", "tblconfiguraciontk", "seguimiento", "procesos", "planea_produccion")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (5, 'PED', 'Pedido', 2), (6, 'PED2', 'Pedido 2', 2)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES, CFECHA) VALUES (1, 5, 2, 12, '', 0, 100, '20261201'), (2, 6, 2, 13, '', 0, 100, '20261201')",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (12, 20, 'P', '', 1), (13, 20, 'P', '', 1)",
                "INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD, serie, unidad, estado, cancel_vir, bcierrecos, movdestino) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 1, 1, 0, 0, 0, 0), ('1', 13, 'A01', 'P', '', '0', 1, 'INY', 1, 50, 50, 1, 1, 0, 0, 0, 0)")
        Dim f = NuevaForma("FrmAlm05")
        f.Show()
        Campo(f, "sIdConcep", "5")
        Using vigia = Cierra(mensajes)
            EligeConF3(f, "btnOrdProd", "12A01->P")
        End Using
        Try
            Assert.Equal({"12A01->P"}, Campo(Of DataTable)(f, "dtOrdProd").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            Assert.Equal("12A01->P", Control(Of TextBox)(f, "txtOrdProd").Text)
            Assert.Equal("12A01->P", Control(Of ComboBox)(f, "CmbOrdPro").Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' M36000: the order search (F3) after the exit concept's search lists the open orders and fills the order.
    <Fact>
    Public Sub MovimientosEnAutomatico_BuscaLaOrdenTrasOtraBusqueda()
        Empresa("Auto", "tblconfiguraciontk", "seguimiento", "procesos", "planea_produccion")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (5, 'PED', 'Pedido', 2), (60, '33', 'Salida a produccion', 33)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES, CFECHA) VALUES (1, 5, 2, 12, '', 0, 100, '20261201')",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (12, 20, 'P', '', 1)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD, serie, unidad, estado, cancel_vir, bcierrecos, movdestino) VALUES ('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 1, 1, 0, 0, 0, 0)")
        Dim concepto As String = Nothing, orden As String = Nothing
        Abre("M36000", Sub(f)
                           Campo(f, "sIdConcep", "5")
                           Using reloj = EligeEnBusqueda("33")
                               Pulsa(f, "Button1")
                           End Using
                           concepto = Control(Of TextBox)(f, "txtConcepSal").Text
                           Using reloj = EligeEnBusqueda("12A01->P")
                               Pulsa(f, "btnOrdProd")
                           End Using
                           orden = Control(Of TextBox)(f, "txtOrdProd").Text
                       End Sub, mensajes)
        Assert.Equal("33", concepto)
        Assert.Equal("12A01->P", orden)
    End Sub

    ' M36000 "Movimientos en automático", Genera: order 12's line as planned (100 TAPA of 250 kg of
    ' RESINA), with the exit concept and warehouse chosen with F3 and the entry ones assumed for the
    ' user (FrmGen08): the resin leaves warehouse 1 on the exit concept and the caps enter warehouse 2
    ' on the entry concept, each a host document with its pending transaction done.
    <Fact>
    Public Sub MovimientosEnAutomatico_GeneraLaSalidaYLaEntradaDeLaOrden()
        OrdenPlaneada()
        Dim componente As String = Nothing
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      componente = String.Join("|", {"DataGridViewTextBoxColumn31", "cSelec", "cCodigo", "cReque", "cSolic"}.Select(Function(c) Celda(grid, 0, c)))
                                      Pulsa(f, "tsbExisten")
                                      Pulsa(f, "btnAceptar")
                                      grid.Rows(0).Cells("colIdComponent").Value = True
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal("Tapa 38 mm|Inyeccion|TAPA|100|100.00", componente)
        Assert.Contains(mensajes, Function(m) m.StartsWith("¡El proceso se realizó de forma exitosa!"))
        Assert.Equal({"33|RESINA|1|250", "32|TAPA|2|100"}, Movimientos())
        Assert.Equal({"Salida|1", "Entrada|1"}, Consulta("SELECT tipomov, edotrans FROM transacciodocto ORDER BY iddocto").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim & "|" & r(1).ToString).ToArray)
    End Sub

    ' M36000, Gen. Mov with 40 of the 100 caps typed in Cant. Solicitada: 40 caps enter and the
    ' resin for them (2.5 kg a cap: 100 kg) leaves.
    <Fact>
    Public Sub MovimientosEnAutomatico_GeneraLaCantidadSolicitada()
        OrdenPlaneada()
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      grid.CurrentCell = grid.Rows(0).Cells("cSolic")
                                      grid.BeginEdit(True)
                                      grid.EditingControl.Text = "40"
                                      grid.EndEdit()
                                      grid.Rows(0).Cells("colIdComponent").Value = True
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal({"33|RESINA|1|100", "32|TAPA|2|40"}, Movimientos())
    End Sub

    ' M36000, Checar Exist. on order 12's line: the stock panel lists the line and the resin it
    ' takes (250 kg for the 100 caps requested), with no error.
    <Fact>
    Public Sub MovimientosEnAutomatico_ChecarExistenciasListaLosMaterialesDeLaLinea()
        OrdenPlaneada()
        Dim lineas As String() = Nothing
        AbreComoUsuario("M36000", Sub(f)
                                      LineasDeLaOrden(f)
                                      Pulsa(f, "tsbExisten")
                                      Dim existencias = Control(Of DataGridView)(f, "dgvExistencias")
                                      lineas = existencias.Rows.Cast(Of DataGridViewRow).Select(Function(r) Celda(existencias, r.Index, "DataGridViewTextBoxColumn4") & "|" & Celda(existencias, r.Index, "DataGridViewTextBoxColumn5") & "|" & Celda(existencias, r.Index, "DataGridViewTextBoxColumn7")).ToArray
                                  End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"|Tapa 38 mm-->Inyeccion|", "RESINA|250|250.00"}, lineas)
    End Sub

    ' M36000, Gen. Mov on order 12's line: no error on the way, and the planning takes both
    ' movements: the resin's row its exit (250), the caps' row their entry (100), and then the resin
    ' the 2.5 kg a cap of the 100 entered (sacarMp).
    <Fact>
    Public Sub MovimientosEnAutomatico_LlevaSalidaYEntradaALaPlaneacion()
        OrdenPlaneada()
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      grid.Rows(0).Cells("colIdComponent").Value = True
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal({"¡El proceso se realizó de forma exitosa!"}, mensajes.Where(Function(m) Not m.StartsWith("¿")).Select(Function(m) m.Split(Chr(13))(0)).ToArray)
        Assert.Equal({"1|0|100", "2|250|250"}, Consulta("SELECT codigo, SALIDA_ACT, ent_prod FROM planea_produccion ORDER BY codigo").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CDbl(v).ToString))).ToArray)
    End Sub

    ' M36000, Gen. Mov on order 12 of the series O'N (12A01->P_O'N): its materials and its caps are
    ' found as for any order, the resin leaves and the caps enter, and the planning takes both.
    <Fact>
    Public Sub MovimientosEnAutomatico_GeneraLaOrdenDeUnaSerieConApostrofo()
        OrdenPlaneada()
        Ejecuta("UPDATE admDocumentos SET CSERIEDOCUMENTO = 'O''N'", "UPDATE seguimiento SET serie = 'O''N'", "UPDATE planea_produccion SET seriedoc = 'O''N'")
        AbreComoUsuario("M36000", Sub(f)
                                      Campo(f, "sIdConcep", "5")
                                      EligeConF3(f, "btnOrdProd", "12A01->P_O'N")
                                      EligeConF3(f, "Button1", "33")
                                      EligeConF3(f, "Button2", "1")
                                      Control(Of DataGridView)(f, "dgvComponente").Rows(0).Cells("colIdComponent").Value = True
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal({"¡El proceso se realizó de forma exitosa!"}, mensajes.Where(Function(m) Not m.StartsWith("¿")).Select(Function(m) m.Split(Chr(13))(0)).ToArray)
        Assert.Equal({"33|RESINA|1|250", "32|TAPA|2|100"}, Movimientos())
        Assert.Equal({"1|0|100", "2|250|250"}, Consulta("SELECT codigo, SALIDA_ACT, ent_prod FROM planea_produccion ORDER BY codigo").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CDbl(v).ToString))).ToArray)
    End Sub

    ' M36000, Gen. Mov with an exit concept typed that the host lacks (99): the host refuses the exit,
    ' says so, and nothing is moved; the job does not then say it was done.
    <Fact>
    Public Sub MovimientosEnAutomatico_NoDaPorHechaUnaSalidaRechazada()
        OrdenPlaneada()
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      Control(Of TextBox)(f, "txtConcepSal").Text = "99"
                                      grid.Rows(0).Cells("colIdComponent").Value = True
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal({"El concepto no existe"}, mensajes.Where(Function(m) Not m.StartsWith("¿")).Select(Function(m) m.Split(Chr(13))(0).Trim).ToArray)
        Assert.Empty(Movimientos())
    End Sub

    ' M36000, Gen. Mov: the line's Mover box ticked as the user does (Space on the cell, which stays
    ' in the cell's edit while the current cell does not move) is moved.
    <Fact>
    Public Sub MovimientosEnAutomatico_GeneraLaLineaMarcadaConEspacio()
        OrdenPlaneada()
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      grid.Focus()
                                      grid.CurrentCell = grid.Rows(0).Cells("colIdComponent")
                                      Dispara(grid, "OnKeyDown", New KeyEventArgs(Keys.Space))
                                      Dispara(grid, "OnKeyUp", New KeyEventArgs(Keys.Space))
                                      Pulsa(f, "tsbGenera")
                                  End Sub, mensajes)
        Assert.Equal({"33|RESINA|1|250", "32|TAPA|2|100"}, Movimientos())
    End Sub

    ' M36000: a click on the line's Cant. Solicitada (to type the quantity) leaves the quantity a
    ' number and the Selec column an image, which the grid paints.
    <Fact>
    Public Sub MovimientosEnAutomatico_ClicEnLaCantidadDejaLaImagenDeSelec()
        OrdenPlaneada()
        Dim solicitada As Object = Nothing, selec As Object = Nothing
        AbreComoUsuario("M36000", Sub(f)
                                      Dim grid = LineasDeLaOrden(f)
                                      Dispara(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns("cSolic").Index, 0))
                                      solicitada = grid.Rows(0).Cells("cSolic").Value
                                      selec = grid.Rows(0).Cells("cSelecMov").Value
                                  End Sub, mensajes)
        Assert.Equal("100.00", solicitada)
        Assert.IsAssignableFrom(Of Drawing.Image)(selec)
    End Sub

    ' Raises a control's event as the user's action does (OnKeyDown, OnCellContentClick...).
    Private Shared Sub Dispara(ByVal control As Control, ByVal metodo As String, ByVal e As EventArgs)
        control.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ' The order chosen with F3, the exit concept and warehouse chosen with F3 (the entry ones are the
    ' user's): its lines listed.
    Private Shared Function LineasDeLaOrden(ByVal f As Form) As DataGridView
        Campo(f, "sIdConcep", "5")
        EligeConF3(f, "btnOrdProd", "12A01->P")
        EligeConF3(f, "Button1", "33")
        EligeConF3(f, "Button2", "1")
        Return Control(Of DataGridView)(f, "dgvComponente")
    End Function

    ' The host's movements: concept, product, warehouse, units.
    Private Shared Function Movimientos() As String()
        Return Consulta("SELECT c.CCODIGOCONCEPTO, p.CCODIGOPRODUCTO, a.CCODIGOALMACEN, m.CUNIDADES FROM admMovimientos m INNER JOIN admDocumentos d ON m.CIDDOCUMENTO = d.CIDDOCUMENTO INNER JOIN admConceptos c ON d.CIDCONCEPTODOCUMENTO = c.CIDCONCEPTODOCUMENTO " &
                        "INNER JOIN admProductos p ON m.CIDPRODUCTO = p.CIDPRODUCTO INNER JOIN admAlmacenes a ON m.CIDALMACEN = a.CIDALMACEN ORDER BY m.CIDMOVIMIENTO").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray
    End Function

    ' Order 12's line as planned (100 TAPA of 250 kg of RESINA), the entry concept and warehouse
    ' assumed for the user (FrmGen08).
    Private Sub OrdenPlaneada()
        Empresa("Auto", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi", "procesos", "unidad_conversion",
                "planea_produccion", "tblReservado", "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblcapamov", "tblgextras", "moldes", "tblmonext")
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Decimales(2)
        Usuario("A36")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'PZA', 'Pieza'), (2, 'KG', 'Kilogramo')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 2, 1)",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (5, 'PED', 'Pedido', 2), (60, '33', 'Salida a produccion', 33), (61, '32', 'Entrada de produccion', 32)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES, CFECHA) VALUES (1, 5, 2, 12, '', 0, 100, '20261201')",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (12, 20, 'P', '', 1)",
                "INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD, CANTIDAD_U, RESERVADO, SALIDA_ACT, ent_prod, unidad, serie, estado, cancel_vir, bcierrecos, movdestino) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 1, 0, 0, 0, 1, 1, 0, 0, 0, 0), ('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, 250, 250, 2.5, 0, 0, 0, 2, 1, 0, 0, 0, 0)",
                "INSERT INTO tblconceptostk (ident, clave, descrip, ctipodoc) VALUES (" & Principal().Susuario & ", '32,2', 'Entradas', 1005)")
    End Sub
End Class
