''' <summary>
''' The planning and engineering jobs opened by the handlers of issue 24: the groupings of
''' production-order lines (FRMPLN05, M80011) saved, opened with F3, edited and deleted, each
''' form opened from the main window's menu on a fresh company database of the SQL Server stand-in.
''' FRMPLN05 reads the order tables of the older host edition (MGW10008, MGW10010, MGW10005), which
''' the tests make in the company database. Runs under Xvfb.
''' </summary>
Public Class PlanningHandlersTests

    ' ---------------------------------------------------------------- M80011 FRMPLN05

    ' Order 101 of Cliente A (line 11, 100 TAPA) and order 102 of Cliente B (line 21, 30 TAPA),
    ' each line with its planning row in grouping movdestino (0: none).
    Private Shared Sub DosPartidasPlaneadas(ByVal movdestino As Integer)
        Empresa("Pln05", "planea_produccion")
        Ejecuta("CREATE TABLE MGW10005 (CIDPRODU01 int, CCODIGOP01 varchar(30), CNOMBREP01 varchar(60))",
                "CREATE TABLE MGW10008 (CIDDOCUM01 int, CIDDOCUM02 int, CFOLIO float, CFECHA datetime, CRAZONSO01 varchar(60))",
                "CREATE TABLE MGW10010 (CIDMOVIM01 numeric(18,0), CIDDOCUM01 int, CIDDOCUM02 int, CIDPRODU01 int, CUNIDADES float, CFECHAEX01 datetime)",
                "INSERT INTO MGW10005 VALUES (1, 'TAPA', 'Tapa 38 mm')",
                "INSERT INTO MGW10008 VALUES (1, 2, 101, '2026-12-01', 'Cliente A'), (2, 2, 102, '2026-12-02', 'Cliente B')",
                "INSERT INTO MGW10010 VALUES (11, 1, 2, 1, 100, '2026-12-20'), (21, 2, 2, 1, 30, '2026-12-21')",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, padre, codigo, cidmovim01, movdestino, seccion, idprodu01, sufijo) VALUES " &
                "(101, '01K01', 'P', '0', '1', 11, " & movdestino & ", 1, 1, 0), (102, '01K01', 'P', '0', '1', 21, " & movdestino & ", 1, 1, 0)")
    End Sub

    ' Checks or unchecks (Agregar) the line of each order listed.
    Private Shared Sub MarcaPartidas(ByVal f As Form, ByVal ParamArray marcas() As Boolean)
        Dim lista = Control(Of DataGridView)(f, "dgvPedidos")
        For i As Integer = 0 To marcas.Length - 1
            lista.CurrentCell = lista.Rows(i).Cells(0)
            Control(Of DataGridView)(f, "dgvDetalles").Rows(0).Cells("Agregar").Value = marcas(i)
        Next
    End Sub

    ' Opens the saved grouping 500 with the F3 of the Orden box.
    Private Shared Sub AbreAgrupacion(ByVal f As Form)
        Espera(Function() Not Cargando(f))
        Using EligeEnBusqueda("500")
            Clic(f, "cmdF3Produccion")
        End Using
    End Sub

    ' The planning rows of each line in order: line and grouping.
    Private Shared Function Agrupaciones() As String()
        Return Consulta("SELECT cidmovim01, movdestino FROM planea_produccion ORDER BY cidmovim01").Rows.Cast(Of DataRow).
            Select(Function(r) CInt(r(0)) & ">" & CInt(r(1))).ToArray()
    End Function

    ' Guardar of a new grouping: without the folio of its order it is refused; with it, the
    ' planning rows of the checked lines take that folio, and the grouping shows as opened.
    <Fact>
    Public Sub AgrupacionOP_GuardaLasPartidasMarcadas()
        DosPartidasPlaneadas(0)
        Dim mensajes As New List(Of String)
        Dim avisos As New List(Of String)
        DesdeMenu("M80011", Sub(f)
                                Espera(Function() Control(Of DataGridView)(f, "dgvPedidos").RowCount = 2)
                                MarcaPartidas(f, True, True)
                                Pulsa(f, "tsbAceptar")
                                avisos.Add(Control(Of Label)(f, "lblMensajes").Text)
                                Escribe(f, "txtFolio", "500")
                                Pulsa(f, "tsbAceptar")
                                Espera(Function() Not Cargando(f))
                                avisos.Add(Control(Of Label)(f, "lblMensajes").Text)
                                Assert.Equal(1, Control(Of DataGridView)(f, "dgvAgrupado").RowCount)
                            End Sub, mensajes)
        ' the components of a new grouping are read with the older host's empty-date literal
        Assert.All(mensajes, Sub(m) Assert.StartsWith("Incorrect syntax near '/'", m))
        Assert.Equal({"Escriba el folio de la orden de la agrupación.", "La agrupación 500 se guardó correctamente"}, avisos.ToArray())
        Assert.Equal({"11>500", "21>500"}, Agrupaciones())
    End Sub

    ' F3 opens a saved grouping: its lines show checked and its products grouped; Eliminar
    ' (confirmed) gives its lines back to no grouping.
    <Fact>
    Public Sub AgrupacionOP_SeAbreConF3YSeElimina()
        DosPartidasPlaneadas(500)
        Dim mensajes As New List(Of String)
        DesdeMenu("M80011", Sub(f)
                                AbreAgrupacion(f)
                                Dim agrupado = Control(Of DataGridView)(f, "dgvAgrupado")
                                Assert.Equal(1, agrupado.RowCount)
                                Assert.Equal("101, 102", Celda(agrupado, 0, 0))
                                Assert.Equal(130.0, CDbl(agrupado.Rows(0).Cells(3).Value))
                                Dim lista = Control(Of DataGridView)(f, "dgvPedidos")
                                lista.CurrentCell = lista.Rows(1).Cells(0)
                                Assert.True(CBool(Control(Of DataGridView)(f, "dgvDetalles").Rows(0).Cells("Agregar").Value))
                                Pulsa(f, "tsbCancelar")
                                Espera(Function() Not Cargando(f))
                                Assert.Equal("La agrupación 500 se eliminó correctamente", Control(Of Label)(f, "lblMensajes").Text)
                                Assert.Equal(0, agrupado.RowCount)
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿Borrar la agrupación 500?"}, mensajes.ToArray())
        Assert.Equal({"11>0", "21>0"}, Agrupaciones())
    End Sub

    ' Guardar of an opened grouping is refused until Editar; after it, the line unchecked leaves
    ' the grouping and the other stays.
    <Fact>
    Public Sub AgrupacionOP_EditadaDejaLaPartidaQuitada()
        DosPartidasPlaneadas(500)
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        DesdeMenu("M80011", Sub(f)
                                AbreAgrupacion(f)
                                Pulsa(f, "tsbAceptar")
                                aviso = Control(Of Label)(f, "lblMensajes").Text
                                Pulsa(f, "tsbEditar")
                                MarcaPartidas(f, True, False)
                                Pulsa(f, "tsbAceptar")
                                Espera(Function() Not Cargando(f))
                            End Sub, mensajes)
        Assert.All(mensajes, Sub(m) Assert.StartsWith("Incorrect syntax near '/'", m))
        Assert.Equal("Presione Editar para modificar la agrupación 500", aviso)
        Assert.Equal({"11>500", "21>0"}, Agrupaciones())
    End Sub
End Class
