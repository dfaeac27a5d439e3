''' <summary>
''' The saves of 001 that end in the host's document (ClsFuncionesSDK.documentoAltonivel): each form
''' opened from the main window's menu (Prueba.DesdeMenu) on a fresh company database of the SQL
''' Server stand-in (SQLSERVER_INSTANCE), chosen as the program holds it, so that the host SDK
''' stand-in writes admDocumentos/admMovimientos there next to the program's own rows. Runs under Xvfb.
''' </summary>
Public Class HostDocumentTests
    Implements IDisposable
    Private ReadOnly mensajes As New List(Of String)

    ' The dates are written as the program's users write them (day first): documentoAltonivel reads its date back so.
    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ' The user signed in (FrmGen06), whose name the host's movements keep; the one before is given back after.
    Private ReadOnly usuario As String = Principal().SNomusuario

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Principal().SNomusuario = "ANA"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Principal().SNomusuario = usuario
    End Sub

    ''' <summary>The company with a finished product, two raw materials and two warehouses, chosen.</summary>
    Private Sub Empresa(ByVal ParamArray mas() As String)
        Prueba.Empresa("Doc", {"tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "planeaseries"}.Concat(mas).ToArray)
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Decimales(2)
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1), (3, 'RESINA2', 'Resina PE', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
    End Sub

    ''' <summary>The host's movements of the document of that concept: product code|warehouse code|units|extra text 1.</summary>
    Private Shared Function Movimientos(ByVal idConcepto As Integer) As String()
        Return Consulta("SELECT p.CCODIGOPRODUCTO, a.CCODIGOALMACEN, m.CUNIDADES, m.CTEXTOEXTRA1 FROM admMovimientos m INNER JOIN admDocumentos d ON m.CIDDOCUMENTO = d.CIDDOCUMENTO " &
                        "INNER JOIN admProductos p ON m.CIDPRODUCTO = p.CIDPRODUCTO LEFT JOIN admAlmacenes a ON m.CIDALMACEN = a.CIDALMACEN WHERE d.CIDCONCEPTODOCUMENTO = " & idConcepto & " ORDER BY m.CIDMOVIMIENTO").
            Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray
    End Function

    ''' <summary>Types the lines in a FrmAptMovimientos screen cell by cell as the user does, with the concept, then Guardar.</summary>
    Private Shared Sub CapturaYGuarda(ByVal f As Form, ByVal concepto As String, ByVal ParamArray lineas()()() As String)
        Control(Of TextBox)(f, "txtConcepto").Text = concepto
        Control(Of DateTimePicker)(f, "dtpFecha").Value = New Date(2026, 3, 5)
        Dim grid = Control(Of DataGridView)(f, "DgvEntradas")
        For Each linea In lineas
            Dim i = grid.Rows.Add()
            For Each dato In linea
                grid.Item(dato(0), i).Value = dato(1)
                Llama(f, "DgvEntradas_CellEndEdit", grid, New DataGridViewCellEventArgs(grid.Columns(dato(0)).Index, i))
            Next
        Next
        Pulsa(f, "tsbGuardar")
    End Sub

    ' M34005 "Entradas Administrativas": two lines typed are saved as one entry document of the
    ' host, each into its warehouse, and the pending transaction is marked done.
    <Fact>
    Public Sub EntradaAdministrativaGuardaElDocumentoDelHost()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada', 32)")
        Dim aviso As String = Nothing
        Abre("M34005", Sub(f)
                           CapturaYGuarda(f, "32", {({"codigo", "TAPA"}), ({"cant", "5"}), ({"almacen", "2"})}, {({"codigo", "RESINA"}), ({"cant", "7"}), ({"almacen", "1"})})
                           aviso = Control(Of Label)(f, "lblInfo").Text
                       End Sub, mensajes)
        Assert.Equal("", String.Join(" | ", mensajes))
        Assert.Equal("Movimiento guardado", aviso)
        Assert.Equal({"TAPA|2|5|2", "RESINA|1|7|1"}, Movimientos(60))
        Assert.Equal(1, CInt(Valor("SELECT edotrans FROM transacciodocto")))
    End Sub

    ' M34005 "Entradas Administrativas": a product whose code holds a quote (TUBO-1/2') is saved as
    ' any other, into the warehouse typed.
    <Fact>
    Public Sub EntradaAdministrativaGuardaUnProductoConComillaEnSuCodigo()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada', 32)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (4, 'TUBO-1/2''', 'Tubo 1/2''', 1, 1, 1)")
        Dim aviso As String = Nothing
        Abre("M34005", Sub(f)
                           CapturaYGuarda(f, "32", {({"codigo", "TUBO-1/2'"}), ({"cant", "3"}), ({"almacen", "2"})})
                           aviso = Control(Of Label)(f, "lblInfo").Text
                       End Sub, mensajes)
        Assert.Equal("", String.Join(" | ", mensajes))
        Assert.Equal("Movimiento guardado", aviso)
        Assert.Equal({"TUBO-1/2'|2|3|2"}, Movimientos(60))
    End Sub

    ' M34005 "Entradas Administrativas" of TAPA, sold by size, after its sizes window (Frmvts09) was
    ' accepted with no size typed: the line is saved as any other.
    <Fact>
    Public Sub EntradaAdministrativaGuardaUnProductoDeTallasSinCantidades()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada', 32)",
                "UPDATE admProductos SET CBANCARACTERISTICAS = 1, CIDPADRECARACTERISTICA1 = 4 WHERE CIDPRODUCTO = 1",
                "INSERT INTO admCaracteristicas (CIDPADRECARACTERISTICA, CNOMBRECARACTERISTICA) VALUES (4, 'Talla')",
                "INSERT INTO admCaracteristicasValores (CIDVALORCARACTERISTICA, CIDPADRECARACTERISTICA, CNEMOCARACTERISTICA, CVALORCARACTERISTICA) VALUES (1, 4, 'CH', 'Chica')")
        Dim tallas = CType(Odb.GetField("lstCaracteristicas").GetValue(Nothing), List(Of String))
        Odb.GetField("GCampo1").SetValue(Nothing, "TAPA")
        Dim ventana As Form = NuevaForma("Frmvts09")
        Escribe(ventana, "Label1", "TAPA")
        Muestra(ventana, Sub() Pulsa(ventana, "ToolStripButton5"), mensajes)
        Dim aviso As String = Nothing
        Abre("M34005", Sub(f)
                           CapturaYGuarda(f, "32", {({"codigo", "TAPA"}), ({"cant", "5"}), ({"almacen", "2"})})
                           aviso = Control(Of Label)(f, "lblInfo").Text
                       End Sub, mensajes)
        Dim guardadas As String = String.Join("|", tallas)
        tallas.Clear()
        Assert.Equal("TAPA", guardadas)
        Assert.Equal("", String.Join(" | ", mensajes))
        Assert.Equal("Movimiento guardado", aviso)
        Assert.Equal({"TAPA|2|5|2"}, Movimientos(60))
    End Sub

    ' M34004 "Salidas a Maquilas": two shipment lines marked for outsourcing, added to the batch
    ' with the exit concept chosen, are saved as one exit document of the host; each shipment line
    ' keeps its movement and leaves the list of lines to send.
    <Fact>
    Public Sub SalidaAMaquilaGuardaElDocumentoYMarcaLasLineas()
        Empresa("doc_embarque", "mov_embarque")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (61, '33', 'Salida a maquila', 33)")
        Ejecuta("INSERT INTO doc_embarque (folio, elaboro) VALUES (1, 'ANA')")
        Ejecuta("INSERT INTO mov_embarque (folio, cidprodu01, cnombrep01, lote, cantidad, cidalmacen, smaquila, movfinal) VALUES " &
                "(1, 1, 'Tapa 38 mm', '12A01->P', 30, 2, 1, 0), (1, 2, 'Resina PP', '', 20, 1, 1, 0)")
        Dim quedan As Integer = -1
        Abre("M34004", Sub(f)
                           Dim lista = Control(Of DataGridView)(f, "dgvDocumento")
                           Espera(Function() lista.Rows.Count = 2)
                           Dim columna = lista.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
                           For fila = 0 To 1
                               lista.CurrentCell = lista.Item(columna, fila)
                               Llama(f, "dgvDocumento_CellClick", lista, New DataGridViewCellEventArgs(columna, fila))
                               Pulsa(f, "tstAgregar")
                           Next
                           ' the exit concept as the concept search (buscaTipo) leaves it
                           Campo(f, "serie", "33")
                           Pulsa(f, "tstGuardar")
                           quedan = lista.Rows.Count
                       End Sub, mensajes)
        Assert.Equal("El documento con folio 1 se guardó correctamente", String.Join(" | ", mensajes))
        Assert.Equal({"TAPA|2|30|", "RESINA|1|20|"}, Movimientos(61))
        Assert.Equal("1|2", String.Join("|", Consulta("SELECT movfinal FROM mov_embarque ORDER BY idmov").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)))))
        Assert.Equal(0, quedan)
    End Sub

    ' M37001 "Entradas por devolución": 30 kg of resin given back, spread over orders 12 and 13 by
    ' what each took, are saved as one entry document of the host, a return line for each order;
    ' order 12's line leaves the exits of its planning line (a first series: planea_produccion).
    <Fact>
    Public Sub EntradaPorDevolucionGuardaElDocumentoDeLasOrdenes()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada', 32)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 50, 1, 1, 0, 0, 0, 100), ('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 100, 1, 1, 0, 0, 0, 0), " &
                "('1', 13, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 50, 1, 1, 0, 0, 0, 100), ('2', 13, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 200, 1, 1, 0, 0, 0, 0)")
        Ejecuta("UPDATE planea_produccion SET SALIDA_ACT = 30 WHERE ident = 2")
        Abre("M37001", Sub(f)
                           Control(Of DateTimePicker)(f, "dtpFecha").Value = New Date(2026, 3, 5)
                           Pulsa(f, "tsbBuscar")
                           Pulsa(f, "tsbAnalizar")
                           Dim mp = Control(Of DataGridView)(f, "dgvMateriaPrima")
                           mp.Item("almacenMP", 0).Value = "1"
                           mp.Item("cantidadMP", 0).Value = "30"
                           Pulsa(f, "tsbAceptarMovEnl")
                           Control(Of TextBox)(f, "txtCodConcep").Text = "32"
                           Pulsa(f, "tsbGuardar")
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA|1|10|1", "RESINA|1|20|1"}, Movimientos(60))
        Assert.Equal("12A01->P|13A01->P", String.Join("|", Consulta("SELECT ordprod FROM transacciomovi ORDER BY consec").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim)))
        Assert.Equal(1, CInt(Valor("SELECT edotrans FROM transacciodocto")))
        Assert.Equal(20, CDbl(Valor("SELECT salida_act FROM planea_produccion WHERE ident = 2")))
    End Sub

    ' M37002 "Consumos": 202 kg of resin spread over orders 12 and 13 by what their host documents
    ' consumed are saved as one exit document of the host, a line for each order; order 12's line
    ' then leaves the resin's lot of the order and goes to the exits of its planning line,
    ' order 13's, with no lot of its own, takes what was reserved for it from lot L7.
    <Fact>
    Public Sub ConsumoGuardaElDocumentoDeLasOrdenes()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (50, '35', 'Consumo de produccion', 33)")
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, ent_prod, bcierrecos) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 0), ('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, 250, 0, 0), " &
                "('1', 13, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 0), ('2', 13, 'A01', 'P', '', '1', 2, 'INY', 3, 250, 0, 0)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTODE, CIDPRODUCTO, CTEXTOEXTRA1, CUNIDADES) VALUES (1, 33, 2, '12A01->P', 40), (2, 33, 2, '13A01->P', 60)")
        Ejecuta("INSERT INTO acumuladolotestk (cidprodu01, lote, cunidades) VALUES (2, '12A01->P', 100), (2, 'L7', 300)")
        Ejecuta("INSERT INTO tblReservado (lote, cantidad, idplanea, acumulado) VALUES ('L7', 50, 4, '0')")
        Ejecuta("UPDATE planea_produccion SET SALIDA_ACT = 5 WHERE ident = 2")
        Abre("M37002", Sub(f)
                           Control(Of DateTimePicker)(f, "dtpFecha").Value = New Date(2026, 3, 5)
                           Pulsa(f, "ToolStripButton1")
                           Control(Of ComboBox)(f, "cmbFolioFin").SelectedIndex = 1
                           Control(Of RadioButton)(f, "rdbFolio").Checked = True
                           Pulsa(f, "ToolStripButton2")
                           Control(Of DataGridView)(f, "dgvMateriaPrima").Item("DataGridViewTextBoxColumn3", 0).Value = "202"
                           Pulsa(f, "tsbAceptarMovEnl")
                           Control(Of TextBox)(f, "txtCodConcep").Text = "35"
                           Pulsa(f, "tsbGuardar")
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA|1|80|", "RESINA|1|120|"}, Movimientos(50))
        Assert.Equal(1, CInt(Valor("SELECT edotrans FROM transacciodocto")))
        Assert.Equal("12A01->P|20 L7|250", String.Join(" ", Consulta("SELECT lote, cunidades FROM acumuladolotestk ORDER BY lote").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim & "|" & CDbl(r(1)))))
        Assert.Equal(85, CDbl(Valor("SELECT salida_act FROM planea_produccion WHERE ident = 2")))
    End Sub

    ' M37002 "Consumos" with order 12 of the series O'N (12A01->P_O'N): its line is saved, finds the
    ' order's parent product and leaves the resin's lot of the order as any order's line does.
    <Fact>
    Public Sub ConsumoGuardaLaOrdenDeUnaSerieConApostrofo()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (50, '35', 'Consumo de produccion', 33)")
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, ent_prod, bcierrecos) VALUES " &
                "('1', 12, 'A01', 'P', 'O''N', '0', 1, 'INY', 1, 100, 100, 0), ('2', 12, 'A01', 'P', 'O''N', '1', 2, 'INY', 3, 250, 0, 0)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTODE, CIDPRODUCTO, CTEXTOEXTRA1, CUNIDADES) VALUES (1, 33, 2, '12A01->P_O''N', 40)")
        Ejecuta("INSERT INTO acumuladolotestk (cidprodu01, lote, cunidades) VALUES (2, '12A01->P_O''N', 100)")
        Dim padre As String = Nothing
        Abre("M37002", Sub(f)
                           Control(Of DateTimePicker)(f, "dtpFecha").Value = New Date(2026, 3, 5)
                           Pulsa(f, "ToolStripButton1")
                           Control(Of RadioButton)(f, "rdbFolio").Checked = True
                           Pulsa(f, "ToolStripButton2")
                           Control(Of DataGridView)(f, "dgvMateriaPrima").Item("DataGridViewTextBoxColumn3", 0).Value = "41"
                           Pulsa(f, "tsbAceptarMovEnl")
                           Control(Of TextBox)(f, "txtCodConcep").Text = "35"
                           Pulsa(f, "tsbGuardar")
                           padre = String.Join("|", Control(Of DataGridView)(f, "DgvEntradas").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Column6").Value)))
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("TAPA", padre)
        Assert.Equal({"RESINA|1|40|"}, Movimientos(50))
        Assert.Equal("12A01->P_O'N|60", String.Join(" ", Consulta("SELECT lote, cunidades FROM acumuladolotestk ORDER BY lote").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim & "|" & CDbl(r(1)))))
    End Sub

    ' M33001 "Insumos > Devoluciones": the materials given back by order 12, two lines as Agregar
    ' leaves them, are saved as one entry document of the host, each a return line into its warehouse.
    <Fact>
    Public Sub DevolucionDeMateriaPrimaGuardaElDocumentoDeLaOrden()
        Empresa()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (61, '34', 'Devolucion de produccion', 32, 1)")
        Dim aviso As String = Nothing
        Abre("M33001", Sub(f)
                           Campo(f, "serie", "34")
                           Control(Of DateTimePicker)(f, "dtpfechaMov").Value = New Date(2026, 3, 5)
                           Dim lineas = Control(Of DataGridView)(f, "DgvEntradas")
                           lineas.Rows.Add("RESINA", "Resina PP", "15.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                           lineas.Rows.Add("RESINA2", "Resina PE", "4.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                           Pulsa(f, "tsbGuardar")
                           ' the host document is made by the form's worker (bkwMovAlmacen)
                           Espera(Function() Not Cargando(f))
                           aviso = Control(Of Label)(f, "lblInfo").Text
                       End Sub, mensajes)
        ' the one message is the server's, from actualizaPlaneacion: these lines hold "*" where the
        ' raw-material layout keeps the planning row (Column23)
        Assert.Single(mensajes)
        Assert.Equal("Movimiento guardado", aviso)
        Assert.Equal({"RESINA|1|15|1", "RESINA2|1|4|1"}, Movimientos(61))
        Assert.Equal(1, CInt(Valor("SELECT edotrans FROM transacciodocto")))
    End Sub
End Class

