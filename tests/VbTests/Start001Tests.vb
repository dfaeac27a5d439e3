''' <summary>
''' The start of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE, 127.0.0.1,14330 by
''' default): the connection settings in the registry as 003 writes them, the system type, the login
''' on tbl00001tk, the company list of CompacWAdmin and the main window. Each test makes its own
''' company database; its tables come from the program's own scripts. Runs as root (Mono keeps HKLM
''' and HKCR in a file store) under Xvfb.
''' </summary>
Public Class Start001Tests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Const RutaRegistro As String = "SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION"
    Private Shared ReadOnly Programa As System.Reflection.Assembly = GetType(COMERCIAL.CLSdevuelveDts).Assembly
    Private Shared ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")

    Private ReadOnly mensajes As New System.Collections.Generic.List(Of String)
    Private ReadOnly empresa As String = "Start001_" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly usuario As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Private Shared Sub Ejecuta(ByVal baseDatos As String, ByVal sql As String)
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & baseDatos & ";User Id=sa;Password=Prueba.01")
            con.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function Consulta(ByVal baseDatos As String, ByVal sql As String) As System.Data.DataTable
        Dim tabla As New System.Data.DataTable
        Using da As New System.Data.SqlClient.SqlDataAdapter(sql, "Data Source=" & Instancia & ";Initial Catalog=" & baseDatos & ";User Id=sa;Password=Prueba.01")
            da.Fill(tabla)
        End Using
        Return tabla
    End Function

    ''' <summary>The program's own CREATE TABLE script for a table (My.Resources.&lt;tabla&gt;C).</summary>
    Private Shared Function Script(ByVal nombre As String) As String
        Return New System.Resources.ResourceManager("COMERCIAL.Resources", Programa).GetString(nombre)
    End Function

    ''' <summary>
    ''' Data for the tries: a company database listed in CompacWAdmin.Empresas, and a user in
    ''' CompacWAdmin.tbl00001tk (the table made by the program's own script).
    ''' </summary>
    Private Sub PreparaServidor()
        Ejecuta("CompacWAdmin", "CREATE DATABASE [" & empresa & "]")
        Try
            Ejecuta("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As System.Data.SqlClient.SqlException
            ' made by an earlier test
        End Try
        Ejecuta("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso) VALUES ('" & usuario & "', 'Prueba', 'Uno', 'buena', 0)")
        Ejecuta("CompacWAdmin", "INSERT INTO Empresas (CidEmpresa, Cnombree01, CrutaDatos, CrutaRes01) VALUES (" &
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

    Private Shared Function Forma(ByVal nombre As String) As Form
        Return CType(Activator.CreateInstance(Programa.GetType(nombre)), Form)
    End Function

    Private Shared Function Busca(ByVal padre As Control, ByVal nombre As String) As Control
        Dim hallados = padre.Controls.Find(nombre, True)
        Return If(hallados.Length > 0, hallados(0), Nothing)
    End Function

    Private Shared Sub Clic(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>Closes any message box (or error dialog) that is open and keeps its text.</summary>
    Private Function CierraMensajes() As Boolean
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                Dim campo = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
                mensajes.Add(f.GetType().Name & ": " & If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                f.Close()
                Return True
            End If
        Next
        Return False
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

    ''' <summary>
    ''' Runs a modal window while a timer drives the user's steps, within a time limit. Mono does not
    ''' fire a timer again while its Tick runs, so each step is posted and may open further modal
    ''' windows; message boxes are closed from the Tick itself.
    ''' </summary>
    Private Sub Conduce(ByVal abre As Action, ByVal paso As Func(Of Boolean))
        Dim ancla As New Control
        ancla.CreateControl()
        Dim reloj As New Timer With {.Interval = 300}
        Dim pendiente = False
        Dim limite = DateTime.Now.AddSeconds(120)
        AddHandler reloj.Tick,
            Sub()
                If CierraMensajes() OrElse pendiente Then Return
                pendiente = True
                ancla.BeginInvoke(New Action(
                    Sub()
                        pendiente = False
                        If DateTime.Now > limite OrElse paso() Then
                            reloj.Stop()
                            For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                If f.Modal Then f.Close()
                            Next
                        End If
                    End Sub))
            End Sub
        reloj.Start()
        abre()
        reloj.Stop()
        ancla.Dispose()
    End Sub

    Private Function Abierta(ByVal nombre As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = nombre AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub LaCadenaDeInicioLeeElRegistroRechazaYAceptaElAccesoYMuestraLaEmpresa()
        PreparaServidor()
        EscribeRegistro()
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree(".xlns\xl360sys", False)
        ' tblconfiguraciontk rows that the main window's Load reads, in the program's own table.
        Ejecuta(empresa, Script("tblconfiguraciontkC"))
        For Each fila In {"44, 0, 'Planeación', 1, 102", "40, 0, 'Orden de producción', 1, 102", "42, 1, 'Sustitución', 0, 102", "26, 2, 'Decimales', 1, 120"}
            Ejecuta(empresa, "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (" & fila & ")")
        Next

        Dim intentos = 0
        Dim elegida = False
        Dim titulo As String = Nothing
        Dim login = Forma("COMERCIAL.FrmGen06")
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

        Dim lista = Forma("COMERCIAL.FrmGen001_Empresas")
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
        Dim tablas = Consulta(empresa, "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES").Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r(0)).ToLower()).ToList()
        For Each tabla In {"tbl00001tk", "tblconfiguraciontk", "tblaccesostks", "tksmenu", "seguimiento", "planea_produccion", "tblactualiza", "documentos_planea_produccion", "tblplaneamov"}
            Assert.Contains(tabla, tablas)
        Next
        ' verifica_datos ran: the version row exists.
        Assert.Equal(1, Consulta(empresa, "SELECT ident FROM tblconfiguraciontk WHERE ctipodoc = 666").Rows.Count)
        Assert.Contains(mensajes, Function(m) m.Contains("tblActualiza"))
    End Sub

    <Fact>
    Public Sub DevuelveValorDevuelveLaPrimeraColumna()
        Ejecuta("CompacWAdmin", "CREATE DATABASE [" & empresa & "]")
        Ejecuta(empresa, Script("tbl00001tkC"))
        Ejecuta(empresa, "INSERT INTO tbl00001tk (nombre, paterno, materno, clave) VALUES ('Ana', 'Ruiz', 'Paz', 'x')")
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {empresa, "LORLEREL I COMERCIAL"})

        Dim dts As New COMERCIAL.CLSdevuelveDts
        Assert.Equal("Ruiz", dts.DevuelveValor("paterno, materno, nombre", "tbl00001tk", "WHERE clave='x'", "S"))
        Assert.Equal("NULL", dts.DevuelveValor("paterno", "tbl00001tk", "WHERE clave='otra'", "S"))
    End Sub
End Class
