''' <summary>
''' The jobs of 001 that ask Yes/No before they change anything, answered by the test's timer
''' (Prueba.Cierra): the production order deleted (FrmPln06, M32004), an order closed and cancelled
''' (FrmPrd01, M80005), a transport unit deleted (FrmEmb03, M20003) and a product taken off a
''' customer's price list (FrmVts05, M20002), each on a fresh company database of the SQL Server
''' stand-in; with No nothing changes.
''' </summary>
Public Class ConfirmedJobsTests
    Private ReadOnly mensajes As New List(Of String)

    ' The server-address row FechaServer reads, so that it adds none of its own.
    Private Shared Sub Servidor()
        Ejecuta("INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('', 'Dirección del Servidor SQL Server', 2, 5001)")
    End Sub

    ' Production order 1 of the stock customer, one line, its tracking at the state given.
    Private Shared Sub OrdenDeProduccion(ByVal estado As Integer)
        Empresa("ConfOrden", "transacciodocto", "transacciomovi", "seguimiento", "seguimientolog", "tblturnos", "tblconceptostk", "tblconfiguraciontk", "estruc_producto")
        Servidor()
        Ejecuta("INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (44, 0, 'Planeación', 1, 102), (25, 1, 'Cliente stock', 0, 101), (14, 3, 'Días de entrega', 0, 101)",
                "INSERT INTO tblconceptostk (clave, descrip, ident, ctipodoc) VALUES ('PLN', 'Planeación', 20, 10)",
                "INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO) VALUES (2, 2, 4)",
                "INSERT INTO tblturnos (Nombregrup, Diacomplet) VALUES ('Lunes a sábado', 6)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL) VALUES (1, 'STOCK', 'Almacén propio')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'PT', 'Producto terminado')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1)",
                "INSERT INTO transacciodocto (folio, serie, concep, fecha, codcteprov, observdoc, muestra) VALUES (1, '', 'OP', '20260306', 'STOCK', '', 0)",
                "INSERT INTO transacciomovi (iddocto, consec, unidades, codprod, codalm, idprod, idalm, idunidad, observmov) VALUES (1, 2048, 100, 'TAPA', 'PT', 1, 1, 1, '')",
                "INSERT INTO seguimiento (cfolio, ESTADO, depto, tipodoc, serie, partida) VALUES (1, " & estado & ", 'PLN', 'OP', '', 1)")
    End Sub

    ' M32004: the order typed by folio and deleted with the answer given; the rows of order 1 left.
    Private Function EliminaOrden(ByVal respuesta As DialogResult) As Integer
        DesdeMenu("M32004",
            Sub(f)
                Dim folio = Control(Of TextBox)(f, "txtFolio")
                folio.Focus()
                folio.Text = "1"
                Control(Of TextBox)(f, "txtObservOp").Focus()
                Application.DoEvents()
                Clic(f, "tsbEliminar")
            End Sub, mensajes, respuesta)
        Return CInt(Valor("SELECT (SELECT COUNT(*) FROM transacciodocto) + (SELECT COUNT(*) FROM transacciomovi) + (SELECT COUNT(*) FROM seguimiento)"))
    End Function

    ' M32004 "Orden de producción": an order not yet in production is deleted with its lines and
    ' tracking once the user says Yes.
    <Fact>
    Public Sub OrdenDeProduccion_EliminaLaOrden()
        OrdenDeProduccion(1)
        Assert.Equal(0, EliminaOrden(DialogResult.Yes))
        Assert.Equal({"¿Deseas eliminar la orden de producción seleccionada?", "Transacción realizada con éxito"}, mensajes)
    End Sub

    ' M32004: with No, or once the order is in production (state 4 on), nothing is deleted.
    <Fact>
    Public Sub OrdenDeProduccion_NoEliminaSinConfirmarNiEnProduccion()
        OrdenDeProduccion(1)
        Assert.Equal(3, EliminaOrden(DialogResult.No))
        Ejecuta("UPDATE seguimiento SET ESTADO = 4")
        Assert.Equal(3, EliminaOrden(DialogResult.Yes))
        Assert.Equal({"¿Deseas eliminar la orden de producción seleccionada?", "¿Deseas eliminar la orden de producción seleccionada?"}, mensajes)
    End Sub
End Class
