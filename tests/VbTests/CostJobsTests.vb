''' <summary>
''' 001's cost forms and the cost, piecework and process reports, each opened through FrmPrincipal's
''' menu handler, against the SQL Server stand-in (SQLSERVER_INSTANCE). Each test makes its own company
''' database with the program's table scripts, or the columns the job reads where the program ships no
''' script, and enters the data the job reads. Runs under Xvfb.
''' </summary>
Public Class CostJobsTests
    ' The company's quantities and costs take two decimals.
    Public Sub New()
        Decimales(2, 2)
    End Sub

    <Fact>
    Public Sub CatalogoDeIndirectosAlta()
        Empresa("Cj", "tbldetallecostostk", "tblConcepgastostks")
        Dim filas = -1
        Dim mensajes = Menu("M44003_Click_1", "FrmCos05",
            Function(f)
                Escribe(f, "txtCodConcep", "LUZ")
                Escribe(f, "txtNombreConcep", "Energía eléctrica")
                Escribe(f, "cmbConcepto", "Gastos Indirectos")
                Clic(f, "tstAnalizar")
                filas = CType(Busca(f, "dgvConcepto"), DataGridView).RowCount
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(1, filas)
        Assert.Equal(0, CInt(Valor("SELECT tipogasto FROM tblConcepGastosPrinovio WHERE Codconcep='LUZ' AND estado=0")))
    End Sub

    <Fact>
    Public Sub GastoExtraAltaConMonto()
        Empresa("Cj", "tblgextras", "tblmonext")
        Dim mensajes = Menu("M44006_Click", "FrmCos07",
            Function(f)
                Escribe(f, "TxtCodigo", "FLE")
                Escribe(f, "TxtDescrip", "Fletes")
                Escribe(f, "txtMonto", "125.50")
                Clic(f, "tsbGuardar")
                Return True
            End Function)

        Assert.Empty(mensajes)
        Dim id = CInt(Valor("SELECT idgtoext FROM tblgextras WHERE codgtoext='FLE'"))
        Assert.Equal(125.5, CDbl(Valor("SELECT monto FROM tblmonext WHERE idgtoext=" & id)))
    End Sub

    ''' <summary>Product P1 and a second currency with its exchange rate of 1 Dec 2026.</summary>
    Private Sub DatosCostoEstandar(ByVal tipoCambio As Boolean)
        Empresa("Cj", "tblcostosetks", "tblsegcostoetks", "tblconceptostk")
        Ejecuta("INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (1, 'Peso')")
        Ejecuta("INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (2, 'Dólar')")
        If tipoCambio Then Ejecuta("INSERT INTO admTiposCambio (CFECHA, CIDMONEDA, CIMPORTE) VALUES ('2026-12-01', 2, 20)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'P1', 'Playera')")
    End Sub

    ''' <summary>M44002's save: the standard cost typed for P1 on 1 Dec 2026 in the second currency.</summary>
    Private Function GuardaCostoEstandar() As List(Of String)
        Return Menu("M44002_Click_1", "FrmCos02",
            Function(f)
                CType(Busca(f, "dtpFecha"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(f, "cmbmonedas"), ComboBox).SelectedValue = 2
                Escribe(f, "txtCodigoP", "P1")
                Busca(f, "txtCodigoP").Focus()
                Return True
            End Function,
            Function(f)
                Busca(f, "txtCantidad").Focus()
                Return True
            End Function,
            Function(f)
                Escribe(f, "txtCantidad", "200")
                Clic(f, "tstAnalizar")
                Return True
            End Function)
    End Function

    <Fact>
    Public Sub CostoEstandarEnMonedaExtranjera()
        DatosCostoEstandar(True)
        Dim mensajes = GuardaCostoEstandar()

        Assert.Equal({"Transacción exitosa"}, mensajes)
        ' 200 at 20 to the peso is kept as 10, in the current table and in its history.
        Assert.Equal(10.0, CDbl(Valor("SELECT costo FROM tblcostosetks WHERE Cidprodu01=1 AND idmoneda=2")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblsegcostoetks WHERE Cidprodu01=1 AND costo=10")))
    End Sub

    <Fact>
    Public Sub CostoEstandarSinTipoDeCambioNoSeGuarda()
        DatosCostoEstandar(False)
        Dim mensajes = GuardaCostoEstandar()

        Assert.Empty(mensajes)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tblcostosetks")))
    End Sub

    <Fact>
    Public Sub MontoAIndirectoAlta()
        Empresa("Cj", "tblcostosgraltk", "tblcostunidmtks", "procesos")
        Dim filas As DataGridView = Nothing
        Dim mensajes = Menu("M44004_Click_1", "FrmCos03",
            Function(f)
                Escribe(f, "txtCodigoP", "REN")
                Escribe(f, "txtNombreP", "Renta")
                Escribe(f, "txtMonto", "19200")
                ' The units are made on the first opening: Diario, Semanal, Quincenal, Mensual.
                CType(Busca(f, "cmbunidad"), ComboBox).SelectedIndex = 3
                Clic(f, "tstAnalizar")
                ' Guardar again on the row the grid shows selected keeps its unit.
                Clic(f, "tstAnalizar")
                filas = CType(Busca(f, "DgvCostos"), DataGridView)
                Return True
            End Function)
        ' Opened again, the row the grid shows selected shows its unit, and Guardar on it keeps it.
        Dim unidad = ""
        mensajes.AddRange(Menu("M44004_Click_1", "FrmCos03",
            Function(f)
                unidad = Busca(f, "cmbunidad").Text
                Clic(f, "tstAnalizar")
                Return True
            End Function))

        Assert.Empty(mensajes)
        Assert.Equal("Mensual", unidad)
        Assert.Equal(4, CInt(Valor("SELECT idunidad FROM tblcostosgraltk WHERE Codcosto='REN'")))
        Assert.Equal(1, filas.RowCount)
        Assert.Equal("Mensual", Celda(filas, 0, 2).Trim())
        Assert.Equal(19200.0, CDbl(Valor("SELECT Montocosto FROM tblcostosgraltk WHERE Codcosto='REN' AND Tipo='M' AND Estado=0")))
    End Sub

    ''' <summary>A monthly machine cost of 19200 (192 hours), a process with two machines and a cost centre.</summary>
    Private Sub DatosProrrateo()
        Empresa("Cj", "tblcostosgraltk", "tblcostunidmtks", "procesos", "tbldetallecostostk", "grupos", "tblConcepgastostks")
        Ejecuta("INSERT INTO tblcostunidmtks (codi, nombre, cantidadhr) VALUES ('U004', 'Mensual', 192)")
        Ejecuta("INSERT INTO tblcostosgraltk (Codcosto, Nomcosto, Montocosto, Tipo, Estado, idunidad) VALUES ('REN', 'Renta', 19200, 'M', 0, 1)")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Costura', 'CST')")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'COR')")
        Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'CST', 'M1')")
        Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'CST', 'M2')")
        Ejecuta("INSERT INTO tblConcepGastosPrinovio (Codconcep, Nomconcep, tipogasto, estado) VALUES ('IND', 'Indirectos', 0, 0)")
    End Sub

    <Fact>
    Public Sub ProrrateoDeIndirectoPorProceso()
        DatosProrrateo()
        Dim grid As DataGridView = Nothing
        Dim mensajes = Menu("M44005_Click_1", "FrmCos04",
            Function(f)
                CType(Busca(f, "cmbproceso"), ComboBox).SelectedIndex = 0
                Escribe(f, "txtPorcent", "50")
                Clic(f, "tstAnalizar")
                grid = CType(Busca(f, "DgvdetalleCostos"), DataGridView)
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(1, grid.RowCount)
        ' Half of 19200 over the process's two machines, per hour of the 192 a month.
        Assert.Equal(25.0, CDbl(Celda(grid, 0, "Cfactor")))
        Assert.Equal(2.0, CDbl(Valor("SELECT Cantidad FROM tbldetallecostostk WHERE idcosto=1 AND idproceso=1 AND porcentaje=50")))
    End Sub

    <Fact>
    Public Sub ProrrateoNoPasaDelCienPorCiento()
        DatosProrrateo()
        Ejecuta("INSERT INTO tbldetallecostostk (idcosto, idproceso, porcentaje, idconcepto, Cantidad, Factor) VALUES (1, 1, 70, 1, 2, 0)")
        Dim aviso = ""
        Menu("M44005_Click_1", "FrmCos04",
            Function(f)
                CType(Busca(f, "cmbproceso"), ComboBox).SelectedIndex = 1
                Escribe(f, "txtPorcent", "40")
                Clic(f, "tstAnalizar")
                aviso = Busca(f, "txtPorcent").Text
                Return True
            End Function)

        ' 70 + 40 passes 100: nothing is saved and the percentage stays to be corrected.
        Assert.Equal("40", aviso)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tbldetallecostostk")))
    End Sub

    ''' <summary>The rows (texts of columns A to T) of the first sheet of the workbook the Excel stand-in wrote last since the given moment.</summary>
    ' The first 40 rows of the workbook written since desde, each row's first 20 cells joined by |.
    Private Shared Function Renglones(ByVal desde As DateTime) As List(Of String)
        Dim hoja = LibroEscrito(desde)
        Return Enumerable.Range(1, 40).Select(Function(r) String.Join("|", Enumerable.Range(1, 20).Select(Function(c) Convert.ToString(hoja.Cells(r, c).Value)))).ToList()
    End Function

    <Fact>
    Public Sub TiemposImproductivosAExcel()
        Empresa("Cj", "tblCupones", "planea_produccion", "tblActividades", "procesos", "tblConceptos_Improductivos", "tblDepartamentos", "tblcapturaoper", "tbloperarios", "tblcalendario")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, seriedoc) VALUES (12, 'A', 'OP', '0', 1, '')")
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv, COSTACTIV) VALUES ('COS', 'Costura', 2)")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Confección', 'CNF')")
        Ejecuta("INSERT INTO tblDepartamentos (codigo, nombre) VALUES ('MAN', 'Mantenimiento')")
        Ejecuta("INSERT INTO tblConceptos_Improductivos (codigo, nombre, id_depto) VALUES ('FLZ', 'Falta de luz', 1)")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP1', 'Ana')")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Tipo_cupon, Estatus, Id_ConImp, Id_proceso, Min_CI, Cod_barra) VALUES (1, 1, 1, '2', 1, 1, 1, '30', 'CB1')")
        ' A coupon still open (estatus 0) is left out.
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Tipo_cupon, Estatus, Id_ConImp, Id_proceso, Min_CI, Cod_barra) VALUES (2, 1, 1, '2', 0, 1, 1, '15', 'CB2')")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, cupones, fecha) VALUES (1, 1, '2026-12-08')")
        Dim antes = DateTime.Now.AddSeconds(-1)
        Dim filas As New List(Of String)
        Dim mensajes = Menu("M50235_Click", "FrmRptDsj06",
            Function(f)
                CType(Busca(f, "chkOP"), CheckBox).Checked = True
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "folio") & "|" & CDbl(Celda(grid, i, "costo")))
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        ' 30 minutes at 2 a minute.
        Assert.Equal({"12A->OP|60"}, filas)
        Assert.Contains(Renglones(antes), Function(r) r.Contains("Falta de luz") AndAlso r.Contains("CB1"))
    End Sub

    ''' <summary>A user of the program in CompacWAdmin.tbl00001tk; returns its iduser.</summary>
    Private Function Usuario(ByVal nombre As String) As Integer
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            con.Open()
            Try
                Using cmd As New System.Data.SqlClient.SqlCommand(Script("tbl00001tkC"), con)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As System.Data.SqlClient.SqlException
                ' made by an earlier test
            End Try
            Using cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO tbl00001tk (nombre, paterno, clave, acceso) VALUES ('" & nombre & "', 'Ruiz', 'x', 0); SELECT MAX(iduser) FROM tbl00001tk WHERE nombre='" & nombre & "'", con)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>A company with user U&lt;base&gt; and his coupon CB1 of order 12 (activity Costura, process
    ''' Confección, label D); returns his id.</summary>
    Private Function UnCupon() As Integer
        Empresa("Cj", "tblBitacora_Cupones", "tblActividades", "procesos", "tblEtiqueta", "tblcalendario")
        Dim idUsuario = Usuario("U" & Base)
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv) VALUES ('COS', 'Costura')")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Confección', 'CNF')")
        Ejecuta("INSERT INTO tblEtiqueta (tipo, Abrevia, Descrip) VALUES ('1', 'D', 'Destajo')")
        Ejecuta("INSERT INTO tblBitacora_Cupones (id_doc, folio_doc, id, id_usuario, cod_barra, concepto, fecha, id_activ, id_proceso, tipo_cupon) VALUES (1, 12, 1, " & idUsuario & ", 'CB1', 'Captura', '2026-12-08', 1, 1, '1')")
        Return idUsuario
    End Function

    <Fact>
    Public Sub BitacoraDeCuponesPorOrdenAExcel()
        Dim idUsuario = UnCupon()
        Dim nombre = "U" & Base
        Ejecuta("INSERT INTO tblBitacora_Cupones (id_doc, folio_doc, id, id_usuario, cod_barra, concepto, fecha, id_activ, id_proceso, tipo_cupon) VALUES (2, 13, 2, " & idUsuario & ", 'CB2', 'Captura', '2026-12-09', 1, 1, '1')")
        Dim antes = DateTime.Now.AddSeconds(-1)
        Dim filas As New List(Of String)
        Dim mensajes = Menu("M50025_Click", "FrmRptDsj04",
            Function(f)
                CType(Busca(f, "chkOP"), CheckBox).Checked = True
                ' The range loaded runs from the first order to the last; the report asks for the first.
                Escribe(f, "txtFolioFinId", Busca(f, "txtFolioIniId").Text)
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "nombre") & "|" & Celda(grid, i, "ticket") & "|" & Celda(grid, i, "abreviacion"))
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal({nombre & " Ruiz|CB1|D"}, filas)
        Assert.Contains(Renglones(antes), Function(r) r.Contains("CB1") AndAlso r.Contains("Costura"))
    End Sub

    ''' <summary>M50025 on one coupon of order 12, after the steps in pasos: the tickets the report lists.</summary>
    Private Function BitacoraTras(ByVal pasos As Action(Of Form)) As List(Of String)
        UnCupon()
        Dim filas As New List(Of String)
        Menu("M50025_Click", "FrmRptDsj04",
            Function(f)
                pasos(f)
                CType(Busca(f, "chkOP"), CheckBox).Checked = True
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "ticket"))
                Next
                Return True
            End Function)
        Return filas
    End Function

    <Fact>
    Public Sub BitacoraDeCuponesTrasQuitarElFiltroDeSemana()
        Dim filas = BitacoraTras(Sub(f)
                                     CType(Busca(f, "chkSemana"), CheckBox).Checked = True
                                     CType(Busca(f, "chkSemana"), CheckBox).Checked = False
                                 End Sub)

        Assert.Equal({"CB1"}, filas)
    End Sub

    <Fact>
    Public Sub BitacoraDeCuponesTrasUnRangoIncompleto()
        Dim filas = BitacoraTras(Sub(f)
                                     ' A first Aceptar with the end folio left empty is refused; then it is filled in.
                                     CType(Busca(f, "chkOP"), CheckBox).Checked = True
                                     Dim fin = Busca(f, "txtFolioFinId").Text
                                     Escribe(f, "txtFolioFinId", "")
                                     Clic(f, "tsbAceptarMovEnl")
                                     Escribe(f, "txtFolioFinId", fin)
                                 End Sub)

        Assert.Equal({"CB1"}, filas)
    End Sub

    ''' <summary>Order 12A open with a cost line of 5; the product's latest historic cost is 7.25.</summary>
    Private Sub DatosCierre(ByVal cerrada As Integer)
        Empresa("Cj", "planea_produccion", "tblmovcostos")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'P1', 'Playera')")
        Ejecuta("INSERT INTO admCostosHistoricos (CCOSTOH, CFECHACOSTOH, CIDALMACEN, CIDPRODUCTO) VALUES (7.25, '2026-12-05', 0, 1)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos, ent_prod) VALUES (12, 'A', 'OP', '0', 1, 1, '', " & cerrada & ", 10)")
        Ejecuta("INSERT INTO tblmovcostos (ordprod, costo, idprodu01, cantidad, fecha, tipo) VALUES ('12A->OP', 5, 1, 4, '2026-12-07', 'MP')")
    End Sub

    <Fact>
    Public Sub TerminarOrdenSinRecosteo()
        DatosCierre(0)
        Dim hecho = False
        Dim mensajes = Menu("M44008_Click", "frmCos09",
            Function(f)
                Busca(f, "cmbFolioInicio").Text = "12A->OP"
                Busca(f, "cmbFolioFin").Text = "12A->OP"
                CType(Busca(f, "btnTerminar"), Button).PerformClick()
                hecho = True
                Return True
            End Function)

        Assert.True(hecho)
        Assert.Contains(mensajes, Function(m) m.Contains("satisfactoria"))
        Assert.Equal(1.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
        ' Terminating does not recost: the line keeps its cost.
        Assert.Equal(5.0, CDbl(Valor("SELECT costo FROM tblmovcostos WHERE ordprod='12A->OP'")))
    End Sub

    ' M44008: order 12A of series O'N, its folio 12A->OP_O'N in both combos, is terminated as an
    ' order without a series is.
    <Fact>
    Public Sub TerminarOrdenDeSerieConApostrofo()
        DatosCierre(0)
        Ejecuta("UPDATE planea_produccion SET seriedoc = 'O''N'")
        Dim mensajes = Menu("M44008_Click", "frmCos09",
            Function(f)
                Busca(f, "cmbFolioInicio").Text = "12A->OP_O'N"
                Busca(f, "cmbFolioFin").Text = "12A->OP_O'N"
                CType(Busca(f, "btnTerminar"), Button).PerformClick()
                Return True
            End Function)

        Assert.Equal({"El proceso término de forma satisfactoria"}, mensajes)
        Assert.Equal(1.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
    End Sub

    <Fact>
    Public Sub ReabrirOrdenCerrada()
        DatosCierre(1)
        Dim abiertas = -1
        Dim mensajes = Menu("M44008_Click", "frmCos09",
            Function(f)
                CType(Busca(f, "btnActivar"), Button).PerformClick()
                Return True
            End Function,
            Function(f)
                CType(Busca(f, "Button1"), Button).PerformClick()
                abiertas = CType(Busca(f, "cmbFolioInicio"), ComboBox).Items.Count
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(0.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
        ' The reopened order is offered again for closing.
        Assert.Equal(1, abiertas)
    End Sub

    ''' <summary>Two operators: Ana with coupons of 10 and 5 pieces of order 12A, Beto with one of 8; the activity pays 2.50 a piece.</summary>
    Private Sub DatosNomina()
        Empresa("Cj", "tbloperarios", "tblcapturaoper", "tblCupones", "tblActividades", "tblasignacion", "moldes", "procesos", "planea_produccion")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'P1', 'Playera')")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc) VALUES (12, 'A', 'OP', '0', 1, 1, '')")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO) VALUES (2, 'PED', 'Pedido')")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP1', 'Ana')")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP2', 'Beto')")
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv, COSTACTIV) VALUES ('COS', 'Costura', 2.5)")
        Ejecuta("INSERT INTO procesos (nombre, clave) VALUES ('Confección', 'CST')")
        Ejecuta("INSERT INTO moldes (Codigo_M, nombre, proceso) VALUES ('M1', 'Molde', 'CST')")
        Ejecuta("INSERT INTO tblasignacion (idmolde, idactivida, IDPRODU01) VALUES (1, 1, 1)")
        Ejecuta("INSERT INTO tblCupones (id, Id_prod, Id_act, Id_docto, Num_piezas, Tipo_cupon) VALUES (1, 1, 1, 1, 10, '1')")
        Ejecuta("INSERT INTO tblCupones (id, Id_prod, Id_act, Id_docto, Num_piezas, Tipo_cupon) VALUES (2, 1, 1, 1, 5, '1')")
        Ejecuta("INSERT INTO tblCupones (id, Id_prod, Id_act, Id_docto, Num_piezas, Tipo_cupon) VALUES (3, 1, 1, 1, 8, '1')")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, cupones, fecha) VALUES (1, 1, '2026-12-08')")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, cupones, fecha) VALUES (1, 2, '2026-12-09')")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, cupones, fecha) VALUES (2, 3, '2026-12-09')")
    End Sub

    <Fact>
    Public Sub NominaGeneralDeDestajoAExcel()
        DatosNomina()
        Dim antes = DateTime.Now.AddSeconds(-1)
        Dim filas As New List(Of String)
        Dim mensajes = Menu("M50231_Click", "FrmRptDsj01",
            Function(f)
                CType(Busca(f, "chkOperario"), CheckBox).Checked = True
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "codoper") & "|" & CDbl(Celda(grid, i, "unidades")) & "|" & CDbl(Celda(grid, i, "Pago")))
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        ' Pieces times the activity's 2.50, summed per operator.
        Assert.Equal({"OP1|15|37.5", "OP2|8|20"}, filas)
        Dim libro = Renglones(antes)
        Assert.Contains(libro, Function(r) r.Contains("Código del Operario|Nombre del Operario|Unidades"))
        Assert.Contains(libro, Function(r) r.Contains("OP1|Ana|15"))
    End Sub

    ' A process range picked from start to end (here one process) is valid, so the report runs.
    <Fact>
    Public Sub NominaPorRangoDeProcesos()
        DatosNomina()
        Dim filas As New List(Of String)
        Dim mensajes As New List(Of String)
        DesdeMenu("M50231",
            Sub(f)
                CType(Busca(f, "chkProceso"), CheckBox).Checked = True
                EligeConF3(f, "btnProcesoIni", "CST")
                EligeConF3(f, "btnProcesoFin", "CST")
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "codoper") & "|" & CDbl(Celda(grid, i, "unidades")))
                Next
            End Sub, mensajes)

        Assert.Empty(mensajes)
        Assert.Equal({"OP1|15", "OP2|8"}, filas)
    End Sub

    <Fact>
    Public Sub NominaPorOperarioAExcel()
        DatosNomina()
        Dim antes = DateTime.Now.AddSeconds(-1)
        Dim filas As New List(Of String)
        Dim mensajes = Menu("M50232_Click", "FrmRptDsj01",
            Function(f)
                CType(Busca(f, "chkOperario"), CheckBox).Checked = True
                ' Only Ana: the range ends at the first operator.
                Escribe(f, "txtOperarioFinId", Busca(f, "txtOperarioIniId").Text)
                Clic(f, "tsbAceptarMovEnl")
                Dim grid = CType(Busca(f, "DgvReporte"), DataGridView)
                For i = 0 To grid.RowCount - 1
                    filas.Add(Celda(grid, i, "codoper") & "|" & Celda(grid, i, "OP") & "|" & CDbl(Celda(grid, i, "unidades")) & "|" & CDbl(Celda(grid, i, "Pago")))
                Next
                Return True
            End Function)

        Assert.Empty(mensajes)
        ' One line per capture day.
        Assert.Equal({"OP1|12A->OP|10|25", "OP1|12A->OP|5|12.5"}, filas.OrderBy(Function(r) r))
        Assert.Contains(Renglones(antes), Function(r) r.Contains("Costura|OP1|Ana|12A->OP|10"))
    End Sub

    ''' <summary>A cap injected on a mould (its id given) from 2.5 of resin, the resin at a standard cost of 4, on a
    ''' fresh company with the cost tables and the others given: M44001's data, which FrmCos10 and FrmCos06 share.</summary>
    Friend Shared Sub DatosSimulador(ByVal prefijo As String, ByVal molde As Integer, ByVal ParamArray masTablas() As String)
        Empresa(prefijo, {"tblconceptostk", "procesos", "planea_produccion", "tblcostosgraltk", "tbldetallecostostk", "tblcostunidmtks", "moldes", "moldes_maquina", "grupos", "tblturnos", "tblcostosetks", "tblsegcostoetks", "unidad_conversion", "tblConcepgastostks"}.Concat(masTablas).ToArray())
        Ejecuta("UPDATE tblconceptostk SET clave = 'K' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyección', 0)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CDESPLIEGUE) VALUES (1, 'Pieza', 'pz')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CCOSTOESTANDAR) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 0), (2, 'RESINA', 'Resina PP', 1, 1, 4)")
        ' 2.5 of resin (section MP) a cap, as FrmIng01 saved them before it marked the raw material; the
        ' company's next open marks them (tblActualiza).
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, lineas, rh, proceso, comp_mt, cantidad, n_optimo, unidad, peso_u, peso_c, rango, RetirarMP) VALUES ('0', '1', '11', 1, " & molde & ", 1, 0, 'INY', '', 0, 1, 1, 0, 0, 0, 0), ('1', '2', '11', 2, 0, 0, 0, '', '3', 2.5, 0, 1, 0, 0, 0, 0)")
        Llama(NuevaForma("FrmGen001_Empresas"), "verifica_datos")
        ' The resin's standard cost as M44002 keeps it.
        Ejecuta("INSERT INTO tblcostosetks (Cidprodu01, Fechacos, costo, idmoneda) VALUES (2, '2026-12-01', 4, 1)")
    End Sub

    ''' <summary>M44001's steps: the cap's code, 100 to make, Calcular.</summary>
    Friend Shared Function Simula(ByVal despues As Func(Of Form, Boolean)) As Func(Of Form, Boolean)()
        Return {
            Function(f)
                Escribe(f, "txtCodigoP", "TAPA")
                Busca(f, "txtCodigoP").Focus()
                Return True
            End Function,
            Function(f)
                Busca(f, "txtCantidad").Focus()
                Return True
            End Function,
            Function(f)
                Escribe(f, "txtCantidad", "100")
                Clic(f, "TsbCalcular")
                Return despues(f)
            End Function}
    End Function

    ' The simulator's raw-material rows, each as its cells joined by |.
    Private Shared Function FilasMateriaPrima(ByVal f As Form) As IEnumerable(Of String)
        Return CType(Busca(f, "dgvMateriaPrima"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value))))
    End Function

    <Fact>
    Public Sub SimuladorDeCostoPorEstructura()
        DatosSimulador("Cj", 0)
        Dim materias As New List(Of String)
        Dim directo = ""
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", Simula(
            Function(f)
                materias.AddRange(FilasMateriaPrima(f))
                directo = Busca(f, "txtCostoDir").Text
                Return True
            End Function))

        Assert.Empty(mensajes)
        ' 2.5 of resin a cap for 100 caps, at the resin's standard cost of 4; the cap's own row (its process
        ' and mould) is listed too, with no standard cost of its own.
        Assert.Equal({"TAPA|Tapa 38 mm|100.00|pz|0.00|.00", "RESINA|Resina PP|250.00|pz|4.00|1000.00"}, materias)
        Assert.Equal("1,000.00", directo)
    End Sub

    ' M44001 with the resin kept by layers (stock control 9): its cost is its last layer's, 3.50.
    <Fact>
    Public Sub SimuladorCosteaLaMateriaPrimaPorCapas()
        DatosSimulador("Cj", 0)
        Ejecuta("UPDATE admProductos SET CCONTROLEXISTENCIA = 9 WHERE CIDPRODUCTO = 2",
                "INSERT INTO admCapasProducto (CIDCAPA, CIDALMACEN, CIDPRODUCTO, CFECHA, CCOSTO, CEXISTENCIA) VALUES (1, 1, 2, '20261201', 3.5, 100)")
        Dim materias As New List(Of String)
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", Simula(
            Function(f)
                materias.AddRange(FilasMateriaPrima(f))
                Return True
            End Function))

        Assert.Empty(mensajes)
        Assert.Contains("RESINA|Resina PP|250.00|pz|3.50|875.00", materias)
    End Sub

    ' M44001, Exportar after Calcular: the workbook goes on past the direct cost to the indirect
    ' concept's section, its cost of the cap's process.
    <Fact>
    Public Sub SimuladorExportaLosIndirectos()
        Assert.Contains(IndirectoExportado(1, 1), Function(r) r.StartsWith("Inyección|Renta <<1>>|50|"))
    End Sub

    ' 50% of the 19200 monthly rent split to the cap's process over the given elements and with the
    ' given factor (M44005).
    Private Shared Sub RentaDividida(ByVal cantidad As Integer, ByVal factor As Integer)
        Ejecuta("INSERT INTO tblcostunidmtks (codi, nombre, cantidadhr) VALUES ('U004', 'Mensual', 192)",
                "INSERT INTO tblcostosgraltk (Codcosto, Nomcosto, Montocosto, Tipo, Estado, idunidad) VALUES ('REN', 'Renta', 19200, 'M', 0, 1)",
                "INSERT INTO tblConcepGastosPrinovio (Codconcep, Nomconcep, tipogasto, estado) VALUES ('IND', 'Indirectos', 0, 0)",
                "INSERT INTO tbldetallecostostk (idcosto, porcentaje, idproceso, idconcepto, Cantidad, Factor) VALUES (1, 50, 1, 1, " & cantidad & ", " & factor & ")")
    End Sub

    ' The workbook's rows after M44001's Exportar, with the rent split as RentaDividida gives it.
    Private Shared Function IndirectoExportado(ByVal cantidad As Integer, ByVal factor As Integer) As IEnumerable(Of String)
        DatosSimulador("Cj", 0)
        RentaDividida(cantidad, factor)
        Dim antes = DateTime.Now
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", Simula(
            Function(f)
                Clic(f, "tsbExporta")
                Return True
            End Function))
        Assert.Empty(mensajes)
        Return Renglones(antes)
    End Function

    ' M44001's export with the indirect's split given no factor (M44005 without its own factor): its
    ' factor is worked out, 50% of 19200 over 2 elements and 192 hours.
    <Fact>
    Public Sub SimuladorExportaElFactorCalculadoDelIndirecto()
        Assert.Contains(IndirectoExportado(2, 0), Function(r) r.StartsWith("Inyección|Renta <<1>>|25.00||"))
    End Sub

    ' M44001's Calcular with that split on a mould making 25 caps an hour: the split's worked-out factor,
    ' 25 an hour, for the 4 hours of 100 caps adds 100 to the resin's 1000.
    <Fact>
    Public Sub SimuladorCosteaElFactorCalculadoDelIndirecto()
        DatosSimulador("Cj", 1)
        Ejecuta("INSERT INTO moldes (Codigo_M, nombre, proceso) VALUES ('M1', 'Molde', 'INY')",
                "INSERT INTO moldes_maquina (idprodu01, cve_molde, nivel_maq, p_hora) VALUES (1, '1', 1, 25)")
        RentaDividida(2, 0)
        Dim produccion = ""
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", Simula(
            Function(f)
                produccion = Busca(f, "txtCostoProd").Text
                Return True
            End Function))
        Assert.Empty(mensajes)
        Assert.Equal("1,100.00", produccion)
    End Sub

    <Fact>
    Public Sub MontoAIndirectoNoRepiteElCodigo()
        Empresa("Cj", "tblcostosgraltk", "tblcostunidmtks", "procesos")
        Ejecuta("INSERT INTO tblcostunidmtks (codi, nombre, cantidadhr) VALUES ('U004', 'Mensual', 192)")
        Ejecuta("INSERT INTO tblcostosgraltk (Codcosto, Nomcosto, Montocosto, Tipo, Estado, idunidad) VALUES ('REN', 'Renta', 19200, 'M', 0, 1)")
        Dim mensajes = Menu("M44004_Click_1", "FrmCos03",
            Function(f)
                ' Nuevo, then a second cost under the code already in use.
                Clic(f, "tstFormula")
                Escribe(f, "txtCodigoP", "REN")
                Escribe(f, "txtNombreP", "Renta de bodega")
                Escribe(f, "txtMonto", "500")
                Clic(f, "tstAnalizar")
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblcostosgraltk WHERE Codcosto='REN'")))
        Assert.Equal(19200.0, CDbl(Valor("SELECT Montocosto FROM tblcostosgraltk WHERE Codcosto='REN'")))
    End Sub

    <Fact>
    Public Sub HistorialDeCostoEstandarImpreso()
        DatosCostoEstandar(True)
        Ejecuta("INSERT INTO tblsegcostoetks (Cidprodu01, Fechacos, costo, idmoneda) VALUES (1, '2026-11-02', 150, 1)")
        Ejecuta("INSERT INTO tblsegcostoetks (Cidprodu01, Fechacos, costo, idmoneda) VALUES (1, '2026-12-01', 10, 2)")
        Dim filas As New List(Of String)
        Dim impreso = False
        Dim mensajes = Menu("M44002_Click_1", "FrmCos02",
            Function(f)
                Escribe(f, "txtCodigoP", "P1")
                Busca(f, "txtCodigoP").Focus()
                Return True
            End Function,
            Function(f)
                Busca(f, "txtCantidad").Focus()
                Return True
            End Function,
            Function(f)
                ' The print opens the report window modally: the ticks inside it come back here and
                ' read what the window was given.
                If Not impreso Then
                    impreso = True
                    Clic(f, "ToolStripButton1")
                    Return True
                End If
                Dim reporte = Abierta("FrmReportes02")
                If reporte Is Nothing Then Return False
                Dim datos = CType(CType(reporte.GetType().GetField("dtts").GetValue(reporte), IDictionary)("dtsReportes_dttReportes"), DataTable)
                For Each r As DataRow In datos.Rows
                    filas.Add(r("Col1").ToString() & "|" & r("Col4").ToString() & "|" & r("Col5").ToString() & "|" & r("Col6").ToString())
                Next
                reporte.Close()
                Return False
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal({"P1|150|Peso|1.00", "P1|10|Dólar|20"}, filas)
    End Sub

    <Fact>
    Public Sub NominaSinFiltroNoSeEjecuta()
        DatosNomina()
        Dim aviso = ""
        Dim filas = -1
        Dim mensajes = Menu("M50231_Click", "FrmRptDsj01",
            Function(f)
                For Each nombre In {"chkFecha", "chkOperario", "chkActividad", "chkProceso", "chkOP"}
                    CType(Busca(f, nombre), CheckBox).Checked = False
                Next
                Clic(f, "tsbAceptarMovEnl")
                aviso = Busca(f, "LblInfo").Text
                filas = CType(Busca(f, "DgvReporte"), DataGridView).RowCount
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal("Elije por lo menos un filtro para completar la operación", aviso)
        Assert.Equal(0, filas)
    End Sub

    <Fact>
    Public Sub CatalogoDeIndirectosReactiva()
        Empresa("Cj", "tbldetallecostostk", "tblConcepgastostks")
        Ejecuta("INSERT INTO tblConcepGastosPrinovio (Codconcep, Nomconcep, tipogasto, estado) VALUES ('LUZ', 'Energía eléctrica', 0, 1)")
        Dim filas = -1
        Dim mensajes = Menu("M44003_Click_1", "FrmCos05",
            Function(f)
                Clic(f, "tsbActiva")
                Dim activa = CType(Busca(f, "dgvActiva"), DataGridView)
                activa.Item(2, 0).Value = True
                Clic(f, "tsbAceptar")
                filas = CType(Busca(f, "dgvConcepto"), DataGridView).RowCount
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal(0, CInt(Valor("SELECT estado FROM tblConcepGastosPrinovio WHERE Codconcep='LUZ'")))
        ' The concept is back in the catalogue's list.
        Assert.Equal(1, filas)
    End Sub

    ' M44001, five times in one opening: Calcular, Exportar, Hoj. Indirecto (FrmCos06) and its Salir; each time the
    ' simulator answers again, not greyed as while the sheet was open.
    <Fact>
    Public Sub SimuladorVuelveTrasCadaHojaDeIndirectos()
        DatosSimulador("Cj", 0)
        Dim vueltas = 0
        Dim griseado = 0
        Dim enCurso = False
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", Simula(Function(f) True).Concat({
            Function(f As Form)
                Dim hoja = Abierta("FrmCos06")
                If hoja IsNot Nothing Then
                    Clic(hoja, "tstSalir")
                    Return False
                End If
                If Not f.Enabled Then
                    ' Greyed after the sheet: counted, and given back so that the run can close it.
                    griseado += 1
                    f.Enabled = True
                End If
                ' One round at a time: Espera lets the driver tick meanwhile.
                If enCurso Then Return False
                If vueltas = 5 Then Return True
                vueltas += 1
                enCurso = True
                Clic(f, "TsbCalcular")
                Clic(f, "tsbExporta")
                ' The window system gives the simulator the keyboard, as a click on it does.
                DaElTeclado(f)
                Espera(Function() Form.ActiveForm Is f, 5)
                enCurso = False
                Clic(f, "TsbGastos")
                Return False
            End Function}).ToArray())
        Assert.Empty(mensajes)
        Assert.Equal(5, vueltas)
        Assert.Equal(0, griseado)
    End Sub

    ' M44005: Supr on one row of a process deletes that row alone; the same process under another
    ' cost centre keeps its row.
    <Fact>
    Public Sub ProrrateoEliminaSoloElRenglonElegido()
        DatosProrrateo()
        Ejecuta("INSERT INTO tblConcepGastosPrinovio (Codconcep, Nomconcep, tipogasto, estado) VALUES ('ADM', 'Administración', 1, 0)",
                "INSERT INTO tbldetallecostostk (idcosto, idproceso, porcentaje, idconcepto, Cantidad, Factor) VALUES (1, 1, 30, 1, 2, 0)",
                "INSERT INTO tbldetallecostostk (idcosto, idproceso, porcentaje, idconcepto, Cantidad, Factor) VALUES (1, 1, 20, 2, 2, 0)")
        Dim mensajes As New List(Of String)
        DesdeMenu("M44005",
            Sub(f)
                Dim grid = Control(Of DataGridView)(f, "DgvdetalleCostos")
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Cgasto").Value).Trim() = "Indirectos").Cells("Cproceso")
                Llama(f, "DgvdetalleCostos_KeyDown", grid, New KeyEventArgs(Keys.Delete))
            End Sub, mensajes, DialogResult.Yes)

        Assert.Equal({"Desea eliminar el registro seleccionado"}, mensajes)
        Assert.Equal(2, CInt(Valor("SELECT idconcepto FROM tbldetallecostostk")))
    End Sub

    ' M44006: after an expense is loaded, a new code typed in its place leaves nothing to delete; the
    ' loaded expense stays.
    <Fact>
    Public Sub GastoExtraNuevoNoEliminaElAnterior()
        Empresa("Cj", "tblgextras", "tblmonext")
        Ejecuta("INSERT INTO tblgextras (codgtoext, nomgtoext, iunigtoext) VALUES ('FLE', 'Fletes', 0)")
        Dim mensajes As New List(Of String)
        DesdeMenu("M44006",
            Sub(f)
                Escribe(f, "TxtCodigo", "FLE")
                Llama(f, "TxtCodigo_LostFocus", f, EventArgs.Empty)
                Escribe(f, "TxtCodigo", "EMB")
                Llama(f, "TxtCodigo_LostFocus", f, EventArgs.Empty)
                Clic(f, "tsbEliminar")
            End Sub, mensajes, DialogResult.Yes)

        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblgextras WHERE codgtoext='FLE'")))
    End Sub

    ' M44004: the code of the cost the grid shows selected, changed and saved, renames that cost.
    <Fact>
    Public Sub MontoAIndirectoCambiaElCodigo()
        Empresa("Cj", "tblcostosgraltk", "tblcostunidmtks", "procesos")
        Dim mensajes = Menu("M44004_Click_1", "FrmCos03",
            Function(f)
                Escribe(f, "txtCodigoP", "REN")
                Escribe(f, "txtNombreP", "Renta")
                Escribe(f, "txtMonto", "19200")
                CType(Busca(f, "cmbunidad"), ComboBox).SelectedIndex = 3
                Clic(f, "tstAnalizar")
                Escribe(f, "txtCodigoP", "RNT")
                Clic(f, "tstAnalizar")
                Return True
            End Function)

        Assert.Empty(mensajes)
        Assert.Equal("RNT", CStr(Valor("SELECT Codcosto FROM tblcostosgraltk")).Trim())
    End Sub
End Class
