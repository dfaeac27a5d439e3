Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Utilities, lookups and general reports of 001 (issue 11), each opened through the main window's
''' menu as the program does, on a fresh company database of the SQL Server stand-in
''' (SQLSERVER_INSTANCE) for each test.
''' </summary>
Public Class UtilitiesJobsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Programa As Assembly = GetType(COMERCIAL.FrmPrincipal).Assembly
    Private Shared ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")
    Private ReadOnly baseEmpresa As String = "Uti_" & Guid.NewGuid().ToString("N").Substring(0, 8)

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

    ''' <summary>The form's control of that name, read from its designer field.</summary>
    Private Shared Function Control(Of T As Control)(ByVal f As Form, ByVal nombre As String) As T
        Dim todos As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Return CType(f.GetType.GetProperty(nombre, todos).GetValue(f), T)
    End Function

    Private Shared Sub Escribe(ByVal f As Form, ByVal nombre As String, ByVal texto As String)
        Control(Of Control)(f, nombre).Text = texto
    End Sub

    Private Shared Sub Pulsa(ByVal f As Form, ByVal boton As String)
        Dim todos As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        CType(f.GetType.GetProperty(boton, todos).GetValue(f), ToolStripItem).PerformClick()
        Application.DoEvents()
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
    Private Shared Function DesdeMenu(ByVal item As String, ByVal accion As Action(Of Form), Optional ByVal mensajes As List(Of String) = Nothing, Optional ByVal respuesta As DialogResult = DialogResult.OK) As Type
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
        Dim esperados As Boolean = mensajes IsNot Nothing
        If mensajes Is Nothing Then mensajes = New List(Of String)
        ' A message box holds the run under Xvfb: each one is read and closed with the answer given;
        ' unless the test asked for them, they fail it.
        Using vigia As New Timer With {.Interval = 200}
            AddHandler vigia.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                           If f.GetType.Name = "MessageBoxForm" Then
                                               Dim texto As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                               mensajes.Add(If(texto Is Nothing, f.Text, CStr(texto.GetValue(f))))
                                               f.DialogResult = respuesta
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
        If Not esperados AndAlso mensajes.Count > 0 Then Throw New Exception("Mensaje: " & String.Join(" | ", mensajes))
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

    Private Shared Sub Llama(ByVal f As Form, ByVal metodo As String, ByVal ParamArray args() As Object)
        f.GetType.GetMethod(metodo, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ' M10003 "Validación de movimientos" (FrmUti01): the received and issued quantities of a
    ' planned order are set from the movements of documents 32 and 33 that carry its key.
    <Fact>
    Public Sub ValidacionDeMovimientos_RecalculaLaOrden()
        Empresa("planea_produccion", "tblmovcostos", "sustitucionmulti")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, seccion, idprodu01, ent_prod, salida_act) VALUES (5, 'A', 'OP', '', '0', 1, 10, 0, 0), (5, 'A', 'OP', '', '10', 3, 20, 0, 0)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CTEXTOEXTRA1, CIDPRODUCTO, CIDDOCUMENTODE, CUNIDADES) VALUES (1, '5A->OP', 10, 32, 7), (2, '5A->OP', 20, 33, 3), (3, '5A->OP', 20, 33, 1), (4, '6A->OP', 20, 33, 9)")
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M10003", Sub(f) Pulsa(f, "tsbNuevo"), mensajes)
        Assert.Equal(GetType(COMERCIAL.FrmUti01), forma)
        Assert.Equal({"El proceso termino de forma satisfactoria"}, mensajes.ToArray)
        Assert.Equal(7.0, CDbl(Valor("SELECT ent_prod FROM planea_produccion WHERE idprodu01=10")))
        Assert.Equal(4.0, CDbl(Valor("SELECT salida_act FROM planea_produccion WHERE idprodu01=20")))
    End Sub

    Private Shared ReadOnly TablasSaldoCero As String() = {"seguimiento", "seguimientolog", "planea_produccion", "transacciodocto",
        "transacciomovi", "acumuladolotestk", "tblReservado", "tblmovcostos", "doc_embarque", "mov_embarque", "log_entregas_parciales",
        "subproducto", "tblActividades", "tblasignacion", "tblcapamov", "tblcostosgraltk", "tblcostunidmtks", "tbldetallecostostk",
        "tblgextras", "tblmaxmintk", "tblmonext", "tbloperarios", "tblprorrateoop", "tblsegcostoetks", "tiempos_de_liberacion",
        "unidad_conversion", "mails", "tblcalendario", "procesos", "maquinas", "moldes", "grupos", "moldes_maquina", "estruc_producto", "tblturnos"}

    ''' <summary>The user of CompacWAdmin with the given password, as the signed-in user.</summary>
    Private Sub Usuario(ByVal clave As String)
        Try
            EjecutaEn("CompacWAdmin", Script("tbl00001tkC"))
        Catch ex As SqlException
            ' made by an earlier test
        End Try
        EjecutaEn("CompacWAdmin", "INSERT INTO tbl00001tk (nombre, paterno, materno, clave, acceso, Totalopc, email, Clavec, Servsmtp, Puerto, Seguridad) VALUES ('ANA', 'RUIZ', 'SOTO', '" & clave & "', 0, 0, '', '', '', 25, 0)")
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            cn.Open()
            Principal().Susuario = CStr(New SqlCommand("SELECT MAX(iduser) FROM tbl00001tk WHERE clave='" & clave & "'", cn).ExecuteScalar())
        End Using
    End Sub

    ' M10005 "Saldo cero" (FrmGen23): with the user's password and the deletion confirmed, the
    ' production tables are emptied; the company's host tables are left.
    <Fact>
    Public Sub SaldoCero_VaciaLasTablasDeProduccion()
        Empresa(TablasSaldoCero)
        Dim clave As String = "s" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Ejecuta("INSERT INTO planea_produccion (orden, folio) VALUES (1, 'A')", "INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN) VALUES (1, '1')")
        Dim mensajes As New List(Of String)
        Dim forma As Type = DesdeMenu("M10005", Sub(f)
                                                    Escribe(f, "mskAcceso", clave)
                                                    Control(Of Button)(f, "btnConcepto").PerformClick()
                                                    Assert.Equal("Se han eliminado los registros", Control(Of Label)(f, "LblInfo").Text.Trim)
                                                End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(GetType(COMERCIAL.FrmGen23), forma)
        Assert.Equal(1, mensajes.Count)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM procesos")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM admAlmacenes")))
        Assert.Equal(baseEmpresa, CStr(Odb.GetField("ruta").GetValue(Nothing)))
    End Sub

    ' FrmGen23: a wrong password deletes nothing and asks nothing; without "Incluir Ingeniería" the
    ' engineering catalogues stay.
    <Fact>
    Public Sub SaldoCero_ContrasenaYIngenieria()
        Empresa(TablasSaldoCero)
        Dim clave As String = "s" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Ejecuta("INSERT INTO planea_produccion (orden, folio) VALUES (1, 'A')", "INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'P1')")
        Dim mensajes As New List(Of String)
        DesdeMenu("M10005", Sub(f)
                                Escribe(f, "mskAcceso", clave & "x")
                                Control(Of Button)(f, "btnConcepto").PerformClick()
                                Assert.Equal("Contraseña incorrecta", Control(Of Label)(f, "LblInfo").Text.Trim)
                                Assert.Equal(0, mensajes.Count)
                                Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
                                Escribe(f, "mskAcceso", clave)
                                Control(Of CheckBox)(f, "chkIng").Checked = False
                                Control(Of Button)(f, "btnConcepto").PerformClick()
                            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM planea_produccion")))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM procesos")))
    End Sub

End Class
