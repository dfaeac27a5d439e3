' Drives three screens of the main window end to end against a real SQL Server company database.
' Each test reseeds the rows it needs, opens the form through its menu key, works the form's
' controls inside a callback, and asserts afterwards on values the callback copied out or on the
' database itself. Conecta must run first in each test, because it creates the shared company
' database and points the program's own connection globals at it. The connection it returns
' belongs to the test and serves Ejecuta, Valor and Tabla for setup and checks. The database
' outlives each test, so setup either recreates tables or deletes the rows it is about to insert.
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Jobs of the main window's general screens, each through the form the menu opens, on
''' a company database of the SQL Server stand-in that test.sh starts (SQLSERVER_INSTANCE).
''' </summary>
Public Class MainWindowFormsTests

    ''' <summary>
    ''' Name of the database that every test shares; it is also handed to the program as its company
    ''' path.
    ''' </summary>
    Private Const Empresa As String = "VbTestsGenerales"

    ''' <summary>
    ''' Points the program's connection (OdbConnection, a Friend module) at the test company the way
    ''' the company choice does, and returns a connection of its own for the test's rows.
    ''' </summary>
    Private Shared Function Conecta() As SqlConnection
        ' OdbConnection is Friend, so it is found by name through the assembly that holds
        ' FRMGEN14, and its fields and method are reached by reflection.
        Dim odb As Type = GetType(COMERCIAL.FRMGEN14).Assembly.GetType("COMERCIAL.OdbConnection")
        Dim instancia As String = Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE")
        Using master As New SqlConnection("Data Source=" & instancia & ";Initial Catalog=master;User Id=sa;Password=Prueba.01")
            master.Open()
            Try
                ' Error 1801 means the database already exists, which is expected from the second
                ' test of a run on; any other SqlException propagates.
                Ejecuta(master, "CREATE DATABASE " & Empresa)
            Catch ex As SqlException When ex.Number = 1801
                ' made by an earlier test of this run
            End Try
        End Using
        ' The login globals are filled before CreaConnection runs, with the same instance and
        ' login the test's own connection uses below.
        odb.GetField("sInstancia").SetValue(Nothing, instancia)
        odb.GetField("sUsuario").SetValue(Nothing, "sa")
        odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        odb.GetMethod("CreaConnection").Invoke(Nothing, New Object() {Empresa, "LORLEREL I COMERCIAL"})
        Principal().PRutaEmpresa = Empresa
        ' A separate connection on the same database keeps setup and checks apart from the
        ' program's connection; the caller disposes it through Using.
        Dim cn As New SqlConnection("Data Source=" & instancia & ";Initial Catalog=" & Empresa & ";User Id=sa;Password=Prueba.01")
        cn.Open()
        Return cn
    End Function

    Private Shared Sub Ejecuta(ByVal cn As SqlConnection, ByVal ParamArray sql() As String)
        ' Statements run in the given order, each as its own command; an exception stops the rest
        ' and leaves the earlier ones applied.
        For Each s As String In sql
            Using cmd As New SqlCommand(s, cn)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    Private Shared Function Valor(ByVal cn As SqlConnection, ByVal sql As String) As Object
        Using cmd As New SqlCommand(sql, cn)
            ' ExecuteScalar gives the first column of the first row, or Nothing when the query
            ' returns no rows.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Makes the table anew from the program's own CREATE TABLE script (My.Resources.&lt;tabla&gt;C).
    ''' </summary>
    Private Shared Sub Tabla(ByVal cn As SqlConnection, ByVal nombre As String)
        ' The name is matched in any schema while the drop targets dbo; when the table is absent
        ' only the create runs.
        If CInt(Valor(cn, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = '" & nombre & "'")) > 0 Then
            Ejecuta(cn, "DROP TABLE dbo." & nombre)
        End If
        ' The create script is the resource named after the table plus C, e.g. tiempome gives
        ' tiempomeC.
        Ejecuta(cn, Script(nombre & "C"))
    End Sub

    <Fact>
    Public Sub TiemposMuertosListsTheDowntimeOfThePeriodWithItsTotal()
        Using cn As SqlConnection = Conecta()
            ' Recreating the tables leaves them empty, so the counts below don't see rows from
            ' earlier runs.
            Tabla(cn, "tblconceptostk")
            Tabla(cn, "planea_produccion")
            Tabla(cn, "tiempome")
            Ejecuta(cn, "INSERT INTO tblconceptostk (Ident, Clave, Descrip, Depto, ctipodoc, valida) VALUES (5, 'PNOP', 'Falla de energía', '', 70, 0)",
                        "INSERT INTO tblconceptostk (Ident, Clave, Descrip, Depto, ctipodoc, valida) VALUES (6, 'PNOP', 'Horas extra', '', 72, 0)",
                        "INSERT INTO planea_produccion (orden, folio, codigo) VALUES (7, 'A', 'PT-100')")
            ' The insert leaves ident to the table, so it is read back and used as identpp for the
            ' downtime rows.
            Dim op As Integer = CInt(Valor(cn, "SELECT ident FROM planea_produccion WHERE orden = 7"))
            ' For 1 to 31 December the expected two rows and total of 4 match the two tipo 1
            ' December rows, 2.5 + 1.5; the 8 hours fall in November and the 4-hour row has tipo
            ' 2.
            Ejecuta(cn, "INSERT INTO tiempome (identpp, tipo, Fecha, Horas, identtc) VALUES (" & op & ", 1, '20261203', 2.5, 5)",
                        "INSERT INTO tiempome (identpp, tipo, Fecha, Horas, identtc) VALUES (" & op & ", 1, '20261210', 1.5, 5)",
                        "INSERT INTO tiempome (identpp, tipo, Fecha, Horas, identtc) VALUES (" & op & ", 2, '20261204', 4, 6)",
                        "INSERT INTO tiempome (identpp, tipo, Fecha, Horas, identtc) VALUES (" & op & ", 1, '20261120', 8, 5)")

            ' The callback copies what it reads into these locals, and the assertions run after
            ' DesdeMenu returns.
            Dim filas As Integer, descrip As String = "", codigo As String = "", total As String = ""
            Dim abierto As Type = DesdeMenu("M50009", Sub(f)
                                                          Control(Of DateTimePicker)(f, "dtpDel").Value = New Date(2026, 12, 1)
                                                          Control(Of DateTimePicker)(f, "dtpAl").Value = New Date(2026, 12, 31)
                                                          Pulsa(f, "tstConsultar")
                                                          Dim grid As DataGridView = Control(Of DataGridView)(f, "dgvTiempos")
                                                          filas = grid.Rows.Count
                                                          ' Trim lets padded column values compare with the
                                                          ' inserted text.
                                                          descrip = grid.Rows(0).Cells("descrip").Value.ToString.Trim
                                                          codigo = grid.Rows(1).Cells("codigo").Value.ToString.Trim
                                                          total = Control(Of TextBox)(f, "txtTotal").Text
                                                      End Sub)
            ' Confirms that menu key M50009 opened FRMGEN14 and not another form.
            Assert.Equal(GetType(COMERCIAL.FRMGEN14), abierto)
            Assert.Equal(2, filas)
            Assert.Equal("Falla de energía", descrip)
            Assert.Equal("PT-100", codigo)
            ' FormatNumber gives the expected text in the current culture's two-decimal format
            ' instead of a fixed string.
            Assert.Equal(FormatNumber(4, 2), total)
        End Using
    End Sub

    <Fact>
    Public Sub ConfiguracionDeEtiquetaSavesTheEditedLayout()
        Using cn As SqlConnection = Conecta()
            Tabla(cn, "tblEtiqueta")
            Ejecuta(cn, "INSERT INTO tblEtiqueta (Id, tipo, Descrip, Abrevia, Ancho, Alto) VALUES (1, '1', 'Cupón productivo', 'C. P.', '300', '120')",
                        "INSERT INTO tblEtiqueta (Id, tipo, Descrip, Abrevia, Ancho, Alto) VALUES (2, '2', 'Cupón improductivo', 'C. I.', '300', '120')")

            Dim filas As Integer
            Dim abierto As Type = DesdeMenu("M60007", Sub(f)
                                                          Dim grid As DataGridView = Control(Of DataGridView)(f, "dgvEtiquetas")
                                                          filas = grid.Rows.Count
                                                          ' Only the second row's width is edited; the check
                                                          ' on Id 1 below shows the save left the unedited row
                                                          ' at 300.
                                                          grid.Rows(1).Cells("Ancho").Value = "420"
                                                          Pulsa(f, "tstGuardar")
                                                      End Sub)
            Assert.Equal(GetType(COMERCIAL.FrmEti01), abierto)
            Assert.Equal(2, filas)
            ' Ancho was inserted as text, so CInt converts what the column returns before
            ' comparing.
            Assert.Equal(420, CInt(Valor(cn, "SELECT Ancho FROM tblEtiqueta WHERE Id = 2")))
            Assert.Equal(300, CInt(Valor(cn, "SELECT Ancho FROM tblEtiqueta WHERE Id = 1")))
        End Using
    End Sub

    ''' <summary>
    ''' Etiquetas de productos (M50022): the labels of the product asked for, ten a page. This machine
    ''' has no printer, so the pages the print document asks for are drawn here on a bitmap.
    ''' </summary>
    <Fact>
    Public Sub EtiquetasDeProductosPrintsTheAskedLabelsOfTheProduct()
        Using cn As SqlConnection = Conecta()
            ' The database persists between runs, so the product is deleted first to keep a single
            ' PT-100 row.
            Ejecuta(cn, "DELETE FROM admProductos WHERE CCODIGOPRODUCTO = 'PT-100'",
                        "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (9100, 'PT-100', 'Tapa roscada 38 mm')")

            ' nombreSinProducto starts as x, so the later empty-string assertion shows that the
            ' form cleared the label.
            Dim nombre As String = "", paginas As Integer, nombreSinProducto As String = "x", mensaje As String = ""
            Dim abierto As Type = DesdeMenu("M50022", Sub(f)
                                                          Control(Of TextBox)(f, "TxtProd").Text = "PT-100"
                                                          Control(Of TextBox)(f, "txtCant").Text = "12"
                                                          Pulsa(f, "tstImprimir")
                                                          nombre = Control(Of Label)(f, "lblNombre").Text
                                                          ' The page handler is a non-public instance method,
                                                          ' so it is called by reflection with no printer
                                                          ' involved.
                                                          Dim pagina As MethodInfo = f.GetType.GetMethod("pdEtiquetas_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                          Using hoja As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(hoja)
                                                              Dim e As Printing.PrintPageEventArgs
                                                              Do
                                                                  ' A fresh args object per page starts with
                                                                  ' HasMorePages false, so the loop goes on only when
                                                                  ' the handler sets it for the page just drawn; the
                                                                  ' bounds describe an 850 by 1100 page with 100-unit
                                                                  ' margins.
                                                                  e = New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                                                                  pagina.Invoke(f, New Object() {Nothing, e})
                                                                  ' Twelve labels at ten a page give two pages: ten
                                                                  ' labels, then two with HasMorePages left false.
                                                                  paginas += 1
                                                              Loop While e.HasMorePages
                                                          End Using

                                                          ' The same open form is reused with a code that has
                                                          ' no product, to check the cleared name and the
                                                          ' message.
                                                          Control(Of TextBox)(f, "TxtProd").Text = "NO-EXISTE"
                                                          Pulsa(f, "tstImprimir")
                                                          nombreSinProducto = Control(Of Label)(f, "lblNombre").Text
                                                          mensaje = Control(Of Label)(f, "lblMensajes").Text
                                                      End Sub)
            Assert.Equal(GetType(COMERCIAL.FrmGen11), abierto)
            Assert.Equal("Tapa roscada 38 mm", nombre)
            Assert.Equal(2, paginas)
            Assert.Equal("", nombreSinProducto)
            Assert.Equal("No existe el producto", mensaje)
        End Using
    End Sub

End Class
