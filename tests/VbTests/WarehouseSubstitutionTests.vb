''' <summary>
''' M41002 "Sustitución de Mezclas" (FrmAmp03) and M37002 "Consumos" (FrmAlm06), each opened through
''' the main window's menu on a fresh company database of the SQL Server stand-in (Prueba's helpers).
''' Runs under Xvfb.
''' </summary>
Public Class WarehouseSubstitutionTests
    Private ReadOnly mensajes As New List(Of String)

    ' The company with order 12, line A01: caps (TAPA, '1'), their resin (RESINA, '2') and the resin's
    ' mix MEZCLA1 ('3'); the catalogue allows MEZCLA2 for it, whose structure takes half a kilo of
    ' RESINA2 a kilo.
    Private Sub Mezclas(ByVal salidas As Integer)
        Prueba.Empresa("Sus", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "procesos", "planea_produccion", "estruc_producto", "cat_sustitutos")
        Decimales(2)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO, CFECCOSEX1) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1, '20260301'), (2, 'RESINA', 'Resina PP', 1, 1, 1, '20260301'), (3, 'RESINA2', 'Resina PE', 1, 1, 1, '20260301'), (4, 'MEZCLA1', 'Mezcla azul', 1, 1, 1, '20260301'), (5, 'MEZCLA2', 'Mezcla verde', 1, 1, 1, '20260301')")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyeccion', 0)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, idprodu01b, proceso, seccion, sufijo, CANTIDAD, SALIDA_ACT, serie, unidad, Mrp, cidmovim01, finicial, ffinal, CFECHAEX01) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 0, 'INY', 1, 0, 100, 0, 1, 1, 0, 0, '20260301', '20260310', '20260301'), " &
                "('2', 12, 'A01', 'P', '', '1', 2, 0, 'INY', 3, 0, 250, 0, 1, 1, 0, 0, '20260301', '20260310', '20260301'), " &
                "('3', 12, 'A01', 'P', '', '2', 4, 4, 'INY', 4, 0, 30, " & salidas & ", 1, 1, 0, 0, '20260301', '20260310', '20260301')")
        Ejecuta("INSERT INTO seguimiento (cfolio, tipodoc, serie, partida, estado) VALUES (12, 'P', '', 1, 21)")
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO cat_sustitutos (cidprodu01, cidprodu02, cidprodu03, factor) VALUES (2, 4, 5, 1)")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, nombre, lineas, rh, comp_mt, unidad, cantidad, proceso, n_optimo, peso_u, peso_c, rango) VALUES " &
                "('0', 'M2', '5', 5, 0, 'Mezclado', 0, 0, '1', 1, 1, 'INY', 1, 0, 0, 0), " &
                "('M2', 'M2A', '5', 3, 0, 'Mezclado', 0, 0, '3', 1, 0.5, 'INY', 1, 0, 0, 0)")
    End Sub

    ' Order 12's resin, its mix and MEZCLA2 chosen as the user picks them, then Sustituir; the message shown.
    Private Function Sustituye() As String
        Dim aviso As String = Nothing
        DesdeMenu("M41002", Sub(f)
                                Espera(Function() Control(Of TextBox)(f, "txtCProduccion").Enabled)
                                Dim orden = Control(Of TextBox)(f, "txtCProduccion")
                                orden.Text = "12A01->P"
                                Llama(f, "txtCProduccion_LostFocus", orden, EventArgs.Empty)
                                Dim componentes = Control(Of DataGridView)(f, "dgvComponentes")
                                componentes.CurrentCell = componentes.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("codigoC").Value) = "RESINA").Cells("codigoC")
                                Dim sustitutas = Control(Of DataGridView)(f, "dgvMezclasS")
                                sustitutas.CurrentCell = sustitutas.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("codigoMzS").Value) = "MEZCLA2").Cells("codigoMzS")
                                Pulsa(f, "tstSustituir")
                                Espera(Function() Not Cargando(f))
                                aviso = Control(Of Label)(f, "lblMensajes").Text
                            End Sub, mensajes)
        Return aviso
    End Function

    ' M41002 Sustituir: the mix of the resin is replaced in the order by the substitute, with the
    ' substitute's own structure exploded for the resin's 250 kg.
    <Fact>
    Public Sub SustitucionDeMezclasCambiaLaMezclaPorLaSustituta()
        Mezclas(0)
        Assert.Equal("Proceso terminado... Puede continuar", Sustituye())
        Assert.Empty(mensajes)
        Dim filas = Consulta("SELECT codigo, padre, idprodu01, idprodu01b, seccion, cantidad, totalprod, reservado FROM planea_produccion WHERE orden = 12 ORDER BY codigo").Rows.Cast(Of DataRow).
            Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray
        Assert.Equal({"1|0|1|0|1|100||", "2|1|2|0|3|250||", "M2|2|5|4|4|250|250|0", "M2A|M2|3|3|3|125|125|125"}, filas)
    End Sub

    ' A mix with raw material already issued is left as it is.
    <Fact>
    Public Sub SustitucionDeMezclasRespetaUnaMezclaConSalidas()
        Mezclas(5)
        Assert.Equal("La mezcla ya tiene MRP o ya tiene salidas de MP, no es posible realizar la sustitución", Sustituye())
        Assert.Equal(4, CInt(Valor("SELECT idprodu01 FROM planea_produccion WHERE codigo = '3'")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion WHERE idprodu01 IN (3, 5)")))
    End Sub

    ' The company with orders 12 and 13 open, whose host documents consumed 40 and 60 kg of RESINA.
    Private Sub Consumos()
        Prueba.Empresa("Con", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi", "planea_produccion")
        Decimales(2)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, '1', 'Materia prima')")
        Ejecuta("UPDATE tblconceptostk SET clave = 'A' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, ent_prod, bcierrecos) VALUES " &
                "('1', 12, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 0), ('2', 12, 'A01', 'P', '', '1', 2, 'INY', 3, 250, 0, 0), " &
                "('1', 13, 'A01', 'P', '', '0', 1, 'INY', 1, 100, 100, 0), ('2', 13, 'A01', 'P', '', '1', 2, 'INY', 3, 250, 0, 0)")
        Ejecuta("INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTODE, CIDPRODUCTO, CTEXTOEXTRA1, CUNIDADES) VALUES (1, 33, 2, '12A01->P', 40), (2, 33, 2, '13A01->P', 60)")
    End Sub

    ' M37002 Consumos: the orders 12 to 13 list their raw material; 202 kg of it typed are prorated
    ' over the orders by what each consumed (the total starts at 1: 202 / 101 a kilo).
    <Fact>
    Public Sub ConsumosReparteLaCantidadEntreLasOrdenesPorSuConsumo()
        Consumos()
        Dim reparto As New List(Of String)
        Dim materiales As New List(Of String)
        DesdeMenu("M37002", Sub(f)
                                Reparte(f, materiales)
                                Dim d = Control(Of DataGridView)(f, "dgvDistribucion")
                                For Each r As DataGridViewRow In d.Rows : reparto.Add(Celda(d, r.Index, "cMP01") & "|" & Celda(d, r.Index, "cMP05") & "|" & Celda(d, r.Index, "cMP03") & "|" & Celda(d, r.Index, "cCostoTotal")) : Next
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA|1"}, materiales.ToArray)
        Assert.Equal({"12A01->P|RESINA|80.00|1", "13A01->P|RESINA|120.00|1"}, reparto.ToArray)
    End Sub

    ' M37002 by date: the raw material of the orders whose host document (order 12) or whose
    ' production transaction (order 14, of type OP) falls in the range is listed once each; order
    ' 13's document is out of range.
    <Fact>
    Public Sub ConsumosPorFechaListaLaMateriaPrimaDeLasOrdenesDelPeriodo()
        Consumos()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE, CTIPOPRODUCTO) VALUES (3, 'PIGMENTO', 'Pigmento azul', 1, 1, 1)")
        Ejecuta("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, seriedoc, padre, idprodu01, proceso, seccion, CANTIDAD, ent_prod, bcierrecos) VALUES ('2', 14, 'A01', 'OP', '', '1', 3, 'INY', 3, 5, 0, 0)")
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (1, 2, 12, '20261203'), (2, 2, 13, '20261101')")
        Ejecuta("INSERT INTO transacciodocto (folio, concep, fecha) VALUES (14, 'OP', '2026-12-05')")
        Dim materiales As New List(Of String)
        DesdeMenu("M37002", Sub(f)
                                Control(Of DateTimePicker)(f, "dtpFechaI").Value = New Date(2026, 12, 1)
                                Control(Of DateTimePicker)(f, "dtpFechaF").Value = New Date(2026, 12, 31)
                                Control(Of RadioButton)(f, "rdbFecha").Checked = True
                                Pulsa(f, "ToolStripButton2")
                                Dim mp = Control(Of DataGridView)(f, "dgvMateriaPrima")
                                For Each r As DataGridViewRow In mp.Rows : materiales.Add(Celda(mp, r.Index, 0) & "|" & Celda(mp, r.Index, 5)) : Next
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA|2", "PIGMENTO|3"}, materiales.ToArray)
    End Sub

    ' M37002: Buscar pressed again lists each open order once in the start-folio list.
    <Fact>
    Public Sub ConsumosListaCadaOrdenUnaVezAlVolverACargar()
        Consumos()
        Dim folios As New List(Of String)
        DesdeMenu("M37002", Sub(f)
                                Pulsa(f, "ToolStripButton1")
                                Pulsa(f, "ToolStripButton1")
                                For Each o In Control(Of ComboBox)(f, "cmbFolioInicio").Items : folios.Add(o.ToString) : Next
                            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"12A01->P", "13A01->P"}, folios.ToArray)
    End Sub

    ' The orders 12 to 13 chosen by folio, 202 kg of their raw material typed and Aceptar; the
    ' materials listed (code|warehouse) are added to materiales.
    Private Shared Sub Reparte(ByVal f As Form, ByVal materiales As List(Of String))
        Pulsa(f, "ToolStripButton1")
        Control(Of ComboBox)(f, "cmbFolioFin").SelectedIndex = 1
        Control(Of RadioButton)(f, "rdbFolio").Checked = True
        Pulsa(f, "ToolStripButton2")
        Dim mp = Control(Of DataGridView)(f, "dgvMateriaPrima")
        For Each r As DataGridViewRow In mp.Rows : materiales.Add(Celda(mp, r.Index, 0) & "|" & Celda(mp, r.Index, "cAlmacen")) : Next
        mp.Item("DataGridViewTextBoxColumn3", 0).Value = "202"
        Pulsa(f, "tsbAceptarMovEnl")
    End Sub

    ' M37002 Guardar: each order's share is kept as a pending issue of the concept, with the
    ' order, the product and unit of the distribution line, its warehouse and its planning line
    ' (without the users' culture and a signed-in user the host document after it stops with one
    ' message, see WarehouseMovementsTests; HostDocumentTests saves it whole).
    <Fact>
    Public Sub ConsumosGuardaLaSalidaDeCadaOrden()
        Consumos()
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, Base)
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CABREVIATURA, CNOMBREUNIDAD) VALUES (1, 'KG', 'Kilogramo')")
        Ejecuta("INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (50, '35', 'Consumo de produccion', 33)")
        DesdeMenu("M37002", Sub(f)
                                Reparte(f, New List(Of String))
                                Control(Of TextBox)(f, "txtCodConcep").Text = "35"
                                Pulsa(f, "tsbGuardar")
                            End Sub, mensajes)
        Assert.Single(mensajes)
        Dim docto = Consulta("SELECT concepto, tipomov FROM transacciodocto").Rows(0)
        Assert.Equal("35|Salida", CStr(docto("concepto")).Trim & "|" & CStr(docto("tipomov")).Trim)
        Dim movi = Consulta("SELECT codprod, unidades, codalm, ordprod, idprod, idalm, idunidad, lote FROM transacciomovi ORDER BY consec").Rows.Cast(Of DataRow).
            Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v).Trim))).ToArray
        Assert.Equal({"RESINA|80|1|12A01->P|2|1|1|2", "RESINA|120|1|13A01->P|2|1|1|4"}, movi)
    End Sub

    ' Guardar with no concept saves nothing and says so.
    <Fact>
    Public Sub ConsumosNoGuardaSinConcepto()
        Consumos()
        Dim aviso As String = Nothing
        DesdeMenu("M37002", Sub(f)
                                Pulsa(f, "tsbGuardar")
                                aviso = Control(Of Label)(f, "LblInfo").Text
                            End Sub, mensajes)
        Assert.Equal("No existe el concepto de movimiento de salida", aviso)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM transacciodocto")))
    End Sub
End Class
