Imports COMERCIAL

' The shipping sheet's buttons on a saved shipment (FrmEmb01, M32003 "Hoja de embarque"), against the SQL
' Server stand-in, on a company of the host system: the sheet opened from the menu, the shipment entered
' as the user's data.
Public Class ShippingHandlersTests
    ' The company with shipment 41 (unit 7, two lines of order 301) and shipment 40 of another unit,
    ' the settings the sheet reads when it opens, and the last folio taken, 41.
    Private Shared Sub Embarques(ByVal prefijo As String, ByVal estatus As Integer)
        Prueba.Empresa(prefijo, "seguimiento", "mov_embarque", "doc_embarque", "cat_unidades", "tblconceptostk", "tblconfiguraciontk", "acumuladolotestk")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES) VALUES (2)",
                "UPDATE tblconfiguraciontk SET valor = 41 WHERE ident = 19 AND ctipodoc = 1000",
                "INSERT INTO cat_unidades (unidad, Nombre, Placas, Nocircula, Estado) VALUES (7, 'TORTON', 'ABC123', 3, 1), (8, 'RABON', 'XYZ789', 2, 1)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (5, 'PT-5', 'Tapa roscada'), (6, 'PT-6', 'Envase')",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL) VALUES (3, 'C3', 'Cliente A')",
                "INSERT INTO doc_embarque (folio, elaboro, unidad, estatus, Fecha, Instruccio) VALUES (40, 'ANA', 8, 0, '20261201', ''), (41, 'JUAN', 7, " & estatus & ", '20261210', 'Entregar por la tarde')",
                "INSERT INTO mov_embarque (folio, pedido, idclien01, crazonso01, pedidocli, cidprodu01, cnombrep01, lote, cantidad, formaemp, piezasemp, observacio, Smaquila, movfinal) VALUES " &
                "(40, 300, 3, 'Cliente A', 'OC-0', 6, 'Envase', 'L-00', 8, 'CAJA', 4, '', 0, 0), " &
                "(41, 301, 3, 'Cliente A', 'OC-1', 5, 'Tapa roscada', 'L-01', 20, 'CAJA', 10, '', 0, 0), " &
                "(41, 301, 3, 'Cliente A', 'OC-1', 6, 'Envase', 'L-02', 12, 'BOLSA', 6, '', 0, 0)")
    End Sub

    ' Actualizar (after Nuevo) brings the shipment picked in the F3 search of saved shipments onto the
    ' sheet (the first search under Mono shows its rows blank and is left with Esc).
    Private Shared Sub Abre(ByVal f As Form, ByVal folio As String)
        Espera(Function() Not Cargando(f))
        Pulsa(f, "tstNuevo")
        Using reloj As Timer = EligeEnBusqueda(Nothing)
            Pulsa(f, "tstActualizar")
        End Using
        Using reloj As Timer = EligeEnBusqueda(folio)
            Pulsa(f, "tstActualizar")
        End Using
    End Sub

    ' Actualizar: the saved shipment comes onto the sheet (header, unit, lines) and the folio taken
    ' for the new sheet is handed back; a line of the saved sheet is not taken off with Supr.
    <Fact>
    Public Sub HojaDeEmbarque_ActualizarCargaElEmbarqueGuardado()
        Embarques("EmbCarga", 0)
        Dim lineas As New List(Of String), encabezado As String = "", quedan As Integer, aviso As String = ""
        DesdeMenu("M32003", Sub(f)
                                Abre(f, "41")
                                encabezado = String.Join("|", Control(Of TextBox)(f, "txtFolio").Text, Control(Of DateTimePicker)(f, "dtpEmbarques").Value.ToString("yyyyMMdd"),
                                                         Control(Of TextBox)(f, "txtNomUni").Text, Control(Of TextBox)(f, "TxtElabora").Text, Control(Of TextBox)(f, "txtInstruccion").Text)
                                Dim grid As DataGridView = Control(Of DataGridView)(f, "dgvEmbarques")
                                For Each r As DataGridViewRow In grid.Rows
                                    lineas.Add(String.Join("|", Celda(grid, r.Index, 1), Celda(grid, r.Index, 2), Celda(grid, r.Index, 5), Celda(grid, r.Index, 9)))
                                Next
                                grid.CurrentCell = grid.Rows(0).Cells(1)
                                GetType(Control).GetMethod("OnKeyUp", Privado).Invoke(grid, {New KeyEventArgs(Keys.Delete)})
                                quedan = grid.RowCount
                                aviso = Control(Of Label)(f, "LblInfo").Text
                            End Sub)
        Assert.Equal("41|20261210|TORTON|JUAN|Entregar por la tarde", encabezado)
        Assert.Equal({"301|L-01|PT-5|20.00", "301|L-02|PT-6|12.00"}, lineas)
        Assert.Equal(41, CInt(Valor("SELECT valor FROM tblconfiguraciontk WHERE ident=19 AND ctipodoc=1000")))
        Assert.Equal(2, quedan)
        Assert.Equal("No se puede eliminar el movimiento", aviso)
    End Sub

    ' Liberar: the saved shipment is released (Estatus 1), as the invoicing of shipments takes it.
    <Fact>
    Public Sub HojaDeEmbarque_LiberarDejaElEmbarqueLiberado()
        Embarques("EmbLibera", 0)
        DesdeMenu("M32003", Sub(f)
                                Abre(f, "41")
                                Pulsa(f, "tstLiberar")
                                Assert.True(Boton(f, "tstSuspencion").Enabled)
                            End Sub)
        Assert.Equal(1, CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=41")))
        Assert.Equal(0, CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=40")))
    End Sub

    ' Suspensión: a released shipment is suspended only with the password; then it leaves the
    ' released state.
    <Fact>
    Public Sub HojaDeEmbarque_SuspensionPideLaClave()
        Embarques("EmbSuspende", 1)
        Dim mensajes As New List(Of String), sinClave As Integer
        DesdeMenu("M32003", Sub(f)
                                Abre(f, "41")
                                Pulsa(f, "tstSuspencion")
                                sinClave = CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=41"))
                                Control(Of TextBox)(f, "txtPwd").Text = "admin"
                                Pulsa(f, "tstSuspencion")
                            End Sub, mensajes)
        Assert.Equal({"Proporcione la contraseña correcta"}, mensajes)
        Assert.Equal(1, sinClave)
        Assert.Equal(2, CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=41")))
    End Sub

    ' Suspensión with the access password the company keeps (tblconceptostk 5004) changed to x7: x7
    ' passes, admin no longer does.
    <Fact>
    Public Sub HojaDeEmbarque_SuspensionTomaLaClaveDeLaEmpresa()
        Embarques("EmbClaveEmpresa", 1)
        Ejecuta("INSERT INTO tblconceptostk (ident, clave, descrip, depto, ctipodoc, valida) VALUES (1, 'x7', 'Contraseña de la hoja de embarque', 'Embarques', 5004, 0)")
        Dim mensajes As New List(Of String), conAdmin As Integer
        DesdeMenu("M32003", Sub(f)
                                Abre(f, "41")
                                Control(Of TextBox)(f, "txtPwd").Text = "admin"
                                Pulsa(f, "tstSuspencion")
                                conAdmin = CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=41"))
                                Control(Of TextBox)(f, "txtPwd").Text = "x7"
                                Pulsa(f, "tstSuspencion")
                            End Sub, mensajes)
        Assert.Equal({"Proporcione la contraseña correcta"}, mensajes)
        Assert.Equal(1, conAdmin)
        Assert.Equal(2, CInt(Valor("SELECT estatus FROM doc_embarque WHERE folio=41")))
    End Sub

    ' Imprimir: the report window gets the lines of the shipment on the sheet, not those of another.
    <Fact>
    Public Sub HojaDeEmbarque_ImprimirDaLaHojaAlReporte()
        Embarques("EmbImprime", 0)
        Dim filas As New List(Of String)
        DesdeMenu("M32003", Sub(f)
                                Abre(f, "41")
                                ' The report window is modal: its data is read and it is closed.
                                Using vigia As New Timer With {.Interval = 100}
                                    AddHandler vigia.Tick, Sub()
                                                               Dim visor As FrmReportes02 = Application.OpenForms.OfType(Of FrmReportes02).FirstOrDefault
                                                               If visor Is Nothing OrElse Not visor.Visible Then Return
                                                               vigia.Stop()
                                                               For Each r As DataRow In CType(visor.dtts("dtsReportes_dttReportes"), DataTable).Rows
                                                                   filas.Add(String.Join("|", r("Col1"), r("Col4"), r("Col6"), r("Col8"), r("Col11"), r("Col14")))
                                                               Next
                                                               visor.Close()
                                                           End Sub
                                    vigia.Start()
                                    Campo(Of ToolStripMenuItem)(f, "ImprimirToolStripMenuItem").PerformClick()
                                End Using
                            End Sub)
        Assert.Equal({"41|TORTON|PT-5|20.00|L-01|C3", "41|TORTON|PT-6|12.00|L-02|C3"}, filas)
    End Sub

    ' Enter in the access box with the right password shows that lines may be added; a wrong one says so.
    <Fact>
    Public Sub HojaDeEmbarque_ClaveDeAccesoConEnter()
        Embarques("EmbClave", 1)
        Dim mensajes As New List(Of String), conClave As Boolean, sinClave As Boolean = True
        DesdeMenu("M32003", Sub(f)
                                Espera(Function() Not Cargando(f))
                                Dim clave As TextBox = Control(Of TextBox)(f, "txtPwd")
                                Dim tecla As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Privado)
                                clave.Text = "admin"
                                tecla.Invoke(clave, {New KeyPressEventArgs(ChrW(Keys.Enter))})
                                conClave = Campo(Of Label)(f, "Label22").Visible
                                clave.Text = "otra"
                                tecla.Invoke(clave, {New KeyPressEventArgs(ChrW(Keys.Enter))})
                                sinClave = Campo(Of Label)(f, "Label22").Visible
                            End Sub, mensajes)
        Assert.True(conClave)
        Assert.False(sinClave)
        Assert.Equal({"Proporcione la contraseña correcta"}, mensajes)
    End Sub

End Class
