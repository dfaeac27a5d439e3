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
    Private ReadOnly usuario As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>
    ''' Data for the tries: a company database listed in CompacWAdmin.Empresas, and a user in
    ''' CompacWAdmin.tbl00001tk (the table made by the program's own script).
    ''' </summary>
    Private Sub PreparaServidor()
        EjecutaEn("CompacWAdmin", "CREATE DATABASE [" & empresa & "]")
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As System.Data.SqlClient.SqlException
            ' made by an earlier test
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso) VALUES ('" & usuario & "', 'Prueba', 'Uno', 'buena', 0)")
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
    Private Function AbreEmpresa(ByVal lista As Form) As Boolean
        Dim grid = CType(Busca(lista, "GrdEmpresas"), DataGridView)
        For Each fila As DataGridViewRow In grid.Rows
            If Convert.ToString(fila.Cells("Cnombree01").Value).Trim() = "Empresa " & empresa Then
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

    <Fact>
    Public Sub LaCadenaDeInicioLeeElRegistroRechazaYAceptaElAccesoYMuestraLaEmpresa()
        PreparaServidor()
        EscribeRegistro()
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(".xlns\xl360sys", False)
        ' tblconfiguraciontk rows that the main window's Load reads, in the program's own table.
        EjecutaEn(empresa, Script("tblconfiguraciontkC"))
        For Each fila In {"44, 0, 'Planeación', 1, 102", "40, 0, 'Orden de producción', 1, 102", "42, 1, 'Sustitución', 0, 102", "26, 2, 'Decimales', 1, 120"}
            EjecutaEn(empresa, "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (" & fila & ")")
        Next

        Dim intentos = 0
        Dim elegida = False
        Dim titulo As String = Nothing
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
                    Busca(login, "txtUser").Text = usuario
                    Busca(login, "txtClave").Text = If(intentos = 0, "mala", "buena")
                    intentos += 1
                    CType(Busca(login, "Button1"), Button).PerformClick()
                    Return False
                End If
                Dim lista = Abierta("FrmGen001_Empresas")
                If lista IsNot Nothing AndAlso Not elegida Then
                    elegida = True
                    elegida = AbreEmpresa(lista)
                    Return False
                End If
                Dim principal = Abierta("FrmPrincipal")
                If principal IsNot Nothing AndAlso principal.Text.Contains("Empresa " & empresa) Then
                    titulo = principal.Text
                    Return True
                End If
                Return False
            End Function)

        Assert.Contains(mensajes, Function(m) m.Contains("Contraseña incorrecta"))
        Assert.True(elegida, "the company list does not show the company")
        Assert.Equal("LORLEREL I COMERCIAL", CStr(Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(".xlns\xl360sys").GetValue("tipoSys")))
        Assert.Equal(Instancia, CStr(Odb.GetField("sInstancia").GetValue(Nothing)))
        Assert.Equal("Prueba.01", CStr(Odb.GetField("sPassword").GetValue(Nothing)))
        Assert.NotNull(titulo)
        Assert.DoesNotContain(mensajes, Function(m) m.StartsWith("ThreadExceptionDialog"))
    End Sub

    <Fact>
    Public Sub LaEmpresaElegidaCreaLasTablasDelComplemento()
        PreparaServidor()
        EscribeRegistro()
        Call New COMERCIAL.RegistroAdminPaq().get_informacion_Produccion()
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {"CompacWAdmin", "LORLEREL I COMERCIAL"})

        Dim lista = NuevaForma("FrmGen001_Empresas")
        Dim abierta = False
        Conduce(Sub() lista.ShowDialog(),
            Function()
                If Not abierta AndAlso lista.Visible Then
                    abierta = True
                    abierta = AbreEmpresa(lista)
                End If
                Return abierta AndAlso Not lista.Visible
            End Function)

        Assert.True(abierta, "the company list does not show the company")
        Dim tablas = ConsultaEn(empresa, "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES").Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r(0)).ToLower()).ToList()
        For Each tabla In {"tbl00001tk", "tblconfiguraciontk", "tblaccesostks", "tksmenu", "seguimiento", "planea_produccion", "tblactualiza", "documentos_planea_produccion", "tblplaneamov"}
            Assert.Contains(tabla, tablas)
        Next
        ' verifica_datos ran: the version row exists.
        Assert.Equal(1, ConsultaEn(empresa, "SELECT ident FROM tblconfiguraciontk WHERE ctipodoc = 666").Rows.Count)
        Assert.Contains(mensajes, Function(m) m.Contains("tblActualiza"))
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
