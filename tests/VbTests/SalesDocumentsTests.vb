Imports System.Data.SqlClient
Imports COMERCIAL

' Sales document jobs of 001 (FrmVts03, FrmVts07) against the SQL Server stand-in (SQLSERVER_INSTANCE),
' on a company database of the host system ("LORLEREL I COMERCIAL"), each form opened as
' FrmPrincipal's menu handler opens it.
Public Class SalesDocumentsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Odb As Type = GetType(FrmVts07).Assembly.GetType("COMERCIAL.OdbConnection")

    Private Shared Sub Empresa(ByVal prefijo As String, ParamArray tablas As String())
        Dim nombre As String = prefijo & "_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Using cn As New SqlConnection("Data Source=" & Instancia & ";Initial Catalog=master;User Id=sa;Password=Prueba.01")
            cn.Open()
            Using cmd As New SqlCommand("CREATE DATABASE " & nombre, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Odb.GetField("sInstancia").SetValue(Nothing, Instancia)
        Odb.GetField("sUsuario").SetValue(Nothing, "sa")
        Odb.GetField("sPassword").SetValue(Nothing, "Prueba.01")
        Odb.GetField("sTipoSistema").SetValue(Nothing, "LORLEREL I COMERCIAL")
        Odb.GetMethod("CreaConnection").Invoke(Nothing, {nombre, "LORLEREL I COMERCIAL"})
        For Each tabla As String In tablas
            Ejecuta(New System.Resources.ResourceManager("COMERCIAL.Resources", Odb.Assembly).GetString(tabla))
        Next
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CDECIMALESCOSTOS) VALUES (2, 2, 4, 2)")
    End Sub

    Private Shared Function Conexion() As String
        Return "Data Source=" & Instancia & ";Initial Catalog=" & CStr(Odb.GetField("ruta").GetValue(Nothing)) & ";User Id=sa;Password=Prueba.01"
    End Function

    Private Shared Sub Ejecuta(ByVal sql As String)
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Lets the form's background workers finish: their completion runs on this thread.
    Private Shared Sub Espera(ByVal listo As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(30)
        Do Until listo() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Application.DoEvents()
    End Sub

    Private Shared Function Control(Of T As Control)(ByVal f As Form, ByVal nombre As String) As T
        Return CType(f.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Boton(ByVal f As Form, ByVal nombre As String) As ToolStripItem
        For Each barra As ToolStrip In f.Controls.Find("ToolStrip1", True).OfType(Of ToolStrip)()
            If barra.Items.ContainsKey(nombre) Then Return barra.Items(nombre)
        Next
        Return Nothing
    End Function

    Private Shared Sub Embarque(ByVal folio As Integer, ByVal estatus As Integer, ByVal pedido As Integer)
        Ejecuta("INSERT INTO doc_embarque (folio, elaboro, unidad, estatus) VALUES (" & folio & ", 'ANA', 1, " & estatus & ")")
        Ejecuta("INSERT INTO mov_embarque (folio, PEDIDO, CANTIDAD, movfinal, idclien01, Smaquila, Cidalmacen) VALUES (" & folio & ", " & pedido & ", 5, 0, 1, 0, 1)")
    End Sub

    ' M31005 "Factura": FrmVts07 lists the closed shipments (estatus 1) not yet invoiced.
    <Fact>
    Public Sub Factura_ListaLosEmbarquesPorFacturar()
        Empresa("VtsFactura", "doc_embarqueC", "mov_embarqueC", "cat_unidadesC")
        Ejecuta("INSERT INTO cat_unidades (Nombre, unidad, Estado) VALUES ('TORTON', 1, 1)")
        Embarque(7, 1, 301)
        Embarque(8, 0, 302)
        Odb.GetField("tipoMovimiento").SetValue(Nothing, "Facturas")
        Dim f As New FrmVts07()
        f.Show()
        Dim lista As DataGridView = Control(Of DataGridView)(f, "dgvFacturasP")
        Espera(Function() lista.RowCount > 0)
        Assert.Equal(1, lista.RowCount)
        Assert.Equal(7, CInt(lista.Rows(0).Cells(0).Value))
        Assert.Equal("TORTON", CStr(lista.Rows(0).Cells(1).Value))
        Assert.Equal("Facturar", Boton(f, "tsbFactura").Text)
    End Sub
End Class
