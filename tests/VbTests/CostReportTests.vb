''' <summary>
''' 001's cost reports (FrmRpCos01, menu Reportes › Costos), each opened through FrmPrincipal's menu
''' handler against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database of the host
''' system made with the program's own table scripts and the data each report reads. Runs under Xvfb.
''' </summary>
Public Class CostReportTests
    ''' <summary>
    ''' The company database with the program's table scripts, the settings the report reads
    ''' (no SAT annex, planned quantity from cantidad), the order concept 2 and one production
    ''' order 12A->OP of product 1001, planned as ident 1.
    ''' </summary>
    Private Sub PreparaEmpresa()
        Empresa("RpCos", "planea_produccion", "procesos", "tblconfiguraciontk", "tblconceptostk", "tblmovcostos", "subproducto", "sustitucionmulti", "unidad_conversion", "tblgextras", "planeaseries", "tblplaneamov")
        Decimales(2, 2)
        Ejecuta("UPDATE tblconfiguraciontk SET validar = 0 WHERE ident = 44 AND ctipodoc = 102")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (2, 'PED', 'Pedido', 2)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CDESPLIEGUE, CNOMBREUNIDAD, CCLAVEINT) VALUES (1, 'PZA', 'pza', 'Pieza', '1')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (1, '1001', 'Playera', 1, 7.5)")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('ENS', 'Ensamble', 0)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('1', 12, 'A', 'OP', '0', 1, 'ENS', '', 1, '1', 0, 10, 0, 10, 1, 0)")
    End Sub

    ''' <summary>
    ''' Runs the report's menu handler of FrmPrincipal (which shows the shared FrmRpCos01
    ''' modally); once the form is up, elige sets the filter and cost option, Aceptar runs the
    ''' report, and the report grid's rows (cells as text) come back. Message boxes are closed and
    ''' their texts kept in mensajes. The form is disposed, so the next menu makes a new one.
    ''' </summary>
    Private Shared Function Reporte(ByVal manejador As String, ByVal elige As Action(Of Form), ByVal mensajes As List(Of String)) As List(Of String())
        Dim filas As New List(Of String())
        Dim principal = CType(Activator.CreateInstance(Programa.GetType("COMERCIAL.FrmPrincipal")), Form)
        Dim forma As Form = Nothing
        Dim ancla As New Control
        ancla.CreateControl()
        Dim reloj As New Timer With {.Interval = 300}
        Dim pendiente = False
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                If CierraMensajes(mensajes) OrElse pendiente OrElse hecho Then Return
                pendiente = True
                ancla.BeginInvoke(New Action(
                    Sub()
                        forma = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "FrmRpCos01" AndAlso f.Visible)
                        If forma Is Nothing AndAlso DateTime.Now < limite Then pendiente = False : Return
                        hecho = True
                        pendiente = False
                        ' The report's own message boxes are closed by the timer while Aceptar runs.
                        If forma IsNot Nothing Then
                            elige(forma)
                            CType(Busca(forma, "ToolStrip6"), ToolStrip).Items("tsbAceptarMovEnl").PerformClick()
                            For Each fila As DataGridViewRow In CType(Busca(forma, "dgvReporte"), DataGridView).Rows
                                filas.Add(fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)).ToArray())
                            Next
                        End If
                        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                            If f.Modal AndAlso f.Name = "FrmRpCos01" Then f.Close()
                        Next
                    End Sub))
            End Sub
        reloj.Start()
        principal.GetType().GetMethod(manejador, Privado).Invoke(principal, {principal, EventArgs.Empty})
        reloj.Stop()
        ancla.Dispose()
        If forma IsNot Nothing Then forma.Dispose()
        Return filas
    End Function

    ''' <summary>
    ''' Free selection: every order of the list moved to the chosen side. The form opens with the
    ''' three filters ticked and its controls off, so the user picks another filter first.
    ''' </summary>
    Private Shared Sub TodasLasOrdenes(ByVal forma As Form)
        CType(Busca(forma, "rdbFecha"), RadioButton).PerformClick()
        CType(Busca(forma, "rdbLibre"), RadioButton).PerformClick()
        CType(Busca(forma, "btnAgregaTodo"), Button).PerformClick()
    End Sub

    ' M50175 "Resumen elementos de costos": each cost movement of the order, valued at its cost.
    <Fact>
    Public Sub ResumenElementosDeCostos_ListaLosMovimientosDeCostoDeLaOrden()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (10, 55, 33, '2026-12-07')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CTEXTOEXTRA1) VALUES (100, 10, 33, 1, 4, '12A->OP')")
        Ejecuta("INSERT INTO tblmovcostos (idmovim, tipo, ordprod, costo, idprodu01, iddocto, cantidad, fecha, concepto) VALUES (100, 'MP', '12A->OP', 5, 1, 10, 4, '2026-12-07', '1')")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("M50175_Click", AddressOf TodasLasOrdenes, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("12A->OP", filas(0)(1))
        Assert.Equal("Materia Prima", filas(0)(3))
        Assert.Equal(5.0, CDbl(filas(0)(4)))
        Assert.Equal(4.0, CDbl(filas(0)(5)))
        Assert.Equal(20.0, CDbl(filas(0)(6)))
        Assert.Equal("Abierta", filas(0)(8))
        Assert.Equal("07/12/2026", filas(0)(9))
    End Sub

    ' The date range picks the orders whose document falls in it: the cost summary of December
    ' lists the order of 7 December.
    <Fact>
    Public Sub RangoDeFechas_TomaLasOrdenesDelPeriodo()
        PreparaEmpresa()
        Ejecuta(Script("transacciodoctoC"))
        Ejecuta("INSERT INTO transacciodocto (folio, serie, concep, fecha) VALUES (12, '', 'OP', '2026-12-07')")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (10, 55, 33, '2026-12-07')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CTEXTOEXTRA1) VALUES (100, 10, 33, 1, 4, '12A->OP')")
        Ejecuta("INSERT INTO tblmovcostos (idmovim, tipo, ordprod, costo, idprodu01, iddocto, cantidad, fecha, concepto) VALUES (100, 'MP', '12A->OP', 5, 1, 10, 4, '2026-12-07', '1')")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("M50175_Click",
            Sub(forma)
                CType(Busca(forma, "rdbFolio"), RadioButton).PerformClick()
                CType(Busca(forma, "rdbFecha"), RadioButton).PerformClick()
                CType(Busca(forma, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(forma, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 31)
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("12A->OP", filas(0)(1))
        Assert.Equal(20.0, CDbl(filas(0)(6)))
    End Sub

    ' M50173 "Entregas por orden de producción": the units delivered against the order, valued at
    ' the chosen cost (standard cost).
    <Fact>
    Public Sub EntregasPorOrden_ValuaLoEntregadoAlCostoElegido()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (20, 7, 32, '2026-12-08')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3) VALUES (200, 20, 32, 1, 8, '12A->OP', '', 1001)")
        Ejecuta("INSERT INTO tblmovcostos (idmovim, tipo, ordprod, costo, idprodu01, iddocto, cantidad, fecha, concepto) VALUES (200, 'PT', '12A->OP', 7, 1, 20, 8, '2026-12-08', '1')")
        Dim mensajes As New List(Of String)
        ' The range of folios, from the order to itself.
        Dim filas = Reporte("Costo3ToolStripMenuItem_Click",
            Sub(forma)
                CType(Busca(forma, "rdbFolio"), RadioButton).PerformClick()
                CType(Busca(forma, "cmbFolioInicio"), ComboBox).SelectedIndex = 0
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("12A->OP", filas(0)(0))
        Assert.Equal("1001", filas(0)(1))
        Assert.Equal("Estándar", filas(0)(3))
        Assert.Equal(8.0, CDbl(filas(0)(6)))
        Assert.Equal(7.5, CDbl(filas(0)(8)))
        Assert.Equal(60.0, CDbl(filas(0)(9)))
    End Sub

    ' M50173, detailed: an order delivered in two movements, with a subproduct, lists each delivery
    ' and the subproduct once.
    <Fact>
    Public Sub EntregasDetalladas_ListanCadaSubproductoUnaVez()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Retazo', 1, 1)")
        Ejecuta("INSERT INTO subproducto (idprodpadr, idprodhijo) VALUES (1, 2)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (20, 7, 32, '2026-12-08'), (21, 8, 32, '2026-12-09')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3) VALUES (200, 20, 32, 1, 8, '12A->OP', '', 1001), (201, 21, 32, 1, 2, '12A->OP', '', 1001), (202, 21, 32, 2, 1, '12A->OP', '', 1001)")
        Ejecuta("INSERT INTO tblmovcostos (idmovim, tipo, ordprod, costo, idprodu01, iddocto, cantidad, fecha, concepto) VALUES (200, 'PT', '12A->OP', 7, 1, 20, 8, '2026-12-08', '1'), (201, 'PT', '12A->OP', 7, 1, 21, 2, '2026-12-09', '1')")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("Costo3ToolStripMenuItem_Click",
            Sub(forma)
                CType(Busca(forma, "rdbFolio"), RadioButton).PerformClick()
                CType(Busca(forma, "cmbFolioInicio"), ComboBox).SelectedIndex = 0
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
                CType(Busca(forma, "chkDetallado"), CheckBox).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"1001", "1001", "2002"}, filas.Select(Function(r) r(1)).OrderBy(Function(c) c).ToArray())
    End Sub

    ' M50171 "Consumos por órdenes de producción": the raw material the order's outputs consumed,
    ' valued at the cost of the movements.
    <Fact>
    Public Sub ConsumosPorOrden_ListaLoConsumidoDeCadaMaterial()
        ResinaConsumida()
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("Costo1ToolStripMenuItem_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbCostoMovimiento"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("12A->OP", filas(0)(2))
        Assert.Equal("2002", filas(0)(3))
        Assert.Equal(20.0, CDbl(filas(0)(8)))
        Assert.Equal(60.0, CDbl(filas(0)(17)))
    End Sub

    ' M50171 valued at standard cost: the resin (2002, id 2) is valued at its standard cost (3),
    ' read by its product id: 20 consumed cost 60.
    <Fact>
    Public Sub ConsumosPorOrden_CostoEstandarValuaElMaterial()
        ResinaConsumida()
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("Costo1ToolStripMenuItem_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("2002|3|60", String.Join(" ", filas.Select(Function(f) f(3) & "|" & CDbl(f(15)) & "|" & CDbl(f(17)))))
    End Sub

    ' M50171 with a material whose substitute (sustitucionmulti) was consumed: the substitute's
    ' line lists its code and the 5 consumed, and the report runs on to the end.
    <Fact>
    Public Sub ConsumosPorOrden_ListaElSustitutoConsumido()
        ResinaYSustitutoConsumidos()
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("Costo1ToolStripMenuItem_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbCostoMovimiento"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(2, filas.Count)
        Assert.Equal("3003", filas(1)(2))
        Assert.Equal(5.0, CDbl(filas(1)(8)))
    End Sub

    ' M50172 "Consumos reales vs estimados": the material consumed against the order (its exit
    ' linked to the plan line) beside the quantity planned, at standard cost.
    <Fact>
    Public Sub RealVsEstimado_ComparaLoConsumidoConLoPlaneado()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Resina', 1, 3)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, '1', '', 3, '0', 0, 25, 0, 25, 1, 0)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (30, 9, 33, '2026-12-08')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3, CIMPORTEEXTRA4) VALUES (300, 30, 33, 2, 20, 3, '12A->OP', 'S-2', 1, 1)")
        Ejecuta("INSERT INTO tblplaneamov (idplanea, idmovim) VALUES (2, 300)")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("M50172_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("2002", filas(0)(3))
        Assert.Equal(20.0, CDbl(filas(0)(5)))
        Assert.Equal(25.0, CDbl(filas(0)(9)))
        Assert.Equal(-5.0, CDbl(filas(0)(10)))
        Assert.Equal(60.0, CDbl(filas(0)(12)))
        Assert.Equal(75.0, CDbl(filas(0)(13)))
    End Sub

    ' M50172 "Consumos reales vs estimados": an order planned under its process key (INY) whose
    ' resin issue is not linked to the plan line (no tblplaneamov row) lists the planned resin.
    <Fact>
    Public Sub RealVsEstimado_ListaLaOrdenDeUnProcesoConClave()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Resina', 1, 3)",
                "UPDATE planea_produccion SET proceso = 'INY'",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (30, 9, 33, '2026-12-08')",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CTEXTOEXTRA1, CIMPORTEEXTRA3, CIMPORTEEXTRA4) VALUES (300, 30, 33, 2, 20, 3, '12A->OP', 0, 1)")
        ListaLaResinaPlaneada("INY", "rdbEstandar")
    End Sub

    ' M50172 "Consumos reales vs estimados" valued at the system's cost (Costo del sistema): the
    ' planned resin is listed at its standard cost (3), read by its product id.
    <Fact>
    Public Sub RealVsEstimado_CostoDelSistemaValuaElMaterial()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR, CMETODOCOSTEO) VALUES (2, '2002', 'Resina', 1, 3, 6)")
        ListaLaResinaPlaneada("ENS", "rdbCostoSistema")
    End Sub

    ' M50172 valued at the system's cost with a material whose substitute (3003, standard cost 4 by
    ' its costing method) was consumed: the substitute is valued by its product id, 5 cost 20.
    <Fact>
    Public Sub RealVsEstimado_CostoDelSistemaValuaElSustituto()
        ResinaYSustitutoConsumidos()
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("M50172_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbCostoSistema"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(2, filas.Count)
        Assert.Equal("3003", filas(1)(3))
        Assert.Equal(20.0, CDbl(filas(1)(12)))
    End Sub

    ' Order 12A plans 25 of the resin (2002, id 2, standard cost 3), and 20 of it went out against the
    ' order at the movement's cost, 3.
    Private Sub ResinaConsumida()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Resina', 1, 3)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, 'ENS', '', 3, '0', 1, 25, 0, 25, 1, 0)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (30, 9, 33, '2026-12-08')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3, CIMPORTEEXTRA4) VALUES (300, 30, 33, 2, 20, 3, '12A->OP', 'S-2', 1, 1)")
    End Sub

    ' Order 12A plans 25 of the resin (2002, id 2, standard cost 3), whose substitute 3003
    ' (sustitucionmulti, standard cost 4) was consumed beside it: 20 of the resin and 5 of the
    ' substitute at the cost of their movements, 3 and 4.
    Private Sub ResinaYSustitutoConsumidos()
        ResinaConsumida()
        Ejecuta("UPDATE admProductos SET CMETODOCOSTEO = 6 WHERE CIDPRODUCTO = 2",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR, CMETODOCOSTEO) VALUES (3, '3003', 'Resina B', 1, 4, 6)",
                "INSERT INTO sustitucionmulti (idprodp, idprodh, idmulti) VALUES (2, 3, 1)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3, CIMPORTEEXTRA4) VALUES (301, 30, 33, 3, 5, 4, '12A->OP', 'S-2', 1, 1)")
    End Sub

    ' Plans 25 of the resin (2002) for order 12A under the process and runs the report on every
    ' order valued by the cost option: no message, and the resin's planned 25 is listed.
    Private Shared Sub ListaLaResinaPlaneada(ByVal proceso As String, ByVal costo As String)
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, '" & proceso & "', '', 3, '0', 0, 25, 0, 25, 1, 0)")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("M50172_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, costo), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("2002|25", String.Join(" ", filas.Select(Function(f) f(3) & "|" & CDbl(f(9)))))
    End Sub

    ' M50174 "Insumos faltantes": what is still to be consumed of each planned material, valued at
    ' standard cost: 25 planned, 20 consumed.
    <Fact>
    Public Sub InsumosFaltantes_ValuaLoQueFaltaPorConsumir()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Resina', 1, 3)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, '1', '', 3, '0', 1, 25, 0, 25, 1, 0)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CFECHA) VALUES (30, 9, 33, '2026-12-08')")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDDOCUMENTODE, CIDPRODUCTO, CUNIDADES, CCOSTOCAPTURADO, CTEXTOEXTRA1, CTEXTOEXTRA2, CIMPORTEEXTRA3, CIMPORTEEXTRA4) VALUES (300, 30, 33, 2, 20, 3, '12A->OP', 'S-2', 1, 1)")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("InsumosFToolStripMenuItem_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(1, filas.Count)
        Assert.Equal("2002", filas(0)(3))
        Assert.Equal(25.0, CDbl(filas(0)(7)))
        Assert.Equal(5.0, CDbl(filas(0)(9)))
        Assert.Equal(15.0, CDbl(filas(0)(13)))
    End Sub

    ' M50174 with a material that has a substitute (sustitucionmulti): its 25 planned are listed.
    <Fact>
    Public Sub InsumosFaltantes_ListaElMaterialConSustituto()
        PreparaEmpresa()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (2, '2002', 'Resina', 1, 3), (3, '3003', 'Resina B', 1, 4)",
                "INSERT INTO sustitucionmulti (idprodp, idprodh, idmulti) VALUES (2, 3, 1)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, '1', '', 3, '0', 1, 25, 0, 25, 1, 0)")
        Dim mensajes As New List(Of String)
        Dim filas = Reporte("InsumosFToolStripMenuItem_Click",
            Sub(forma)
                TodasLasOrdenes(forma)
                CType(Busca(forma, "rdbEstandar"), RadioButton).Checked = True
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("2002|25", String.Join(" ", filas.Select(Function(f) f(3) & "|" & CDbl(f(7)))))
    End Sub

    ' The structure explosion (ClsFuncionesTK.EstructuraProductoRecursiva, which the order's
    ' material list runs) on the table the program's script makes, with a structure as the
    ' structure editor writes it: 100 caps take 2.5 of resin each.
    <Fact>
    Public Sub ExplosionDeEstructura_IncluyeLosComponentesDelProducto()
        PreparaEmpresa()
        Ejecuta("INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad,proceso,n_optimo,peso_u,peso_c,rango,RetirarMP) VALUES ('0', '1', '1001', 1, 0, 'Playera', 1, 2, '1', 1, 1, 'ENS', 1, 0, 0, 0, 0)")
        Ejecuta("INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad,proceso,n_optimo,peso_u,peso_c,rango,RetirarMP) VALUES ('1', '2', '1001', 2, 0, 'Resina', 1, 0, '3', 1, 2.5, 'ENS', 1, 0, 0, 0, 0)")
        Dim funciones = Activator.CreateInstance(Programa.GetType("COMERCIAL.ClsFuncionesTK"))
        Dim mensajes As New List(Of String)
        Dim estructura As DataTable
        Using vigia = Cierra(mensajes)
            estructura = CType(funciones.GetType().GetMethod("EstructuraProductoRecursiva").Invoke(funciones, {1, 100.0}), DataTable)
        End Using
        Assert.Empty(mensajes)
        Assert.Equal(2, estructura.Rows.Count)
        Assert.Equal(2, CInt(estructura.Rows(1)("idprodu01")))
        Assert.Equal(250.0, CDbl(estructura.Rows(1)("cantidad")))
    End Sub

    ' The same explosion of a product whose component has a structure of its own: 100 shirts take
    ' 2 sleeves each, a sleeve 2.5 of cloth, so the cloth of the component's structure is listed too.
    <Fact>
    Public Sub ExplosionDeEstructura_ExplotaLaEstructuraDelComponente()
        ExplotaLaEstructuraDelComponente(Function(funciones) funciones.EstructuraProductoRecursiva(1, 100.0))
    End Sub

    ' The bill of materials (ClsFuncionesTK.EstructuraProducto, which costing and planning run) of
    ' the same product.
    <Fact>
    Public Sub EstructuraDeProducto_ExplotaLaEstructuraDelComponente()
        ExplotaLaEstructuraDelComponente(Function(funciones) funciones.EstructuraProducto(1, 100.0))
    End Sub

    ''' <summary>Runs the explosion given on 100 shirts whose sleeve has a structure of its own: the sleeve's cloth is listed.</summary>
    Private Sub ExplotaLaEstructuraDelComponente(ByVal explosion As Func(Of COMERCIAL.ClsFuncionesTK, DataTable))
        PreparaEmpresa()
        Const Campos As String = "INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad,proceso,n_optimo,peso_u,peso_c,rango,RetirarMP) VALUES "
        Ejecuta(Campos & "('0', '1', '1001', 1, 0, 'Playera', 1, 2, '1', 1, 1, 'ENS', 1, 0, 0, 0, 0)",
                Campos & "('1', '2', '1001', 2, 0, 'Manga', 1, 0, '1', 1, 2, 'ENS', 1, 0, 0, 0, 0)",
                Campos & "('0', '3', '1002', 2, 0, 'Manga', 1, 2, '1', 1, 1, 'ENS', 1, 0, 0, 0, 0)",
                Campos & "('3', '4', '1002', 3, 0, 'Tela', 1, 0, '3', 1, 2.5, 'ENS', 1, 0, 0, 0, 0)")
        Dim mensajes As New List(Of String)
        Dim estructura As DataTable
        Using vigia = Cierra(mensajes)
            estructura = explosion(New COMERCIAL.ClsFuncionesTK())
        End Using
        Assert.Empty(mensajes)
        Assert.Equal(3, estructura.Rows.Count)
        Assert.Equal(3, CInt(estructura.Rows(2)("idprodu01")))
        Assert.Equal(500.0, CDbl(estructura.Rows(2)("cantidad")))
    End Sub

    ' The standard cost of an order's product (ClsFuncionesTK.dCostoEst, which the finished goods
    ' entry shows) on the host system: its resin, 2.5 a piece at a standard cost of 4, costs 10.
    <Fact>
    Public Sub CostoEstandar_CuestaLaMateriaPrimaDeLaOrden()
        PreparaEmpresa()
        Ejecuta(Script("moldesC"),
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR, CMETODOCOSTEO, CTIPOPRODUCTO) VALUES (2, '2002', 'Resina', 1, 4, 7, 1)",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, subgrupo, grupo, CANTIDAD, CANTIDAD_U, RESERVADO, producir, serie, bcierrecos) VALUES ('2', 12, 'A', 'OP', '1', 2, 'ENS', '', 3, '1', 0, 25, 2.5, 0, 25, 1, 0)")
        Dim gastosI, gastosA As Double
        Dim costo = New COMERCIAL.ClsFuncionesTK().dCostoEst(1, "12A->OP", "ENS", gastosI, gastosA, "", "", 0, 1, 0)
        Assert.Equal(10.0, costo)
    End Sub
End Class
