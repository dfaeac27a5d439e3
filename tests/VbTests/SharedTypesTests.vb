' Tests the shared helper classes and two logic classes directly, without opening any form.
' SharedTypesTests hands plain controls or strings to CLSLlenaControl and ClsFuncionesSDK, then
' checks the label, picture box, key event or returned text. CaracteristicasTests and
' ExistenciasLoteTests build a fresh company database with Empresa and seed it with Ejecuta. They
' then call clsCLogCaracteristicas or ClsFuncionesTK once and read the results back through Valor
' or the returned DataTable. Each test creates its own instances and data, so the only shared
' state is the read-only Naranja value.
Imports COMERCIAL

' The rules of 001's shared classes that the forms' jobs rest on: the message line, the key
' filters of the text boxes, the filter lists and the SDK text buffers.
Public Class SharedTypesTests

    ''' <summary>
    ''' Orange has no named colour, so it is kept as an ARGB integer; comparing ToArgb values means
    ''' a named colour and an equal ARGB colour count as the same.
    ''' </summary>
    Private Shared ReadOnly Naranja As Integer = Color.FromArgb(255, 128, 0).ToArgb()

    ''' <summary>
    ''' Kinds 0 and 3 both give RoyalBlue, kind 1 gives orange and kind 2 gives red.
    ''' </summary>
    <Theory>
    <InlineData(CShort(0), "RoyalBlue")>
    <InlineData(CShort(1), "Naranja")>
    <InlineData(CShort(2), "Red")>
    <InlineData(CShort(3), "RoyalBlue")>
    Public Sub Mensaje_ShowsTheTextInTheColourOfItsKind(tipo As Short, nombreColor As String)
        Dim llena As New CLSLlenaControl
        Dim lbl As New Label
        ' The picture starts hidden, so the Visible check shows that Mensaje turned it on.
        Dim pic As New PictureBox With {.Visible = False}

        llena.Mensaje(lbl, pic, "Proceso terminado", tipo)

        Assert.Equal("Proceso terminado", lbl.Text)
        ' For example, kind 1 compares against Naranja, while kind 2 compares against
        ' Color.FromName("Red").ToArgb().
        Dim esperado As Integer = If(nombreColor = "Naranja", Naranja, Color.FromName(nombreColor).ToArgb())
        Assert.Equal(esperado, lbl.ForeColor.ToArgb())
        Assert.True(pic.Visible)
    End Sub

    <Fact>
    Public Sub Mensaje_WithoutTextClearsTheLine()
        Dim llena As New CLSLlenaControl
        Dim lbl As New Label With {.Text = "Espere un momento"}
        Dim pic As New PictureBox With {.Visible = True}

        ' Only the label and picture are passed, so Mensaje runs with no text; it empties the line
        ' and hides the picture.
        llena.Mensaje(lbl, pic)

        Assert.Equal("", lbl.Text)
        Assert.False(pic.Visible)
    End Sub

    <Fact>
    Public Sub Numeros_WithoutLimitsTakesDigitsAndOnePoint()
        Dim llena As New CLSLlenaControl
        Dim txt As New TextBox With {.Text = "12.5"}

        Dim digito As New KeyPressEventArgs("7"c)
        llena.numeros(digito, txt)
        Dim letra As New KeyPressEventArgs("a"c)
        llena.numeros(letra, txt)
        ' The text "12.5" already holds a point, so this second point is refused, as the letter
        ' is.
        Dim punto As New KeyPressEventArgs("."c)
        llena.numeros(punto, txt)

        Assert.False(digito.Handled)
        Assert.True(letra.Handled)
        Assert.True(punto.Handled)
    End Sub

    <Fact>
    Public Sub Numeros_KeepsRoomForTheDecimals()
        ' Length 8 with 2 decimals leaves 5 digits before the point.
        Dim llena As New CLSLlenaControl
        ' Five digits already fill the 8 - 2 - 1 places before the point.
        Dim txt As New TextBox With {.Text = "12345"}

        Dim sexto As New KeyPressEventArgs("6"c)
        llena.numeros(sexto, txt, 8, 2)
        Dim punto As New KeyPressEventArgs("."c)
        ' The point passes because the text has none yet, which leaves room for the two decimals.
        llena.numeros(punto, txt, 8, 2)

        Assert.True(sexto.Handled)
        Assert.False(punto.Handled)
    End Sub

    <Fact>
    Public Sub ElaboraFiltro_TurnsAListIntoAnOrFilter()
        Dim llena As New CLSLlenaControl

        ' The trailing comma adds no empty term: "1,2," gives two terms joined by OR, each
        ' preceded by a space.
        Assert.Equal("( cidalmacen=1 OR  cidalmacen=2)", llena.ElaboraFiltro(0, "cidalmacen", "", "1,2,"))
        ' The third argument is wrapped around each value, so a quote turns A and B into 'A' and
        ' 'B'.
        Assert.Equal("( Ccodigoc01='A' OR  Ccodigoc01='B')", llena.ElaboraFiltro(0, "Ccodigoc01", "'", "A,B,"))
    End Sub

    <Fact>
    Public Sub EliminaEspaciosNulos_KeepsTheTextBeforeTheNull()
        Dim sdk As New ClsFuncionesSDK

        ' The text is cut at the null character and then trimmed, so the padding and everything
        ' after the null are dropped.
        Assert.Equal("ABC", sdk.fEliminaEspaciosNulos("ABC  " & ChrW(0) & "basura"))
        Assert.Equal("ABC", sdk.fEliminaEspaciosNulos("  ABC  "))
    End Sub

End Class

' The characteristic catalogue (FrmIng16) on a company database of the SQL Server stand-in.
Public Class CaracteristicasTests
    <Fact>
    Public Sub Actualiza_SavesTheCharacteristicAndItsNewValues()
        Empresa("Caract")
        Ejecuta("CREATE TABLE tkscaracteristicas (Idcaract int NOT NULL, Codigo varchar(20) NULL, Descrip varchar(100) NULL, Orden int NULL)")
        ' Idvalor is an identity column here, so the new value row gets its id from the database.
        Ejecuta("CREATE TABLE tksvalorcaracteristicas (Idvalor int IDENTITY(1,1) NOT NULL, Idcaract int NULL, Descripcor varchar(20) NULL, Descriplar varchar(100) NULL)")
        Ejecuta("INSERT INTO tkscaracteristicas (Idcaract, Codigo, Descrip, Orden) VALUES (7, 'COL', 'Colour', 1)")
        Dim caracteristica As New ClsEnt_Caracteristicas
        caracteristica.IdCaract_Caracteristica = 7
        caracteristica.Codigo_caracteristicas = "COL"
        caracteristica.Descrip_Caracteristica = "Color"
        Dim valor As New ClsEnt_ValorCaracteristicas
        valor.DescripCor_ValorCaracteristicas = "R"
        valor.DescripLarg_ValorCaracteristicas = "Rojo"
        Dim mensaje As String = ""

        Dim logica As New clsCLogCaracteristicas
        ' The stored description is 'Colour', so reading back 'Color' shows that the existing row
        ' was rewritten.
        logica.actualiza(caracteristica, mensaje, New List(Of ClsEnt_ValorCaracteristicas) From {valor})

        Assert.Equal("", mensaje)
        Assert.Equal("Color", CStr(Prueba.Valor("SELECT Descrip FROM tkscaracteristicas WHERE Idcaract = 7")))
        Assert.Equal("Rojo", CStr(Prueba.Valor("SELECT Descriplar FROM tksvalorcaracteristicas WHERE Idcaract = 7")))
    End Sub

    <Fact>
    Public Sub Eliminar_DeletesTheCharacteristicWithTheValuesOfItsGrid()
        Empresa("Caract")
        Ejecuta("CREATE TABLE tkscaracteristicas (Idcaract int NOT NULL, Codigo varchar(20) NULL, Descrip varchar(100) NULL, Orden int NULL)")
        ' Idvalor is not an identity column here, so the seeded value can carry the id 31 that the
        ' grid names.
        Ejecuta("CREATE TABLE tksvalorcaracteristicas (Idvalor int NOT NULL, Idcaract int NULL, Descripcor varchar(20) NULL, Descriplar varchar(100) NULL)")
        Ejecuta("CREATE TABLE prinovioCaract_valor (Cidmodel01 int NULL, Cidprodu01 int NULL, valorcarac varchar(255) NULL)")
        Ejecuta("INSERT INTO tkscaracteristicas (Idcaract, Codigo, Descrip, Orden) VALUES (7, 'COL', 'Color', 1)")
        Ejecuta("INSERT INTO tksvalorcaracteristicas (Idvalor, Idcaract, Descripcor, Descriplar) VALUES (31, 7, 'R', 'Rojo')")
        ' FrmIng16's values grid: short and long text, value id, state; then the blank row for a new value.
        Dim grid As New DataGridView With {.AllowUserToAddRows = False}
        For i As Integer = 1 To 4
            grid.Columns.Add("c" & i, "c" & i)
        Next
        ' The third cell, "31", is the Idvalor of the seeded value row.
        grid.Rows.Add("R", "Rojo", "31", "1")
        grid.Rows.Add()
        Dim caracteristica As New ClsEnt_Caracteristicas
        caracteristica.IdCaract_Caracteristica = 7
        caracteristica.Codigo_caracteristicas = "COL"
        caracteristica.Descrip_Caracteristica = "Color"
        Dim mensaje As String = ""

        Dim logica As New clsCLogCaracteristicas
        ' The empty message together with both zero counts shows that the blank grid row caused no
        ' error and that both tables were emptied.
        logica.eliminar(caracteristica, mensaje, grid)

        Assert.Equal("", mensaje)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tksvalorcaracteristicas")))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tkscaracteristicas")))
    End Sub
End Class

' The lot stock of ClsFuncionesTK (what M10001 "Consulta de lotes de producción" lists) on a company
' of the SQL Server stand-in: entries (document 33) add to their lot, exits (32) take from it.
Public Class ExistenciasLoteTests
    <Fact>
    Public Sub ExistenciasLote_SumsEntriesAndTakesExitsPerLot()
        Empresa("Lotes", "tblconceptostk", "mov_embarque")
        ' Documents whose CIDDOCUMENTODE is 33 are entries and those with 32 are exits. Lot L1
        ' gets 10 in warehouse 1 and 5 in warehouse 2, minus 4 taken out, which leaves 11; lot L2
        ' gets 3.
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'P01', 'Producto 1', 1)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO) VALUES (34, '34', 'Entrada'), (35, '35', 'Salida')",
                "INSERT INTO admDocumentos (CIDDOCUMENTO, CIDCONCEPTODOCUMENTO, CIDDOCUMENTODE, CFOLIO, CFECHA) VALUES (1, 34, 33, 1, '20261201'), (2, 35, 32, 1, '20261202')",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CAFECTAEXISTENCIA, CTEXTOEXTRA2) VALUES " &
                "(1, 1, 1, 1, 10, 1, 'L1'), (2, 1, 1, 2, 5, 1, 'L1'), (3, 1, 1, 1, 3, 1, 'L2'), (4, 2, 1, 1, 4, 2, 'L1')")

        ' The filter "1=1" keeps every movement of product 1, so both warehouses count towards the
        ' same lot.
        Dim lotes As DataTable = New ClsFuncionesTK().ExistenciasLote(1, "1=1", 0, 0, "")

        ' The result names the lot column CTEXTOEX02; each lot text is trimmed before it is used
        ' as a key.
        Dim unidades = lotes.Rows.Cast(Of DataRow).ToDictionary(Function(r) Trim(CStr(r("CTEXTOEX02"))), Function(r) CDbl(r("CUNIDADES")))
        Assert.Equal(2, unidades.Count)
        Assert.Equal(11.0, unidades("L1"))
        Assert.Equal(3.0, unidades("L2"))
    End Sub

    ' A lot with transfer outflows of 4 and 3 and no entry yet stands at -7, not at 4 - 3.
    <Fact>
    Public Sub ExistenciasLote_SalidasSinEntradasRestanDeCero()
        Empresa("LotesSal", "tblconceptostk", "mov_embarque")
        ' These movements have no document (CIDDOCUMENTO 0), are hidden and have CAFECTAEXISTENCIA
        ' 2, the same value as the exit in the previous test.
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CTIPOPRODUCTO) VALUES (1, 'P01', 'Producto 1', 1)",
                "INSERT INTO admMovimientos (CIDMOVIMIENTO, CIDDOCUMENTO, CIDPRODUCTO, CIDALMACEN, CUNIDADES, CAFECTAEXISTENCIA, CTEXTOEXTRA2, CMOVTOOCULTO) VALUES " &
                "(1, 0, 1, 1, 4, 2, 'L1', 1), (2, 0, 1, 1, 3, 2, 'L1', 1)")

        Dim lotes As DataTable = New ClsFuncionesTK().ExistenciasLote(1, "1=1", 0, 0, "")

        Assert.Equal(1, lotes.Rows.Count)
        ' Both outflows fall in the single L1 row: 0 - 4 - 3 = -7.
        Assert.Equal(-7.0, CDbl(lotes.Rows(0)("CUNIDADES")))
    End Sub
End Class
