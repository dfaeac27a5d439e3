Imports COMERCIAL

' FrmCmp01's "Requerimientos" when a product has several suppliers: the supplier chosen
' in the summary is the one whose order the form shows. A fresh company database of the SQL Server
' stand-in (Prueba), the form opened as the program opens it.
Public Class PurchasingChoiceTests
    ' MRP (FrmCmp02, shown by the button) queues the product for both suppliers that have a price for
    ' it; the summary lists both, the second one is clicked and accepted (ToolStripButton4): the
    ' header and the one order left are that supplier's, with its price.
    <Fact>
    Public Sub Requerimientos_ElProveedorElegidoEncabezaLaOrden()
        Empresa("CmpEleccion", "seguimiento", "tblconceptostk", "tblconfiguraciontk", "planea_produccion", "procesos")
        Odb.GetField("StrRutaDatos2").SetValue(Nothing, "C:\Compac\Empresas\" & Base)
        Decimales(2)
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO, CIMPUESTO1) VALUES (2, 2, 4, 16)",
                "INSERT INTO admMonedas (CIDMONEDA, CNOMBREMONEDA) VALUES (1, 'Peso Mexicano')",
                "INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'MP', 'Materia prima')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILO')",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CTIPOCLIENTE, CIDMONEDA, CIDMONEDA2) VALUES (7, 'PRV01', 'Aceros del Norte', 1, 3, 1, 1)",
                "INSERT INTO admClientes (CIDCLIENTEPROVEEDOR, CCODIGOCLIENTE, CRAZONSOCIAL, CESTATUS, CTIPOCLIENTE, CIDMONEDA, CIDMONEDA2) VALUES (8, 'PRV02', 'Laminas del Sur', 1, 3, 1, 1)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE) VALUES (17, '17', 'Orden de Compra', 17)",
                "INSERT INTO admConceptos (CIDCONCEPTODOCUMENTO, CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDDOCUMENTODE, CUSANOMBREPRODUCTO, CUSAALMACEN, CUSAPRECIO) VALUES (19, '19', 'Compra', 19, 1, 1, 2)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (1, 'MP-01', 'Lamina', 1)",
                "INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (3, 'PT-1', 'Mesa', 1)",
                "INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (1, 7, 12.5)",
                "INSERT INTO admPreciosCompra (CIDPRODUCTO, CIDPROVEEDOR, CPRECIOCOMPRA) VALUES (1, 8, 11)",
                "INSERT INTO procesos (nombre, clave) VALUES ('Corte', 'COR')",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1', 10, 'A01', 'P', '0', 3, 'COR', '', 1, 5, 1, 0, 0, 1, '2026-12-01')",
                "INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, UNIDAD, SALIDA_ACT, bcierrecos, cidmovim01, finicial) VALUES ('PT-1-1', 10, 'A01', 'P', 'PT-1', 1, 'COR', '', 3, 50, 1, 0, 0, 1, '2026-12-01')",
                "INSERT INTO seguimiento (cfolio, ESTADO, tipodoc, serie, partida) VALUES (10, 21, 'P', '', 1)")
        CType(Odb.GetField("sCodProv").GetValue(Nothing), List(Of String)).Clear()
        Dim mensajes As New List(Of String)
        Dim f As New FrmCmp01()
        Using vigia As Timer = Cierra(mensajes)
            f.Show()
            SalesOrdersTests.Requerimientos(f)
            Dim resumen As DataGridView = Control(Of DataGridView)(f, "dgvResumen")
            Assert.Equal(2, resumen.RowCount)
            Dim sur As Integer = resumen.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("cCodProv").Value) = "PRV02").Index
            GetType(DataGridView).GetMethod("OnCellClick", Privado).Invoke(resumen, {New DataGridViewCellEventArgs(0, sur)})
            Pulsa(f, "ToolStripButton4")
        End Using
        Assert.Equal("", String.Join("|", mensajes))
        Assert.Equal("1", Control(Of Label)(f, "lblTotalDoctos").Text)
        Assert.Equal("PRV02", Control(Of TextBox)(f, "TxtCodigo").Text)
        Assert.Equal("Laminas del Sur", Control(Of TextBox)(f, "TxtNombre").Text.Trim)
        Dim lineas As DataGridView = Control(Of DataGridView)(f, "DgvCompras")
        Assert.Equal("MP-01", CStr(lineas.Rows(0).Cells("Ccodigo").Value))
        Assert.Equal(11.0, CDbl(lineas.Rows(0).Cells("Cprecio").Value))
        f.Close()
    End Sub

    ' MRP (FrmCmp02, as M80009 shows it): "Por Folio" and then "Por fecha" again leave the date range
    ' open to entry.
    <Fact>
    Public Sub Mrp_PorFechaDejaCapturarLasFechas()
        Empresa("CmpFecha", "seguimiento", "planea_produccion", "procesos")
        Ejecuta("INSERT INTO admAlmacenes (CIDALMACEN, CCODIGOALMACEN, CNOMBREALMACEN) VALUES (1, 'MP', 'Materia prima')")
        Dim mensajes As New List(Of String)
        Dim fechas As Boolean
        Dim f = NuevaForma("FrmCmp02")
        Muestra(f,
            Sub()
                Control(Of RadioButton)(f, "rdbFolio").PerformClick()
                Control(Of RadioButton)(f, "rdbFecha").PerformClick()
                fechas = Control(Of DateTimePicker)(f, "dtp1").Enabled
            End Sub, mensajes)
        f.Dispose()
        Assert.Empty(mensajes)
        Assert.True(fechas)
    End Sub
End Class
