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
            ' Under Mono the search's grid shows its rows blank the first time: that one is left with Esc.
            Using reloj = EligeEnBusqueda(Nothing)
                Pulsa(f, "cmdF3P")
            End Using
            Using reloj = EligeEnBusqueda("P01")
                Pulsa(f, "cmdF3P")
            End Using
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
End Class
