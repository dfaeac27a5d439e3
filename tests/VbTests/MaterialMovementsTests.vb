''' <summary>
''' The raw-material (FrmAmp01) and finished-goods (FrmApt01) movement jobs of 001 against the SQL
''' Server stand-in (SQLSERVER_INSTANCE), each form shown modally as FrmPrincipal's menu shows it,
''' with the globals its menu handler sets, on a company database of its own (EngineeringFormsTests'
''' helpers). Runs under Xvfb.
''' </summary>
Public Class MaterialMovementsTests
    Private ReadOnly ing As New EngineeringFormsTests
    Private Shared ReadOnly Odb As Type = GetType(COMERCIAL.CLSdevuelveDts).Assembly.GetType("COMERCIAL.OdbConnection")
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>The company with a raw material, a finished product, two warehouses and an order planned.</summary>
    Private Sub Empresa()
        ing.CreaEmpresa("tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "subproducto",
                        "sustitucionmulti", "acumuladolotestk", "tblplaneamov", "tblmovcostos", "tblturnos")
        ing.Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        ing.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        ing.Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima'), (2, '2', 'Producto terminado')")
        ing.Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        ' order 12, line A01: 100 caps (ident 1), 250 kg of resin for them (ident 2)
        ing.Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, RESERVADO, SALIDA_ACT, ent_prod, serie, unidad, estado, cancel_vir, bcierrecos, producir) VALUES " &
                    "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 0, 0, 0, 1, 1, 0, 0, 0, 100), " &
                    "('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 0, 0, 0, 1, 1, 0, 0, 0, 0)")
    End Sub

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

    Private Function Valor(ByVal sql As String) As Object
        Dim t = ing.Consulta(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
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

    ' M33002 "Insumos > Salidas": the materials captured for an order are saved as a movement of
    ' the chosen issue concept; the pending transaction keeps its direction and concept.
    <Fact>
    Public Sub SalidaDeMateriaPrimaGuardaElMovimientoDeLaOrden()
        Empresa()
        ing.Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (50, '33', 'Salida a produccion', 33, 1)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Salida")
        Odb.GetField("bDevolucion").SetValue(Nothing, CByte(1))
        Dim forma = EngineeringFormsTests.NuevaForma("FrmAmp01")
        Muestra(forma,
            Sub()
                Assert.EndsWith("Insumos ->> Salidas", forma.Text)
                Campo(forma, "serie", "33")
                EngineeringFormsTests.Busca(Of DateTimePicker)(forma, "dtpfechaMov").Value = New Date(2026, 3, 5)
                ' the line as Agregar leaves it: 40 kg of resin from warehouse 1 for order 12A01->P
                EngineeringFormsTests.Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("RESINA", "Resina PP", "40.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                Boton(forma, "tsbGuardar")
            End Sub)
        Dim docto = ing.Consulta("SELECT concepto, tipomov, referencia FROM transacciodocto")
        Assert.Equal(1, docto.Rows.Count)
        Assert.Equal("33", CStr(docto.Rows(0)("concepto")))
        Assert.Equal("Salida", CStr(docto.Rows(0)("tipomov")))
        Assert.Equal("PRODUCCION", CStr(docto.Rows(0)("referencia")))
    End Sub

    ' M34001 "Entregas de produccion > Entradas": the form lists the open orders of the entry
    ' concept, and the finished goods captured are saved as an entry movement.
    <Fact(Skip:="FrmApt01 cannot be made here: its designer's hidden font values come back from the protection stand-in as GraphicsUnit 1 (Display), which GDI+ refuses")>
    Public Sub EntradaDeProductoTerminadoListaLasOrdenesYGuardaElMovimiento()
        Empresa()
        ing.Ejecuta("INSERT INTO tblconfiguraciontk (ident, valor, descrip, Validar, ctipodoc) VALUES (46, 0, 'Fecha capturada', 0, 101), (44, 0, 'Planeacion', 0, 102)")
        ing.Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, '2', 'Pedido', 2), (60, '32', 'Entrada de produccion', 32)")
        ing.Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES) VALUES (1, 2, 12, '', 0, 100)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Entrada")
        Odb.GetField("bDevolucion").SetValue(Nothing, CByte(1))
        Dim forma = EngineeringFormsTests.NuevaForma("FrmApt01")
        Dim ordenes As New List(Of String)
        Muestra(forma,
            Sub()
                Dim combo = EngineeringFormsTests.Busca(Of ComboBox)(forma, "CmbOrdPro")
                Espera(Function() combo.Items.Count > 0)
                For Each o In combo.Items : ordenes.Add(combo.GetItemText(o)) : Next
                Campo(forma, "serie", "32")
                EngineeringFormsTests.Busca(Of DateTimePicker)(forma, "dtpfechaMov").Value = New Date(2026, 3, 5)
                ' the line as Agregar leaves it: 10 caps of order 12A01->P into warehouse 2
                EngineeringFormsTests.Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("TAPA", "Tapa 38 mm", "2", "10", "12A01->P", "1", "2", "1", "12A01->P", "", "", "INY", "0", "", "", "", "")
                Boton(forma, "tsbGuardar")
            End Sub)
        Assert.Equal({"12A01->P"}, ordenes.ToArray)
        Dim docto = ing.Consulta("SELECT concepto, tipomov FROM transacciodocto")
        Assert.Equal(1, docto.Rows.Count)
        Assert.Equal("32", CStr(docto.Rows(0)("concepto")))
        Assert.Equal("Entrada", CStr(docto.Rows(0)("tipomov")))
    End Sub

    ' A concept listed as subject to return (tblconceptostk ident 6) is not saved at once: Guardar
    ' asks for an authorization and locks the form; Cancelar gives it back with nothing saved.
    <Fact(Skip:="FrmApt01 cannot be made here: its designer's hidden font values come back from the protection stand-in as GraphicsUnit 1 (Display), which GDI+ refuses")>
    Public Sub EntradaDeUnConceptoSujetoADevolucionPideAutorizacion()
        Empresa()
        ing.Ejecuta("INSERT INTO tblconfiguraciontk (ident, valor, descrip, Validar, ctipodoc) VALUES (46, 0, 'Fecha capturada', 0, 101)")
        ing.Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (60, '32', 'Entrada de produccion', 32)")
        ing.Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('32', 'Sujetos a devolucion', 6, 1000)")
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Entrada")
        Dim forma = EngineeringFormsTests.NuevaForma("FrmApt01")
        Dim bloqueado, devuelto As Boolean
        Muestra(forma,
            Sub()
                Campo(forma, "serie", "32")
                EngineeringFormsTests.Busca(Of DataGridView)(forma, "DgvEntradas").Rows.Add("TAPA", "Tapa 38 mm", "2", "10", "12A01->P", "1", "2", "1", "12A01->P", "", "", "INY", "0", "", "", "", "")
                Boton(forma, "tsbGuardar")
                Dim panel = EngineeringFormsTests.Busca(Of Panel)(forma, "pnlAutoriza")
                Dim menu = EngineeringFormsTests.Busca(Of ToolStrip)(forma, "tstMenu")
                bloqueado = panel.Visible AndAlso Not menu.Enabled
                EngineeringFormsTests.Busca(Of Button)(forma, "btnCancela").PerformClick()
                devuelto = Not panel.Visible AndAlso menu.Enabled
            End Sub)
        Assert.True(bloqueado)
        Assert.True(devuelto)
        Assert.Equal(0, ing.Consulta("SELECT * FROM transacciodocto").Rows.Count)
    End Sub
End Class
