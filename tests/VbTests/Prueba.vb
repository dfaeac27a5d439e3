Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' What the test classes share: a fresh company database on the SQL Server stand-in
''' (SQLSERVER_INSTANCE) with the program pointed at it, its rows, the main window and its menu,
''' and the controls, toolbars and message boxes of the forms the program opens. The tests run one
''' at a time (-parallel none), so the company of the running test is kept here.
''' </summary>
Friend Module Prueba
    ' The SQL Server stand-in of the run.
    Friend ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    ' The program under test.
    Friend ReadOnly Programa As Assembly = GetType(COMERCIAL.FrmPrincipal).Assembly
    ' The program's connection module (OdbConnection, a Friend module): server, user, company, decimals.
    Friend ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")
    ' The members a form keeps to itself.
    Friend Const Privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ' The company database that the last Empresa made.
    Friend Base As String

    ' Makes the company database prefijo_xxxxxxxx with the program's own tables (My.Resources.<tabla>C),
    ' points the program's connection and FrmPrincipal at it as the company choice does; returns its name.
    Friend Function Empresa(ByVal prefijo As String, ByVal ParamArray tablas() As String) As String
        Base = prefijo & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        EjecutaEn("master", "CREATE DATABASE [" & Base & "]")
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {Base, "LORLEREL I COMERCIAL"})
        ' A main window an earlier test left shown (its Load shows it) is let go: the tests find it hidden.
        If Principal().Visible Then SueltaPrincipal()
        Principal().PRutaEmpresa = Base
        SueltaFormas()
        ' The program's default rows come in as the company's open puts them: tblActualiza's script and
        ' FrmGen001_Empresas.verifica_datos over it, into the tables that hold them (and the tables its
        ' ALTER rows bring up to date, which the open has made).
        For Each tabla As String In tablas.Union({"tblactualiza", "tblconfiguraciontk", "tblconceptostk", "estruc_producto"}, StringComparer.OrdinalIgnoreCase)
            Ejecuta(Script(tabla & "C"))
        Next
        Llama(NuevaForma("FrmGen001_Empresas"), "verifica_datos")
        Return Base
    End Function

    ' The company's decimals for quantities (and for costs when given), as FrmGen08 keeps them.
    Friend Sub Decimales(ByVal unidades As Integer, Optional ByVal costos As Integer = -1)
        Odb.GetField("iDecimalesUnidades").SetValue(Nothing, unidades)
        If costos >= 0 Then Odb.GetField("iDecimalesCostos").SetValue(Nothing, costos)
    End Sub

    ' The program's own SQL script of that name (My.Resources).
    Friend Function Script(ByVal nombre As String) As String
        Return New Resources.ResourceManager("COMERCIAL.Resources", Programa) With {.IgnoreCase = True}.GetString(nombre)
    End Function

    ' The connection string of the database (the company by default).
    Friend Function Conexion(Optional ByVal bd As String = Nothing) As String
        Return "Data Source=" & Instancia & ";Initial Catalog=" & If(bd, Base) & ";User Id=sa;Password=Prueba.01"
    End Function

    ' Runs the statements on that database.
    Friend Sub EjecutaEn(ByVal bd As String, ByVal ParamArray sql() As String)
        Using cn As New SqlConnection(Conexion(bd))
            cn.Open()
            For Each s As String In sql
                Using cmd As New SqlCommand(s, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ' Runs the statements on the company.
    Friend Sub Ejecuta(ByVal ParamArray sql() As String)
        EjecutaEn(Base, sql)
    End Sub

    ' The first column of the first row of the query on the company (Nothing when there is none).
    Friend Function Valor(ByVal sql As String) As Object
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' The rows of the query on that database.
    Friend Function ConsultaEn(ByVal bd As String, ByVal sql As String) As System.Data.DataTable
        Dim tabla As New System.Data.DataTable
        Using da As New SqlDataAdapter(sql, Conexion(bd))
            da.Fill(tabla)
        End Using
        Return tabla
    End Function

    ' The rows of the query on the company.
    Friend Function Consulta(ByVal sql As String) As System.Data.DataTable
        Return ConsultaEn(Base, sql)
    End Function

    ' The main window the program runs: My.Forms' default instance, that the forms read the company from.
    Friend Function Principal() As COMERCIAL.FrmPrincipal
        Dim todas As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Dim formas As Object = Programa.GetType("My.MyProject").GetProperty("Forms", todas).GetValue(Nothing)
        Return CType(formas.GetType.GetProperty("FrmPrincipal", todas).GetValue(formas), COMERCIAL.FrmPrincipal)
    End Function

    ' Lets go the main window (My.Forms makes a new one, not yet loaded, as at the program's start).
    Friend Sub SueltaPrincipal()
        Dim formas As Object = Programa.GetType("My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing)
        formas.GetType.GetProperty("FrmPrincipal").SetValue(formas, Nothing)
    End Sub

    ' Lets go the forms earlier steps opened, but the main window (My.Forms makes new ones, as at the program's
    ' start): a closed form keeps what it showed, and each test starts on a company of its own. The messages a
    ' form shows as it goes are closed.
    Friend Sub SueltaFormas()
        Dim formas As Object = Programa.GetType("My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing)
        Using vigia As Timer = Cierra(New List(Of String))
            For Each campo As FieldInfo In formas.GetType.GetFields(BindingFlags.Public Or BindingFlags.Instance)
                If campo.Name.StartsWith("m_") AndAlso campo.Name <> "m_FrmPrincipal" AndAlso campo.GetValue(formas) IsNot Nothing Then
                    formas.GetType.GetProperty(campo.Name.Substring(2)).SetValue(formas, Nothing)
                End If
            Next
        End Using
    End Sub

    ' A new form of the program of that name (COMERCIAL.<nombre>).
    Friend Function NuevaForma(ByVal nombre As String) As Form
        Return CType(Activator.CreateInstance(Programa.GetType("COMERCIAL." & nombre)), Form)
    End Function

    ' The control of that name on the form or inside it, else its designer field; Nothing when it has none.
    Friend Function Busca(ByVal padre As Control, ByVal nombre As String) As Control
        Dim hallados As Control() = padre.Controls.Find(nombre, True)
        If hallados.Length > 0 Then Return hallados(0)
        Dim campo As PropertyInfo = padre.GetType.GetProperty(nombre, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(campo Is Nothing, Nothing, TryCast(campo.GetValue(padre), Control))
    End Function

    ' The control of that name, as its type.
    Friend Function Busca(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return CType(Busca(padre, nombre), T)
    End Function

    ' The form's control of that name, as its type.
    Friend Function Control(Of T As Control)(ByVal f As Control, ByVal nombre As String) As T
        Return Busca(Of T)(f, nombre)
    End Function

    ' Types the text into the control of that name.
    Friend Sub Escribe(ByVal f As Control, ByVal nombre As String, ByVal texto As String)
        Busca(f, nombre).Text = texto
    End Sub

    ' Every control of that type inside padre, at any depth.
    Friend Function Todos(Of T As Control)(ByVal padre As Control) As List(Of T)
        Dim lista As New List(Of T)
        For Each c As Control In padre.Controls
            If TypeOf c Is T Then lista.Add(CType(c, T))
            lista.AddRange(Todos(Of T)(c))
        Next
        Return lista
    End Function

    ' The menu item of that name among the items or their drop-downs, at any depth; Nothing when none.
    Friend Function Opcion(ByVal items As ToolStripItemCollection, ByVal nombre As String) As ToolStripItem
        For Each it As ToolStripItem In items
            If it.Name = nombre Then Return it
            Dim menu As ToolStripDropDownItem = TryCast(it, ToolStripDropDownItem)
            If menu IsNot Nothing Then
                Dim hallado As ToolStripItem = Opcion(menu.DropDownItems, nombre)
                If hallado IsNot Nothing Then Return hallado
            End If
        Next
        Return Nothing
    End Function

    ' The item of that name on any tool strip of the form (or its drop-downs), else its designer field; Nothing when none.
    Friend Function Boton(ByVal f As Control, ByVal nombre As String) As ToolStripItem
        For Each barra As ToolStrip In Todos(Of ToolStrip)(f)
            Dim hallado As ToolStripItem = Opcion(barra.Items, nombre)
            If hallado IsNot Nothing Then Return hallado
        Next
        Dim campo As PropertyInfo = f.GetType.GetProperty(nombre, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        Return If(campo Is Nothing, Nothing, TryCast(campo.GetValue(f), ToolStripItem))
    End Function

    ' Clicks the toolbar item, else the button, of that name; fails when the form has neither.
    Friend Sub Clic(ByVal f As Control, ByVal nombre As String)
        Dim item As ToolStripItem = Boton(f, nombre)
        If item IsNot Nothing Then
            item.PerformClick()
        ElseIf TypeOf Busca(f, nombre) Is Button Then
            Busca(Of Button)(f, nombre).PerformClick()
        Else
            Throw New ArgumentException(nombre & " is not on " & f.Name)
        End If
    End Sub

    ' Clicks it as Clic does, then lets the form handle what the click started.
    Friend Sub Pulsa(ByVal f As Control, ByVal nombre As String)
        Clic(f, nombre)
        Application.DoEvents()
    End Sub

    ' Calls the form's own method of that name (public or not, of its class or a base class).
    Friend Function Llama(ByVal f As Form, ByVal metodo As String, ByVal ParamArray args() As Object) As Object
        Dim tipo As Type = f.GetType()
        While tipo.GetMethod(metodo, BindingFlags.Public Or Privado) Is Nothing
            tipo = tipo.BaseType
        End While
        Return tipo.GetMethod(metodo, BindingFlags.Public Or Privado).Invoke(f, args)
    End Function

    ' Whether the form's own load (its BackgroundWorkers) still runs.
    Friend Function Cargando(ByVal forma As Form) As Boolean
        Return forma.GetType().GetFields(Privado).
            Where(Function(c) c.FieldType Is GetType(System.ComponentModel.BackgroundWorker)).
            Any(Function(c) CType(c.GetValue(forma), System.ComponentModel.BackgroundWorker).IsBusy)
    End Function

    ''' <summary>
    ''' Shows the form modally, as the menu does, and once it is up and loaded runs the user's steps
    ''' and closes it, within a time limit. A timer of its own closes the message boxes and error
    ''' dialogs meanwhile, also those the steps raise, with the answer given, and keeps their texts.
    ''' </summary>
    Friend Sub Muestra(ByVal forma As Form, ByVal pasos As Action, ByVal mensajes As List(Of String), Optional ByVal respuesta As DialogResult = DialogResult.None)
        Dim vigia As Timer = Cierra(mensajes, respuesta)
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        Dim inicia As New Timer With {.Interval = 200}
        AddHandler inicia.Tick,
            Sub()
                If Not hecho AndAlso forma.Visible AndAlso Not Cargando(forma) Then
                    hecho = True
                    inicia.Stop()
                    forma.BeginInvoke(New Action(Sub()
                                                     pasos()
                                                     forma.Close()
                                                 End Sub))
                ElseIf DateTime.Now > limite Then
                    inicia.Stop()
                    forma.Close()
                End If
            End Sub
        inicia.Start()
        forma.ShowDialog()
        vigia.Dispose()
        inicia.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    ' The form's own member of that name (a designer property or a field).
    Friend Function Campo(Of T)(ByVal forma As Form, ByVal nombre As String) As T
        Dim propiedad As PropertyInfo = forma.GetType().GetProperty(nombre, BindingFlags.Public Or Privado)
        If propiedad IsNot Nothing Then Return CType(propiedad.GetValue(forma), T)
        Return CType(forma.GetType().GetField(nombre, BindingFlags.Public Or Privado).GetValue(forma), T)
    End Function

    ' Sets the form's field of that name, as the code that opens the form sets it.
    Friend Sub Campo(ByVal forma As Form, ByVal nombre As String, ByVal valor As Object)
        forma.GetType().GetField(nombre, BindingFlags.Public Or Privado).SetValue(forma, valor)
    End Sub

    ' The first sheet of the workbook that the Excel stand-in wrote last (when the program made Excel visible) since desde.
    Friend Function LibroEscrito(ByVal desde As DateTime) As Microsoft.Office.Interop.Excel.Worksheet
        Dim libro = IO.Directory.GetFiles(IO.Path.GetTempPath(), "Libro*.xlsx").Where(Function(a) IO.File.GetLastWriteTime(a) >= desde).OrderByDescending(Function(a) IO.File.GetLastWriteTime(a)).First()
        Return CType(New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(libro).Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)
    End Function

    ' The cell's value as text.
    Friend Function Celda(ByVal grid As DataGridView, ByVal fila As Integer, ByVal columna As Object) As String
        Return Convert.ToString(grid.Rows(fila).Cells(columna).Value)
    End Function

    ' Runs the message loop until listo holds or the time limit passes, as the user waits for the form's workers.
    Friend Sub Espera(ByVal listo As Func(Of Boolean), Optional ByVal segundos As Integer = 30)
        Dim limite As Date = Now.AddSeconds(segundos)
        Threading.Thread.Sleep(100)
        Do Until listo() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Application.DoEvents()
    End Sub

    ' The visible open form of that name (any case); Nothing when none.
    Friend Function Abierta(ByVal nombre As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) String.Equals(f.Name, nombre, StringComparison.OrdinalIgnoreCase) AndAlso f.Visible)
    End Function

    ' The text of a message box or error dialog.
    Friend Function TextoDe(ByVal caja As Form) As String
        Dim campo As FieldInfo = caja.GetType.GetField("msgbox_text", Privado)
        Return If(campo IsNot Nothing, CStr(campo.GetValue(caja)), caja.Text)
    End Function

    ' Whether the form is a message box or the error dialog of an unhandled exception.
    Friend Function EsMensaje(ByVal f As Form) As Boolean
        Return f.GetType.Name = "MessageBoxForm" OrElse f.GetType.Name = "ThreadExceptionDialog"
    End Function

    ' Closes the first open message box or error dialog with the answer given, keeping its text (after its kind
    ' when conTipo); whether there was one.
    Friend Function CierraMensajes(ByVal mensajes As List(Of String), Optional ByVal respuesta As DialogResult = DialogResult.None, Optional ByVal conTipo As Boolean = False) As Boolean
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If EsMensaje(f) Then
                mensajes.Add(If(conTipo, f.GetType().Name & ": ", "") & TextoDe(f))
                If respuesta <> DialogResult.None Then f.DialogResult = respuesta
                f.Close()
                Return True
            End If
        Next
        Return False
    End Function

    ' A started timer that closes each message box or error dialog with the answer given and keeps its text; Dispose stops it.
    Friend Function Cierra(ByVal mensajes As List(Of String), Optional ByVal respuesta As DialogResult = DialogResult.None) As Timer
        Dim reloj As New Timer With {.Interval = 150}
        AddHandler reloj.Tick, Sub() CierraMensajes(mensajes, respuesta)
        reloj.Start()
        Return reloj
    End Function

    ''' <summary>
    ''' Clicks the main window's menu item (shown and enabled, as the company's settings show it) and
    ''' runs accion on the form its handler opens, then closes that form; returns the form's type.
    ''' A message box is closed with respuesta; unless the test passes mensajes to keep them, it fails it.
    ''' </summary>
    Friend Function DesdeMenu(ByVal item As String, ByVal accion As Action(Of Form), Optional ByVal mensajes As List(Of String) = Nothing, Optional ByVal respuesta As DialogResult = DialogResult.OK) As Type
        Dim abierto As Type = Nothing
        Dim fallo As Exception = Nothing
        Dim menu As ToolStripItem = Opcion(Control(Of MenuStrip)(Principal(), "tsmPrincipal").Items, item)
        Dim padre As ToolStripItem = menu
        While padre IsNot Nothing
            padre.Visible = True
            padre.Enabled = True
            padre = padre.OwnerItem
        End While
        ' Forms left open by earlier tests are not the form: only one that the click opens is.
        Dim antes As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim esperados As Boolean = mensajes IsNot Nothing
        If mensajes Is Nothing Then mensajes = New List(Of String)
        ' A message box holds the run under Xvfb: each one is read and closed with the answer given.
        Using vigia As Timer = Cierra(mensajes, respuesta)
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
        End Using
        If Not esperados AndAlso mensajes.Count > 0 Then Throw New Exception("Mensaje: " & String.Join(" | ", mensajes))
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return abierto
    End Function

    ''' <summary>
    ''' Opens the menu item's form and runs the steps on it as Prueba.DesdeMenu does, then disposes the
    ''' form: shown modally it outlives Close, and left to the finalizer its layout fails under Mono
    ''' and ends the run; the menu makes a new one next time.
    ''' </summary>
    Friend Sub Abre(ByVal item As String, ByVal accion As Action(Of Form), Optional ByVal mensajes As List(Of String) = Nothing)
        Dim forma As Form = Nothing
        DesdeMenu(item, Sub(f)
                            forma = f
                            accion(f)
                        End Sub, mensajes)
        forma?.Dispose()
    End Sub

    ' Abre, as the user ANA signed in (FrmGen06), whose name the host's movements keep, writing dates day
    ' first as the program's users do (documentoAltonivel reads its date back so); both are given back after.
    Friend Sub AbreComoUsuario(ByVal item As String, ByVal accion As Action(Of Form), ByVal mensajes As List(Of String))
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Dim nombre = Principal().SNomusuario
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        Principal().SNomusuario = "ANA"
        Try
            Abre(item, accion, mensajes)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            Principal().SNomusuario = nombre
        End Try
    End Sub

    ''' <summary>
    ''' Runs a modal window (abre) while a timer drives the user's steps: each tick, unless cierraMensaje closed
    ''' a message box, paso is posted (so that it may open further modal windows) until it returns True
    ''' or the time limit passes; then the modal forms are closed.
    ''' </summary>
    Friend Sub Conduce(ByVal abre As Action, ByVal paso As Func(Of Boolean), ByVal cierraMensaje As Func(Of Boolean), Optional ByVal segundos As Integer = 60)
        Dim ancla As New Control
        ancla.CreateControl()
        Dim reloj As New Timer With {.Interval = 300}
        Dim pendiente = False
        Dim limite = DateTime.Now.AddSeconds(segundos)
        AddHandler reloj.Tick,
            Sub()
                If cierraMensaje() OrElse pendiente Then Return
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

    ''' <summary>
    ''' Runs a menu handler of FrmPrincipal (which opens its form modally), driven by Conduce: once the
    ''' form named shows (at once when no name is given), the steps run one a tick until each returns
    ''' True. Message boxes are closed and their texts returned.
    ''' </summary>
    Friend Function Menu(ByVal manejador As String, ByVal nombreForma As String, ByVal ParamArray pasos() As Func(Of Form, Boolean)) As List(Of String)
        Dim mensajes As New List(Of String)
        Dim ventana As Form = Principal()
        Dim indice = 0
        Conduce(Sub() ventana.GetType().GetMethod(manejador, Privado).Invoke(ventana, {ventana, EventArgs.Empty}),
                Function()
                    Dim forma = If(nombreForma Is Nothing, Nothing, Abierta(nombreForma))
                    If forma Is Nothing AndAlso nombreForma IsNot Nothing Then Return False
                    If pasos(indice)(forma) Then indice += 1
                    Return indice >= pasos.Length
                End Function,
                Function() CierraMensajes(mensajes))
        Return mensajes
    End Function

    ' Menu with one step that finds its form itself.
    Friend Function Menu(ByVal manejador As String, ByVal paso As Func(Of Boolean)) As List(Of String)
        Return Menu(manejador, Nothing, Function(f) paso())
    End Function

    ' Opens the F3 search with the button and picks the code; under Mono the search's grid shows its
    ' rows blank the first time, so that first search is left with Esc.
    Friend Sub EligeConF3(ByVal f As Form, ByVal boton As String, ByVal codigo As String)
        Using reloj = EligeEnBusqueda(Nothing)
            Pulsa(f, boton)
        End Using
        Using reloj = EligeEnBusqueda(codigo)
            Pulsa(f, boton)
        End Using
    End Sub

    ' Picks the row of the given code in the F3 search (FrmGen002_Busquedas, shown modally by the
    ' form), as Enter does; Nothing closes the search as Esc does.
    Friend Function EligeEnBusqueda(ByVal codigo As String) As Timer
        Dim reloj As New Timer With {.Interval = 100}
        Dim limite As Date = Now.AddSeconds(10)
        AddHandler reloj.Tick,
            Sub()
                Dim busqueda As Form = Abierta("FrmGen002_Busquedas")
                If busqueda Is Nothing Then Return
                Dim lista As DataGridView = Control(Of DataGridView)(busqueda, "ContieneDat")
                Dim hallada As DataGridViewRow = lista.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(fila) codigo IsNot Nothing AndAlso Trim(CStr(fila.Cells(0).Value)) = codigo)
                If hallada Is Nothing Then
                    If Now > limite OrElse (codigo Is Nothing AndAlso Now > limite.AddSeconds(-9)) Then reloj.Stop() : busqueda.Close()
                    Return
                End If
                reloj.Stop()
                lista.CurrentCell = hallada.Cells(0)
                Llama(busqueda, "SeleccionaRegistro")
            End Sub
        reloj.Start()
        Return reloj
    End Function

    ' The user of CompacWAdmin with the given password, as the signed-in user.
    Friend Sub Usuario(ByVal clave As String)
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As Exception
            ' made by an earlier test
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso, Totalopc, email, Clavec, Servsmtp, Puerto, Seguridad) VALUES ('ANA', 'RUIZ', 'SOTO', '" & clave & "', 0, 0, '', '', '', 25, 0)")
        Principal().Susuario = CStr(ConsultaEn("CompacWAdmin", "SELECT MAX(iduser) FROM tbl00001tk WHERE clave='" & clave & "'").Rows(0)(0))
    End Sub

    <DllImport("libX11")>
    Private Function XOpenDisplay(ByVal nombre As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")>
    Private Function XSetInputFocus(ByVal pantalla As IntPtr, ByVal ventana As IntPtr, ByVal regreso As Integer, ByVal tiempo As IntPtr) As Integer
    End Function
    <DllImport("libX11")>
    Private Function XCloseDisplay(ByVal pantalla As IntPtr) As Integer
    End Function

    ' The X server gives the control's window the keyboard, as a click on it does without a window manager.
    Friend Sub DaElTeclado(ByVal c As Control)
        Dim pantalla As IntPtr = XOpenDisplay(IntPtr.Zero)
        XSetInputFocus(pantalla, c.Handle, 1, IntPtr.Zero)
        XCloseDisplay(pantalla)
    End Sub

    ' The server-address row FechaServer reads, so that it adds none of its own.
    Friend Sub Servidor()
        Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('', 'Dirección del Servidor SQL Server', 2, 5001)")
    End Sub
End Module
