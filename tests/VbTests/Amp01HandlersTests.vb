Imports System.Reflection

''' <summary>
''' The jobs of FrmAmp01 (Insumos: raw material issued to and returned from an order) that its
''' handlers of issue 24 open: the save's background host document, the return-lot panel and the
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
