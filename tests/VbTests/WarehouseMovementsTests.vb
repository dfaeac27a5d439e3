Imports System.Reflection

''' <summary>
''' The warehouse jobs of 001 that the other warehouse test files leave out, each opened through
''' the main window's menu as the program does, on a fresh company database of the SQL Server
''' stand-in (SQLSERVER_INSTANCE) for each test (Prueba's helpers). Runs under Xvfb.
''' </summary>
Public Class WarehouseMovementsTests
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>
    ''' The company with a finished product, two raw materials, two warehouses and an order planned,
    ''' chosen as the program holds it (the host's documents are written to it too).
    ''' </summary>
    Private Sub Empresa(ByVal ParamArray mas() As String)
        Prueba.Empresa("Mov", {"tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblturnos"}.Concat(mas).ToArray)
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Decimales(2)
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1), (3, 'RESINA2', 'Resina PE', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        ' order 12, line A01: 100 caps (ident 1), 250 kg of resin for them (ident 2)
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir) VALUES " &
                    "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 0, 1, 1, 0, 0, 0, 100), " &
                    "('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 0, 1, 1, 0, 0, 0, 0)")
    End Sub

    ''' <summary>
    ''' Types a line in a FrmAptMovimientos screen as the user does, cell by cell, with the entry
    ''' concept 32, then Guardar.
    ''' </summary>
    Private Shared Sub CapturaYGuarda(ByVal f As Form, ByVal ParamArray datos()() As String)
        Control(Of TextBox)(f, "txtConcepto").Text = "32"
        Dim lineas = Control(Of DataGridView)(f, "DgvEntradas")
        Dim i = lineas.Rows.Add()
        For Each dato In datos
            lineas.Item(dato(0), i).Value = dato(1)
            Llama(f, "DgvEntradas_CellEndEdit", lineas, New DataGridViewCellEventArgs(lineas.Columns(dato(0)).Index, i))
        Next
        Pulsa(f, "tsbGuardar")
    End Sub

    Private Sub ConceptoDeEntrada()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada', 32)")
    End Sub

    ' M34005 "Entradas Administrativas": the line typed is kept as a pending finished-goods entry
    ' of the concept. Run without the users' culture (dates day first) and a signed-in user, the
    ' host document after it stops with one message (HostDocumentTests saves it whole with them);
    ' these saves check the pending transaction and that one message.
    <Fact>
    Public Sub EntradaAdministrativaGuardaLaTransaccionDeEntrada()
        Empresa()
        ConceptoDeEntrada()
        Dim titulo As String = Nothing
        Abre("M34005", Sub(f)
                                titulo = f.Text
                                CapturaYGuarda(f, {"codigo", "TAPA"}, {"cant", "5"}, {"almacen", "2"})
                            End Sub, mensajes)
        Assert.Single(mensajes)
        Assert.EndsWith("Entradas Administrativas", titulo)
        Dim docto = Consulta("SELECT concepto, tipomov FROM transacciodocto").Rows(0)
        Assert.Equal("32", CStr(docto("concepto")))
        Assert.Equal("Entrada", CStr(docto("tipomov")))
        Dim movi = Consulta("SELECT codprod, unidades, idprod, idalm FROM transacciomovi").Rows(0)
        Assert.Equal("TAPA", CStr(movi("codprod")).Trim)
        Assert.Equal(5.0, CDbl(movi("unidades")))
        Assert.Equal(1, CInt(movi("idprod")))
        Assert.Equal(2, CInt(movi("idalm")))
    End Sub

    ' M34005: an observation typed with an apostrophe (a name) is kept with the line of the pending entry.
    <Fact>
    Public Sub EntradaAdministrativaGuardaLaObservacionConApostrofo()
        Empresa()
        ConceptoDeEntrada()
        Abre("M34005", Sub(f) CapturaYGuarda(f, {"codigo", "TAPA"}, {"cant", "5"}, {"almacen", "2"}, {"cObserv1", "Para O'Brien"}), mensajes)
        Assert.Equal("Para O'Brien", Convert.ToString(Valor("SELECT observmov FROM transacciomovi")).Trim)
    End Sub

    ' M41006 "Subproductos": the by-product typed with its order is kept as a pending entry of that order.
    <Fact>
    Public Sub SubproductoGuardaLaEntradaConSuOrden()
        Empresa()
        ConceptoDeEntrada()
        Dim titulo As String = Nothing
        Abre("M41006", Sub(f)
                                titulo = f.Text
                                CapturaYGuarda(f, {"codigo", "RESINA2"}, {"cant", "3"}, {"almacen", "1"}, {"Column5", "12A01->P"})
                            End Sub, mensajes)
        Assert.Single(mensajes)
        Assert.EndsWith("Subproductos", titulo)
        Dim movi = Consulta("SELECT codprod, ordprod, idalm FROM transacciomovi").Rows(0)
        Assert.Equal("RESINA2", CStr(movi("codprod")).Trim)
        Assert.Equal("12A01->P", CStr(movi("ordprod")).Trim)
        Assert.Equal(1, CInt(movi("idalm")))
    End Sub

    ' M33001 "Insumos > Devoluciones": FrmAmp01 opens for returns (tipoMovimiento "Entrada"; the
    ' bDevolucion it sets is read only by transfers) and saves the materials given back by an
    ' order as an entry of the return concept.
    <Fact>
    Public Sub DevolucionDeMateriaPrimaGuardaUnaEntradaDeLaOrden()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (61, '34', 'Devolucion de produccion', 32, 1)")
        Dim titulo As String = Nothing
        Abre("M33001", Sub(f)
                                titulo = f.Text
                                Campo(f, "serie", "34")
                                Control(Of DateTimePicker)(f, "dtpfechaMov").Value = New Date(2026, 3, 5)
                                ' the line as Agregar leaves it: 15 kg of resin back from order 12A01->P into warehouse 1
                                Control(Of DataGridView)(f, "DgvEntradas").Rows.Add("RESINA", "Resina PP", "15.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                                Pulsa(f, "tsbGuardar")
                                Espera(Function() Not Cargando(f))
                            End Sub, mensajes)
        Assert.Single(mensajes)
        Assert.EndsWith("Insumos ->> Devoluciones", titulo)
        Dim docto = Consulta("SELECT concepto, tipomov FROM transacciodocto").Rows(0)
        Assert.Equal("34", CStr(docto("concepto")))
        Assert.Equal("Entrada", CStr(docto("tipomov")))
        Dim movi = Consulta("SELECT codprod, unidades, ordprod FROM transacciomovi").Rows(0)
        Assert.Equal("RESINA", CStr(movi("codprod")).Trim)
        Assert.Equal(15.0, CDbl(movi("unidades")))
        Assert.Equal("12A01->P", CStr(movi("ordprod")).Trim)
    End Sub

    ' M37001 "Entradas por devolución": the order chosen by folio lists its materials; the
    ' quantity of resin typed is spread over the orders that took it (by what each took) and
    ' kept as a pending return entry of each order.
    <Fact>
    Public Sub EntradasPorDevolucionRepartenLaCantidadEntreLasOrdenes()
        Empresa()
        ConceptoDeEntrada()
        Ejecuta("UPDATE planea_produccion SET ent_prod = 120 WHERE codigo = '2'")
        Ejecuta("UPDATE planea_produccion SET ent_prod = 50 WHERE codigo = '1'")
        Dim materiales As New List(Of String)
        Dim repartido As String = Nothing
        Abre("M37001", Sub(f)
                                Pulsa(f, "tsbBuscar")
                                Pulsa(f, "tsbAnalizar")
                                Dim mp = Control(Of DataGridView)(f, "dgvMateriaPrima")
                                For Each r As DataGridViewRow In mp.Rows
                                    If Not r.IsNewRow Then materiales.Add(CStr(r.Cells("codigoMP").Value))
                                Next
                                mp.Item("almacenMP", 0).Value = "1"
                                mp.Item("cantidadMP", 0).Value = "30"
                                Pulsa(f, "tsbAceptarMovEnl")
                                repartido = CStr(Control(Of DataGridView)(f, "dgvDistribucion").Item("cantidadProMP", 0).Value)
                                Control(Of TextBox)(f, "txtCodConcep").Text = "32"
                                Pulsa(f, "tsbGuardar")
                            End Sub, mensajes)
        Assert.Single(mensajes)
        Assert.Equal({"RESINA"}, materiales.ToArray)
        Assert.Equal(30.0, CDbl(repartido))
        Dim docto = Consulta("SELECT concepto, tipomov FROM transacciodocto").Rows(0)
        Assert.Equal("32", CStr(docto("concepto")))
        Assert.Equal("Entrada", CStr(docto("tipomov")))
        Dim movi = Consulta("SELECT codprod, unidades, ordprod, codalm FROM transacciomovi").Rows(0)
        Assert.Equal("RESINA", CStr(movi("codprod")).Trim)
        Assert.Equal(30.0, CDbl(movi("unidades")))
        Assert.Equal("12A01->P", CStr(movi("ordprod")).Trim)
        Assert.Equal("1", CStr(movi("codalm")).Trim)
    End Sub

    ' M41002 "Sustitución de Mezclas": the order typed lists its components (by code), the
    ' current one its mixes, and the mix the substitutes the catalogue allows for it.
    <Fact>
    Public Sub SustitucionDeMezclasListaLosComponentesYMezclasDeLaOrden()
        Empresa("cat_sustitutos")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (4, 'MEZCLA1', 'Mezcla azul', 1, 1, 1), (5, 'MEZCLA2', 'Mezcla verde', 1, 1, 1)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, idprodu01b, proceso, seccion, CANTIDAD, SALIDA_ACT, serie, unidad, Mrp, cidmovim01, finicial, ffinal, CFECHAEX01) VALUES " &
                    "('3', 12, 'A01', 'P', '', '2', 4, 4, 'INY', 4, 30, 0, 1, 1, 0, 0, '20260301', '20260310', '20260301')")
        Ejecuta("UPDATE planea_produccion SET SUFIJO = 0")
        Ejecuta("INSERT INTO seguimiento (cfolio, tipodoc, serie, partida, estado) VALUES (12, 'P', '', 1, 21)")
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO cat_sustitutos (cidprodu01, cidprodu02, cidprodu03, factor) VALUES (2, 4, 5, 1)")
        Dim componentes As New List(Of String)
        Dim mezclas As New List(Of String)
        Dim sustitutas As New List(Of String)
        Abre("M41002", Sub(f)
                                Espera(Function() Control(Of TextBox)(f, "txtCProduccion").Enabled)
                                Dim orden = Control(Of TextBox)(f, "txtCProduccion")
                                orden.Text = "12A01->P"
                                Llama(f, "txtCProduccion_LostFocus", orden, EventArgs.Empty)
                                For Each r As DataGridViewRow In Control(Of DataGridView)(f, "dgvComponentes").Rows : componentes.Add(CStr(r.Cells("codigoC").Value)) : Next
                                For Each r As DataGridViewRow In Control(Of DataGridView)(f, "dgvMezclas").Rows : mezclas.Add(CStr(r.Cells("codigoM").Value)) : Next
                                For Each r As DataGridViewRow In Control(Of DataGridView)(f, "dgvMezclasS").Rows : sustitutas.Add(CStr(r.Cells("codigoMzS").Value)) : Next
                            End Sub)
        Assert.Equal({"RESINA", "TAPA"}, componentes.ToArray)
        Assert.Equal({"MEZCLA1"}, mezclas.ToArray)
        ' the mix itself stays among the choices; Sustituir refuses it
        Assert.Equal({"MEZCLA1", "MEZCLA2"}, sustitutas.OrderBy(Function(c) c).ToArray)
    End Sub

    ' M41005 "Sustitutos múltiples": a substitute typed for a material is saved, and the list shows
    ' it again with a line for the next one.
    <Fact>
    Public Sub SustitutosMultiplesGuardaElSustitutoTecleado()
        Empresa()
        Dim lista As New List(Of String)
        Dim aviso As String = Nothing
        Abre("M41005", Sub(f)
                                Pulsa(f, "TsbNuevo")
                                Control(Of TextBox)(f, "txtCodigoP").Text = "RESINA"
                                Campo(f, "sIdProd", "2")
                                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                                grid.Rows.Add()
                                grid.CurrentCell = grid.Item(0, 0)
                                Campo(f, "columna", 0)
                                grid.Item(0, 0).Value = "RESINA2"
                                Llama(f, "DgvPedidos_CellEndEdit", grid, New DataGridViewCellEventArgs(0, 0))
                                Pulsa(f, "tsbGuardar")
                                aviso = Control(Of Label)(f, "LblInfo").Text
                                For Each r As DataGridViewRow In grid.Rows : lista.Add(Convert.ToString(r.Cells(0).Value)) : Next
                            End Sub)
        Assert.Equal("La transacción se realizo de forma correcta", aviso)
        Assert.Equal({"RESINA2", ""}, lista.ToArray)
        Assert.Equal(3, CInt(Valor("SELECT idprodh FROM sustitucionmulti WHERE idprodp = 2")))
    End Sub

    ' A substitute must exist (else its code is cleared), differ from the material and not be
    ' listed twice: a refused code gets no product id, and Guardar saves only the one accepted.
    <Fact>
    Public Sub SustitutosMultiplesRechazaCodigosNoValidos()
        Empresa()
        Dim renglones As New List(Of String)
        Abre("M41005", Sub(f)
                                Pulsa(f, "TsbNuevo")
                                Control(Of TextBox)(f, "txtCodigoP").Text = "RESINA"
                                Campo(f, "sIdProd", "2")
                                Campo(f, "columna", 0)
                                Dim grid = Control(Of DataGridView)(f, "DgvPedidos")
                                For Each codigo In {"NOEXISTE", "RESINA", "RESINA2", "RESINA2"}
                                    If grid.Rows.Count = 0 OrElse CStr(grid.Rows(grid.Rows.Count - 1).Cells(0).Value) <> "" Then grid.Rows.Add()
                                    Dim i = grid.Rows.Count - 1
                                    grid.CurrentCell = grid.Item(0, i)
                                    grid.Item(0, i).Value = codigo
                                    Llama(f, "DgvPedidos_CellEndEdit", grid, New DataGridViewCellEventArgs(0, i))
                                    renglones.Add(CStr(grid.Item(0, i).Value) & "=" & CStr(grid.Item("idprod", i).Value))
                                Next
                                Pulsa(f, "tsbGuardar")
                            End Sub)
        Assert.Equal({"=", "RESINA=", "RESINA2=3", "RESINA2="}, renglones.ToArray)
        Assert.Equal({3}, Consulta("SELECT idprodh FROM sustitucionmulti WHERE idprodp = 2").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray)
    End Sub

    ' An order that is not open is not found, and nothing is listed.
    <Fact>
    Public Sub SustitucionDeMezclasNoEncuentraUnaOrdenCerrada()
        Empresa("cat_sustitutos")
        Ejecuta("UPDATE planea_produccion SET SUFIJO = 0")
        Ejecuta("INSERT INTO seguimiento (cfolio, tipodoc, serie, partida, estado) VALUES (12, 'P', '', 1, 30)")
        Dim aviso As String = Nothing
        Dim componentes As Integer
        Abre("M41002", Sub(f)
                                Espera(Function() Control(Of TextBox)(f, "txtCProduccion").Enabled)
                                Dim orden = Control(Of TextBox)(f, "txtCProduccion")
                                orden.Text = "12A01->P"
                                Llama(f, "txtCProduccion_LostFocus", orden, EventArgs.Empty)
                                aviso = Control(Of Label)(f, "lblMensajes").Text
                                componentes = Control(Of DataGridView)(f, "dgvComponentes").Rows.Count
                            End Sub)
        Assert.Equal("Registro no encontrado", aviso)
        Assert.Equal(0, componentes)
    End Sub

    ' Guardar with no concept tells the user so; with the concept but nothing distributed it
    ' saves nothing either.
    <Fact>
    Public Sub EntradasPorDevolucionPidenConceptoYMovimientos()
        Empresa()
        Dim aviso As String = Nothing
        Abre("M37001", Sub(f)
                                Pulsa(f, "tsbGuardar")
                                aviso = Control(Of Label)(f, "LblInfo").Text
                                Control(Of TextBox)(f, "txtCodConcep").Text = "32"
                                Pulsa(f, "tsbGuardar")
                            End Sub)
        Assert.Equal("No existe el concepto de movimiento de entrada", aviso)
        Assert.Equal(0, Consulta("SELECT * FROM transacciodocto").Rows.Count)
    End Sub

    ' M50013 "Materia prima en proceso": the report opens with its own title on the layout of
    ' M50008's, and Consultar lists the materials issued to the order typed.
    <Fact>
    Public Sub MateriaPrimaEnProcesoListaLoEntregadoALaOrden()
        Empresa()
        Ejecuta("UPDATE planea_produccion SET salida_act = 40 WHERE codigo = '2'")
        Dim titulo As String = Nothing
        Dim filas As New List(Of String)
        Abre("M50013", Sub(f)
                                titulo = f.Text
                                Control(Of TextBox)(f, "txtOrden").Text = "12A01"
                                Control(Of Button)(f, "btnConsultar").PerformClick()
                                For Each r As DataGridViewRow In Control(Of DataGridView)(f, "dgvReporte").Rows
                                    If Not r.IsNewRow Then filas.Add(r.Cells("codigo").Value.ToString & "=" & CDbl(r.Cells("pendiente").Value))
                                Next
                            End Sub)
        Assert.EndsWith("Materia prima en proceso", titulo)
        Assert.Equal({"2=210"}, filas.ToArray)
    End Sub
End Class
