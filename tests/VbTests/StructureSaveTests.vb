''' <summary>
''' FrmIng01 (M42001 Estructuras de productos) saving the structure of a product that has none:
''' the root row and the component row in estruc_producto. Under Xvfb, on the SQL Server stand-in.
''' </summary>
Public Class StructureSaveTests

    Private ReadOnly mensajes As New List(Of String)

    ' A tapa with no structure yet, on mold M1, made of 2.5 of resina (a raw material, section 3): "Duplicar Estructura" ticked, the
    ' product chosen (as the F3 search leaves it) and the question answered Yes, then saved.
    <Fact>
    Public Sub GuardaLaEstructuraNuevaConSuRaizYSuComponente()
        Empresa("Est", "estruc_producto", "procesos", "moldes", "tblconceptostk", "tblconfiguraciontk", "tblgextras")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1), (2, 'RESINA', 'Resina PP', 1, 1, 1)",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA) VALUES (1, 'Pieza', 'PZA')",
                "INSERT INTO tblconfiguraciontk (ident, valor, descrip, validar, ctipodoc) VALUES (44, 1, 'Nivel óptimo', 0, 102), (38, 0, 'Modo lote', 0, 101)",
                "INSERT INTO tblconceptostk (ident, clave, ctipodoc, valida) VALUES (3, 'MP', 90, 1)",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO moldes (codigo_m, cve_molde, nombre, proceso) VALUES ('M1', 'M1', 'Molde tapa', 'INY')")
        Dim molde As String = CStr(Valor("SELECT id_molde FROM moldes"))
        Dim forma = NuevaForma("FrmIng01")
        Muestra(forma,
            Sub()
                Busca(Of CheckBox)(forma, "chkDuplicaEstruc").Checked = True
                Campo(forma, "BbanderaF3", CByte(1))
                Escribe(forma, "txtCodigoP", "TAPA")
                Llama(forma, "txtCodigoP_LostFocus", forma, EventArgs.Empty)
                Escribe(forma, "txtCodigoM", "M1")
                Escribe(forma, "txtIdMolde", molde)
                Escribe(forma, "txtNombreM", "Molde tapa")
                Escribe(forma, "txtNivelOptimo", "1")
                Busca(Of ComboBox)(forma, "cboProcesos").SelectedValue = "INY"
                Dim grid = Busca(Of DataGridView)(forma, "grdContDatos")
                If grid.Rows.Count = 0 Then grid.Rows.Add()
                Dim fila = grid.Rows(0)
                fila.Cells("grdidprodu01").Value = "2"
                fila.Cells(4).Value = "RESINA"
                fila.Cells("grdMP").Value = "Resina PP"
                fila.Cells("grdidunidad").Value = "1"
                fila.Cells("grdCantidad").Value = "2.5"
                fila.Cells("grdSeccion").Value = "MP"
                fila.Cells("grdComp_mt").Value = "3"
                Clic(forma, "tstGuardar")
            End Sub, mensajes, DialogResult.Yes)
        Dim filas = Consulta("SELECT padre, codigo, producto, idprodu01, cantidad, unidad FROM estruc_producto ORDER BY padre")
        Assert.Equal({"¿Desea Duplicar esta Estructura de Producto? S/N"}, mensajes)
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal("0", Trim(filas.Rows(0)("padre")))
        Assert.Equal("1" & molde, Trim(filas.Rows(0)("producto")))
        Assert.Equal(1, CInt(filas.Rows(0)("unidad")))
        Assert.Equal(Trim(filas.Rows(0)("codigo")), Trim(filas.Rows(1)("padre")))
        Assert.Equal(2, CInt(filas.Rows(1)("idprodu01")))
        Assert.Equal(2.5, CDbl(filas.Rows(1)("cantidad")))
    End Sub
End Class
