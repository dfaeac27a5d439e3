''' <summary>
''' The warehouse screens (FrmRpAlm03-05, FrmAmp02, FrmApt04) made as the menu makes them, against
''' the SQL Server stand-in (SQLSERVER_INSTANCE), each test on a company database of its own. The
''' forms are made by name, so this file builds while their code is outside the build.
''' </summary>
Public Class WarehouseFormsTests
    ''' <summary>
    ''' Builds the screen from its type name under COMERCIAL using its parameterless constructor.
    ''' The result is typed Object, so each call a test makes on it is resolved by name at run time.
    ''' </summary>
    Private Shared Function Forma(ByVal nombre As String) As Object
        Return Activator.CreateInstance(Programa.GetType("COMERCIAL." & nombre))
    End Function

    ''' <summary>
    ''' A company database with the rows a test needs, opened as the program's connection
    ''' (OdbConnection, a Friend module) the way SeleccionaEmpresa opens it.
    ''' </summary>
    Private Sub PreparaEmpresa(ByVal ParamArray sentencias() As String)
        ' The tables and rows below go into the company database this call names, so it has to run
        ' first.
        Empresa("Almacen")
        Ejecuta(
            "CREATE TABLE planea_produccion (ident INT, orden INT, folio NVARCHAR(10), tipodoc NVARCHAR(5), seriedoc NVARCHAR(10), codigo NVARCHAR(30), padre NVARCHAR(30), seccion INT, cantidad FLOAT, ent_prod FLOAT, salida_act FLOAT, idprodu01 INT)",
            "CREATE TABLE seguimiento (cfolio INT, tipodoc NVARCHAR(5), serie NVARCHAR(10), partida INT, estado INT)",
            "CREATE TABLE sustitucionmulti (idmulti INT, idprodp INT, idprodh INT)")
        ' The test's own INSERTs run last because they fill the three tables created just above.
        Ejecuta(sentencias)
    End Sub

    <Fact>
    Public Sub RequiredAgainstProducedGivesTheDifferencePerProduct()
        ' Expected result: only order 12 of line A01 matches the filter, and its finished row PT-1
        ' gives 10 planned less 4 produced, which is 6. The PT-2 row is left out because it
        ' belongs to order 13.
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                       "INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                       "INSERT INTO planea_produccion VALUES (3, 13, 'A01', 'P', '', 'PT-2', '0', 1, 3, 3, 0, 9)")
        Dim dt As System.Data.DataTable = Forma("FrmRpAlm03").consulta("%12A01%")
        Assert.Equal(1, dt.Rows.Count)
        ' The order is expected in the form order, folio, "->" and document type, here "12A01->P".
        Assert.Equal("12A01->P", dt.Rows(0)("orden").ToString)
        Assert.Equal(6.0, CDbl(dt.Rows(0)("diferencia")))
    End Sub

    <Fact>
    Public Sub TrackingShowsTheStateOfEachOrder()
        ' The tracking row is tied to order 12 by cfolio and document type 'P', and 21 is the
        ' state the report must return.
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                       "INSERT INTO seguimiento VALUES (12, 'P', '', 1, 21)")
        Dim dt As System.Data.DataTable = Forma("FrmRpAlm04").consulta("%")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(21, CInt(dt.Rows(0)("estado")))
    End Sub

    <Fact>
    Public Sub MaterialInProcessListsOnlyIssuedMaterials()
        ' Expected result: MP-1 has had 5 issued, so 20 less 5 leaves 15 pending. MP-2 has had
        ' nothing issued and must not appear.
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (1, 12, 'A01', 'P', '', 'PT-1', '0', 1, 10, 4, 0, 7)",
                       "INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                       "INSERT INTO planea_produccion VALUES (3, 12, 'A01', 'P', '', 'MP-2', 'PT-1', 3, 20, 0, 0, 9)")
        Dim dt As System.Data.DataTable = Forma("FrmRpAlm05").consulta("%")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("MP-1", dt.Rows(0)("codigo").ToString)
        Assert.Equal(15.0, CDbl(dt.Rows(0)("pendiente")))
    End Sub

    <Fact>
    Public Sub SubstitutionPutsTheAuthorizedSubstituteOnThePlanningRow()
        ' Planning row 2 uses product 8, and the multi-substitution catalogue lets product 8 be
        ' replaced by product 11.
        PreparaEmpresa("INSERT INTO planea_produccion VALUES (2, 12, 'A01', 'P', '', 'MP-1', 'PT-1', 3, 20, 0, 5, 8)",
                       "INSERT INTO sustitucionmulti VALUES (1, 8, 11)")
        Dim f As Object = Forma("FrmAmp02")
        Dim sustitutos As System.Data.DataTable = f.consulta("SELECT idprodh FROM sustitucionmulti WHERE idprodp = @valor", 8)
        Assert.Equal(11, CInt(sustitutos.Rows(0)(0)))
        ' After the substitution, the planning row identified by 2 is expected to carry product 11
        ' instead of 8.
        f.sustituye(2, 11)
        Dim plan As System.Data.DataTable = f.consulta("SELECT idprodu01 FROM planea_produccion WHERE ident = @valor", 2)
        Assert.Equal(11, CInt(plan.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub AMovementIsRefusedUntilEveryLineIsComplete()
        ' The form is created but never shown, and its controls are found by name.
        Dim f As Form = CType(Forma("FrmApt04"), Form)
        Dim lineas As DataGridView = CType(f.Controls("DgvEntradas"), DataGridView)
        Dim pantalla As Object = f
        ' The checks are expected in a fixed order: concept, then at least one line, then a
        ' quantity above 0, then a destination warehouse. Each message names the line counting
        ' from 1. An empty string means every check passed.
        Assert.Equal("Falta el concepto", pantalla.validaRenglones())
        f.Controls("txtConcepto").Text = "TRASP"
        Assert.Equal("No hay movimientos que guardar", pantalla.validaRenglones())
        Dim i As Integer = lineas.Rows.Add()
        lineas.Item("codigo", i).Value = "PT-1"
        lineas.Item("cant", i).Value = "0"
        Assert.Equal("La cantidad debe ser mayor a 0 en el renglón 1", pantalla.validaRenglones())
        lineas.Item("cant", i).Value = "5"
        lineas.Item("almacen", i).Value = "1"
        Assert.Equal("Falta el almacén destino en el renglón 1", pantalla.validaRenglones())
        lineas.Item("idalmacenD", i).Value = "2"
        Assert.Equal("", pantalla.validaRenglones())
    End Sub

End Class
