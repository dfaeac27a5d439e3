''' <summary>
''' 001's distribution of expenses by factor (M44009, FrmCos10) and the unit-cost simulator's export
''' to Excel (M80007, FrmCos01), each opened through FrmPrincipal's menu handler against the SQL
''' Server stand-in (SQLSERVER_INSTANCE), on data each test enters. Runs under Xvfb.
''' </summary>
Public Class CostDistributionTests
    ' The company's quantities and costs take two decimals.
    Public Sub New()
        Decimales(2, 2)
    End Sub

    ' The cells of each row of the grid, joined by "|".
    Private Shared Function Filas(ByVal grid As DataGridView) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    ' A click on the grid's cell, as the user gives it.
    Private Shared Sub ClicEnCelda(ByVal grid As DataGridView, ByVal fila As Integer, ByVal columna As Integer)
        grid.CurrentCell = grid.Rows(fila).Cells(columna)
        grid.GetType().GetMethod("OnCellClick", Privado).Invoke(grid, {New DataGridViewCellEventArgs(columna, fila)})
    End Sub

    ''' <summary>
    ''' The service FLE (Flete) with factor 3 on the T-shirt P1 and 1 on the cap P2; open orders 12A
    ''' (P1) and 13A (P2), each with an entry of 10 units into stock (worth 50 and 20) against it.
    ''' </summary>
    Private Sub DatosDistribucion()
        Empresa("Cd", "tblconceptostk", "tblfactorserv", "planea_produccion", "tblDistribucion", "tblmovcostos")
        ' The SDK opens the company the program's data path names.
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'FLE', 'Flete'), (2, 'P1', 'Playera'), (3, 'P2', 'Gorra')",
                "INSERT INTO tblfactorserv (idprodu01, idservicio, factor) VALUES (2, 1, 3), (3, 1, 1)",
                "INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos, ent_prod) VALUES (12, 'A', 'OP', '0', 1, 2, '', 0, 10), (13, 'A', 'OP', '0', 1, 3, '', 0, 10)",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CIMPRESO) VALUES (1, 1, 32, 1), (2, 2, 32, 1)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CNETO, CTEXTOEXTRA1) VALUES (1, 1, 32, 2, 10, 5, 50, '12A->OP'), (2, 2, 32, 3, 10, 2, 20, '13A->OP')")
    End Sub

    ' The prorate of 100 of freight: 10 units x factor 3 against 10 x 1, so 75 and 25.
    Private Shared ReadOnly Prorrateo As String() = {
        "FLE|Flete||||||||",
        "12A->OP|P1|Playera|5.00|10.00|50.00|3.00|30.00|0.75|75.00",
        "13A->OP|P2|Gorra|2.00|10.00|20.00|1.00|10.00|0.25|25.00",
        "|||||||20.00|1.00|100.00"}

    <Fact>
    Public Sub DistribucionDeGastosPorFactor()
        DatosDistribucion()
        Dim grid As New List(Of String)
        Dim paso = 0
        Dim mensajes = Menu("M44009_Click", "FrmCos10",
            Function(f)
                Select Case paso
                    Case 0
                        paso = 1
                        Busca(Of DataGridView)(f, "dgvServicios").Rows(0).Cells("CImporte").Value = "100"
                        Clic(f, "ToolStripButton1")
                    Case 1
                        paso = 2
                        Busca(Of RadioButton)(f, "rdbFolio").Checked = True
                        Escribe(f, "cmbFolioInicio", "12A->OP")
                        Escribe(f, "cmbFolioFin", "13A->OP")
                        Clic(f, "tsbAceptarMovEnl")
                        grid = Filas(Busca(Of DataGridView)(f, "dgvProrrateo"))
                        Clic(f, "tsbGuardar")
                    Case 2
                        ' The same folio saved twice.
                        paso = 3
                        Clic(f, "tsbGuardar")
                    Case Else
                        Return True
                End Select
                Return False
            End Function)

        Assert.Equal({"El proceso termino de forma exitosa", "El folio ya fue procesado"}, mensajes)
        Assert.Equal(Prorrateo, grid)
        Assert.Equal({"1|12A->OP|2|1|10|5|75|12.5", "1|13A->OP|3|1|10|2|25|4.5"},
                     Consulta("SELECT folio, Ordenpro, idprodu01, idservic, cantidad, costouni, distribu, costonue FROM tblDistribucion ORDER BY Ordenpro").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ' Each entry takes its new unit cost; the cost line keeps what the freight added to it.
        Assert.Equal(12.5, CDbl(Valor("SELECT CCOSTOCAPTURADO FROM admMovimientos WHERE CIDMOVIMIENTO=1")))
        Assert.Equal(4.5, CDbl(Valor("SELECT CCOSTOCAPTURADO FROM admMovimientos WHERE CIDMOVIMIENTO=2")))
        Assert.Equal({"12A->OP|7.5|SA", "13A->OP|2.5|SA"},
                     Consulta("SELECT ordprod, costo, tipo FROM tblmovcostos ORDER BY ordprod").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub DistribucionPorSeleccionLibre()
        DatosDistribucion()
        Dim grid As New List(Of String)
        Dim mensajes = Menu("M44009_Click", "FrmCos10",
            Function(f)
                Busca(Of DataGridView)(f, "dgvServicios").Rows(0).Cells("CImporte").Value = "100"
                Clic(f, "ToolStripButton1")
                Return True
            End Function,
            Function(f)
                ' Both orders moved to the target list, the selection the form starts with.
                Clic(f, "btnAgregaTodo")
                Clic(f, "tsbAceptarMovEnl")
                grid = Filas(Busca(Of DataGridView)(f, "dgvProrrateo"))
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(Prorrateo, grid)
    End Sub

    <Fact>
    Public Sub BuscarPideImporteServicioYOrdenesAbiertas()
        DatosDistribucion()
        Ejecuta("UPDATE planea_produccion SET bcierrecos=1")
        Dim estados As New List(Of String)
        ' 1 while the steps run (a message box lets the timer in again), 2 once they are done.
        Dim estado = 0
        Dim mensajes = Menu("M44009_Click", "FrmCos10",
            Function(f)
                If estado > 0 Then Return estado = 2
                estado = 1
                Dim grid = Busca(Of DataGridView)(f, "dgvServicios")
                ' The service unticked: none left to distribute.
                ClicEnCelda(grid, 0, 2)
                estados.Add(Celda(grid, 0, "cSelecion") & "|" & Celda(grid, 0, "CImporte"))
                Clic(f, "ToolStripButton1")
                estados.Add(Busca(f, "LblInfo").Text)
                ' Ticked again with an amount: every order is closed.
                ClicEnCelda(grid, 0, 2)
                grid.Rows(0).Cells("CImporte").Value = "100"
                Clic(f, "ToolStripButton1")
                estados.Add(Busca(f, "LblInfo").Text & "|" & Busca(f, "PnlRango").Visible)
                ' Ticked without an amount.
                grid.Rows(0).Cells("CImporte").Value = "0"
                Clic(f, "ToolStripButton1")
                estado = 2
                Return False
            End Function)

        Assert.Equal({"No se ha asignado importe al servicio: Flete"}, mensajes)
        Assert.Equal({"0|0.00", "No ha seleccionado ningun servicio para su distribución", "No existen ordenes de producciones abiertas|False"}, estados)
    End Sub

    <Fact>
    Public Sub ElRedondeoDelProrrateoVaALaUltimaOrden()
        DatosDistribucion()
        ' Orders 20A-22A share the freight in thirds; 30A-32A at factors 4, 1 and 1.
        For i = 0 To 5
            Dim orden = If(i < 3, 20 + i, 27 + i)
            Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (" & (10 + i) & ", 'Q" & i & "', 'Producto " & i & "')",
                    "INSERT INTO tblfactorserv (idprodu01, idservicio, factor) VALUES (" & (10 + i) & ", 1, " & If(i = 3, 4, 1) & ")",
                    "INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos, ent_prod) VALUES (" & orden & ", 'A', 'OP', '0', 1, " & (10 + i) & ", '', 0, 10)",
                    "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CNETO, CTEXTOEXTRA1) VALUES (" & (10 + i) & ", 1, 32, " & (10 + i) & ", 10, 1, 10, '" & orden & "A->OP')")
        Next
        Dim repartos As New List(Of String)
        Dim mensajes = Menu("M44009_Click", "FrmCos10",
            Function(f)
                Busca(Of DataGridView)(f, "dgvServicios").Rows(0).Cells("CImporte").Value = "100"
                Clic(f, "ToolStripButton1")
                Return True
            End Function,
            Function(f)
                Busca(Of RadioButton)(f, "rdbFolio").Checked = True
                For Each rango In {({"20A->OP", "22A->OP"}), ({"30A->OP", "32A->OP"})}
                    Escribe(f, "cmbFolioInicio", rango(0))
                    Escribe(f, "cmbFolioFin", rango(1))
                    Clic(f, "tsbAceptarMovEnl")
                    Dim grid = Busca(Of DataGridView)(f, "dgvProrrateo")
                    repartos.Add(String.Join(" ", grid.Rows.Cast(Of DataGridViewRow).Skip(1).Select(Function(r) Celda(grid, r.Index, 8) & "/" & Celda(grid, r.Index, 9))))
                    Clic(f, "ToolStripButton1")
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        ' The composition and the amount the rounding leaves over or short go to the range's last order.
        Assert.Equal({"0.33/33.00 0.33/33.00 0.34/34.00 1.00/100.00", "0.67/67.00 0.17/17.00 0.16/16.00 1.00/100.00"}, repartos)
    End Sub

    <Fact>
    Public Sub DistribucionPorFecha()
        DatosDistribucion()
        ' Order 12A was made in December, 13A in November.
        Ejecuta(Script("transacciodoctoC"), "INSERT INTO transacciodocto (folio, concep, fecha) VALUES (12, 'OP', '2026-12-05'), (13, 'OP', '2026-11-05')")
        Dim lineas As New List(Of String)
        Dim mensajes = Menu("M44009_Click", "FrmCos10",
            Function(f)
                Busca(Of DataGridView)(f, "dgvServicios").Rows(0).Cells("CImporte").Value = "100"
                Clic(f, "ToolStripButton1")
                Return True
            End Function,
            Function(f)
                Busca(Of RadioButton)(f, "rdbFecha").Checked = True
                Busca(Of DateTimePicker)(f, "dtpFechaI").Value = New Date(2026, 12, 1)
                Busca(Of DateTimePicker)(f, "dtpFechaF").Value = New Date(2026, 12, 31)
                Clic(f, "tsbAceptarMovEnl")
                lineas = Filas(Busca(Of DataGridView)(f, "dgvProrrateo"))
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal({"FLE|Flete||||||||", "12A->OP|P1|Playera|5.00|10.00|50.00|3.00|30.00|1.00|100.00", "|||||||10.00|1.00|100.00"}, lineas)
    End Sub

    <Fact>
    Public Sub ApartadoDeCostosAExcel()
        CostJobsTests.DatosSimulador("Cd", 0)
        Dim desde = DateTime.Now.AddSeconds(-1)
        Dim paso = 0
        Dim mensajes = Menu("ApartadoDeCostosToolStripMenuItem_Click", "FrmCos01",
            Function(f)
                Select Case paso
                    Case 0
                        ' Nothing calculated yet.
                        paso = 1
                        Clic(f, "tsbExporta")
                        Return False
                    Case 1
                        Escribe(f, "txtCodigoP", "TAPA")
                        Busca(f, "txtCodigoP").Focus()
                    Case 2
                        Busca(f, "txtCantidad").Focus()
                    Case 3
                        Escribe(f, "txtCantidad", "100")
                        Clic(f, "TsbCalcular")
                        Clic(f, "tsbExporta")
                    Case Else
                        Return True
                End Select
                paso += 1
                Return False
            End Function)

        Assert.Equal({"No se ha cargado ningún producto para calcular"}, mensajes)
        Dim hoja = LibroEscrito(desde)
        Dim filas = Enumerable.Range(1, 20).Select(Function(r) String.Join("|", Enumerable.Range(1, 6).Select(Function(c) Convert.ToString(hoja.Cells(r, c).Value)))).ToList()
        Assert.Contains("TAPA --> Tapa 38 mm|||Código|Nombre|Peso grs.", filas)
        ' 2.5 of resin a cap for 100 caps, at the resin's standard cost.
        Assert.Contains("RESINA|Resina PP|250.00|pz|4.00|=C9*D9*250.00", filas)
    End Sub
End Class
