''' <summary>
''' The start of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE, 127.0.0.1,14330 by
''' default): the connection settings in the registry as 003 writes them, the system type, the login
''' on tbl00001tk, the company list of CompacWAdmin and the main window. Each test makes its own
''' company database; its tables come from the program's own scripts. Runs as root (Mono keeps HKLM
''' and HKCR in a file store) under Xvfb.
''' </summary>
Public Class Start001Tests
    Private Const RutaRegistro As String = "SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION"

    Private ReadOnly mensajes As New System.Collections.Generic.List(Of String)
    Private ReadOnly empresa As String = "Start001_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>A company of the host's list (CompacWAdmin.Empresas) with its own database, as the host makes it.</summary>
    Private Sub PreparaServidor()
        EjecutaEn("CompacWAdmin", "CREATE DATABASE [" & empresa & "]")
        EjecutaEn("CompacWAdmin", "INSERT INTO Empresas (CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01) VALUES (" &
                (New Random).Next(1000, 1000000000) & ", 'Empresa " & empresa & "', 'C:\Compac\Empresas\" & empresa & "', '')")
    End Sub

    ''' <summary>The values 003 writes (password encrypted with the shared key), without TIPOSISTEMA.</summary>
    Private Shared Sub EscribeRegistro()
        Dim des As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        des.Key = (New System.Security.Cryptography.MD5CryptoServiceProvider).ComputeHash(System.Text.Encoding.UTF8.GetBytes("YOUR_ENCRYPTION_KEY"))
        des.Mode = System.Security.Cryptography.CipherMode.ECB
        Dim buff() As Byte = System.Text.Encoding.ASCII.GetBytes("Prueba.01")
        Using clave = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(RutaRegistro)
            clave.SetValue("Dirección IP.", "127.0.0.1")
            clave.SetValue("Instancia", Instancia)
            clave.SetValue("Usuario", "sa")
            clave.SetValue("Contraseña", Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(buff, 0, buff.Length)))
            clave.SetValue("NOMBRESERVIDOR", "127.0.0.1")
            clave.SetValue("BASE DE DATOS", "CompacWAdmin")
            clave.DeleteValue("TIPOSISTEMA", False)
        End Using
    End Sub

    Private Shared Sub Clic(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes any message box (or error dialog) that is open and keeps its kind and text.</summary>
    Private Function CierraMensajes() As Boolean
        Return Prueba.CierraMensajes(mensajes, conTipo:=True)
    End Function

    ''' <summary>Opens the company of this test in the open company list (FrmGen001_Empresas).</summary>
    Private Function AbreEmpresa(ByVal lista As Form, ByVal nombre As String) As Boolean
        Dim grid = CType(Busca(lista, "GrdEmpresas"), DataGridView)
        For Each fila As DataGridViewRow In grid.Rows
            If Convert.ToString(fila.Cells("Cnombree01").Value).Trim() = nombre Then
                grid.CurrentCell = fila.Cells("Cnombree01")
                For Each boton As ToolStripItem In CType(Busca(lista, "ToolStrip1"), ToolStrip).Items
                    If boton.Name = "Abrir" Then boton.PerformClick()
                Next
                Return True
            End If
        Next
        Return False
    End Function

    ' Conduce with this class's message boxes and two minutes for the whole start.
    Private Sub Conduce(ByVal abre As Action, ByVal paso As Func(Of Boolean))
        Prueba.Conduce(abre, paso, AddressOf CierraMensajes, 120)
    End Sub

    ''' <summary>
    ''' The whole start as a new user runs it on the try data (stubs/SqlServer/Prueba.sql, which test.sh
    ''' gives the stand-in): the registry as 003 writes it, the system type, a wrong and a right password for
    ''' prueba, the company "Empresa de prueba" opened from the list, and the main window with no message
    ''' but the refusal, its menus enabled for the first user by his tblaccesostks rows.
    ''' </summary>
    <Fact>
    Public Sub LaCadenaDeInicioLeeElRegistroRechazaYAceptaElAccesoYMuestraLaEmpresa()
        SueltaPrincipal()
        EscribeRegistro()
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(".xlns\xl360sys", False)

        Dim intentos = 0
        Dim elegida = False
        Dim principal As Form = Nothing
        Dim apagados As List(Of String) = Nothing
        Dim login = NuevaForma("FrmGen06")
        Conduce(Sub() login.ShowDialog(),
            Function()
                Dim sistema = Abierta("FrmGen18")
                If sistema IsNot Nothing Then
                    Clic(Busca(sistema, "lblComer"))
                    Clic(Busca(sistema, "lblBoton"))
                    Return False
                End If
                If Abierta("FrmGen06") IsNot Nothing AndAlso intentos < 2 Then
                    Busca(login, "txtUser").Text = "prueba"
                    Busca(login, "txtClave").Text = If(intentos = 0, "mala", "prueba")
                    intentos += 1
                    CType(Busca(login, "Button1"), Button).PerformClick()
                    Return False
                End If
                Dim lista = Abierta("FrmGen001_Empresas")
                If lista IsNot Nothing AndAlso Not elegida Then
                    elegida = AbreEmpresa(lista, "Empresa de prueba")
                    Return False
                End If
                principal = Abierta("FrmPrincipal")
                If principal Is Nothing OrElse Not principal.Text.Contains("Empresa de prueba") Then Return False
                ' The menu as the first user sees it: each top-level item and Días no laborales (ident 44's group).
                Dim menu = Control(Of MenuStrip)(principal, "tsmPrincipal")
                apagados = menu.Items.Cast(Of ToolStripItem).Append(Opcion(menu.Items, "M20001")).Where(Function(i) Not i.Enabled).Select(Function(i) i.Name).ToList()
                Return True
            End Function)

        Assert.True(elegida, "the company list does not show the company")
        Assert.NotNull(principal)
        Assert.Equal({"MessageBoxForm: Contraseña incorrecta"}, mensajes)
        Assert.Equal("LORLEREL I COMERCIAL", CStr(Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(".xlns\xl360sys").GetValue("tipoSys")))
        Assert.Empty(apagados)
    End Sub

    ''' <summary>
    ''' Opening a new company makes the add-on's tables and puts in the program's default rows from
    ''' tblActualiza; opening it again adds none twice and shows no message.
    ''' </summary>
    <Fact>
    Public Sub LaEmpresaElegidaCreaLasTablasYLosDatosDelComplemento()
        PreparaServidor()
        EscribeRegistro()
        Call New COMERCIAL.RegistroAdminPaq().get_informacion_Produccion()
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        For vez = 1 To 2
            Odb.GetMethod("CreaConnection").Invoke(Nothing, {"CompacWAdmin", "LORLEREL I COMERCIAL"})
            Dim lista = NuevaForma("FrmGen001_Empresas")
            Dim abierta = False
            Conduce(Sub() lista.ShowDialog(),
                Function()
                    If Not abierta AndAlso lista.Visible Then
                        abierta = True
                        abierta = AbreEmpresa(lista, "Empresa " & empresa)
                    End If
                    Return abierta AndAlso Not lista.Visible
                End Function)
            Assert.True(abierta, "the company list does not show the company")
        Next

        Dim tablas = ConsultaEn(empresa, "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES").Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r(0)).ToLower()).ToList()
        For Each tabla In {"tbl00001tk", "tblconfiguraciontk", "tblaccesostks", "tksmenu", "seguimiento", "planea_produccion", "tblactualiza", "documentos_planea_produccion", "tblplaneamov"}
            Assert.Contains(tabla, tablas)
        Next
        Assert.Empty(mensajes)
        ' verifica_datos put each default row in once.
        Assert.Equal(1, ConsultaEn(empresa, "SELECT validar FROM tblconfiguraciontk WHERE ident = 44 AND ctipodoc = 102").Rows.Count)
        Assert.Equal(2, ConsultaEn(empresa, "SELECT ident FROM tblconceptostk WHERE ctipodoc = 80").Rows.Count)
    End Sub

    ''' <summary>A later start: the login takes the system chosen at the first start (FrmGen18) and asks no more.</summary>
    <Fact>
    Public Sub ElInicioSiguienteTomaElSistemaElegido()
        EscribeRegistro()
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(".xlns\xl360sys").SetValue("tipoSys", "LORLEREL I COMERCIAL")
        Odb.GetField("sTipoSistema").SetValue(Nothing, Nothing)
        Dim login = NuevaForma("FrmGen06")
        Conduce(Sub() login.ShowDialog(), Function() Abierta("FrmGen06") IsNot Nothing)

        Assert.Equal("LORLEREL I COMERCIAL", CStr(Odb.GetField("sTipoSistema").GetValue(Nothing)))
    End Sub

    <Fact>
    Public Sub DevuelveValorDevuelveLaPrimeraColumna()
        Prueba.Empresa("Start001", "tbl00001tk")
        Ejecuta("INSERT INTO tbl00001tk (nombre, paterno, materno, clave) VALUES ('Ana', 'Ruiz', 'Paz', 'x')")

        Dim dts As New COMERCIAL.CLSdevuelveDts
        Assert.Equal("Ruiz", dts.DevuelveValor("paterno, materno, nombre", "tbl00001tk", "WHERE clave='x'", "S"))
        Assert.Equal("NULL", dts.DevuelveValor("paterno", "tbl00001tk", "WHERE clave='otra'", "S"))
    End Sub
End Class
