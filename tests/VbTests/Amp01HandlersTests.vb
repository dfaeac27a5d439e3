Imports System.Reflection

''' <summary>
''' The jobs of FrmAmp01 (Insumos: raw material issued to and returned from an order) that its
''' handlers open: the save's background host document, the return-lot panel and the
''' serial panel. Each form is opened from FrmPrincipal's menu (Prueba.DesdeMenu) on a company
''' database of its own (SQLSERVER_INSTANCE); runs under Xvfb.
''' </summary>
Public Class Amp01HandlersTests
    Private ReadOnly mensajes As New List(Of String)

    Private Sub Empresa()
        Prueba.Empresa("Amp", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi",
                        "procesos", "unidad_conversion", "planea_produccion", "tblReservado", "tblplaneamov")
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Decimales(2)
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima')")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (50, '33', 'Salida a produccion', 33, 1)")
    End Sub

    ' Raises a control's event as the user's action does (OnCloseUp, OnCellContentClick...).
    Private Shared Sub Dispara(ByVal control As Control, ByVal metodo As String, ByVal e As EventArgs)
        control.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ' Types the text in the cell as the user does: edit, text, leave.
    Private Shared Sub Teclea(ByVal grid As DataGridView, ByVal columna As Integer, ByVal fila As Integer, ByVal texto As String)
        grid.CurrentCell = grid.Item(columna, fila)
        grid.BeginEdit(True)
        grid.EditingControl.Text = texto
        grid.EndEdit()
    End Sub

    ' M33002 "Insumos > Salidas": Guardar writes the pending transaction and leaves the host
    ' document to bkwMovAlmacen with the toolbar locked; when the worker ends the toolbar is given
    ' back and the host document's own message has been shown.
    <Fact>
    Public Sub GuardarHaceElDocumentoEnSegundoPlanYDevuelveLaBarra()
        Empresa()
        Dim bloqueada, ocupado, devuelta As Boolean
        DesdeMenu("M33002", Sub(f)
                                Campo(f, "serie", "33")
                                ' the line as Agregar leaves it: 40 kg of resin from warehouse 1 for order 12A01->P
                                Control(Of DataGridView)(f, "DgvEntradas").Rows.Add("RESINA", "Resina PP", "40.00", "", "12A01->P", "TAPA", "KG", "1", "*", "N/A", "", "", "")
                                Clic(f, "tsbGuardar")
                                bloqueada = Not Control(Of ToolStrip)(f, "tstMenu").Enabled
                                ocupado = Cargando(f)
                                Espera(Function() Not Cargando(f) AndAlso mensajes.Count > 0)
                                devuelta = Control(Of ToolStrip)(f, "tstMenu").Enabled
                            End Sub, mensajes)
        Assert.True(bloqueada)
        Assert.True(ocupado)
        Assert.True(devuelta)
        Assert.Single(mensajes)
        Assert.Equal(1, Consulta("SELECT * FROM transacciodocto").Rows.Count)
    End Sub

    ' Order 12 (a document of the order concept PED) planned as FrmPln01 writes it (state 21): 100
    ' caps (line A01) of 250 kg of resin; 300 kg of resin in warehouse 1 this month.
    Private Sub Orden12()
        Empresa()
        Ejecuta(Script("sustitucionmultiC"),
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, 'PED', 'Pedido', 2)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CSERIEDOCUMENTO, CCANCELADO, CUNIDADESPENDIENTES, CFECHA) VALUES (1, 2, 2, 12, '', 0, 100, '20261201')",
                "INSERT INTO seguimiento (cfolio, estado, tipodoc, serie, partida) VALUES (12, 21, 'P', '', 1)",
                "INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)",
                "INSERT INTO admEjercicios (CIDEJERCICIO, CFECINIPERIODO1) VALUES (1, '" & Date.Today.Year & "0101')",
                "INSERT INTO admExistenciaCosto (CIDEJERCICIO, CIDPRODUCTO, CIDALMACEN, CENTRADASPERIODO" & Date.Today.Month & ") VALUES (1, 2, 1, 300)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, subgrupo, grupo, CANTIDAD, TOTALPROD, CANTIDAD_U, RESERVADO, SALIDA_ACT, ent_prod, unidad, serie, estado, cancel_vir, bcierrecos, movdestino) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, '1', 1, 100, 100, 1, 0, 0, 0, 1, 1, 0, 0, 0, 0), ('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, '1', 1, 250, 250, 2.5, 0, 0, 0, 1, 1, 0, 0, 0, 0)")
    End Sub

    ' The order concept, Solo Planeadas, the issue concept as the movement type, order 12 and its
    ' caps chosen as the user does: the caps' materials listed.
    Private Shared Function ListaDeLaOrden(ByVal f As Form) As DataGridView
        EligeConF3(f, "btnProd", "PED")
        Control(Of CheckBox)(f, "chkPlanea").Checked = True
        EligeConF3(f, "btnMovimiento", "33")
        Control(Of ComboBox)(f, "CmbOrdPro").SelectedIndex = 0
        EligeConF3(f, "btnComponente", "TAPA")
        Return Control(Of DataGridView)(f, "DgvComponente")
    End Function

    ' M33002 "Insumos > Salidas": the order's product chosen with F3 (btnComponente) lists its
    ' materials (llenaMp): the resin, in kg, from the concept's warehouse 1 with its stock; 40 kg
    ' typed and added are saved as the host's issue for the order.
    <Fact>
    Public Sub ComponenteDeLaOrdenListaSusMaterialesYSeSurten()
        Orden12()
        Dim materiales As String = Nothing
        AbreComoUsuario("M33002", Sub(f)
                                      Dim lista = ListaDeLaOrden(f)
                                      materiales = String.Join(" ", lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {0, 1, 3, 4, 5}.Select(Function(c) Celda(lista, r.Index, c)))))
                                      Teclea(lista, 6, 0, "40")
                                      Pulsa(f, "tsbagregar")
                                      Pulsa(f, "tsbGuardar")
                                      Espera(Function() Not Cargando(f))
                                  End Sub, mensajes)
        Assert.Equal("RESINA|Resina PP|KG|1|300.00", materiales)
        Dim salida = Consulta("SELECT p.CCODIGOPRODUCTO, m.CIDALMACEN, m.CUNIDADES FROM admMovimientos m INNER JOIN admDocumentos d ON m.CIDDOCUMENTO = d.CIDDOCUMENTO INNER JOIN admProductos p ON m.CIDPRODUCTO = p.CIDPRODUCTO WHERE d.CIDDOCUMENTODE = 33")
        Assert.Equal({"RESINA|1|40"}, salida.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray)
        ' the pending transaction keeps the order and the unit the list gave
        Assert.Equal("RESINA|40|12A01->P|1", String.Join("|", Consulta("SELECT codprod, unidades, ordprod, idunidad FROM transacciomovi").Rows(0).ItemArray.Select(Function(v) Convert.ToString(v).Trim)))
    End Sub

    ' M33002 "Insumos > Salidas": order 12 of series O'N (listed as 12A01->P_O'N) lists its caps'
    ' materials as an order without a series does.
    <Fact>
    Public Sub OrdenDeSerieConApostrofoListaSusMateriales()
        Orden12()
        Ejecuta("UPDATE admDocumentos SET CSERIEDOCUMENTO = 'O''N'", "UPDATE seguimiento SET serie = 'O''N'", "UPDATE planea_produccion SET seriedoc = 'O''N'")
        Dim orden As String = Nothing, materiales As String = Nothing
        AbreComoUsuario("M33002", Sub(f)
                                      Dim lista = ListaDeLaOrden(f)
                                      orden = Control(Of ComboBox)(f, "CmbOrdPro").Text
                                      materiales = String.Join(" ", lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", {0, 1, 3, 4, 5}.Select(Function(c) Celda(lista, r.Index, c)))))
                                  End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("12A01->P_O'N", orden)
        Assert.Equal("RESINA|Resina PP|KG|1|300.00", materiales)
    End Sub

    ' M33002 "Insumos > Salidas" then M33001 "Devoluciones": 40 kg of resin issued to order 12 and
    ' 15 returned, each saved without a message, leave 25 issued on the resin's planning row.
    <Fact>
    Public Sub SalidaYDevolucionLlevanLaSalidaDeLaPlaneacion()
        Orden12()
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CIDALMASUM) VALUES (51, '32', 'Devolucion de produccion', 32, 1)")
        Dim salida As Object = Nothing
        For Each paso In {New With {.Menu = "M33002", .Concepto = "33", .Cantidad = "40"}, New With {.Menu = "M33001", .Concepto = "32", .Cantidad = "15"}}
            AbreComoUsuario(paso.Menu, Sub(f)
                                           EligeConF3(f, "btnProd", "PED")
                                           Control(Of CheckBox)(f, "chkPlanea").Checked = True
                                           EligeConF3(f, "btnMovimiento", paso.Concepto)
                                           Control(Of ComboBox)(f, "CmbOrdPro").SelectedIndex = 0
                                           EligeConF3(f, "btnComponente", "TAPA")
                                           Teclea(Control(Of DataGridView)(f, "DgvComponente"), 6, 0, paso.Cantidad)
                                           Pulsa(f, "tsbagregar")
                                           Pulsa(f, "tsbGuardar")
                                           Espera(Function() Not Cargando(f))
                                       End Sub, mensajes)
            If salida Is Nothing Then salida = Consulta("SELECT SALIDA_ACT FROM planea_produccion WHERE codigo = '2'").Rows(0)(0)
        Next
        Assert.Empty(mensajes.Where(Function(m) Not m.StartsWith("El documento con folio")))
        Assert.Equal(40.0, CDbl(salida))
        Assert.Equal(25.0, CDbl(Consulta("SELECT SALIDA_ACT FROM planea_produccion WHERE codigo = '2'").Rows(0)(0)))
    End Sub

    ' M33002 "Insumos > Salidas": F4 on a listed material controlled by series opens the serial
    ' panel with the serials of the material in its warehouse.
    <Fact>
    Public Sub MaterialConSeriesMuestraSusSeriesDelAlmacen()
        Orden12()
        Ejecuta("UPDATE admProductos SET CCONTROLEXISTENCIA = 4 WHERE CIDPRODUCTO = 2",
                "INSERT INTO admNumerosSerie (CIDSERIE, CIDPRODUCTO, CIDALMACEN, CESTADO, CNUMEROSERIE, CCOSTO) VALUES (1, 2, 1, 1, 'S-01', 5), (2, 2, 1, 1, 'S-02', 5), (3, 2, 2, 1, 'S-03', 5)")
        Dim series As String() = Nothing
        Abre("M33002", Sub(f)
                           Dim lista = ListaDeLaOrden(f)
                           lista.CurrentCell = lista.Item(0, 0)
                           Dispara(lista, "OnKeyDown", New KeyEventArgs(Keys.F4))
                           Assert.True(Control(Of Panel)(f, "pnlSeries").Visible)
                           series = Control(Of DataGridView)(f, "dgvSeries").Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value).Trim).ToArray
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"S-01", "S-02"}, series)
    End Sub

    ' M33002 "Insumos > Salidas": the serial panel's CANCELAR puts the material's quantity to issue
    ' (typed 40) back to zero, closes the panel and gives the form back.
    <Fact>
    Public Sub CancelarSeriesDejaEnCeroLaCantidad()
        Orden12()
        Ejecuta("UPDATE admProductos SET CCONTROLEXISTENCIA = 4 WHERE CIDPRODUCTO = 2")
        Dim cantidad As String = Nothing
        Abre("M33002", Sub(f)
                           Dim lista = ListaDeLaOrden(f)
                           Teclea(lista, 6, 0, "40")
                           Dispara(lista, "OnKeyDown", New KeyEventArgs(Keys.F4))
                           Clic(f, "ToolStripButton5")
                           Assert.False(Control(Of Panel)(f, "pnlSeries").Visible)
                           Assert.True(Control(Of ToolStrip)(f, "tstMenu").Enabled)
                           cantidad = Celda(lista, 0, 6)
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(0, CDbl(cantidad))
    End Sub

    ' M33001 "Insumos > Devoluciones": in the return-lot panel a lot typed in a new row takes its
    ' expiry date from the panel's date picker, and its quantity takes numbers only and is shown
    ' with the unit decimals.
    <Fact>
    Public Sub LoteDevueltoTomaFechaDelCalendarioYCantidadConDecimales()
        Empresa()
        Dim fecha, cantidad As String
        Dim editando, letra As Boolean
        DesdeMenu("M33001", Sub(f)
                                ' the panel as F4 on a lot-controlled material leaves it
                                Campo(f, "sTipoCapa", "LOTES")
                                Control(Of Panel)(f, "pnlDevLotes").Visible = True
                                Clic(f, "tsbAgregarDevLotes")
                                Dim lotes = Control(Of DataGridView)(f, "dgvDevCapas")
                                Dim picker = Control(Of DateTimePicker)(f, "dtpFechaDev")
                                lotes.CurrentCell = lotes.Item("CFECHACADUCIDAD", 0)
                                lotes.BeginEdit(True)
                                editando = lotes.IsCurrentCellInEditMode
                                picker.Value = New Date(2027, 1, 31)
                                Dispara(picker, "OnCloseUp", EventArgs.Empty)
                                fecha = Celda(lotes, 0, "CFECHACADUCIDAD")
                                lotes.CurrentCell = lotes.Item("CCANTIDAD", 0)
                                lotes.BeginEdit(True)
                                Dim tecla As New KeyPressEventArgs("x"c)
                                Dispara(lotes.EditingControl, "OnKeyPress", tecla)
                                letra = Not tecla.Handled
                                lotes.EditingControl.Text = "5"
                                lotes.EndEdit()
                                cantidad = Celda(lotes, 0, "CCANTIDAD")
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.False(editando)
        Assert.Equal(FormatDateTime(New Date(2027, 1, 31), DateFormat.ShortDate), fecha)
        Assert.False(letra)
        Assert.Equal("5.00", cantidad)
    End Sub

    ' M33001 "Insumos > Devoluciones": a serial typed in a row that the serial panel's Agregar adds
    ' can be marked, and then counts in the panel's total.
    <Fact>
    Public Sub SerieTecleadaSeMarcaYCuenta()
        Empresa()
        Dim total As String = Nothing
        DesdeMenu("M33001", Sub(f)
                                Control(Of Panel)(f, "pnlSeries").Visible = True
                                Clic(f, "tsbAgregarSerie")
                                Dim series = Control(Of DataGridView)(f, "dgvSeries")
                                series.Columns("cSerie").ReadOnly = False ' as F4 on a serial-controlled material leaves it
                                Teclea(series, 0, 0, "S-0042")
                                series.CurrentCell = series.Item(3, 0)
                                Dispara(series, "OnCellContentClick", New DataGridViewCellEventArgs(3, 0))
                                total = Control(Of TextBox)(f, "txtCantidadSerie").Text
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("1", total)
    End Sub
End Class
