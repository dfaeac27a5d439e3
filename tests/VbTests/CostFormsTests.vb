''' <summary>
''' 001's cost and piecework jobs, each opened through FrmPrincipal's menu handler, against the SQL
''' Server stand-in (SQLSERVER_INSTANCE, 127.0.0.1,14330 by default). Each test makes its own
''' company database with the program's own table scripts and enters the data the job reads. The
''' program's types are reached by name, so this file builds while their code waits outside the
''' build. Runs under Xvfb.
''' </summary>
Public Class CostFormsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Programa As System.Reflection.Assembly = System.Reflection.Assembly.Load("COMERCIAL")
    Private Shared ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")
    Private Const Privado As System.Reflection.BindingFlags = System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance

    Private ReadOnly empresa As String = "Cos_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Private Sub Ejecuta(ByVal sql As String)
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & empresa & ";User Id=sa;Password=Prueba.01")
            con.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Valor(ByVal sql As String) As Object
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & empresa & ";User Id=sa;Password=Prueba.01")
            con.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand(sql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The company database with the program's scripts (My.Resources.&lt;tabla&gt;C) for the given
    ''' tables, and the program connected to it as the company list leaves it.
    ''' </summary>
    Private Sub PreparaEmpresa(ByVal ParamArray tablas() As String)
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            con.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand("CREATE DATABASE [" & empresa & "]", con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim recursos As New System.Resources.ResourceManager("COMERCIAL.Resources", Programa)
        For Each tabla In tablas
            Ejecuta(recursos.GetString(tabla & "C"))
        Next
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetField("iDecimalesUnidades").SetValue(Nothing, 2)
        Odb.GetField("iDecimalesCostos").SetValue(Nothing, 2)
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {empresa, "LORLEREL I COMERCIAL"})
    End Sub

    Private Shared Function Busca(ByVal padre As Control, ByVal nombre As String) As Control
        Dim hallados = padre.Controls.Find(nombre, True)
        Return If(hallados.Length > 0, hallados(0), Nothing)
    End Function

    Private Shared Sub Boton(ByVal forma As Form, ByVal nombre As String)
        For Each barra In forma.Controls.Find("tsMenu", True).Concat(forma.Controls.OfType(Of ToolStrip)())
            For Each item As ToolStripItem In CType(barra, ToolStrip).Items
                If item.Name = nombre Then item.PerformClick() : Return
            Next
        Next
        Throw New InvalidOperationException(nombre & " is not on the toolbar")
    End Sub

    Private Shared Function Abierta(ByVal nombre As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = nombre AndAlso f.Visible)
    End Function

    ''' <summary>Closes the open message boxes and error dialogs, keeping their texts.</summary>
    Private Shared Function CierraMensajes(ByVal mensajes As List(Of String)) As Boolean
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                Dim campo = f.GetType().GetField("msgbox_text", Privado)
                mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                f.Close()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs a menu handler of FrmPrincipal (which opens its form modally) while a timer drives the
    ''' user's steps, within a time limit; message boxes are closed and their texts returned.
    ''' </summary>
    Private Shared Function Menu(ByVal manejador As String, ByVal paso As Func(Of Boolean)) As List(Of String)
        Dim mensajes As New List(Of String)
        Dim principal = CType(Activator.CreateInstance(Programa.GetType("COMERCIAL.FrmPrincipal")), Form)
        Dim ancla As New Control
        ancla.CreateControl()
        Dim reloj As New Timer With {.Interval = 300}
        Dim pendiente = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                If CierraMensajes(mensajes) OrElse pendiente Then Return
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
        principal.GetType().GetMethod(manejador, Privado).Invoke(principal, {principal, EventArgs.Empty})
        reloj.Stop()
        ancla.Dispose()
        Return mensajes
    End Function

    Private Shared Function Celda(ByVal grid As DataGridView, ByVal fila As Integer, ByVal columna As String) As String
        Return Convert.ToString(grid.Rows(fila).Cells(columna).Value)
    End Function

    ''' <summary>Piecework data: two operators, one order with two coupons of one activity, two days captured.</summary>
    Private Sub DatosDestajo()
        PreparaEmpresa("tbloperarios", "tblActividades", "planea_produccion", "tblCupones", "tblcapturaoper")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP1', 'Ana')")
        Ejecuta("INSERT INTO tbloperarios (codoper, nomoper) VALUES ('OP2', 'Beto')")
        Ejecuta("INSERT INTO tblActividades (codactiv, nomactiv, minactiv) VALUES ('COS', 'Costura', 2)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos) VALUES (12, 'A', 'OP', '0', 1, 1, '', 0)")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Num_piezas, Tipo_cupon, Fecha_crea) VALUES (1, 1, 1, 100, '2', '2026-12-07')")
        Ejecuta("INSERT INTO tblCupones (id, Id_act, Id_docto, Num_piezas, Tipo_cupon, Fecha_crea) VALUES (2, 1, 1, 50, '2', '2026-12-07')")
        ' Ana works coupon 1 on two days of 540 shift minutes with 60 for the meal.
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, idactivida, cupones, fechatra, jornamin, comidmin, cost_act, minu_act) VALUES (1, 1, 1, '2026-12-08', 540, 60, 150.5, 2)")
        Ejecuta("INSERT INTO tblcapturaoper (idoperador, idactivida, cupones, fechatra, jornamin, comidmin, cost_act, minu_act) VALUES (1, 1, 1, '2026-12-09', 540, 60, 10, 2)")
    End Sub

    <Fact>
    Public Sub EficienciasYPagosPorOperario()
        DatosDestajo()
        Dim grid As DataGridView = Nothing
        Menu("M50234_Click",
            Function()
                Dim forma = Abierta("FrmRpDsj07")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(forma, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 31)
                Boton(forma, "tsbGenerar")
                grid = CType(Busca(forma, "dgvReporte"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("Ana", Celda(grid, 0, "Operario"))
        ' 2 minutes a piece for the 100 pieces of coupon 1, captured twice; 480 minutes a day.
        Assert.Equal(400.0, CDbl(Celda(grid, 0, "MinProducidos")))
        Assert.Equal(960.0, CDbl(Celda(grid, 0, "MinJornada")))
        Assert.Equal(41.67, CDbl(Celda(grid, 0, "Eficiencia")))
        Assert.Equal(160.5, CDbl(Celda(grid, 0, "Pago")))
    End Sub

    <Fact>
    Public Sub SeguimientoDeProduccionPorDestajo()
        DatosDestajo()
        Dim grid As DataGridView = Nothing
        Menu("M50236_Click",
            Function()
                Dim forma = Abierta("FrmRptDsj05")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpFechaI"), DateTimePicker).Value = New Date(2026, 12, 1)
                CType(Busca(forma, "dtpFechaF"), DateTimePicker).Value = New Date(2026, 12, 7)
                Boton(forma, "tsbGenerar")
                grid = CType(Busca(forma, "dgvReporte"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("COS", Celda(grid, 0, "Actividad"))
        Assert.Equal(2, CInt(Celda(grid, 0, "Cupones")))
        Assert.Equal(150, CInt(Celda(grid, 0, "Piezas")))
        Assert.Equal(1, CInt(Celda(grid, 0, "CuponesCapturados")))
        Assert.Equal(50.0, CDbl(Celda(grid, 0, "PiezasPendientes")))
    End Sub

    ''' <summary>An order with one cost line, its product classified and with two historic costs.</summary>
    Private Sub DatosCostos()
        PreparaEmpresa("planea_produccion", "tblmovcostos")
        Ejecuta("INSERT INTO admClasificacionesValores (CIDVALORCLASIFICACION, CCODIGOVALORCLASIFICACION, CIDCLASIFICACION, CVALORCLASIFICACION) VALUES (7, 'PLA', 28, 'Playeras')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDVALORCLASIFICACION4) VALUES (1, 'P1', 'Playera', 7)")
        Ejecuta("INSERT INTO admCostosHistoricos (CCOSTOH, CFECHACOSTOH, CIDALMACEN, CIDPRODUCTO) VALUES (6.5, '2026-12-01', 0, 1)")
        Ejecuta("INSERT INTO admCostosHistoricos (CCOSTOH, CFECHACOSTOH, CIDALMACEN, CIDPRODUCTO) VALUES (7.25, '2026-12-05', 0, 1)")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, padre, seccion, idprodu01, seriedoc, bcierrecos, ent_prod) VALUES (12, 'A', 'OP', '0', 1, 1, '', 0, 10)")
        Ejecuta("INSERT INTO tblmovcostos (ordprod, costo, idprodu01, cantidad, fecha, tipo) VALUES ('12A->OP', 5, 1, 4, '2026-12-07', 'MP')")
        Ejecuta("INSERT INTO tblmovcostos (ordprod, costo, idprodu01, cantidad, fecha, tipo) VALUES ('12A->OP', 9, 1, 1, '2026-11-30', 'MP')")
    End Sub

    <Fact>
    Public Sub CostoMensualPorClasificacion()
        DatosCostos()
        Dim grid As DataGridView = Nothing
        Menu("M44010_Click",
            Function()
                Dim forma = Abierta("FrmCos12")
                If forma Is Nothing Then Return False
                CType(Busca(forma, "dtpMes"), DateTimePicker).Value = New Date(2026, 12, 15)
                CType(Busca(forma, "cmbClasificacion"), ComboBox).SelectedIndex = 3
                Boton(forma, "tsbCalcular")
                grid = CType(Busca(forma, "dgvCostos"), DataGridView)
                Return True
            End Function)

        Assert.NotNull(grid)
        ' Only December's line counts: 4 units at 5.
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("Playeras", Celda(grid, 0, "Clasificacion"))
        Assert.Equal(4.0, CDbl(Celda(grid, 0, "Unidades")))
        Assert.Equal(20.0, CDbl(Celda(grid, 0, "Costo")))
        Assert.Equal(5.0, CDbl(Celda(grid, 0, "CostoUnitario")))
    End Sub

    <Fact>
    Public Sub CierreDeOrdenConRecosteoActual()
        DatosCostos()
        Dim cerrada = False
        Dim mensajes = Menu("M44008_Click",
            Function()
                Dim forma = Abierta("frmCos09")
                If forma Is Nothing Then Return False
                If cerrada Then Return True
                Busca(forma, "cmbFolioInicio").Text = "12A->OP"
                Busca(forma, "cmbFolioFin").Text = "12A->OP"
                CType(Busca(forma, "rdbReal"), RadioButton).Checked = True
                cerrada = True
                CType(Busca(forma, "btnCerrar"), Button).PerformClick()
                Return False
            End Function)

        Assert.Contains(mensajes, Function(m) m.Contains("satisfactoria"))
        Assert.Equal(1.0, CDbl(Valor("SELECT bcierrecos FROM planea_produccion WHERE orden=12")))
        ' "Actual" takes the product's latest cost.
        Assert.Equal(2, CInt(Valor("SELECT COUNT(*) FROM tblmovcostos WHERE costo=7.25")))
    End Sub
End Class
