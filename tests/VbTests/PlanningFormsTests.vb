''' <summary>
''' The production planning jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE), each
''' form shown as the menu shows it, on a company database of its own (Prueba's helpers). Runs under Xvfb.
''' </summary>
Public Class PlanningFormsTests
    Private ReadOnly mensajes As New List(Of String)

    <Fact>
    Public Sub ListaDeMaterialesExplotaLaEstructuraDeLaPartida()
        Empresa("Pln", "tblconfiguraciontk", "tblconceptostk", "seguimiento", "transacciodocto", "transacciomovi", "procesos", "unidad_conversion", "planea_produccion")
        Ejecuta("UPDATE tblconceptostk SET clave = 'K' WHERE ident = 3 AND ctipodoc = 1000")
        Ejecuta("INSERT INTO procesos (clave, nombre, merma) VALUES ('INY', 'Inyección', 0)")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1), (2, 'RESINA', 'Resina PP', 1, 1)")
        ' the structure as the structure editor (FrmIng01) writes it: 2.5 of resin a cap
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, comp_mt, cantidad, n_optimo, unidad) VALUES ('0', '1', '11', 1, 'INY', '1', 1, 1, 1), ('1', '2', '11', 2, 'INY', '3', 2.5, 1, 1)")
        Servidor()
        Dim forma = NuevaForma("FrmPln01")
        Dim explosion As DataGridView = Nothing
        Muestra(forma,
            Sub()
                Espera(Function() Not CType(forma.GetType().GetProperty("BackgroundWorker1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(forma), ComponentModel.BackgroundWorker).IsBusy)
                ' the order's line of 100 caps as the folio's click lists it, in the state Analizar explodes
                Dim partidas = Busca(Of DataGridView)(forma, "grdPartidas")
                partidas.Rows.Add("00010K01", "TAPA", "Tapa 38 mm", 100, Nothing, 1, 1, 0, 1, "", 1)
                partidas.CurrentCell = partidas.Rows(0).Cells(1)
                forma.GetType().GetField("IestadoPedido", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(forma, CShort(9))
                Clic(forma, "tstAnalizar")
                explosion = Busca(Of DataGridView)(forma, "grdExplosion")
                Espera(Function() explosion.RowCount >= 1)
            End Sub, mensajes)
        Assert.Empty(mensajes)
        ' the line's product heads the list with the order's quantity
        Assert.True(explosion.RowCount >= 1)
        Assert.Equal("TAPA", CStr(explosion.Rows(0).Cells("grdCodigo2").Value))
        Assert.Equal(100.0, CDbl(explosion.Rows(0).Cells("grdCantidad").Value))
        Assert.Equal("0", CStr(explosion.Rows(0).Cells("GrdPadre").Value))
    End Sub
End Class
