''' <summary>
''' The jobs of FrmIng01 (M42001 Estructuras de productos), FrmIng13 (M42004 Simulador de lista de
''' materiales), FrmAlm07 (M37001 Entradas por devolución) and FrmPrd01 (M80005 Cierre de Ordenes)
''' against the SQL Server stand-in (SQLSERVER_INSTANCE), each form shown as the menu shows it, on a
''' company database of its own (EngineeringFormsTests' helpers). Runs under Xvfb.
''' </summary>
Public Class AlmPrdIngFormsTests

    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>A tapa made of 2.5 of resina per piece, its optimal structure.</summary>
    Private Sub Estructura()
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, cantidad, n_optimo, unidad, comp_mt, nombre) VALUES ('0', '1', '15', 1, 'INY', 1, 1, 1, 0, 'INY'), ('1', '2', '15', 2, 'INY', 2.5, 1, 1, 1, 'INY')")
    End Sub

    ' M42004: the materials of 40 tapas are 40 x 2.5 of resina.
    <Fact>
    Public Sub SimuladorExplotaLaEstructuraPorLaCantidad()
        Empresa("Ing", "estruc_producto", "unidad_conversion", "tblgextras", "procesos")
        Estructura()
        Decimales(2)
        Dim forma = NuevaForma("FrmIng13")
        Dim filas As New Dictionary(Of String, String)
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtCodigoP").Text = "TAPA"
                Busca(Of TextBox)(forma, "txtIdProd").Text = "1"
                Busca(Of TextBox)(forma, "txtCantidad").Text = "40"
                Clic(forma, "tstAnalizar")
                For Each r As DataGridViewRow In Busca(Of DataGridView)(forma, "grdExplosion").Rows
                    filas(CStr(r.Cells("grdCodigo2").Value)) = CStr(r.Cells("grdCantidad").Value)
                Next
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(100.0, CDbl(filas("RESINA")))
    End Sub

    ' M42004: the product code typed in its box is looked up on leaving it, filling its name and id.
    <Fact>
    Public Sub SimuladorBuscaElCodigoTecleado()
        Empresa("Ing", "estruc_producto", "unidad_conversion", "tblgextras", "procesos")
        Estructura()
        Dim forma = NuevaForma("FrmIng13")
        Dim nombre As String = Nothing, id As String = Nothing
        Muestra(forma,
            Sub()
                Dim caja = Busca(Of TextBox)(forma, "txtCodigoP")
                StructureHandlersTests.Evento(caja, "OnKeyDown", New KeyEventArgs(Keys.T))
                caja.Text = "TAPA"
                StructureHandlersTests.Evento(caja, "OnLostFocus", EventArgs.Empty)
                nombre = Busca(Of TextBox)(forma, "txtNombreP").Text
                id = Busca(Of TextBox)(forma, "txtIdProd").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("Tapa 38 mm", nombre)
        Assert.Equal("1", id)
    End Sub
End Class
