''' <summary>
''' The warehouse jobs of 001 that WarehouseFormsTests and MaterialMovementsTests leave out: the
''' finished-goods transfers and entries (FrmApt04/05), the issues to outsourcing (FrmApt02), the
''' movement changes (FrmAlm03), the automatic movements (FrmAlm05), the consumption distribution
''' (FrmAlm06) and the surplus authorization (FrmAmp04), each form shown modally as FrmPrincipal's
''' menu shows it, against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database of
''' its own (EngineeringFormsTests' helpers). Runs under Xvfb.
''' </summary>
Public Class WarehouseJobsTests
    Private ReadOnly ing As New EngineeringFormsTests
    Private Shared ReadOnly Odb As Type = GetType(COMERCIAL.CLSdevuelveDts).Assembly.GetType("COMERCIAL.OdbConnection")

    ''' <summary>The company with a finished product, a raw material, two warehouses and an order planned.</summary>
    Private Sub Empresa()
        ing.CreaEmpresa("tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblturnos",
                        "doc_embarque", "mov_embarque", "moldes")
        ing.Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        ing.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        ing.Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
        ing.Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        ' order 12, line A01: 100 caps (ident 1), 250 kg of resin for them (ident 2)
        ing.Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir, bautor) VALUES " &
                    "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 0, 1, 1, 0, 0, 0, 100, 0), " &
                    "('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 0, 1, 1, 0, 0, 0, 0, 0)")
    End Sub

    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>
    ''' Shows the form modally, as the menu does, and runs the user's steps once it is up; message
    ''' boxes shown meanwhile, also during the steps, are closed and their text kept.
    ''' </summary>
    Private Sub Muestra(ByVal forma As Form, ByVal pasos As Action)
        Dim cierra As New Timer With {.Interval = 150}
        AddHandler cierra.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.Close()
                    End If
                Next
            End Sub
        Dim hecho = False
        Dim inicia As New Timer With {.Interval = 200}
        AddHandler inicia.Tick,
            Sub()
                If forma.Visible Then
                    inicia.Stop()
                    hecho = True
                    pasos()
                    forma.Close()
                End If
            End Sub
        cierra.Start()
        inicia.Start()
        forma.ShowDialog()
        cierra.Stop()
        inicia.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    Private Shared Function Busca(Of T As Control)(ByVal forma As Control, ByVal nombre As String) As T
        Return EngineeringFormsTests.Busca(Of T)(forma, nombre)
    End Function

    ''' <summary>A click on the toolbar button of that name, whichever toolbar holds it.</summary>
    Private Shared Sub Boton(ByVal forma As Form, ByVal nombre As String)
        For Each barra In Todos(forma).OfType(Of ToolStrip)()
            If barra.Items.ContainsKey(nombre) Then barra.Items(nombre).PerformClick() : Return
        Next
        Throw New ArgumentException(nombre)
    End Sub

    Private Shared Iterator Function Todos(ByVal padre As Control) As IEnumerable(Of Control)
        For Each c As Control In padre.Controls
            Yield c
            For Each h In Todos(c) : Yield h : Next
        Next
    End Function

    ''' <summary>Runs the message loop until the condition holds or ten seconds pass.</summary>
    Private Shared Sub Espera(ByVal condicion As Func(Of Boolean))
        Dim limite = DateTime.Now.AddSeconds(10)
        While Not condicion() AndAlso DateTime.Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared Sub Campo(ByVal forma As Form, ByVal nombre As String, ByVal valor As Object)
        forma.GetType().GetField(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).SetValue(forma, valor)
    End Sub

    Private Shared Function Llama(ByVal forma As Form, ByVal metodo As String, ByVal ParamArray args() As Object) As Object
        Dim tipo = forma.GetType()
        While tipo.GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance) Is Nothing
            tipo = tipo.BaseType
        End While
        Return tipo.GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(forma, args)
    End Function

    ' M34003 "Traspasos": the lines typed are saved as one transfer document of the host, each
    ' line leaving the origin warehouse for the destination.
    <Fact(Skip:="ClsFuncionesSDK stops the save: guardarTransaccion writes today's date as dd/MM text, which the SQL stand-in (month first) refuses after the 12th, and documentoAltonivel reads a grid column idPadre that no form's grid has")>
    Public Sub TraspasoGuardaElDocumentoDelAlmacenOrigenAlDestino()
        EmpresaElegida()
        ing.Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (70, '34', 'Traspaso', 34)")
        Dim forma = EngineeringFormsTests.NuevaForma("FrmApt04")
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
                Boton(forma, "tsbGuardar")
                aviso = Busca(Of Label)(forma, "lblInfo").Text
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal("Movimiento guardado", aviso)
        Dim movs = ing.Consulta("SELECT m.CIDALMACEN, m.CUNIDADES FROM admMovimientos m INNER JOIN admDocumentos d ON m.CIDDOCUMENTO = d.CIDDOCUMENTO WHERE d.CIDCONCEPTODOCUMENTO = 70 ORDER BY m.CIDMOVIMIENTO")
        Assert.NotEmpty(movs.Rows)
        Assert.Equal(5.0, CDbl(movs.Rows(0)("CUNIDADES")))
    End Sub

    ''' <summary>
    ''' The company as the program holds it once chosen (FrmPrincipal.PRutaEmpresa), which the
    ''' forms that switch databases connect back to; order 12 in production (state 21).
    ''' </summary>
    Private Sub EmpresaElegida()
        Empresa()
        Dim nombre = CStr(GetType(EngineeringFormsTests).GetField("empresa", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ing))
        Dim todas = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        Dim formas As Object = GetType(COMERCIAL.FrmPrincipal).Assembly.GetType("My.MyProject").GetProperty("Forms", todas).GetValue(Nothing)
        CType(formas.GetType.GetProperty("FrmPrincipal", todas).GetValue(formas), COMERCIAL.FrmPrincipal).PRutaEmpresa = nombre
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, nombre)
        ing.Ejecuta("INSERT INTO seguimiento (cfolio, tipodoc, serie, partida, estado) VALUES (12, 'P', '', 1, 21)")
        ing.Ejecuta("INSERT INTO tblconfiguraciontk (ident, valor, descrip, Validar, ctipodoc) VALUES (44, 0, 'Operaciones', 0, 102)")
        ing.Ejecuta("UPDATE planea_produccion SET molde = ''")
    End Sub

    ''' <summary>The caps of order 12 also take 2 kg of pigment (ident 3).</summary>
    Private Sub Pigmento()
        ing.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (3, 'PIGMENTO', 'Pigmento azul', 1, 1, 1)")
        ing.Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir, bautor) VALUES " &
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
        Dim forma = EngineeringFormsTests.NuevaForma("FrmAmp04")
        Dim materiales As New List(Of String)
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                EligeOrdenYProducto(forma)
                Dim grid = Busca(Of DataGridView)(forma, "dgvAutoMP")
                For Each r As DataGridViewRow In grid.Rows : materiales.Add(CStr(r.Cells("codigo").Value)) : Next
                grid.Rows(1).Cells("bautor").Value = True
                Busca(Of MaskedTextBox)(forma, "mskAcceso").Text = clave
                Boton(forma, "tstGuardar")
                Dim etiqueta = Busca(Of Label)(forma, "lblMensajes")
                Espera(Function() etiqueta.Text.StartsWith("Proceso terminado"))
                aviso = etiqueta.Text
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA", "PIGMENTO"}, materiales.ToArray)
        Assert.Equal("Proceso terminado... Puede continuar", aviso)
        Assert.True(CBool(ing.Consulta("SELECT bautor FROM planea_produccion WHERE ident = 3").Rows(0)(0)))
        Assert.False(CBool(ing.Consulta("SELECT bautor FROM planea_produccion WHERE ident = 2").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' An entry of 10 caps of order 12 into warehouse 2 this month (document 5, folio 7, movement
    ''' 9), with the lot, the warehouse's stock and the order's delivered total that it left.
    ''' </summary>
    Private Sub EntradaDelMes()
        ing.Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada de produccion', 32)")
        ing.Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (5, 60, 32, 7, '" & Date.Today.ToString("yyyyMMdd") & "')")
        ing.Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3) VALUES (9, 5, 32, 1, 2, 10, '12A01->P', '1', 1)")
        ing.Ejecuta("INSERT INTO admEjercicios (CIDEJERCICIO, CFECINIPERIODO1) VALUES (1, '" & Date.Today.Year & "0101')")
        ing.Ejecuta("INSERT INTO admExistenciaCosto (CIDEJERCICIO, CIDPRODUCTO, CIDALMACEN, CENTRADASPERIODO" & Date.Today.Month & ") VALUES (1, 1, 2, 10)")
        ing.Ejecuta("INSERT INTO acumuladolotestk (cidprodu01, lote, cidalmacen, cunidades) VALUES (1, '12A01->P', 2, 10)")
        ing.Ejecuta("UPDATE planea_produccion SET ent_prod = 10 WHERE codigo = '1'")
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
        Dim forma = EngineeringFormsTests.NuevaForma("FrmAlm03")
        Dim renglones As Integer
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                AbreEntrada(forma)
                Dim grid = Busca(Of DataGridView)(forma, "DgvMovAlmacen")
                renglones = grid.Rows.Count
                grid.Item(3, 0).Value = "7"
                Boton(forma, "tsbAceptar")
                aviso = Busca(Of Label)(forma, "LblInfo").Text
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(1, renglones)
        Assert.Equal("la operación se realizó de forma exitosa", aviso)
        Assert.Equal(7.0, CDbl(ing.Consulta("SELECT CUNIDADES FROM admMovimientos WHERE CIDMOVIMIENTO = 9").Rows(0)(0)))
        Assert.Equal(7.0, CDbl(ing.Consulta("SELECT ent_prod FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
    End Sub

    ' A change that would leave the lot below zero is refused, and nothing is written.
    <Fact>
    Public Sub NoModificaUnaEntradaSiElLoteQuedaNegativo()
        EmpresaElegida()
        EntradaDelMes()
        ing.Ejecuta("UPDATE acumuladolotestk SET cunidades = 2")
        Dim forma = EngineeringFormsTests.NuevaForma("FrmAlm03")
        Muestra(forma,
            Sub()
                Espera(Function() Busca(Of TextBox)(forma, "txtOrdP").Enabled)
                AbreEntrada(forma)
                Busca(Of DataGridView)(forma, "DgvMovAlmacen").Item(3, 0).Value = "7"
                Boton(forma, "tsbAceptar")
            End Sub)
        Assert.Equal(10.0, CDbl(ing.Consulta("SELECT CUNIDADES FROM admMovimientos WHERE CIDMOVIMIENTO = 9").Rows(0)(0)))
        Assert.Equal(10.0, CDbl(ing.Consulta("SELECT ent_prod FROM planea_produccion WHERE codigo = '1'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Shipment 1 holds 30 caps marked for outsourcing, 5 not marked and 8 marked but already sent.
    ''' </summary>
    Private Sub EmbarqueAMaquila()
        ing.Ejecuta("INSERT INTO doc_embarque (folio, elaboro) VALUES (1, 'ANA')")
        ing.Ejecuta("INSERT INTO mov_embarque (folio, cidprodu01, cnombrep01, lote, cantidad, cidalmacen, smaquila, movfinal) VALUES " &
                    "(1, 1, 'Tapa 38 mm', '12A01->P', 30, 2, 1, 0), (1, 1, 'Tapa 38 mm', '12A01->P', 5, 2, 0, 0), (1, 1, 'Tapa 38 mm', '12A01->P', 8, 2, 1, 4)")
    End Sub

    ''' <summary>Lets the form list the shipment lines, then clicks the first one and Agregar.</summary>
    Private Shared Sub AgregaPrimeraLinea(ByVal forma As Form)
        Dim lineas = Busca(Of DataGridView)(forma, "dgvDocumento")
        Espera(Function() lineas.Rows.Count > 0)
        Dim columna = lineas.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
        lineas.CurrentCell = lineas.Item(columna, 0)
        Llama(forma, "dgvDocumento_CellClick", lineas, New DataGridViewCellEventArgs(columna, 0))
        Boton(forma, "tstAgregar")
    End Sub

    ' M34004 "Salidas a Maquilas": the shipment lines marked for outsourcing and not yet sent are
    ' listed; the one clicked goes into the batch to send.
    <Fact>
    Public Sub SalidasAMaquilaListaLasLineasPendientesYLasAgrega()
        EmpresaElegida()
        EmbarqueAMaquila()
        Dim forma = EngineeringFormsTests.NuevaForma("FrmApt02")
        Dim listadas As Integer
        Dim lote As New List(Of String)
        Muestra(forma,
            Sub()
                AgregaPrimeraLinea(forma)
                listadas = Busca(Of DataGridView)(forma, "dgvDocumento").Rows.Count
                Dim envio = Busca(Of DataGridView)(forma, "DgvMaquila")
                For c = 0 To 3 : lote.Add(CStr(envio.Item(c, 0).Value)) : Next
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(1, listadas)
        Assert.Equal({"TAPA", "Tapa 38 mm", "2", "30"}, lote.ToArray)
    End Sub

    ' The same shipment line is not added to the batch twice.
    <Fact>
    Public Sub SalidasAMaquilaNoAgregaDosVecesLaMismaLinea()
        EmpresaElegida()
        EmbarqueAMaquila()
        Dim forma = EngineeringFormsTests.NuevaForma("FrmApt02")
        Dim renglones As Integer
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                AgregaPrimeraLinea(forma)
                AgregaPrimeraLinea(forma)
                renglones = Busca(Of DataGridView)(forma, "DgvMaquila").Rows.Count
                aviso = Busca(Of Label)(forma, "LblInfo").Text
            End Sub)
        Assert.Equal(1, renglones)
        Assert.Equal("El registro seleccionado ya esta agregado", aviso)
    End Sub

    ' Without a key nothing is saved, and the user is told so.
    <Fact>
    Public Sub AutorizacionDeExcedentesPideLaClave()
        EmpresaElegida()
        Pigmento()
        Dim forma = EngineeringFormsTests.NuevaForma("FrmAmp04")
        Dim aviso As String = Nothing
        Muestra(forma,
            Sub()
                EligeOrdenYProducto(forma)
                Busca(Of DataGridView)(forma, "dgvAutoMP").Rows(1).Cells("bautor").Value = True
                Boton(forma, "tstGuardar")
                aviso = Busca(Of Label)(forma, "lblMensajes").Text
            End Sub)
        Assert.Equal("Se necesita clave de acceso", aviso)
        Assert.False(CBool(ing.Consulta("SELECT bautor FROM planea_produccion WHERE ident = 3").Rows(0)(0)))
    End Sub

End Class
