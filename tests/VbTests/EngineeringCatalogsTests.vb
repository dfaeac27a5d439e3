Imports System.Reflection

''' <summary>
''' The engineering catalogues of 001 that the menu opens and no other test class covers: cycles
''' (FrmIng05), substitute raw material with its query (FrmIng06, FrmIng07), label ranges (FrmIng21),
''' piecework coupons (FrmIng22), characteristics (FrmIng16) and structure formulas (FrmIng23), each opened as the program opens it, on a company database of
''' the SQL Server stand-in (Prueba). Runs under Xvfb.
''' </summary>
Public Class EngineeringCatalogsTests

    ' The cap TAPA of operation OP1 (process INY, 3060, 4 cavities) with its structure, the work centres
    ' given (clave, nombre, estado) and their relations with it (the moldes_maquina rows given).
    Friend Shared Sub TapaConRelaciones(ByVal maquinas As String, ByVal relaciones As String)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1)",
                "INSERT INTO procesos (clave, nombre, V_inef) VALUES ('INY', 'Inyección', 3060)",
                "INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 4, 0, 1)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, proceso, cantidad, n_optimo) VALUES ('0', '1', '11', 1, 1, 'INY', 1, 2)",
                "INSERT INTO maquinas (clave, nombre, estado) VALUES " & maquinas,
                "INSERT INTO moldes_maquina (idprodu01, cve_molde, cve_maq, nivel_maq, ciclo, p_hora, l_ensamble, ftrabajo, pzas_fabri, activa) VALUES " & relaciones)
    End Sub

    ' FrmIng05's Consultar (f) opens FrmIng09; each tick, once FrmIng09 shows with its list loaded, paso runs on
    ' it until it returns True. Message boxes are answered with respuesta and their texts kept in mensajes.
    Friend Shared Sub EnLaConsulta(ByVal f As Form, ByVal paso As Func(Of Form, Boolean), ByVal mensajes As List(Of String), Optional ByVal respuesta As DialogResult = DialogResult.None)
        Conduce(Sub() Pulsa(f, "tstConsultar"),
                Function()
                    Dim consulta = Abierta("FrmIng09")
                    Return consulta IsNot Nothing AndAlso Not Cargando(consulta) AndAlso paso(consulta)
                End Function, Function() CierraMensajes(mensajes, respuesta))
    End Sub

    ' The user leaves the box (a lookup runs on its LostFocus).
    Private Shared Sub Sale(ByVal caja As Control)
        GetType(Control).GetMethod("OnLostFocus", Privado).Invoke(caja, {EventArgs.Empty})
    End Sub

    ' The order 15A (ident 5) of 100 caps, released (state 22), as the F3 lists of orders find it.
    Private Shared Sub OrdenLiberada()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1)",
                "INSERT INTO planea_produccion (ident, orden, folio, tipodoc, seriedoc, padre, codigo, seccion, idprodu01, CANTIDAD, producir, Cnombrep01, cancel_vir, bcierrecos) VALUES (5, 15, 'A', 'OP', '', '0', '1', 1, 1, 100, 0, 'Tapa 38 mm', 0, 0)",
                "INSERT INTO seguimiento (ESTADO, cfolio, serie) VALUES (22, 15, '')",
                "INSERT INTO tblconceptostk (Ident, ctipodoc, Descrip) VALUES (22, 1, 'Liberada')")
    End Sub

    ' The user picks the order in the F3 list the button opens (the first search under Mono shows
    ' its rows blank and is left with Esc).
    Private Shared Sub EligeOrden(ByVal f As Form)
        Using reloj As Timer = EligeEnBusqueda(Nothing)
            Busca(Of Button)(f, "btnFolio").PerformClick()
        End Using
        Using reloj As Timer = EligeEnBusqueda("15A->OP")
            Busca(Of Button)(f, "btnFolio").PerformClick()
        End Using
    End Sub

    ' M42002 "Ciclos de producción" (FrmIng05): two work centres get the cap's operation by cycle
    ' time, each with its pieces per hour; the faster one ranks first; the same centre again is refused.
    <Fact>
    Public Sub CiclosGuardaPiezasPorHoraYOrdenaLosCentros()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "grupos")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1)",
                "INSERT INTO procesos (clave, nombre, V_inef) VALUES ('INY', 'Inyección', 3060)",
                "INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 4, 0, 1)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, proceso, cantidad, n_optimo) VALUES ('0', '1', '11', 1, 1, 'INY', 1, 1)",
                "INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora', 0), ('M2', 'Inyectora 2', 0)",
                "INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'INY', 'M1'), (1, 'INY', 'M2')")
        Dim mensajes As New List(Of String)
        Dim piezas As New List(Of String)
        Dim repetido As String = Nothing
        DesdeMenu("M42002", Sub(f)
                                For Each centro In {"M1", "M2", "M1"}
                                    For Each caja In {"txtCProducto", "txtCMolde", "txtCMaquina"}
                                        Escribe(f, caja, If(caja = "txtCProducto", "TAPA", If(caja = "txtCMolde", "OP1", centro)))
                                        Sale(Busca(f, caja))
                                    Next
                                    Escribe(f, "txtCiclo", If(centro = "M1", "12", "10"))
                                    piezas.Add(Busca(f, "txtPxH").Text)
                                    Pulsa(f, "tstGuardar")
                                Next
                                repetido = Busca(f, "lblMensajes").Text
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        ' 3060 / cycle seconds * 4 cavities
        Assert.Equal({"1020", "1224", "1020"}, piezas)
        Assert.Contains("ya existe", repetido)
        Dim filas = Consulta("SELECT cve_maq, nivel_maq, ciclo, p_hora, ftrabajo FROM moldes_maquina ORDER BY cve_maq").Rows
        Assert.Equal(2, filas.Count)
        Assert.Equal({"M1", "2", "12", "1020", "1"}, filas(0).ItemArray.Select(Function(v) Convert.ToString(v).Trim()).ToArray())
        Assert.Equal(1, CInt(filas(1)("nivel_maq")))
    End Sub

    ' FrmIng09 (FrmIng05's "Consultar"): the relation, shown ticked as active, given leave goes from
    ' the list; "ver desactivados" shows it, and activated again it is back among the active ones.
    <Fact>
    Public Sub RelacionDadaDeBajaSeVeEntreLasDesactivadasYSeActiva()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas")
        TapaConRelaciones("('M1', 'Inyectora', 0)", "(1, '1', 'M1', 1, 12, 1020, 0, 1, 0, 1)")
        Dim mensajes As New List(Of String)
        Dim vistas As New List(Of Integer)
        Dim activa As Object = Nothing
        Dim marcada As Object = Nothing
        Dim enCurso = False
        DesdeMenu("M42002", Sub(f)
                                EnLaConsulta(f, Function(consulta)
                                            ' The user waits for the relation listed and the toolbar unlocked, and goes
                                            ' through the steps once: the clicks let the screen work, and meanwhile the
                                            ' next tick must not start them over on a half-done list.
                                            If enCurso Then Return False
                                            Dim grid = Busca(Of DataGridView)(consulta, "dgvMolMaq")
                                            If grid.CurrentRow Is Nothing OrElse Not Busca(Of ToolStrip)(consulta, "tstMenu").Enabled Then Return False
                                            enCurso = True
                                            marcada = grid.CurrentRow.Cells("activo").FormattedValue
                                            Pulsa(consulta, "tstBaja")
                                            vistas.Add(grid.RowCount)
                                            activa = Valor("SELECT activa FROM moldes_maquina")
                                            Busca(Of CheckBox)(consulta, "chkVerDesactivados").Checked = True
                                            vistas.Add(grid.RowCount)
                                            Pulsa(consulta, "tstActivar")
                                            Busca(Of CheckBox)(consulta, "chkVerDesactivados").Checked = False
                                            vistas.Add(grid.RowCount)
                                            Return True
                                        End Function, mensajes)
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(True, marcada)
        Assert.False(CBool(activa))
        Assert.Equal({0, 1, 1}, vistas)
        Assert.True(CBool(Valor("SELECT activa FROM moldes_maquina")))
    End Sub

    ' FrmIng09's Recalcular: the relation whose pieces per hour no longer fit its cycle puts its product
    ' and mould through the re-levelling, where the centre that makes the most pieces an hour is level 1.
    <Fact>
    Public Sub RecalcularReordenaLosNivelesDeLosCentros()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas")
        TapaConRelaciones("('M1', 'Inyectora', 0), ('M2', 'Inyectora 2', 0)", "(1, '1', 'M1', 99, 12, 1020, 0, 1, 0, 1), (1, '1', 'M2', 99, 10, 0, 0, 1, 0, 1)")
        Dim mensajes As New List(Of String)
        Dim pulsado = False, terminado = False
        DesdeMenu("M42002", Sub(f)
                                EnLaConsulta(f, Function(consulta)
                                            If pulsado Then
                                                terminado = Busca(consulta, "lblMensajes").Text.Contains("Puede continuar")
                                                Return terminado
                                            End If
                                            If Busca(Of DataGridView)(consulta, "dgvMolMaq").CurrentRow Is Nothing Then Return False
                                            pulsado = True
                                            Pulsa(consulta, "tstRecalcular")
                                            Return False
                                        End Function, mensajes)
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.True(terminado, "Recalcular did not end with Puede continuar")
        Assert.Equal({"M1 1", "M2 2"}, Consulta("SELECT cve_maq, nivel_maq FROM moldes_maquina ORDER BY cve_maq").Rows.Cast(Of DataRow)().Select(Function(r) Trim(r(0)) & " " & CStr(r(1))).ToArray())
    End Sub

    ' FrmIng09 (FrmIng05's "Consultar"): a relation whose product and mould have an order planned
    ' ahead is kept, with the order named; once the order is cancelled, the relation is deleted.
    <Fact>
    Public Sub RelacionConOrdenPlaneadaSeQuedaYSinEllaSeElimina()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "planea_produccion", "tblconceptostk")
        TapaConRelaciones("('M1', 'Inyectora', 0), ('M2', 'Inyectora 2', 0)", "(1, '1', 'M1', 1, 12, 1020, 0, 1, 0, 1), (1, '1', 'M2', 2, 10, 1224, 0, 1, 0, 1)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, producto, idprodu01, maquina, seccion, finicial, ffinal, cancel_vir) VALUES (15, 'A', '11', 1, 'M1', 1, '" & Today.AddDays(2).ToString("yyyyMMdd") & "', '" & Today.AddDays(3).ToString("yyyyMMdd") & "', 0)")
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        Dim quedan As New List(Of Integer)
        Dim borrada As String = Nothing
        Dim paso = 0
        ' The program writes the day into its SQL as the company's Mexican settings print it.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        DesdeMenu("M42002", Sub(f)
                                EnLaConsulta(f, Function(consulta)
                                            ' A step posted while a message box is up waits for the one under way.
                                            If paso > 0 Then Return paso > 1
                                            paso = 1
                                            Dim grid = Busca(Of DataGridView)(consulta, "dgvMolMaq")
                                            Pulsa(consulta, "tstEliminar")
                                            aviso = Busca(consulta, "lblMensajes").Text
                                            quedan.Add(CInt(Valor("SELECT COUNT(*) FROM moldes_maquina")))
                                            Ejecuta("UPDATE planea_produccion SET cancel_vir = 1")
                                            borrada = Trim(CStr(grid.CurrentRow.Cells("cve_maq").Value))
                                            Pulsa(consulta, "tstEliminar")
                                            quedan.Add(grid.RowCount)
                                            paso = 2
                                            Return True
                                        End Function, mensajes, DialogResult.Yes)
                            End Sub, mensajes, DialogResult.Yes)
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Assert.Equal({"¿Desea eliminar este registro?", "¿Desea eliminar este registro?"}, mensajes)
        Assert.Contains("Está programada la Orden: 15A", aviso)
        Assert.Equal({2, 1}, quedan)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM moldes_maquina WHERE cve_maq = '" & borrada & "'")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM moldes_maquina")))
    End Sub

    ' FrmIng09: a relation whose order is planned ahead with no end day yet is kept, with the order named.
    <Fact>
    Public Sub RelacionConOrdenSinFechaFinalSeQueda()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "planea_produccion", "tblconceptostk")
        TapaConRelaciones("('M1', 'Inyectora', 0)", "(1, '1', 'M1', 1, 12, 1020, 0, 1, 0, 1)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, producto, idprodu01, maquina, seccion, finicial, cancel_vir) VALUES (15, 'A', '11', 1, 'M1', 1, '" & Today.AddDays(2).ToString("yyyyMMdd") & "', 0)")
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        DesdeMenu("M42002", Sub(f)
                                EnLaConsulta(f, Function(consulta)
                                            If aviso IsNot Nothing Then Return True
                                            aviso = ""
                                            Pulsa(consulta, "tstEliminar")
                                            aviso = Busca(consulta, "lblMensajes").Text
                                            Return True
                                        End Function, mensajes, DialogResult.Yes)
                            End Sub, mensajes, DialogResult.Yes)
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        Assert.Equal({"¿Desea eliminar este registro?"}, mensajes)
        Assert.Contains("Está programada la Orden: 15A", aviso)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM moldes_maquina")))
    End Sub

    ' The cap TAPA whose structure takes the resin RESINA, and the resin RESINA2.
    Private Shared Sub Sustitutos()
        Empresa("Ing", "estruc_producto", "cat_sustitutos")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1), (2, 'RESINA', 'Resina PP', 1, 1), (3, 'RESINA2', 'Resina PE', 1, 1)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo, comp_mt) VALUES ('0', '1', '1', 1, 1, 1, '0'), ('1', '2', '1', 2, 2.5, 1, '3')")
    End Sub

    ' M21006 "Materia prima sustituta" (FrmIng06): the cap's resin gets its substitute, once; the
    ' query (FrmIng07, from the form's Consultar) shows it and deletes it.
    <Fact>
    Public Sub MateriaPrimaSustitutaSeGuardaUnaVezYSeElimina()
        Sustitutos()
        Dim mensajes As New List(Of String)
        DesdeMenu("M21006", Sub(f)
                                For vez = 1 To 2
                                    For Each caja In {"txtCMPrima", "txtCSustituto", "txtCProducto"}
                                        Escribe(f, caja, If(caja = "txtCMPrima", "RESINA", If(caja = "txtCSustituto", "RESINA2", "TAPA")))
                                        Sale(Busca(f, caja))
                                    Next
                                    Pulsa(f, "tstGuardar")
                                Next
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"1", "2", "3"}, Consulta("SELECT cidprodu01, cidprodu02, cidprodu03 FROM cat_sustitutos").Rows.Cast(Of DataRow).Single().ItemArray.Take(3).Select(Function(v) CStr(v)).ToArray())

        Dim lista = NuevaForma("FrmIng07")
        Dim sustituto As String = Nothing
        Muestra(lista, Sub()
                              sustituto = Busca(lista, "txtSustituto").Text
                              Pulsa(lista, "tstEliminar")
                          End Sub, mensajes, DialogResult.Yes)
        Assert.Equal("Resina PE", sustituto)
        Assert.Equal(0, Consulta("SELECT cidprodu01 FROM cat_sustitutos").Rows.Count)
    End Sub

    ' FrmIng06: the substitute chosen before the raw material is the one saved.
    <Fact>
    Public Sub SustitutoElegidoAntesDeLaMateriaPrimaEsElQueSeGuarda()
        Sustitutos()
        Dim mensajes As New List(Of String)
        DesdeMenu("M21006", Sub(f)
                                For Each caja In {"txtCSustituto", "txtCMPrima", "txtCProducto"}
                                    Escribe(f, caja, If(caja = "txtCMPrima", "RESINA", If(caja = "txtCSustituto", "RESINA2", "TAPA")))
                                    Sale(Busca(f, caja))
                                Next
                                Pulsa(f, "tstGuardar")
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("3", CStr(Valor("SELECT cidprodu03 FROM cat_sustitutos")))
    End Sub

    ' M42005 "Marbetes" (FrmIng21): labels 101-150 are assigned to the order picked; more labels
    ' than the order has pending are refused.
    <Fact>
    Public Sub MarbetesAsignaElRangoALaOrdenHastaLosPendientes()
        Empresa("Ing", "planea_produccion", "seguimiento", "tblconceptostk", "tblMarbetes")
        OrdenLiberada()
        Dim mensajes As New List(Of String)
        Dim pendientes As String = Nothing, exceso As String = Nothing
        DesdeMenu("M42005", Sub(f)
                                EligeOrden(f)
                                pendientes = Busca(f, "txtPendientes").Text
                                Escribe(f, "TxtMarbeteInicio", "101")
                                Escribe(f, "TxtMarbeteFin", "150")
                                Pulsa(f, "tsbGuardar")
                                Escribe(f, "TxtMarbeteInicio", "151")
                                Escribe(f, "TxtMarbeteFin", "251")
                                Pulsa(f, "tsbGuardar")
                                exceso = Busca(f, "LblInfo").Text
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("100", pendientes)
        Assert.Contains("pendientes", exceso)
        Dim fila = Consulta("SELECT Id_docto, Id_prod, marb_ini, marb_fin, marb_total FROM tblMarbetes").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"5", "1", "101", "150", "50"}, fila.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    ' FrmIng21: a saved range counts at once against the pending labels; picked in the grid and
    ' deleted, its labels are pending again and the next range is stored as a new one.
    <Fact>
    Public Sub MarbetesBorradoElRangoElSiguienteSeGuarda()
        Empresa("Ing", "planea_produccion", "seguimiento", "tblconceptostk", "tblMarbetes")
        OrdenLiberada()
        Dim mensajes As New List(Of String)
        Dim exceso As String = Nothing
        DesdeMenu("M42005", Sub(f)
                                EligeOrden(f)
                                Escribe(f, "TxtMarbeteInicio", "101")
                                Escribe(f, "TxtMarbeteFin", "150")
                                Pulsa(f, "tsbGuardar")
                                Escribe(f, "TxtMarbeteInicio", "151")
                                Escribe(f, "TxtMarbeteFin", "210")
                                Pulsa(f, "tsbGuardar")
                                exceso = Busca(f, "LblInfo").Text
                                Dim grid = Busca(Of DataGridView)(f, "DgvPedidos")
                                PlanningHandlersTests.ClicEnFila(grid, 0)
                                Pulsa(f, "tsbEliminar")
                                Escribe(f, "TxtMarbeteInicio", "101")
                                Escribe(f, "TxtMarbeteFin", "200")
                                Pulsa(f, "tsbGuardar")
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Deseas eliminar el registro seleccionado"}, mensajes)
        Assert.Contains("pendientes", exceso)
        Dim fila = Consulta("SELECT marb_ini, marb_fin, marb_total FROM tblMarbetes").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"101", "200", "100"}, fila.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    ' The coupon tables, the cap's two activities and the user (in the host's users table) whose
    ' password the coupons ask for.
    Private Shared Sub Destajos()
        Empresa("Ing", "planea_produccion", "seguimiento", "tblconceptostk", "tblCupones", "tblBitacora_Cupones", "tblActividades", "tblasignacion", "procesos", "tblEtiqueta", "tblconfiguraciontk")
        OrdenLiberada()
        Ejecuta("INSERT INTO tblEtiqueta (tipo, Abrevia, Id, Descrip) VALUES ('1', 'P', 1, 'Productivo')",
                "INSERT INTO tblconfiguraciontk (ident, valor, Validar, ctipodoc) VALUES (1, 5000, 1, 662)",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección'), ('EMP', 'Empaque')",
                "INSERT INTO tblActividades (codactiv, nomactiv, IDPROCE) VALUES ('A1', 'Inyectar', '1'), ('A2', 'Empacar', '2')",
                "INSERT INTO tblasignacion (idactivida, secuencia, IDPRODU01) VALUES (1, 1, 1), (2, 2, 1)")
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As SqlClient.SqlException
            ' made by an earlier test of the run
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, clave) VALUES ('Ana', 'x7')")
        Principal().Usuario = CInt(ConsultaEn("CompacWAdmin", "SELECT MAX(iduser) FROM tbl00001tk").Rows(0)(0))
    End Sub

    ' M42006 "Cupones" (FrmIng22): 100 caps in bundles of 30 give four bundles (the last of 10), one
    ' productive coupon per bundle and activity, numbered from the configured first barcode, each logged.
    <Fact>
    Public Sub CuponesProductivosUnoPorBultoYActividad()
        Destajos()
        Dim mensajes As New List(Of String)
        Dim bultos As String = Nothing, renglones As Integer
        DesdeMenu("M42006", Sub(f)
                                EligeOrden(f)
                                Dim piezas = Busca(f, "TxtPzaxBulto")
                                piezas.Text = "30"
                                GetType(Control).GetMethod("OnKeyUp", Privado).Invoke(piezas, {New KeyEventArgs(Keys.D0)})
                                bultos = Busca(f, "txtTotalBultos").Text
                                Escribe(f, "txtPwd", "x7")
                                Pulsa(f, "tsbGuardar")
                                renglones = Busca(Of DataGridView)(f, "DgvCupones").RowCount
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("4", bultos)
        Assert.Equal(8, renglones)
        Dim cupones = Consulta("SELECT Num_bulto, Id_act, Num_piezas, Cod_barra FROM tblCupones WHERE Id_docto = 5 AND Tipo_cupon = '1' ORDER BY Cod_barra").Rows
        Assert.Equal(8, cupones.Count)
        Assert.Equal({"1", "1", "30", "5000"}, cupones(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"4", "2", "10", "5007"}, cupones(7).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal(8, CInt(Valor("SELECT COUNT(*) FROM tblBitacora_Cupones WHERE folio_doc = '15A->OP'")))
    End Sub

    ' FrmIng22: without the user's password nothing is saved, and an order that has its coupons gets
    ' no second set.
    <Fact>
    Public Sub CuponesPidenLaContrasenaYNoSeRepiten()
        Destajos()
        Ejecuta("INSERT INTO tblCupones (Id_docto, Id_prod, Id_act, Num_bulto, Num_piezas, total_bult, Cod_barra, Estatus, Tipo_cupon, impreso, Id_proceso) VALUES (5, 1, 1, 1, 100, 1, '4000', 1, '1', 0, 1)")
        Dim textos As New List(Of String)
        DesdeMenu("M42006", Sub(f)
                                EligeOrden(f)
                                Escribe(f, "txtPwd", "otra")
                                Pulsa(f, "tsbGuardar")
                                textos.Add(Busca(f, "LblInfo").Text)
                                Escribe(f, "txtPwd", "x7")
                                Pulsa(f, "tsbGuardar")
                                textos.Add(Busca(f, "LblInfo").Text)
                            End Sub)
        Assert.Contains("contraseña", textos(0))
        Assert.Contains("ya esta registrada", textos(1))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblCupones")))
    End Sub
    ' FrmIng22: a coupon picked by two cells of its row is cancelled once and reported cancelled.
    <Fact>
    Public Sub CuponElegidoPorDosCeldasSeCancelaUnaVez()
        Destajos()
        Ejecuta(Script("tblcapturaoperC"),
                "INSERT INTO tblCupones (Id_docto, Id_prod, Id_act, Num_bulto, Num_piezas, total_bult, Total_prod, Cod_barra, Estatus, Tipo_cupon, impreso, Id_ConImp, Min_CI, Id_proceso) VALUES (5, 1, 1, 1, 100, 1, 100, '4000', 1, '1', 0, 0, 0, 1)")
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        DesdeMenu("M42006", Sub(f)
                                EligeOrden(f)
                                Dim grid = Busca(Of DataGridView)(f, "DgvCupones")
                                grid.ClearSelection()
                                grid("cod_barra", 0).Selected = True
                                grid("num_piezas", 0).Selected = True
                                Escribe(f, "txtPwd", "x7")
                                Pulsa(f, "btnCancelarPartida")
                                aviso = Busca(f, "LblInfo").Text
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Deseas cancelar los cupones seleccionados"}, mensajes)
        Assert.Equal("Cupones cancelados correctamente", aviso)
        Assert.Equal(0, CInt(Valor("SELECT Estatus FROM tblCupones")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblBitacora_Cupones")))
    End Sub
    ' M80002 "Catálogo de Caracteristicas" (FrmIng16): a new characteristic is saved with the value
    ' typed in its grid; typed again, it is loaded and deleted with its values.
    <Fact>
    Public Sub CaracteristicaSeGuardaConSusValoresYSeElimina()
        Empresa("Ing", "tkscaracteristicas", "tksvalorcaracteristicas", "prinovioCaract_valor")
        Dim mensajes As New List(Of String)
        Dim guardada As DataTable = Nothing
        Dim cargados As Integer
        DesdeMenu("M80002", Sub(f)
                                Pulsa(f, "tsbNuevo")
                                Escribe(f, "TxtCodigo", "COL")
                                Escribe(f, "txtDescrip", "Color")
                                Sale(Busca(f, "txtDescrip"))
                                Dim grid = Busca(Of DataGridView)(f, "DgvComponente")
                                grid(0, 0).Value = "R"
                                grid(1, 0).Value = "Rojo"
                                Pulsa(f, "tsbGuardar")
                                guardada = Consulta("SELECT c.Codigo, c.Descrip, v.Descripcor, v.Descriplar FROM tksvalorcaracteristicas v JOIN tkscaracteristicas c ON c.Idcaract = v.Idcaract")
                                Pulsa(f, "tsbNuevo")
                                Escribe(f, "TxtCodigo", "COL")
                                Sale(Busca(f, "TxtCodigo"))
                                cargados = grid.RowCount
                                Pulsa(f, "ToolStripButton7")
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Desea eliminar la característica con todo y sus valores"}, mensajes)
        Assert.Equal({"COL", "Color", "R", "Rojo"}, guardada.Rows.Cast(Of DataRow).Single().ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' the value and the blank line for the next one
        Assert.Equal(2, cargados)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tkscaracteristicas")) + CInt(Valor("SELECT COUNT(*) FROM tksvalorcaracteristicas")))
    End Sub
    ' M21017 "Fórmulas para la estructura" (FrmIng23): a formula over two named values is saved and
    ' evaluated; a value changed after the save is updated in place and the formula follows it.
    <Fact>
    Public Sub FormulaSeGuardaYSeEvaluaConSusValores()
        Empresa("Ing", "tblNombreFormula", "tblValorFormulas", "tblFormulas", "estruc_producto")
        Dim mensajes As New List(Of String)
        Dim resultados As New List(Of String)
        DesdeMenu("M21017", Sub(f)
                                Escribe(f, "TxtCodigo", "CAJA")
                                Dim valores = Busca(Of DataGridView)(f, "dgvValores")
                                valores(0, 0).Value = "A"
                                valores(1, 0).Value = "2"
                                valores.Rows.Add("B", "3", "0")
                                Dim formulas = Busca(Of DataGridView)(f, "DgvFormulas")
                                formulas(0, 0).Value = "[A]*[B]+1"
                                Pulsa(f, "tsbGuardar")
                                formulas.CurrentCell = formulas(0, 0)
                                Clic(f, "Button1")
                                resultados.Add(Busca(f, "txtResult").Text)
                                valores(1, 0).Value = "4"
                                Pulsa(f, "tsbGuardar")
                                Clic(f, "Button1")
                                resultados.Add(Busca(f, "txtResult").Text)
                            End Sub, mensajes)
        Assert.Equal({"La transacción se realizó de forma correcta", "La transacción se realizó de forma correcta"}, mensajes)
        Assert.Equal({"7", "13"}, resultados)
        Assert.Equal("[A]*[B]+1", CStr(Valor("SELECT f.formula FROM tblFormulas f JOIN tblNombreFormula n ON n.idnomform = f.idnomform WHERE n.nombre = 'CAJA'")))
        Assert.Equal({"A=4", "B=3"}, Consulta("SELECT nombre, valor FROM tblValorFormula ORDER BY nombre").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)) & "=" & CStr(r(1))).ToArray())
    End Sub

    ' FrmIng23: a saved formula changed is written to the structure that uses it, and not to one that
    ' uses another formula whose number starts the same (12 after 1).
    <Fact>
    Public Sub FormulaCambiadaNoTocaLaEstructuraDeOtraFormula()
        Empresa("Ing", "tblNombreFormula", "tblValorFormulas", "tblFormulas", "estruc_producto")
        Dim mensajes As New List(Of String)
        DesdeMenu("M21017", Sub(f)
                                Escribe(f, "TxtCodigo", "CAJA")
                                Busca(Of DataGridView)(f, "dgvValores")(0, 0).Value = "A"
                                Dim formulas = Busca(Of DataGridView)(f, "DgvFormulas")
                                formulas(0, 0).Value = "[A]+1"
                                Pulsa(f, "tsbGuardar")
                                Dim id = CStr(Valor("SELECT idformula FROM tblFormulas"))
                                Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, proceso, cantidad, n_optimo, formula) VALUES ('0', '1', '11', 1, 0, 'INY', 1, 1, '" & id & ":[A=1]+1'), ('0', '2', '11', 2, 0, 'INY', 1, 1, '" & id & "2:[B=1]*2')")
                                formulas(0, 0).Value = "[A]+5"
                                Pulsa(f, "tsbGuardar")
                            End Sub, mensajes)
        Dim id1 = CStr(Valor("SELECT idformula FROM tblFormulas"))
        Assert.Equal({id1 & ":[A=1]+5", id1 & "2:[B=1]*2"}, Consulta("SELECT formula FROM estruc_producto ORDER BY codigo").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim()).ToArray())
    End Sub
End Class
