''' <summary>
''' The warehouse jobs of 001 that WarehouseFormsTests and MaterialMovementsTests leave out: the
''' finished-goods transfers and entries (FrmApt04/05), the issues to outsourcing (FrmApt02), the
''' movement changes (FrmAlm03), the automatic movements (FrmAlm05), the consumption distribution
''' (FrmAlm06) and the surplus authorization (FrmAmp04), each form shown modally as FrmPrincipal's
''' menu shows it, against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database of
''' its own (EngineeringFormsTests' helpers). Runs under Xvfb.
''' </summary>
Public Class WarehouseJobsTests

    ''' <summary>The company with a finished product, a raw material, two warehouses and an order planned.</summary>
    Private Sub Empresa()
        Prueba.Empresa("Alm", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblturnos",
                        "doc_embarque", "mov_embarque", "moldes")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        ' order 12, line A01: 100 caps (ident 1), 250 kg of resin for them (ident 2)
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir, bautor) VALUES " &
                    "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 0, 1, 1, 0, 0, 0, 100, 0), " &
                    "('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 0, 1, 1, 0, 0, 0, 0, 0)")
    End Sub

    Private ReadOnly mensajes As New List(Of String)

    ' M34003 "Traspasos": the lines typed are saved as one transfer document of the host, each
    ' line leaving the origin warehouse for the destination.
    <Fact>
    Public Sub TraspasoGuardaElDocumentoDelAlmacenOrigenAlDestino()
        EmpresaElegida()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (70, '34', 'Traspaso', 34)")
        Dim forma = NuevaForma("FrmApt04")
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtConcepto").Text = "34"
                Busca(Of DateTimePicker)(forma, "dtpFecha").Value = New Date(2026, 3, 5)
                Dim lineas = Busca(Of DataGridView)(forma, "DgvEntradas")
                ' the line as the user types it: product, quantity, origin and destination warehouses
                Dim i = lineas.Rows.Add()
                For Each dato In {({"codigo", "TAPA"}), ({"cant", "5"}), ({"almacen", "2"}), ({"idalmacenD", "1"})}
                    lineas.Item(dato(0), i).Value = dato(1)
                    Llama(forma, "DgvEntradas_CellEndEdit", lineas, New DataGridViewCellEventArgs(lineas.Columns(dato(0)).Index, i))
                Next
                Clic(forma, "tsbGuardar")
                aviso = Busca(Of Label)(forma, "lblInfo").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("Movimiento guardado", aviso)
        Dim movs = Consulta("SELECT m.CIDALMACEN, m.CUNIDADES, m.CTEXTOEXTRA1 FROM admMovimientos m INNER JOIN admDocumentos d ON m.CIDDOCUMENTO = d.CIDDOCUMENTO WHERE d.CIDCONCEPTODOCUMENTO = 70 ORDER BY m.CIDMOVIMIENTO")
        Assert.Single(movs.Rows)
        Assert.Equal(5.0, CDbl(movs.Rows(0)("CUNIDADES")))
        ' out of warehouse 2, the destination's id kept beside it
        Assert.Equal(2, CInt(movs.Rows(0)("CIDALMACEN")))
        Assert.Equal("1", CStr(movs.Rows(0)("CTEXTOEXTRA1")))
        Assert.Equal(1, CInt(Valor("SELECT edotrans FROM transacciodocto")))
    End Sub

    ''' <summary>
    ''' The company as the program holds it once chosen (FrmPrincipal.PRutaEmpresa), which the
    ''' forms that switch databases connect back to; order 12 in production (state 21).
    ''' </summary>
    Private Sub EmpresaElegida()
        Empresa()
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Ejecuta("INSERT INTO seguimiento (cfolio, tipodoc, serie, partida, estado) VALUES (12, 'P', '', 1, 21)")
        Ejecuta("UPDATE tblconfiguraciontk SET validar = 0 WHERE ident = 44 AND ctipodoc = 102")
        Ejecuta("UPDATE planea_produccion SET molde = ''")
    End Sub

    ''' <summary>The caps of order 12 also take 2 kg of pigment (ident 3).</summary>
    Private Sub Pigmento()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (3, 'PIGMENTO', 'Pigmento azul', 1, 1, 1)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir, bautor) VALUES " &
                    "('3', 12, 'A01', 'P', '', '1', 3, 'INY', 3, '1', 1, 2, 2, 0, 0, 0, 1, 1, 0, 0, 0, 0, 0)")
    End Sub

    ''' <summary>A user of the program (tbl00001tk of CompacWAdmin) whose key authorizes process 1.</summary>
    Private Shared Function ClaveAutorizada() As String
        Dim clave = "K" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim instancia = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            con.Open()
            Try
                Call New System.Data.SqlClient.SqlCommand(New System.Resources.ResourceManager("COMERCIAL.Resources", GetType(COMERCIAL.FrmPrincipal).Assembly).GetString("tbl00001tkC"), con).ExecuteNonQuery()
            Catch ex As System.Data.SqlClient.SqlException
                ' already there from another test
            End Try
            Call New System.Data.SqlClient.SqlCommand("INSERT INTO tbl00001tk (nombre, clave, autoproces) VALUES ('almacen', '" & clave & "', 2)", con).ExecuteNonQuery()
        End Using
        Return clave
    End Function

    ''' <summary>Picks the order and its product as the user does, leaving the product's materials in the grid.</summary>
    Private Shared Sub EligeOrdenYProducto(ByVal forma As Form)
        Dim ordenes = Busca(Of ComboBox)(forma, "cmbOrdenesProd")
        Espera(Function() ordenes.Items.Count > 0)
        ordenes.SelectedIndex = 0
        Llama(forma, "cmbOrdenesProd_SelectionChangeCommitted", ordenes, EventArgs.Empty)
        Dim productos = Busca(Of ComboBox)(forma, "cmbProductos")
        ' the form leaves the first product current with its text cleared: the user picks it
        productos.SelectedIndex = -1
        productos.SelectedIndex = 0
        Llama(forma, "cmbProductos_SelectionChangeCommitted", productos, EventArgs.Empty)
    End Sub

    ' M41003 "Autorización de excedentes": the order's product shows its materials; the ones
    ' ticked are saved as authorized to go over the planned quantity, with a user's key.
    <Fact>
    Public Sub AutorizacionDeExcedentesMarcaLosMaterialesDelProducto()
        EmpresaElegida()
        Pigmento()
        Dim clave = ClaveAutorizada()
        Dim forma = NuevaForma("FrmAmp04")
        Dim materiales As New List(Of String)
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                EligeOrdenYProducto(forma)
                Dim grid = Busca(Of DataGridView)(forma, "dgvAutoMP")
                For Each r As DataGridViewRow In grid.Rows : materiales.Add(CStr(r.Cells("codigo").Value)) : Next
                grid.Rows(1).Cells("bautor").Value = True
                Busca(Of MaskedTextBox)(forma, "mskAcceso").Text = clave
                Clic(forma, "tstGuardar")
                Dim etiqueta = Busca(Of Label)(forma, "lblMensajes")
                Espera(Function() etiqueta.Text.StartsWith("Proceso terminado"))
                aviso = etiqueta.Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA", "PIGMENTO"}, materiales.ToArray)
        Assert.Equal("Proceso terminado... Puede continuar", aviso)
        Assert.True(CBool(Consulta("SELECT bautor FROM planea_produccion WHERE ident = 3").Rows(0)(0)))
        Assert.False(CBool(Consulta("SELECT bautor FROM planea_produccion WHERE ident = 2").Rows(0)(0)))
        ' the product whose materials were authorized is marked too
        Assert.True(CBool(Consulta("SELECT bautor FROM planea_produccion WHERE ident = 1").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' An entry of 10 caps of order 12 into warehouse 2 this month (document 5, folio 7, movement
    ''' 9), with the lot, the warehouse's stock and the order's delivered total that it left.
    ''' </summary>
    Private Sub EntradaDelMes()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada de produccion', 32)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (5, 60, 32, 7, '" & Date.Today.ToString("yyyyMMdd") & "')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3) VALUES (9, 5, 32, 1, 2, 10, '12A01->P', '1', 1)")
        Ejecuta("INSERT INTO admEjercicios (CIDEJERCICIO, CFECINIPERIODO1) VALUES (1, '" & Date.Today.Year & "0101')")
        Ejecuta("INSERT INTO admExistenciaCosto (CIDEJERCICIO, CIDPRODUCTO, CIDALMACEN, CENTRADASPERIODO" & Date.Today.Month & ") VALUES (1, 1, 2, 10)")
        Ejecuta("INSERT INTO acumuladolotestk (cidprodu01, lote, cidalmacen, cunidades) VALUES (1, '12A01->P', 2, 10)")
        Ejecuta("UPDATE planea_produccion SET ent_prod = 10 WHERE codigo = '1'")
    End Sub

    ''' <summary>
    ''' Opens finished-goods entry folio 7 as the user does once the concept search has given the
    ''' movement type and its concept.
    ''' </summary>
    Private Shared Sub AbreEntrada(ByVal forma As Form)
        Busca(Of ComboBox)(forma, "cmbTipo").SelectedIndex = 0
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "EntradaPT")
        Campo(forma, "idMov1", "60")
        Busca(Of TextBox)(forma, "txtOrdP").Text = "7"
        Llama(forma, "txtOrdP_LostFocus", forma, EventArgs.Empty)
    End Sub

    ' M30002 "Modifica movimientos": a finished-goods entry of this month is opened by its folio;
    ' the quantity changed is saved on the host's movement and on the order's delivered total.
    <Fact>
    Public Sub ModificaLaCantidadDeUnaEntradaDeProductoTerminado()
        EmpresaElegida()
        EntradaDelMes()
        Dim forma = NuevaForma("FrmAlm03")
        Dim renglones As Integer
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                AbreEntrada(forma)
                Dim grid = Busca(Of DataGridView)(forma, "DgvMovAlmacen")
                renglones = grid.Rows.Count
                grid.Item(3, 0).Value = "7"
                Clic(forma, "tsbAceptar")
                aviso = Busca(Of Label)(forma, "LblInfo").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, renglones)
        Assert.Equal("la operación se realizó de forma exitosa", aviso)
        Assert.Equal(7.0, CDbl(Consulta("SELECT CUNIDADES FROM admMovimientos WHERE CIDMOVIMIENTO = 9").Rows(0)(0)))
        Assert.Equal(7.0, CDbl(Consulta("SELECT ent_prod FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
    End Sub

    ' Two changes saved one after the other (10 to 7, then 5): each moves the order's delivered
    ' total and the lot's balance from the last saved quantity.
    <Fact>
    Public Sub ModificaDosVecesLaEntradaDesdeLoUltimoGuardado()
        EmpresaElegida()
        EntradaDelMes()
        Dim forma = NuevaForma("FrmAlm03")
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                AbreEntrada(forma)
                Dim grid = Busca(Of DataGridView)(forma, "DgvMovAlmacen")
                grid.Item(3, 0).Value = "7"
                Clic(forma, "tsbAceptar")
                grid.Item(3, 0).Value = "5"
                Clic(forma, "tsbAceptar")
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(5.0, CDbl(Consulta("SELECT ent_prod FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
        Assert.Equal(5.0, CDbl(Consulta("SELECT cunidades FROM acumuladolotestk WHERE lote = '12A01->P'").Rows(0)(0)))
    End Sub

    ' An exit of 4 caps of order 12 deleted: the 4 go back to the lot and off the order's exit total.
    <Fact>
    Public Sub EliminaUnaSalidaDeProductoTerminadoYLaDevuelveAlLoteYALaOrden()
        EmpresaElegida()
        EntradaDelMes()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (61, '33', 'Salida de produccion', 33)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (6, 61, 33, 8, '" & Date.Today.ToString("yyyyMMdd") & "')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3) VALUES (10, 6, 33, 1, 2, 4, '12A01->P', '1', 1)")
        Ejecuta("UPDATE acumuladolotestk SET cunidades = 6", "UPDATE planea_produccion SET salida_act = 4 WHERE codigo = '1'")
        Dim forma = NuevaForma("FrmAlm03")
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                Busca(Of ComboBox)(forma, "cmbTipo").SelectedIndex = 1
                Odb.GetField("tipoMovimiento").SetValue(Nothing, "salidaPT")
                Campo(forma, "idMov1", "61")
                Busca(Of TextBox)(forma, "txtOrdP").Text = "8"
                Llama(forma, "txtOrdP_LostFocus", forma, EventArgs.Empty)
                Dim grid = Busca(Of DataGridView)(forma, "DgvMovAlmacen")
                grid.CurrentCell = grid.Item(0, 0)
                Llama(forma, "tsbEliminar_Click", forma, EventArgs.Empty)
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Deseas eliminar la partida seleccionada"}, mensajes.ToArray)
        Assert.Equal(0, Consulta("SELECT * FROM admMovimientos WHERE CIDMOVIMIENTO = 10").Rows.Count)
        Assert.Equal(0.0, CDbl(Consulta("SELECT salida_act FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
        Assert.Equal(10.0, CDbl(Consulta("SELECT cunidades FROM acumuladolotestk WHERE lote = '12A01->P'").Rows(0)(0)))
    End Sub

    ' A change that would leave the lot below zero is refused, and nothing is written.
    <Fact>
    Public Sub NoModificaUnaEntradaSiElLoteQuedaNegativo()
        EmpresaElegida()
        EntradaDelMes()
        Ejecuta("UPDATE acumuladolotestk SET cunidades = 2")
        Dim forma = NuevaForma("FrmAlm03")
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                AbreEntrada(forma)
                Busca(Of DataGridView)(forma, "DgvMovAlmacen").Item(3, 0).Value = "7"
                Clic(forma, "tsbAceptar")
            End Sub, mensajes)
        Assert.Equal(10.0, CDbl(Consulta("SELECT CUNIDADES FROM admMovimientos WHERE CIDMOVIMIENTO = 9").Rows(0)(0)))
        Assert.Equal(10.0, CDbl(Consulta("SELECT ent_prod FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Shipment 1 holds 30 caps marked for outsourcing, 5 not marked and 8 marked but already sent.
    ''' </summary>
    Private Sub EmbarqueAMaquila()
        Ejecuta("INSERT INTO doc_embarque (folio, elaboro) VALUES (1, 'ANA')")
        Ejecuta("INSERT INTO mov_embarque (folio, cidprodu01, cnombrep01, lote, cantidad, cidalmacen, smaquila, movfinal) VALUES " &
                    "(1, 1, 'Tapa 38 mm', '12A01->P', 30, 2, 1, 0), (1, 1, 'Tapa 38 mm', '12A01->P', 5, 2, 0, 0), (1, 1, 'Tapa 38 mm', '12A01->P', 8, 2, 1, 4)")
    End Sub

    ''' <summary>Lets the form list the shipment lines, then clicks the first one and Agregar.</summary>
    Private Shared Sub AgregaPrimeraLinea(ByVal forma As Form)
        Dim lineas = Busca(Of DataGridView)(forma, "dgvDocumento")
        Espera(Function() lineas.Rows.Count > 0)
        Dim columna = lineas.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
        lineas.CurrentCell = lineas.Item(columna, 0)
        Llama(forma, "dgvDocumento_CellClick", lineas, New DataGridViewCellEventArgs(columna, 0))
        Clic(forma, "tstAgregar")
    End Sub

    ' M34004 "Salidas a Maquilas": the shipment lines marked for outsourcing and not yet sent are
    ' listed; the one clicked goes into the batch to send.
    <Fact>
    Public Sub SalidasAMaquilaListaLasLineasPendientesYLasAgrega()
        EmpresaElegida()
        EmbarqueAMaquila()
        Dim forma = NuevaForma("FrmApt02")
        Dim listadas As Integer
        Dim lote As New List(Of String)
        Muestra(forma,
            Sub()
                AgregaPrimeraLinea(forma)
                listadas = Busca(Of DataGridView)(forma, "dgvDocumento").Rows.Count
                Dim envio = Busca(Of DataGridView)(forma, "DgvMaquila")
                For c = 0 To 3 : lote.Add(CStr(envio.Item(c, 0).Value)) : Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, listadas)
        Assert.Equal({"TAPA", "Tapa 38 mm", "2", "30"}, lote.ToArray)
    End Sub

    ' The same shipment line is not added to the batch twice.
    <Fact>
    Public Sub SalidasAMaquilaNoAgregaDosVecesLaMismaLinea()
        EmpresaElegida()
        EmbarqueAMaquila()
        Dim forma = NuevaForma("FrmApt02")
        Dim renglones As Integer
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                AgregaPrimeraLinea(forma)
                AgregaPrimeraLinea(forma)
                renglones = Busca(Of DataGridView)(forma, "DgvMaquila").Rows.Count
                aviso = Busca(Of Label)(forma, "LblInfo").Text
            End Sub, mensajes)
        Assert.Equal(1, renglones)
        Assert.Equal("El registro seleccionado ya esta agregado", aviso)
    End Sub

    ' A batch of one shipment line is saved as the host's exit document, and the line leaves the list.
    <Fact>
    Public Sub SalidasAMaquilaGuardaUnaSolaLinea()
        EmpresaElegida()
        EmbarqueAMaquila()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (61, '33', 'Salida a maquila', 33)")
        AbreComoUsuario("M34004", Sub(f)
                                      AgregaPrimeraLinea(f)
                                      Campo(f, "serie", "33")
                                      Pulsa(f, "tstGuardar")
                                  End Sub, mensajes)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM admMovimientos")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM mov_embarque WHERE smaquila = 1 AND movfinal = 0")))
    End Sub

    ' Without a key nothing is saved, and the user is told so.
    <Fact>
    Public Sub AutorizacionDeExcedentesPideLaClave()
        EmpresaElegida()
        Pigmento()
        Dim forma = NuevaForma("FrmAmp04")
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                EligeOrdenYProducto(forma)
                Busca(Of DataGridView)(forma, "dgvAutoMP").Rows(1).Cells("bautor").Value = True
                Clic(forma, "tstGuardar")
                aviso = Busca(Of Label)(forma, "lblMensajes").Text
            End Sub, mensajes)
        Assert.Equal("Se necesita clave de acceso", aviso)
        Assert.False(CBool(Consulta("SELECT bautor FROM planea_produccion WHERE ident = 3").Rows(0)(0)))
    End Sub

    ' A later save, once the last authorization has gone stale, takes the key typed for it.
    <Fact>
    Public Sub AutorizacionDeExcedentesAceptaLaClaveDelSiguienteGuardado()
        EmpresaElegida()
        Pigmento()
        Dim clave = ClaveAutorizada()
        Dim forma = NuevaForma("FrmAmp04")
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                EligeOrdenYProducto(forma)
                Dim grid = Busca(Of DataGridView)(forma, "dgvAutoMP")
                Dim etiqueta = Busca(Of Label)(forma, "lblMensajes")
                For Each fila In {1, 0}
                    grid.Rows(fila).Cells("bautor").Value = True
                    Busca(Of MaskedTextBox)(forma, "mskAcceso").Text = clave
                    ' the previous authorization an hour old
                    CType(forma.GetType().GetField("ICLSLlenaControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(forma), COMERCIAL.CLSLlenaControl).Autorizationdate = Now.AddHours(-1)
                    etiqueta.Text = ""
                    Clic(forma, "tstGuardar")
                    Espera(Function() etiqueta.Text.StartsWith("Proceso terminado") OrElse etiqueta.Text.StartsWith("Se necesita"))
                    aviso = etiqueta.Text
                Next
            End Sub, mensajes)
        Assert.Equal("Proceso terminado... Puede continuar", aviso)
        Assert.True(CBool(Consulta("SELECT bautor FROM planea_produccion WHERE ident = 2").Rows(0)(0)))
    End Sub

End Class
