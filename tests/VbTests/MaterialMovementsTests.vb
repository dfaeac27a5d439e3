''' <summary>
''' The raw-material (FrmAmp01) and finished-goods (FrmApt01) movement jobs of 001 against the SQL
''' Server stand-in (SQLSERVER_INSTANCE), each form shown modally as FrmPrincipal's menu shows it,
''' with the globals its menu handler sets, on a company database of its own (EngineeringFormsTests'
''' helpers). Runs under Xvfb.
''' </summary>
Public Class MaterialMovementsTests
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>The company with a raw material, a finished product, two warehouses and an order planned.</summary>
    Private Sub Empresa()
        Prueba.Empresa("Mov", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblturnos")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        ' order 12, line A01: 100 caps (ident 1), 250 kg of resin for them (ident 2)
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir) VALUES " &
                    "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 0, 1, 1, 0, 0, 0, 100), " &
                    "('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 0, 1, 1, 0, 0, 0, 0)")
    End Sub

    ' M33002 "Insumos > Salidas": the materials captured for an order are saved as a movement of
    ' the chosen issue concept; the pending transaction keeps its direction and concept.
    <Fact>
    Public Sub SalidaDeMateriaPrimaGuardaElMovimientoDeLaOrden()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (50, '33', 'Salida a produccion', 33, 1)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Salida")
        Odb.GetField("bDevolucion").SetValue(Nothing, CByte(1))
        Dim forma = NuevaForma("FrmAmp01")
        Muestra(forma,
            Sub()
                Assert.EndsWith("Insumos ->> Salidas", forma.Text)
                Campo(forma, "serie", "33")
                Busca(Of DateTimePicker)(forma, "dtpfechaMov").Value = New Date(2026, 3, 5)
                ' the line as Agregar leaves it: 40 kg of resin from warehouse 1 for order 12A01->P
                Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("RESINA", "Resina PP", "40.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                Clic(forma, "tsbGuardar")
                Espera(Function() Not Cargando(forma))
            End Sub, mensajes)
        Dim docto = Consulta("SELECT concepto, tipomov, referencia FROM transacciodocto")
        Assert.Equal(1, docto.Rows.Count)
        Assert.Equal("33", CStr(docto.Rows(0)("concepto")))
        Assert.Equal("Salida", CStr(docto.Rows(0)("tipomov")))
        Assert.Equal("PRODUCCION", CStr(docto.Rows(0)("referencia")))
    End Sub

    ' M33002 "Insumos > Salidas": the order concept picked with F3 (Concepto) lists the open orders of
    ' that concept (order 12 in state 20, its host document neither cancelled nor served); the issue
    ' concept picked with Tipo de Movimiento's F3 is the one Guardar writes. The form is shown
    ' modeless: the F3 search is a modal window of its own.
    <Fact>
    Public Sub SalidaDeMateriaPrimaListaLasOrdenesDelConcepto()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (2, 'PED', 'Pedido', 2, 0), (50, '33', 'Salida a produccion', 33, 1)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES, CFECHA) VALUES (1, 2, 2, 12, '', 0, 100, '20261201')")
        Ejecuta("INSERT INTO seguimiento (cfolio, estado, tipodoc, serie, partida) VALUES (12, 20, 'P', '', 1)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Salida")
        Odb.GetField("bDevolucion").SetValue(Nothing, CByte(1))
        Dim forma = NuevaForma("FrmAmp01")
        forma.Show()
        Using vigia = Cierra(mensajes)
            ' under Mono the search's grid shows its rows blank the first time: that one is left with Esc
            Using reloj = EligeEnBusqueda(Nothing)
                Pulsa(forma, "btnProd")
            End Using
            Using reloj = EligeEnBusqueda("PED")
                Pulsa(forma, "btnProd")
            End Using
            Using reloj = EligeEnBusqueda("33")
                Pulsa(forma, "btnMovimiento")
            End Using
        End Using
        Try
            Assert.Empty(mensajes)
            Assert.Equal("PED", Control(Of TextBox)(forma, "txtCodConcep").Text)
            Assert.Equal("SALIDA A PRODUCCION", Control(Of TextBox)(forma, "TxtTipo").Text)
            Assert.Equal({"12A01->P"}, Control(Of ComboBox)(forma, "CmbOrdPro").Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray)
        Finally
            forma.Dispose()
        End Try
    End Sub

    ' M34001 "Entregas de produccion > Entradas": the form lists the open orders of the entry
    ' concept, and the finished goods captured are saved as an entry movement.
    <Fact(Skip:="FrmApt01 needs the real hidden values (README): its grids' row-header width, the protection stand-in's 1, is below DataGridView's minimum of 4")>
    Public Sub EntradaDeProductoTerminadoListaLasOrdenesYGuardaElMovimiento()
        Empresa()
        Ejecuta("UPDATE tblconfiguraciontk SET validar = 0 WHERE ident = 44 AND ctipodoc = 102")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, '2', 'Pedido', 2), (60, '32', 'Entrada de produccion', 32)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES) VALUES (1, 2, 12, '', 0, 100)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Entrada")
        Odb.GetField("bDevolucion").SetValue(Nothing, CByte(1))
        Dim forma = NuevaForma("FrmApt01")
        Dim ordenes As New List(Of String)
        Muestra(forma,
            Sub()
                Dim combo = Busca(Of ComboBox)(forma, "CmbOrdPro")
                Espera(Function() combo.Items.Count > 0)
                For Each o In combo.Items : ordenes.Add(combo.GetItemText(o)) : Next
                Campo(forma, "serie", "32")
                Busca(Of DateTimePicker)(forma, "dtpfechaMov").Value = New Date(2026, 3, 5)
                ' the line as Agregar leaves it: 10 caps of order 12A01->P into warehouse 2
                Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("TAPA", "Tapa 38 mm", "2", "10", "12A01->P", "1", "2", "1", "12A01->P", "", "", "INY", "0", "", "", "", "")
                Clic(forma, "tsbGuardar")
            End Sub, mensajes)
        Assert.Equal({"12A01->P"}, ordenes.ToArray)
        Dim docto = Consulta("SELECT concepto, tipomov FROM transacciodocto")
        Assert.Equal(1, docto.Rows.Count)
        Assert.Equal("32", CStr(docto.Rows(0)("concepto")))
        Assert.Equal("Entrada", CStr(docto.Rows(0)("tipomov")))
    End Sub

    ' A concept listed as subject to return (tblconceptostk ident 6) is not saved at once: Guardar
    ' asks for an authorization and locks the form; Cancelar gives it back with nothing saved.
    <Fact(Skip:="FrmApt01 needs the real hidden values (README): its grids' row-header width, the protection stand-in's 1, is below DataGridView's minimum of 4")>
    Public Sub EntradaDeUnConceptoSujetoADevolucionPideAutorizacion()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada de produccion', 32)")
        Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('32', 'Sujetos a devolucion', 6, 1000)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Entrada")
        Dim forma = NuevaForma("FrmApt01")
        Dim bloqueado, devuelto As Boolean
        Muestra(forma,
            Sub()
                Campo(forma, "serie", "32")
                Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("TAPA", "Tapa 38 mm", "2", "10", "12A01->P", "1", "2", "1", "12A01->P", "", "", "INY", "0", "", "", "", "")
                Clic(forma, "tsbGuardar")
                Dim panel = Busca(Of Panel)(forma, "pnlAutoriza")
                Dim menu = Busca(Of ToolStrip)(forma, "tstMenu")
                bloqueado = panel.Visible AndAlso Not menu.Enabled
                Busca(Of Button)(forma, "btnCancela").PerformClick()
                devuelto = Not panel.Visible AndAlso menu.Enabled
            End Sub, mensajes)
        Assert.True(bloqueado)
        Assert.True(devuelto)
        Assert.Equal(0, Consulta("SELECT * FROM transacciodocto").Rows.Count)
    End Sub
End Class
