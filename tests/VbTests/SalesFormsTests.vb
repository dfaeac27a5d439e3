Imports System.Data.SqlClient
Imports COMERCIAL

' Sales jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database of
' the host system ("LORLEREL I COMERCIAL"), each form opened as the program opens it.
Public Class SalesFormsTests
    Private Shared ReadOnly Instancia As String = If(Environment.GetEnvironmentVariable("SQLSERVER_INSTANCE"), "127.0.0.1,14330")
    Private Shared ReadOnly Odb As Type = GetType(FrmVts02).Assembly.GetType("COMERCIAL.OdbConnection")

    Private Shared Function Empresa(ByVal prefijo As String) As String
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
        For Each tabla As String In {"seguimientoC", "mov_embarqueC", "cat_unidadesC", "tblconceptostkC"}
            Ejecuta(New System.Resources.ResourceManager("COMERCIAL.Resources", Odb.Assembly).GetString(tabla))
        Next
        Return nombre
    End Function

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

    Private Shared Function Valor(ByVal sql As String) As Object
        Using cn As New SqlConnection(Conexion())
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Shared Function Rejilla(ByVal f As Form) As DataGridView
        Return CType(f.Controls.Find("dgvPedidos", True)(0), DataGridView)
    End Function

    Private Shared Function Boton(ByVal f As Form, ByVal nombre As String) As ToolStripItem
        Return CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items(nombre)
    End Function

    Private Shared Sub Pedido(ByVal id As Integer, ByVal folio As Integer, ByVal cliente As String)
        Ejecuta("INSERT INTO admDocumentos (CIDDOCUMENTO, CFOLIO, CIDDOCUMENTODE, CRAZONSOCIAL, CUNIDADESPENDIENTES, CTOTAL) VALUES (" & id & ", " & folio & ", 2, '" & cliente & "', 5, 100)")
        Ejecuta("INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, Observacio) VALUES (" & folio & ", 10, 'P', '', 0)")
    End Sub

    ' M31003 "Cerrar Pedidos": the ticked order is closed and leaves the list; the other stays open.
    <Fact>
    Public Sub CerrarPedidos_CierraElPedidoMarcado()
        Empresa("VtsCerrar")
        Pedido(1, 101, "Cliente A")
        Pedido(2, 102, "Cliente B")
        Using f As New FrmVts02()
            f.Show()
            Dim lista As DataGridView = Rejilla(f)
            Assert.Equal(2, lista.RowCount)
            lista.Rows(0).Cells("colCerrar").Value = True
            Boton(f, "tsbAceptar").PerformClick()
            Assert.Equal(99, CInt(Valor("SELECT Observacio FROM seguimiento WHERE cfolio=101")))
            Assert.Equal(0, CInt(Valor("SELECT Observacio FROM seguimiento WHERE cfolio=102")))
            Assert.Equal(1, lista.RowCount)
            f.Close()
        End Using
    End Sub

    ' M80006 "Facturas sin Hoja de Embarque": only the orders no shipping sheet holds are listed.
    <Fact>
    Public Sub FacturasSinHojaDeEmbarque_ListaSoloPedidosSinHoja()
        Empresa("VtsSinHoja")
        Pedido(1, 201, "Cliente A")
        Pedido(2, 202, "Cliente B")
        Ejecuta("INSERT INTO mov_embarque (folio, pedido) VALUES (1, 201)")
        Using f As New FrmVts10()
            f.Show()
            Assert.Equal(1, Rejilla(f).RowCount)
            Assert.Equal(202, CInt(Rejilla(f).Rows(0).Cells("Cfolio").Value))
            f.Close()
        End Using
    End Sub

    ' M20003 "Unidades de transporte" (FrmEmb03): a new unit saved from the form is in the catalogue.
    <Fact>
    Public Sub UnidadesDeTransporte_AltaGuardaLaUnidad()
        Empresa("EmbUnidades")
        Ejecuta("INSERT INTO tblconceptostk (Ident, Descrip, ctipodoc) VALUES (1, 'ACTIVO', 30)")
        ' FrmEmb03's HandleDestroyed calls Dispose, which under Mono destroys the handle again without
        ' end when the form closes; the form is left open.
        Dim f As New FrmEmb03()
        f.Show()
        Boton(f, "tstNuevo").PerformClick()
        f.Controls.Find("txtIdTrans", True)(0).Text = "7"
        f.Controls.Find("txtTrans", True)(0).Text = "TORTON"
        f.Controls.Find("txtPlacas", True)(0).Text = "ABC123"
        f.Controls.Find("txtNocircula", True)(0).Text = "3"
        Boton(f, "TstEmbarque").PerformClick()
        Assert.Equal("TORTON", CStr(Valor("SELECT Nombre FROM cat_unidades WHERE Unidad=7")))
        Assert.Equal(1, CInt(Valor("SELECT Estado FROM cat_unidades WHERE Unidad=7")))
    End Sub

End Class
