''' <summary>
''' The engineering and planning jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE):
''' the operations and work-shift catalogs (FrmIng03, FrmIng10) and the reports the menu opens
''' (FrmRpOp01, FrmRpEst01, FrmRptPnl01), each shown as the menu shows it, on a company database
''' of its own whose tables come from the program's own scripts. Runs under Xvfb.
''' </summary>
Public Class EngineeringFormsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Programa As System.Reflection.Assembly = GetType(COMERCIAL.CLSdevuelveDts).Assembly
    Private Shared ReadOnly Odb As Type = Programa.GetType("COMERCIAL.OdbConnection")

    Private ReadOnly empresa As String = "Ing_" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Friend ReadOnly mensajes As New System.Collections.Generic.List(Of String)

    Friend Sub Ejecuta(ByVal sql As String)
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=" & empresa & ";User Id=sa;Password=Prueba.01")
            con.Open()
            Using cmd As New System.Data.SqlClient.SqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Function Consulta(ByVal sql As String) As System.Data.DataTable
        Dim tabla As New System.Data.DataTable
        Using da As New System.Data.SqlClient.SqlDataAdapter(sql, "Data Source=" & Instancia & ";Initial Catalog=" & empresa & ";User Id=sa;Password=Prueba.01")
            da.Fill(tabla)
        End Using
        Return tabla
    End Function

    ''' <summary>
    ''' A company database (the stand-in gives it the host's tables) with the program's own tables
    ''' (My.Resources.&lt;tabla&gt;C), and the program connected to it as the company it works on.
    ''' </summary>
    Friend Sub CreaEmpresa(ByVal ParamArray tablas() As String)
        Using con As New System.Data.SqlClient.SqlConnection("Data Source=" & Instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=Prueba.01")
            con.Open()
            Call New System.Data.SqlClient.SqlCommand("CREATE DATABASE [" & empresa & "]", con).ExecuteNonQuery()
        End Using
        Dim recursos As New System.Resources.ResourceManager("COMERCIAL.Resources", Programa)
        For Each t In tablas
            Ejecuta(recursos.GetString(t & "C"))
        Next
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {empresa, "LORLEREL I COMERCIAL"})
    End Sub

    Friend Shared Function NuevaForma(ByVal nombre As String) As Form
        Return CType(Activator.CreateInstance(Programa.GetType("COMERCIAL." & nombre)), Form)
    End Function

    Friend Shared Function Busca(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return CType(padre.Controls.Find(nombre, True)(0), T)
    End Function

    Friend Shared Sub Boton(ByVal forma As Form, ByVal nombre As String)
        For Each barra In forma.Controls.Find("ToolStrip1", True).Cast(Of ToolStrip)()
            For Each b As ToolStripItem In barra.Items
                If b.Name = nombre Then b.PerformClick()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the form modally, as the menu does, and runs the user's steps once it is up; message
    ''' boxes are closed and their text kept.
    ''' </summary>
    Friend Sub Muestra(ByVal forma As Form, ByVal pasos As Action)
        Dim reloj As New Timer With {.Interval = 200}
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                        Dim campo = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
                        mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.Close()
                        Return
                    End If
                Next
                If Not hecho AndAlso forma.Visible Then
                    hecho = True
                    reloj.Stop()
                    pasos()
                    forma.Close()
                ElseIf DateTime.Now > limite Then
                    reloj.Stop()
                    forma.Close()
                End If
            End Sub
        reloj.Start()
        forma.ShowDialog()
        reloj.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    ''' <summary>A click on the first row's second cell, as the user picks a row.</summary>
    Private Shared Sub Elige(ByVal grid As DataGridView)
        GetType(DataGridView).GetMethod("OnCellClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)})
    End Sub

    Private Shared Function Mensaje(ByVal forma As Form) As String
        Return Busca(Of Label)(forma, "LblInfo").Text
    End Function

    <Fact>
    Public Sub OperacionesDaDeAltaYModificaUnaOperacion()
        CreaEmpresa("procesos", "moldes", "estruc_producto", "moldes_maquina")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        Dim forma = NuevaForma("FrmIng03")
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtClave").Text = "OP-INY-1"
                Busca(Of TextBox)(forma, "txtNombre").Text = "Inyectar tapa"
                Busca(Of TextBox)(forma, "txtCavidades").Text = "4"
                Busca(Of TextBox)(forma, "txtTCambio").Text = "30"
                Boton(forma, "tstGuardar")
                ' the saved row, picked in the grid, renamed
                Dim grid = Busca(Of DataGridView)(forma, "DgvOperacion")
                Elige(grid)
                Busca(Of TextBox)(forma, "txtNombre").Text = "Inyectar tapa grande"
                Boton(forma, "tstGuardar")
            End Sub)
        Dim filas = Consulta("SELECT cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado FROM moldes")
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal("OP-INY-1", CStr(filas.Rows(0)("codigo_m")))
        Assert.Equal("Inyectar tapa grande", CStr(filas.Rows(0)("nombre")))
        Assert.Equal("INY", CStr(filas.Rows(0)("proceso")))
        Assert.Equal(4, CInt(filas.Rows(0)("n_cav")))
        Assert.Empty(mensajes)
    End Sub

    <Fact>
    Public Sub OperacionesNoEliminaUnaOperacionDeUnaEstructuraNiRepiteClaves()
        CreaEmpresa("procesos", "moldes", "estruc_producto", "moldes_maquina")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        Ejecuta("INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 1, 0, 1)")
        Dim id = CInt(Consulta("SELECT id_molde FROM moldes").Rows(0)(0))
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde) VALUES ('0', '1', '7" & id & "', 7, " & id & ")")
        Dim forma = NuevaForma("FrmIng03")
        Dim repetida As String = Nothing
        Dim enUso As String = Nothing
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtClave").Text = "OP1"
                Busca(Of TextBox)(forma, "txtNombre").Text = "Otra"
                Boton(forma, "tstGuardar")
                repetida = Mensaje(forma)
                Elige(Busca(Of DataGridView)(forma, "DgvOperacion"))
                Boton(forma, "tstEliminar")
                enUso = Mensaje(forma)
            End Sub)
        Assert.Contains("ya existe", repetida)
        Assert.Contains("no se puede eliminar", enUso)
        Assert.Equal(1, Consulta("SELECT id_molde FROM moldes").Rows.Count)
    End Sub

    <Fact>
    Public Sub JornadasGuardaLosDiasTurnosYHorasTrabajadas()
        CreaEmpresa("tblturnos", "grupos", "planea_produccion")
        Dim forma = NuevaForma("FrmIng10")
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtNombreGrupo").Text = "5x2"
                Busca(Of TextBox)(forma, "txtDiasSemana").Text = "5"
                Busca(Of TextBox)(forma, "txtTurnosDia").Text = "2"
                Busca(Of TextBox)(forma, "txtHoraIni").Text = "7"
                Dim horas = Busca(Of CheckedListBox)(forma, "lstHoras")
                For h = 7 To 22
                    horas.SetItemChecked(h, True)
                Next
                Boton(forma, "tstGuardar")
            End Sub)
        Dim fila = Consulta("SELECT * FROM tblturnos").Rows(0)
        Assert.Equal("5x2", CStr(fila("Nombregrup")))
        Assert.Equal(5, CInt(fila("Diacomplet")))
        Assert.Equal(2, CInt(fila("TurnoDiari")))
        Assert.Equal(0, CDbl(fila("Horat7")))
        Assert.Equal(1, CDbl(fila("Horat8")))
        Assert.Equal(16, Enumerable.Range(1, 24).Sum(Function(h) CDbl(fila("Horat" & h))))
        Assert.Empty(mensajes)
    End Sub

    <Fact>
    Public Sub JornadaDeUnGrupoNoSeElimina()
        CreaEmpresa("tblturnos", "grupos", "planea_produccion")
        Ejecuta("INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari) VALUES ('6x1', 6, 1)")
        Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (" & CInt(Consulta("SELECT idturno FROM tblturnos").Rows(0)(0)) & ", 'INY', 'M1')")
        Dim forma = NuevaForma("FrmIng10")
        Dim texto As String = Nothing
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvJornada"))
                Boton(forma, "tstEliminar")
                texto = Mensaje(forma)
            End Sub)
        Assert.Contains("no se puede eliminar", texto)
        Assert.Equal(1, Consulta("SELECT idturno FROM tblturnos").Rows.Count)
    End Sub

    ''' <summary>Two orders of the same product, each with one material row.</summary>
    Private Sub DosOrdenes()
        CreaEmpresa("planea_produccion")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP')")
        For Each orden In {10, 11}
            Ejecuta("INSERT INTO planea_produccion (orden, folio, padre, codigo, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD, maquina) VALUES (" & orden & ", 'A', '0', '1', 1, 'INY', 3, 1000, 1000, 'M1')")
            Ejecuta("INSERT INTO planea_produccion (orden, folio, padre, codigo, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD) VALUES (" & orden & ", 'A', '1', '2', 2, 'INY', 2, 2.5, " & (orden - 5) & ")")
        Next
    End Sub

    Private Function Reporte(ByVal nombre As String, ByVal desde As String, ByVal hasta As String, Optional ByVal titulo As String = Nothing) As DataGridView
        Dim forma = NuevaForma(nombre)
        If titulo IsNot Nothing Then Busca(Of Label)(forma, "lblTitulo").Text = titulo
        Dim grid As DataGridView = Nothing
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtDesde").Text = desde
                Busca(Of TextBox)(forma, "txtHasta").Text = hasta
                Boton(forma, "tstConsultar")
                grid = Busca(Of DataGridView)(forma, "DgvReporte")
            End Sub)
        Assert.Empty(mensajes)
        Return grid
    End Function

    <Fact>
    Public Sub AgrupacionDeRequerimientosSumaCadaMaterialDeLasOrdenes()
        DosOrdenes()
        Dim grid = Reporte("FrmRptPnl01", "10", "11")
        Assert.Equal(1, grid.RowCount)
        Assert.Equal("RESINA", CStr(grid.Rows(0).Cells("Codigo").Value).Trim())
        Assert.Equal(11.0, CDbl(grid.Rows(0).Cells("Requerido").Value))
    End Sub

    <Fact>
    Public Sub OrdenDeProduccionGeneralYPlaneada()
        DosOrdenes()
        Dim general = Reporte("FrmRpOp01", "11", "11", "Orden de producción")
        Assert.Equal(1, general.RowCount)
        Assert.Equal("TAPA", CStr(general.Rows(0).Cells("Codigo").Value).Trim())
        Dim planeada = Reporte("FrmRpOp01", "11", "11", "Orden de producción planeada")
        Assert.Equal(2, planeada.RowCount)
        Assert.Equal("M1", CStr(planeada.Rows(0).Cells("Maquina").Value).Trim())
    End Sub

    <Fact>
    Public Sub EstructurasDeProductosListaLosRenglonesDelRango()
        CreaEmpresa("estruc_producto")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP'), (3, 'VASO', 'Vaso')")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, cantidad, n_optimo) VALUES ('0', '1', '15', 1, 'INY', 1, 1), ('1', '2', '15', 2, 'INY', 2.5, 1), ('0', '9', '35', 3, 'INY', 1, 1)")
        Dim grid = Reporte("FrmRpEst01", "TAPA", "TAPA")
        Assert.Equal(2, grid.RowCount)
        Assert.Equal("RESINA", CStr(grid.Rows(1).Cells("Componente").Value).Trim())
        Assert.Equal(2.5, CDbl(grid.Rows(1).Cells("Cantidad").Value))
    End Sub
End Class
