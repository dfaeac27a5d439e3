Imports System.Data.SqlClient
Imports COMERCIAL

' Sales jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE), on a company database of
' the host system ("LORLEREL I COMERCIAL"), each form opened as the program opens it.
Public Class SalesFormsTests
    ' The company with the tables of orders, shipments and units.
    Private Shared Function Empresa(ByVal prefijo As String) As String
        Return Prueba.Empresa(prefijo, "seguimiento", "mov_embarque", "cat_unidades", "tblconceptostk")
    End Function

    Private Shared Function Rejilla(ByVal f As Form) As DataGridView
        Return CType(f.Controls.Find("dgvPedidos", True)(0), DataGridView)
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
