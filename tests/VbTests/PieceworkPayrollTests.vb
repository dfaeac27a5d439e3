''' <summary>
''' 001's daily piecework payroll (M50233, FrmRptDsj03), opened through FrmPrincipal's menu handler
''' against the SQL Server stand-in (SQLSERVER_INSTANCE), on coupons of a production order entered in
''' the test. Runs under Xvfb.
''' </summary>
Public Class PieceworkPayrollTests
    ' The company's quantities take two decimals.
    Public Sub New()
        Decimales(2, 2)
    End Sub

    <Fact>
    Public Sub NominaDiariaPorOperarioYActividadAExcel()
        Empresa("Pn", "tbloperarios", "tblcapturaoper", "tblCupones", "tblActividades", "procesos", "planea_produccion", "transacciodocto", "tblaccesostks")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP1', 'Ana'), ('OP2', 'Beto')")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Confección', 'CST')")
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv) VALUES ('COS', 'Costura')")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, seriedoc) VALUES (12, 'A', 'OP', '0', 1, '')")
        Ejecuta("INSERT INTO transacciodocto (folio, concep, muestra) VALUES (12, 'OP', 0)")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Num_piezas, Min_CI, Id_proceso, Tipo_cupon) VALUES (1, 1, 1, 10, 0, 1, '1'), (2, 1, 1, 5, 0, 1, '1'), (3, 1, 1, 8, 0, 1, '1')")
        ' Ana sews 10 pieces on Monday 7 Dec and 5 on Wednesday, at 2 minutes and 3.00 a piece; Beto 8 on Tuesday.
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, cupones, fechatra, minu_act, cost_act) VALUES (1, 1, '2026-12-07', 2, 3), (1, 2, '2026-12-09', 2, 3), (2, 3, '2026-12-08', 2, 3)")
        Dim antes = DateTime.Now.AddSeconds(-1)
        Dim filas As New List(Of String)
        Dim dias = ""
        Dim mensajes = Menu("Destajo3ToolStripMenuItem_Click", "FrmRptDsj03",
            Function(f)
                CType(Busca(f, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 7)
                ' The end date's limits follow the start date when its calendar closes.
                Llama(f, "iniciFechas")
                CType(Busca(f, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 13)
                Clic(f, "tsbAceptarMovEnl")
                Return True
            End Function,
            Function(f)
                Dim grid = CType(Busca(f, "dgvReporte"), DataGridView)
                If grid.RowCount < 2 Then Return False
                dias = String.Join("|", Enumerable.Range(6, 7).Select(Function(c) grid.Columns(c).HeaderText))
                For i = 0 To grid.RowCount - 1
                    filas.Add(String.Join("|", Enumerable.Range(0, 18).Select(Function(c) Celda(grid, i, c))))
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal("LUNES|MARTES|MIERCOLES|JUEVES|VIERNES|SABADO|DOMINGO", dias)
        ' Tickets, SAM, the minutes earned each day and their total, the pieces, the value per piece
        ' and per minute, and the amount.
        Assert.Equal({"OP1|Ana|COS|Costura|2|2.00|20.00|0.00|10.00|0.00|0.00|0.00|0.00|30.00|15.00|3.00|1.50|45.00",
                      "OP2|Beto|COS|Costura|1|2.00|0.00|16.00|0.00|0.00|0.00|0.00|0.00|16.00|8.00|3.00|1.50|24.00"}, filas)
        Espera(Function() IO.Directory.GetFiles(IO.Path.GetTempPath(), "Libro*.xlsx").Any(Function(a) IO.File.GetLastWriteTime(a) >= antes))
        Dim hoja = LibroEscrito(antes)
        Dim renglones = Enumerable.Range(1, 3).Select(Function(r) String.Join("|", Enumerable.Range(1, 17).Select(Function(c) Convert.ToString(hoja.Cells(r, c).Value)))).ToList()
        Assert.StartsWith("Codigo|Operario|Código|Actividad|Tickets|SAM|LUNES", renglones(0))
        ' The hidden value per piece stays out of the book.
        Assert.Equal("OP1|Ana|COS|Costura|2|2.00|20.00|0.00|10.00|0.00|0.00|0.00|0.00|30.00|15.00|1.50|45.00", renglones(1))
    End Sub
    ' A start date two weeks after the one shown: the end date may then be picked in that week.
    <Fact>
    Public Sub NominaDiariaDeUnaSemanaPosterior()
        Empresa("Pn", "tbloperarios", "procesos", "tblaccesostks")
        Dim inicio = Date.Today.AddDays(14)
        Dim fin As Date
        Dim mensajes = Menu("Destajo3ToolStripMenuItem_Click", "FrmRptDsj03",
            Function(f)
                CType(Busca(f, "dtpFechaI"), DateTimePicker).Value = inicio
                Dim fechaF = CType(Busca(f, "dtpFechaF"), DateTimePicker)
                fechaF.Value = inicio.AddDays(6)
                fin = fechaF.Value.Date
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(inicio.AddDays(6), fin)
    End Sub
    <Fact>
    Public Sub GastosDelSimuladorPorConcepto()
        CostJobsTests.DatosSimulador("Pn", 1, "tblaccesostks")
        ' The cap's mould makes 25 an hour.
        Ejecuta("INSERT INTO moldes (Codigo_M, nombre, proceso) VALUES ('M1', 'Molde', 'INY')")
        Ejecuta("INSERT INTO moldes_maquina (idprodu01, cve_molde, nivel_maq, p_hora) VALUES (1, '1', 1, 25)")
        ' A monthly rent of 19200 (192 hours) of the indirect concept LUZ, half of it (50 of a factor of 100) on injection.
        Ejecuta("INSERT INTO tblConcepGastosPrinovio (Codconcep, Nomconcep, tipogasto, estado) VALUES ('LUZ', 'Energía', 0, 0), ('ADM', 'Administración', 1, 0)")
        Ejecuta("INSERT INTO tblcostunidmtks (codi, nombre, cantidadhr) VALUES ('U004', 'Mensual', 192)")
        Ejecuta("INSERT INTO tblcostosgraltk (Codcosto, Nomcosto, Montocosto, Tipo, Estado, idunidad) VALUES ('REN', 'Renta', 19200, 'M', 0, 1)")
        Ejecuta("INSERT INTO tbldetallecostostk (idcosto, porcentaje, idproceso, idconcepto, Cantidad, Factor) VALUES (1, 0, 1, 1, 50, 100)")
        Dim abierto = False
        Dim grupos As New List(Of String)
        Dim filas As New List(Of String)
        Dim plegados As New List(Of Boolean)
        Dim pasos = CostJobsTests.Simula(Function(f) True).ToList()
        pasos.Add(
            Function(f)
                ' Gastos opens FrmCos06 modally: the ticks inside it come back here and read it.
                If Not abierto Then
                    abierto = True
                    Clic(f, "TsbGastos")
                    Return True
                End If
                Dim gastos = Abierta("FrmCos06")
                If gastos Is Nothing Then Return False
                For Each grupo In Todos(Of GroupBox)(gastos).Where(Function(g) g.Visible)
                    grupos.Add(grupo.Name & ":" & Todos(Of Label)(grupo).First(Function(l) l.Name.StartsWith("lbl")).Text)
                    Dim grid = Todos(Of DataGridView)(grupo).First()
                    For i = 0 To grid.RowCount - 1
                        filas.Add(String.Join("|", Enumerable.Range(0, 5).Select(Function(c) Celda(grid, i, c))))
                    Next
                Next
                ' Each expander folds its own group: the administrative one first, then the first indirect one.
                For Each nombre In {"Pic11", "pic1"}
                    Dim grupo = Busca(gastos, nombre).Parent.Parent
                    Dim alto = grupo.Height
                    Llama(gastos, "pic1_Click", Busca(gastos, nombre), EventArgs.Empty)
                    plegados.Add(grupo.Height < alto)
                Next
                gastos.Close()
                Return False
            End Function)
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", pasos.ToArray())

        Assert.Empty(mensajes)
        Assert.Equal({"grbadm01:ADM --> Administración", "grbInd01:LUZ --> Energía"}, grupos)
        Assert.Equal({True, True}, plegados)
        ' 0.5 an hour (19200 / 100 * 50 / 100 over 192 hours) for the 4 hours that 100 take at 25 an hour.
        Assert.Equal({"REN|INY <<Inyección>>|0.50|4.00|2.00"}, filas)
    End Sub
End Class
