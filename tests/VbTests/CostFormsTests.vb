''' <summary>
''' 001's cost and piecework jobs, each opened through FrmPrincipal's menu handler, against the SQL
''' Server stand-in (SQLSERVER_INSTANCE, 127.0.0.1,14330 by default). Each test makes its own
''' company database with the program's own table scripts and enters the data the job reads. The
''' program's types are reached by name, so this file builds while their code waits outside the
''' build. Runs under Xvfb.
''' </summary>
Public Class CostFormsTests
    ' The company's quantities and costs take two decimals.
    Public Sub New()
        Decimales(2, 2)
    End Sub

    ''' <summary>Piecework data: two operators, one order with two coupons of one activity, two days captured.</summary>
    Private Sub DatosDestajo()
        Empresa("Cos", "tbloperarios", "tblActividades", "planea_produccion", "tblCupones", "tblcapturaoper")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP1', 'Ana')")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP2', 'Beto')")
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv, minactiv) VALUES ('COS', 'Costura', 2)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos) VALUES (12, 'A', 'OP', '0', 1, 1, '', 0)")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Num_piezas, Tipo_cupon, Fecha_crea) VALUES (1, 1, 1, 100, '2', '2026-12-07')")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Num_piezas, Tipo_cupon, Fecha_crea) VALUES (2, 1, 1, 50, '2', '2026-12-07')")
        ' Ana works coupon 1 on two days of 540 shift minutes with 60 for the meal.
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, idactivida, cupones, fechatra, jornamin, comidmin, cost_act, minu_act) VALUES (1, 1, 1, '2026-12-08', 540, 60, 150.5, 2)")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, idactivida, cupones, fechatra, jornamin, comidmin, cost_act, minu_act) VALUES (1, 1, 1, '2026-12-09', 540, 60, 10, 2)")
    End Sub

    <Fact>
    Public Sub EficienciasYPagosPorOperario()
        DatosDestajo()
        Dim grid As DataGridView = Nothing
        Menu("M50234_Click",
            Function()
                Dim forma = Abierta("FrmRpDsj07")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(forma, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 31)
                Clic(forma, "tsbGenerar")
                grid = CType(Busca(forma, "dgvReporte"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("Ana", Celda(grid, 0, "Operario"))
        ' 2 minutes a piece for the 100 pieces of coupon 1, captured twice; 480 minutes a day.
        Assert.Equal(400.0, CDbl(Celda(grid, 0, "MinProducidos")))
        Assert.Equal(960.0, CDbl(Celda(grid, 0, "MinJornada")))
        Assert.Equal(41.67, CDbl(Celda(grid, 0, "Eficiencia")))
        Assert.Equal(160.5, CDbl(Celda(grid, 0, "Pago")))
    End Sub

    <Fact>
    Public Sub SeguimientoDeProduccionPorDestajo()
        DatosDestajo()
        Dim grid As DataGridView = Nothing
        Menu("M50236_Click",
            Function()
                Dim forma = Abierta("FrmRptDsj05")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(forma, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 7)
                Clic(forma, "tsbGenerar")
                grid = CType(Busca(forma, "dgvReporte"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("COS", Celda(grid, 0, "Actividad"))
        Assert.Equal(2, CInt(Celda(grid, 0, "Cupones")))
        Assert.Equal(150, CInt(Celda(grid, 0, "Piezas")))
        Assert.Equal(1, CInt(Celda(grid, 0, "CuponesCapturados")))
        Assert.Equal(50.0, CDbl(Celda(grid, 0, "PiezasPendientes")))
    End Sub

    ''' <summary>An order with one cost line, its product classified and with two historic costs.</summary>
    Private Sub DatosCostos()
        Empresa("Cos", "planea_produccion", "tblmovcostos")
        Ejecuta("INSERT INTO admClasificacionesValores (CIDVALORCLASIFICACION, CCODIGOVALORCLASIFICACION, CIDCLASIFICACION, CVALORCLASIFICACION) VALUES (7, 'PLA', 28, 'Playeras')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDVALORCLASIFICACION4) VALUES (1, 'P1', 'Playera', 7)")
        Ejecuta("INSERT INTO admCostosHistoricos (CCOSTOH, CFECHACOSTOH, CIDALMACEN, CIDPRODUCTO) VALUES (6.5, '2026-12-01', 0, 1)")
        Ejecuta("INSERT INTO admCostosHistoricos (CCOSTOH, CFECHACOSTOH, CIDALMACEN, CIDPRODUCTO) VALUES (7.25, '2026-12-05', 0, 1)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos, ent_prod) VALUES (12, 'A', 'OP', '0', 1, 1, '', 0, 10)")
        Ejecuta("INSERT INTO tblmovcostos (ordprod, costo, idprodu01, cantidad, fecha, tipo) VALUES ('12A->OP', 5, 1, 4, '2026-12-07', 'MP')")
        Ejecuta("INSERT INTO tblmovcostos (ordprod, costo, idprodu01, cantidad, fecha, tipo) VALUES ('12A->OP', 9, 1, 1, '2026-11-30', 'MP')")
    End Sub

    <Fact>
    Public Sub CostoMensualPorClasificacion()
        DatosCostos()
        Dim grid As DataGridView = Nothing
        Menu("M44010_Click",
            Function()
                Dim forma = Abierta("FrmCos12")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpMes"), DateTimePicker).Value = New Date(2026, 12, 15)
                CType(Busca(forma, "cmbClasificacion"), ComboBox).SelectedIndex = 3
                Clic(forma, "tsbCalcular")
                grid = CType(Busca(forma, "dgvCostos"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        ' Only December's line counts: 4 units at 5.
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("Playeras", Celda(grid, 0, "Clasificacion"))
        Assert.Equal(4.0, CDbl(Celda(grid, 0, "Unidades")))
        Assert.Equal(20.0, CDbl(Celda(grid, 0, "Costo")))
        Assert.Equal(5.0, CDbl(Celda(grid, 0, "CostoUnitario")))
    End Sub

    ''' <summary>Closes order 12A with "Actual" chosen, its warning answered as given.</summary>
    Private Function CierraConCostoActual(ByVal respuesta As DialogResult) As List(Of String)
        Dim mensajes As New List(Of String)
        DesdeMenu("M44008",
            Sub(forma)
                Busca(forma, "cmbFolioInicio").Text = "12A->OP"
                Busca(forma, "cmbFolioFin").Text = "12A->OP"
                CType(Busca(forma, "rdbReal"), RadioButton).Checked = True
                CType(Busca(forma, "btnCerrar"), Button).PerformClick()
            End Sub, mensajes, respuesta)
        Return mensajes
    End Function

    <Fact>
    Public Sub CierreDeOrdenConRecosteoActual()
        DatosCostos()
        Dim mensajes = CierraConCostoActual(DialogResult.Yes)

        Assert.Contains(mensajes, Function(m) m.Contains("satisfactoria"))
        Assert.Equal(1.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
        ' "Actual" takes the product's latest cost.
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM tblmovcostos WHERE costo=7.25")))
    End Sub

    ' M44008: "Actual" refused at its warning goes back to "Por movimiento": the order closes and its
    ' cost lines keep the cost of their movements.
    <Fact>
    Public Sub CierreDeOrdenConCostoActualRechazadoNoRecostea()
        DatosCostos()
        Dim mensajes = CierraConCostoActual(DialogResult.No)

        Assert.Contains(mensajes, Function(m) m.Contains("satisfactoria"))
        Assert.Equal(1.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tblmovcostos WHERE costo=7.25")))
    End Sub
End Class
