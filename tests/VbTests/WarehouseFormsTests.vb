''' <summary>
''' The warehouse screens (FrmRpAlm*, FrmAmp02, FrmApt04-06) as the menu opens them, against the
''' SQL Server stand-in that test.sh starts (SQLSERVER_INSTANCE), on a company database of their own.
''' </summary>
Public Class WarehouseFormsTests

    Private Const Empresa As String = "PruebasAlmacen"

    ''' <summary>
    ''' Points the program's connection (OdbConnection, a Friend module) at the stand-in the way
    ''' SeleccionaEmpresa does, and gives the company the rows a test needs.
    ''' </summary>
    Private Shared Sub PreparaEmpresa(ByVal ParamArray sentencias() As String)
        Dim instancia As String = Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE")
        Using cnHost As New System.Data.SqlClient.SqlConnection("Data Source=" & instancia & ";Initial Catalog=CompacWAdmin;User Id=sa;Password=sa")
            cnHost.Open()
            Try
                Using cmd As New System.Data.SqlClient.SqlCommand("CREATE DATABASE " & Empresa, cnHost) : cmd.ExecuteNonQuery() : End Using
            Catch ex As System.Data.SqlClient.SqlException
            End Try
        End Using
        Dim modulo As Type = GetType(COMERCIAL.FrmRpAlm03).Assembly.GetType("COMERCIAL.OdbConnection")
        modulo.GetField("sInstancia").SetValue(Nothing, instancia)
        modulo.GetField("sUsuario").SetValue(Nothing, "sa")
        modulo.GetField("sPassword").SetValue(Nothing, "sa")
        modulo.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        modulo.GetMethod("CreaConnection").Invoke(Nothing, New Object() {Empresa, "LORLEREL I COMERCIAL"})
        Dim cn As System.Data.SqlClient.SqlConnection = CType(modulo.GetProperty("getConnectionSQL").GetValue(Nothing), System.Data.SqlClient.SqlConnection)
        cn.Open()
        Try
            For Each tabla As String In {"planea_produccion", "seguimiento", "sustitucionmulti"}
                Try
                    Using cmd As New System.Data.SqlClient.SqlCommand("DROP TABLE dbo." & tabla, cn) : cmd.ExecuteNonQuery() : End Using
                Catch ex As System.Data.SqlClient.SqlException
                End Try
            Next
            Dim esquema() As String = {
                "CREATE TABLE planea_produccion (ident INT, orden INT, folio NVARCHAR(10), tipodoc NVARCHAR(5), seriedoc NVARCHAR(10), codigo NVARCHAR(30), padre NVARCHAR(30), seccion INT, cantidad FLOAT, ent_prod FLOAT, salida_act FLOAT, idprodu01 INT)",
                "CREATE TABLE seguimiento (cfolio INT, tipodoc NVARCHAR(5), serie NVARCHAR(10), partida INT, estado INT)",
                "CREATE TABLE sustitucionmulti (idmulti INT, idprodp INT, idprodh INT)"}
            For Each s As String In esquema
                Using cmd As New System.Data.SqlClient.SqlCommand(s, cn) : cmd.ExecuteNonQuery() : End Using
            Next
            For Each s As String In sentencias
                Using cmd As New System.Data.SqlClient.SqlCommand(s, cn) : cmd.ExecuteNonQuery() : End Using
            Next
        Finally
            cn.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RequiredAgainstProducedGivesTheDifferencePerProduct()
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                    "INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                    "INSERT INTO planea_produccion VALUES (3, 13, 'A01', 'P', '', 'PT-2', '0', 1, 3, 3, 0, 9)")
        Dim dt As System.Data.DataTable = New COMERCIAL.FrmRpAlm03().consulta("%12A01%")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("12A01->P", dt.Rows(0)("orden").ToString)
        Assert.Equal(6.0, CDbl(dt.Rows(0)("diferencia")))
    End Sub

    <Fact>
    Public Sub TrackingShowsTheStateOfEachOrder()
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                    "INSERT INTO seguimiento VALUES (12, 'P', '', 1, 21)")
        Dim dt As System.Data.DataTable = New COMERCIAL.FrmRpAlm04().consulta("%")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(21, CInt(dt.Rows(0)("estado")))
    End Sub

    <Fact>
    Public Sub MaterialInProcessListsOnlyIssuedMaterials()
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                    "INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                    "INSERT INTO planea_produccion VALUES (3, 12, 'A01', 'P', '', 'MP-2', 'PT-1', 3, 20, 0, 0, 9)")
        Dim dt As System.Data.DataTable = New COMERCIAL.FrmRpAlm05().consulta("%")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("MP-1", dt.Rows(0)("codigo").ToString)
        Assert.Equal(15.0, CDbl(dt.Rows(0)("pendiente")))
    End Sub

    <Fact>
    Public Sub SubstitutionPutsTheAuthorizedSubstituteOnThePlanningRow()
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                    "INSERT INTO sustitucionmulti VALUES (1, 8, 11)")
        Dim f As New COMERCIAL.FrmAmp02()
        Dim sustitutos As System.Data.DataTable = f.consulta("SELECT idprodh FROM sustitucionmulti WHERE idprodp = @valor", 8)
        Assert.Equal(11, CInt(sustitutos.Rows(0)(0)))
        f.sustituye(2, 11)
        Assert.Equal(11, CInt(f.consulta("SELECT idprodu01 FROM planea_produccion WHERE ident = @valor", 2).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub AMovementIsRefusedUntilEveryLineIsComplete()
        Dim f As New COMERCIAL.FrmApt04()
        Dim lineas As DataGridView = CType(f.Controls("DgvEntradas"), DataGridView)
        Assert.Equal("Falta el concepto", f.validaRenglones())
        f.Controls("txtConcepto").Text = "TRASP"
        Assert.Equal("No hay movimientos que guardar", f.validaRenglones())
        Dim i As Integer = lineas.Rows.Add()
        lineas.Item("codigo", i).Value = "PT-1"
        lineas.Item("cant", i).Value = "0"
        Assert.Equal("La cantidad debe ser mayor a 0 en el renglón 1", f.validaRenglones())
        lineas.Item("cant", i).Value = "5"
        lineas.Item("almacen", i).Value = "1"
        Assert.Equal("Falta el almacén destino en el renglón 1", f.validaRenglones())
        lineas.Item("idalmacenD", i).Value = "2"
        Assert.Equal("", f.validaRenglones())
    End Sub

End Class
