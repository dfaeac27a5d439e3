Imports System.Reflection

''' <summary>
''' Jobs of 001's general catalogues, configuration, utilities and treasury, each opened
''' through the main window's menu as the program does, on a fresh company database of the SQL
''' Server stand-in (SQLSERVER_INSTANCE) for each test.
''' </summary>
Public Class ConfigurationJobsTests
    ' The company's quantities take two decimals.
    Public Sub New()
        Decimales(2)
    End Sub

    ' M20001 "Días no laborales" (FrmRh01): with the whole-shift concept, saving makes one row per
    ' cycle of each shift for the chosen day, and the list shows them.
    <Fact>
    Public Sub DiasNoLaborales_GuardaLosCiclosDelDia()
        Empresa("Cfg", "dias_no_laborales", "tblturnos", "tblconceptostk", "maquinas", "grupos")
        ' The form's date picker gives dates as the program's users write them (day first).
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Ejecuta("INSERT INTO tblturnos (nombregrup, turnodiari) VALUES ('MATUTINO', 2)")
        Dim forma As Type
        Try
            forma = DesdeMenu("M20001", Sub(f)
                                                    Espera(Function() Control(Of ToolStrip)(f, "tstMenu").Enabled AndAlso Control(Of ComboBox)(f, "cmbConcepto").Items.Count > 0)
                                                    Control(Of ComboBox)(f, "cmbConcepto").SelectedValue = 1
                                                    Dim turnos As DataGridView = Control(Of DataGridView)(f, "dgvTurnosNoLab")
                                                    Assert.Equal(2, turnos.RowCount)
                                                    Pulsa(f, "tstGuardar")
                                                    Espera(Function() Control(Of ToolStrip)(f, "tstMenu").Enabled)
                                                    Assert.Equal(2, Control(Of DataGridView)(f, "dgvDiasNoLab").RowCount)
                                                End Sub)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Assert.Equal(GetType(COMERCIAL.FrmRh01), forma)
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM dias_no_laborales WHERE idtblconce=1 AND idtblturno=1")))
    End Sub

    ' A closed screen's handle is destroyed here, so its HandleDestroyed runs at every close: it stays
    ' closed, not disposed (as a closed modal form on Windows), and the menu shows the same form again.
    <Fact>
    Public Sub CerrarUnaPantalla_NoLaDesecha()
        Empresa("Cfg", "dias_no_laborales", "tblturnos", "tblconceptostk", "maquinas", "grupos")
        Dim formas As New List(Of Form)
        For i = 1 To 2
            DesdeMenu("M20001", Sub(f) formas.Add(f))
        Next
        Assert.False(formas(0).IsDisposed)
        Assert.Same(formas(0), formas(1))
    End Sub

    ' M21012/M21016 "Factor distribución de gasto" (FrmGen27): for the service the F3 list gives,
    ' a product put in the grid is saved with its factor, and saving again updates that row.
    <Fact>
    Public Sub FactorDeGasto_AltaYCambio()
        Empresa("Cfg", "tblfactorserv")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'P1', 'Playera', 1), (5, 'S1', 'Flete', 3)")
        Dim forma As Type = DesdeMenu("M21016", Sub(f)
                                                    ' What the F3 lists (modal windows) leave: the service, then a product on the blank row.
                                                    Escribe(f, "txtCodServ", "S1")
                                                    f.GetType.GetField("sIdServ", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "5")
                                                    Dim rejilla As DataGridView = Control(Of DataGridView)(f, "dgvFactor")
                                                    rejilla.Rows.Add()
                                                    rejilla.Item(0, 0).Value = "P1"
                                                    rejilla.Item(1, 0).Value = "Playera"
                                                    rejilla.Item(2, 0).Value = "1.5"
                                                    rejilla.Rows.Add()
                                                    Pulsa(f, "tsbGuardar")
                                                    Assert.Equal(2, rejilla.RowCount)
                                                    rejilla.Item(2, 0).Value = "2.25"
                                                    Pulsa(f, "tsbGuardar")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmGen27), forma)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM tblfactorserv")))
        Assert.Equal(2.25, CDbl(Valor("SELECT factor FROM tblfactorserv WHERE idservicio=5 AND idprodu01=1")))
    End Sub

    ' FrmGen27: a product picked with the search on the blank row and not yet saved is taken out
    ' of the grid on Delete.
    <Fact>
    Public Sub FactorDeGasto_SuprimeElRenglonSinGuardar()
        Empresa("Cfg", "tblfactorserv")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'P1', 'Playera', 1), (5, 'S1', 'Flete', 3)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01) VALUES ('0', 'P1', 'P1', 1)")
        Dim mensajes As New List(Of String)
        DesdeMenu("M21016", Sub(f)
                                EligeConF3(f, "btnServicio", "S1")
                                Dim rejilla As DataGridView = Control(Of DataGridView)(f, "dgvFactor")
                                Using EligeEnBusqueda("P1")
                                    rejilla.CurrentCell = rejilla(0, 0)
                                    rejilla.BeginEdit(True)
                                End Using
                                Assert.Equal("P1", Celda(rejilla, 0, 0))
                                rejilla.CurrentCell = rejilla(0, 0)
                                GetType(Control).GetMethod("OnKeyDown", Privado).Invoke(rejilla, {New KeyEventArgs(Keys.Delete)})
                                Assert.Equal(1, rejilla.RowCount)
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"Deseas eliminar el registro seleccionado"}, mensajes.ToArray)
    End Sub

    ' M60005 "Configuraciones especiales" (FrmCng01): its three tabs load, the users from the host's
    ' list (CompacWAdmin, the try data's user among them); the message option, unticked while Outlook
    ' is off (the box is enabled only then) and saved with Outlook on, shows unticked on reopening.
    <Fact>
    Public Sub ConfiguracionesEspeciales_GuardaLaOpcionDeMensajes()
        Empresa("Cfg", "tbl00002tk", "tbl00003tk", "tblconceptostk", "tblconfiguraciontk")
        ' The user's mail settings on the rows the program ships (Outlook chosen, the SMTP server, the
        ' message option on).
        Ejecuta("INSERT INTO tbl00002tk (ident, para_to, operacion, subopera, para_cc, para_bcc, descrip) VALUES (1, 'false', '1', '1', 'false', 'false', 'Pedido capturado')",
                "UPDATE tblconceptostk SET valida = 1 WHERE ctipodoc = 5000 AND descrip = 'Outlook'",
                "UPDATE tblconceptostk SET clave = 'smtp.local' WHERE ctipodoc = 5000 AND descrip = 'SMTP'",
                "UPDATE tblconceptostk SET valida = 1 WHERE ident = 4 AND ctipodoc = 5003",
                "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (1, 2, 'Corte', 0, 110)")
        Dim usuarios As Integer = CInt(ConsultaEn("CompacWAdmin", "SELECT COUNT(*) FROM tbl00001tk").Rows(0)(0))
        Dim cargada = Sub(f As Form) Espera(Function() CByte(f.GetType.GetField("datCargados", Privado).GetValue(f)) = 2)
        Abre("M60005", Sub(f)
                           cargada(f)
                           Assert.Equal(1, Control(Of DataGridView)(f, "dgvMensajesEdoPedidos").RowCount)
                           Dim nombres = Control(Of DataGridView)(f, "dgvUsuarios").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("usuario").Value))
                           Assert.Equal(usuarios, nombres.Count)
                           Assert.Contains("Usuario de prueba prueba", nombres)
                           Assert.Equal("smtp.local", Control(Of TextBox)(f, "txtSrvSMTP").Text)
                           Assert.Equal(1, Control(Of DataGridView)(f, "dgvMensajes").RowCount)
                           Assert.Equal(usuarios, Control(Of DataGridView)(f, "dgvAutorUsuarios").RowCount)
                           Assert.Equal(1, Control(Of DataGridView)(f, "dgvAutorProcesos").RowCount)
                           Dim outlook As CheckBox = Control(Of CheckBox)(f, "chkSrvOutlook")
                           Dim mensajes As CheckBox = Control(Of CheckBox)(f, "chkVisualizaMSN")
                           Assert.True(outlook.Checked AndAlso mensajes.Checked)
                           outlook.Checked = False
                           Assert.True(mensajes.Enabled)
                           mensajes.Checked = False
                           outlook.Checked = True
                           Pulsa(f, "tstGuardar")
                           cargada(f)
                       End Sub)
        Abre("M60005", Sub(f)
                           cargada(f)
                           Assert.True(Control(Of CheckBox)(f, "chkSrvOutlook").Checked)
                           Assert.False(Control(Of CheckBox)(f, "chkVisualizaMSN").Checked)
                       End Sub)
        Assert.Equal(0, CInt(Valor("SELECT valida FROM tblconceptostk WHERE ident=4 AND ctipodoc=5003")))
    End Sub

End Class
