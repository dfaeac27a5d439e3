Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Jobs of 001's general catalogues, configuration, utilities and treasury (issue 11), each opened
''' through the main window's menu as the program does, on a fresh company database of the SQL
''' Server stand-in (SQLSERVER_INSTANCE) for each test.
''' </summary>
Public Class ConfigurationJobsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Programa As Assembly = GetType(COMERCIAL.FrmPrincipal).Assembly
    Private Shared ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")
    Private ReadOnly baseEmpresa As String = "Cfg_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>
    ''' Makes the company database with the given tables (the program's own scripts) and opens it
    ''' the way the company choice does.
    ''' </summary>
    Private Sub Empresa(ByVal ParamArray tablas() As String)
        EjecutaEn("master", "CREATE DATABASE " & baseEmpresa)
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetField("iDecimalesUnidades").SetValue(Nothing, 2)
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {baseEmpresa, "LORLEREL I COMERCIAL"})
        Principal().PRutaEmpresa = baseEmpresa
        For Each tabla As String In tablas
            EjecutaEn(baseEmpresa, Script(tabla & "C"))
        Next
    End Sub

    Private Shared Function Script(ByVal nombre As String) As String
        Return New Resources.ResourceManager("COMERCIAL.Resources", Programa) With {.IgnoreCase = True}.GetString(nombre)
    End Function

    Private Shared Sub EjecutaEn(ByVal base As String, ByVal ParamArray sql() As String)
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & base & ";User Id=sa;Password=Prueba.01")
            cn.Open()
            For Each s As String In sql
                Using cmd As New SqlCommand(s, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Sub Ejecuta(ByVal ParamArray sql() As String)
        EjecutaEn(baseEmpresa, sql)
    End Sub

    Private Function Valor(ByVal sql As String) As Object
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & baseEmpresa & ";User Id=sa;Password=Prueba.01")
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The main window the program runs: My.Forms' default instance.</summary>
    Private Shared Function Principal() As COMERCIAL.FrmPrincipal
        Dim todas As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Dim formas As Object = Programa.GetType("My.MyProject").GetProperty("Forms", todas).GetValue(Nothing)
        Return CType(formas.GetType.GetProperty("FrmPrincipal", todas).GetValue(formas), COMERCIAL.FrmPrincipal)
    End Function

    Private Shared Function Control(Of T As Control)(ByVal f As Form, ByVal nombre As String) As T
        Return CType(f.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Sub Escribe(ByVal f As Form, ByVal nombre As String, ByVal texto As String)
        f.Controls.Find(nombre, True)(0).Text = texto
    End Sub

    Private Shared Sub Pulsa(ByVal f As Form, ByVal boton As String)
        For Each barra As ToolStrip In Todos(Of ToolStrip)(f)
            If barra.Items.ContainsKey(boton) Then
                barra.Items(boton).PerformClick()
                Application.DoEvents()
                Return
            End If
        Next
        Throw New ArgumentException(boton)
    End Sub

    Private Shared Function Todos(Of T As Control)(ByVal padre As Control) As List(Of T)
        Dim lista As New List(Of T)
        For Each c As Control In padre.Controls
            If TypeOf c Is T Then lista.Add(CType(c, T))
            lista.AddRange(Todos(Of T)(c))
        Next
        Return lista
    End Function

    Private Shared Function Opcion(ByVal items As ToolStripItemCollection, ByVal nombre As String) As ToolStripItem
        For Each it As ToolStripItem In items
            If it.Name = nombre Then Return it
            Dim menu As ToolStripMenuItem = TryCast(it, ToolStripMenuItem)
            If menu IsNot Nothing Then
                Dim hallado As ToolStripItem = Opcion(menu.DropDownItems, nombre)
                If hallado IsNot Nothing Then Return hallado
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clicks the main window's menu item and runs accion on the form its handler opens, then
    ''' closes that form. Returns the form's type.
    ''' </summary>
    Private Shared Function DesdeMenu(ByVal item As String, ByVal accion As Action(Of Form)) As Type
        Dim abierto As Type = Nothing
        Dim fallo As Exception = Nothing
        Dim menu As ToolStripItem = Opcion(Control(Of MenuStrip)(Principal(), "tsmPrincipal").Items, item)
        Dim padre As ToolStripItem = menu
        While padre IsNot Nothing
            padre.Visible = True
            padre.Enabled = True
            padre = padre.OwnerItem
        End While
        Dim antes As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim mensajes As New List(Of String)
        ' A message box holds the run under Xvfb: each one is read and closed, and fails the test.
        Using vigia As New Timer With {.Interval = 200}
            AddHandler vigia.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                           If f.GetType.Name = "MessageBoxForm" Then
                                               Dim texto As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                               mensajes.Add(If(texto Is Nothing, f.Text, CStr(texto.GetValue(f))))
                                               f.DialogResult = DialogResult.OK
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            vigia.Start()
        Using reloj As New Timer With {.Interval = 50}
            AddHandler reloj.Tick, Sub()
                                       For Each f As Form In Application.OpenForms
                                           If Not antes.Contains(f) AndAlso f.Visible Then
                                               reloj.Stop()
                                               abierto = f.GetType
                                               Try
                                                   accion(f)
                                               Catch ex As Exception
                                                   fallo = ex
                                               End Try
                                               f.Close()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            reloj.Start()
            menu.PerformClick()
            reloj.Stop()
        End Using
            vigia.Stop()
        End Using
        If mensajes.Count > 0 Then Throw New Exception("Mensaje: " & String.Join(" | ", mensajes))
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return abierto
    End Function

    ' Lets the form's background workers finish.
    Private Shared Sub Espera(ByVal listo As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(20)
        Threading.Thread.Sleep(100)
        Do Until listo() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Application.DoEvents()
    End Sub

    ' M20001 "Días no laborales" (FrmRh01): with the whole-shift concept, saving makes one row per
    ' cycle of each shift for the chosen day, and the list shows them.
    <Fact>
    Public Sub DiasNoLaborales_GuardaLosCiclosDelDia()
        Empresa("dias_no_laborales", "tblturnos", "tblconceptostk", "maquinas", "grupos")
        ' The form's date picker gives dates as the program's users write them (day first).
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Ejecuta("INSERT INTO tblconceptostk (ident, ctipodoc, descrip) VALUES (0, 80, 'X'), (1, 80, 'CICLO COMPLETO'), (2, 80, 'MANTENIMIENTO')",
                "INSERT INTO tblturnos (nombregrup, turnodiari) VALUES ('MATUTINO', 2)")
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

    ' M21012/M21016 "Factor distribución de gasto" (FrmGen27): for the service the F3 list gives,
    ' a product put in the grid is saved with its factor, and saving again updates that row.
    <Fact>
    Public Sub FactorDeGasto_AltaYCambio()
        Empresa("tblfactorserv")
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

    ' M60003 "Accesos directos" (MenuPrinovio): a shortcut moved from the available list to the
    ' used one is saved as used (edom 1), and the main window's buttons are rebuilt on closing.
    <Fact>
    Public Sub AccesosDirectos_GuardaElAccesoElegido()
        Empresa("tksmenu", "tblconfiguraciontk", "tblaccesostks")
        Ejecuta("INSERT INTO tksmenu (idmenu, nombrem, edom, image, nameform, nomm) VALUES (1, 'Clientes', 1, 'clientes', 'FrmGen01', 'M10001'), (2, 'Pedidos', 0, 'pedidos', 'FrmVts01', 'M30002')",
                "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (44, 0, 'Cambio LRE', 0, 102)")
        ' What the company choice gives the toolbar's builder.
        Dim aem As Object = GetType(COMERCIAL.FrmPrincipal).GetField("aem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Principal())
        aem.GetType.GetField("StrRutaDatos").SetValue(aem, baseEmpresa)
        Dim forma As Type = DesdeMenu("M60003", Sub(f)
                                                    Dim disponibles As DataGridView = Control(Of DataGridView)(f, "dgv_dispo")
                                                    Dim usados As DataGridView = Control(Of DataGridView)(f, "dgv_usados")
                                                    Assert.Equal(1, usados.RowCount)
                                                    Assert.Equal(1, disponibles.RowCount)
                                                    Pulsa(f, "tstModificar")
                                                    disponibles.CurrentCell = disponibles.Item(1, 0)
                                                    disponibles.Rows(0).Selected = True
                                                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Control(Of PictureBox)(f, "pbagr"), {EventArgs.Empty})
                                                    Assert.Equal(2, usados.RowCount)
                                                    Assert.Equal(0, disponibles.RowCount)
                                                    Pulsa(f, "tstGuardar")
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.MenuPrinovio), forma)
        Assert.Equal(1, CInt(Valor("SELECT edom FROM tksmenu WHERE idmenu=2")))
        Assert.Equal(1, CInt(Valor("SELECT edom FROM tksmenu WHERE idmenu=1")))
        Dim botones = Todos(Of ToolStrip)(Principal()).SelectMany(Function(b) b.Items.Cast(Of ToolStripItem)).Where(Function(b) b.Name = "tst1" OrElse b.Name = "tst2")
        Assert.Equal({"Clientes", "Pedidos"}, botones.Select(Function(b) b.Text).OrderBy(Function(t) t).ToArray)
    End Sub

    ' M60005 "Configuraciones especiales" (FrmCng01): the settings are loaded in the background,
    ' and with Outlook chosen, the production-message option unticked is saved on its row.
    <Fact>
    Public Sub ConfiguracionesEspeciales_GuardaLaOpcionDeMensajes()
        Empresa("tbl00002tk", "tbl00003tk", "tblconceptostk", "tblconfiguraciontk")
        Try
            EjecutaEn("master", "CREATE DATABASE VelrilorWAdmin")
            EjecutaEn("VelrilorWAdmin", Script("tbl00001tkC"))
        Catch ex As SqlException
            ' made by an earlier test
        End Try
        Ejecuta("INSERT INTO tbl00002tk (ident, para_to, operacion, subopera, para_cc, para_bcc, descrip) VALUES (1, 'false', '1', '1', 'false', 'false', 'Pedido capturado')",
                "INSERT INTO tblconceptostk (ident, clave, descrip, ctipodoc, valida) VALUES (1, '', 'Outlook', 5000, 1), (1, 'smtp.local', 'SMTP', 5000, 0), (1, '1', 'Administrador', 5000, 0), (4, '', 'Mensajes', 5003, 1)",
                "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (1, 2, 'Corte', 0, 110)")
        Dim forma As Type = DesdeMenu("M60005", Sub(f)
                                                    Dim cargados As FieldInfo = f.GetType.GetField("datCargados", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                    Espera(Function() CByte(cargados.GetValue(f)) = 2)
                                                    Assert.True(Control(Of CheckBox)(f, "chkSrvOutlook").Checked)
                                                    Assert.Equal("smtp.local", Control(Of TextBox)(f, "txtSrvSMTP").Text)
                                                    Assert.Equal(1, Control(Of DataGridView)(f, "dgvAutorProcesos").RowCount)
                                                    Control(Of CheckBox)(f, "chkVisualizaMSN").Checked = False
                                                    Pulsa(f, "tstGuardar")
                                                    Espera(Function() CByte(cargados.GetValue(f)) = 2)
                                                End Sub)
        Assert.Equal(GetType(COMERCIAL.FrmCng01), forma)
        Assert.Equal(0, CInt(Valor("SELECT valida FROM tblconceptostk WHERE ident=4 AND ctipodoc=5003")))
        Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM tblconceptostk WHERE ident=1 AND ctipodoc=5000 AND valida=1")))
    End Sub

End Class
