''' <summary>
''' The engineering views that other forms open: FrmIng14, the structure tree of the product that
''' FrmCos01/FrmIng01 hand in (Gcodigo, with the optimum in GCampo1), and FrmIng18, the products
''' linked to an integrating mold (FrmIng01's "Asociar"). Each on a fresh company database of the SQL
''' Server stand-in, shown as its caller shows it. Runs under Xvfb.
''' </summary>
Public Class EngineeringViewsTests
    Private ReadOnly mensajes As New List(Of String)

    ' FrmIng14: the product's tree shows its code and name, and under it its material with factor and R.H. (a material has no process of its own).
    <Fact>
    Public Sub EstructuraMuestraElProductoYSusComponentes()
        Empresa("Ing", "estruc_producto", "procesos", "tblgextras")
        Decimales(2)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP')",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, comp_mt, proceso, n_optimo, rh) VALUES ('0', 'E1', 'TAPA', 1, '1', 'INY', 1, 2)",
                "INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, comp_mt, proceso, n_optimo, rh) VALUES ('E1', 'E1A', 'RESINA', 2, '0.25', 'INY', 1, 0)")
        Odb.GetField("GCampo1").SetValue(Nothing, "1")
        Dim forma = NuevaForma("FrmIng14")
        Campo(forma, "Gcodigo", "TAPA")
        Dim raiz As Object() = Nothing, hijo As Object() = Nothing
        Muestra(forma,
            Sub()
                Dim arbol = Busca(Of DataGridView)(forma, "TreeGridView1")
                raiz = arbol.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray()
                hijo = arbol.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray()
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA", "Tapa 38 mm", "1.00", "Inyección", "2"}, raiz.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"RESINA", "Resina PP", ".25", "N/A", "0"}, hijo.Select(Function(v) CStr(v)).ToArray())
    End Sub

    ''' <summary>Three products and the mold M1 (integrating or not); FrmIng18 as FrmIng01 opens it.</summary>
    Private Function MoldeConProductos(ByVal integrador As Integer) As Form
        Empresa("Ing", "moldes", "moldeintegrador")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa'), (2, 'VASO', 'Vaso'), (3, 'PLATO', 'Plato')",
                "INSERT INTO moldes (cve_molde, nombre, integrador) VALUES ('M1', 'Familia', " & integrador & ")")
        Return NuevaForma("FrmIng18")
    End Function

    ''' <summary>The user types the mold's code and presses Enter.</summary>
    Private Shared Sub EligeMolde(ByVal forma As Form)
        Escribe(forma, "txtBusquedaMolde", "M1")
        Campo(forma, "BbanderaF3Moldes", CByte(1))
        Llama(forma, "txtBusquedaMolde_LostFocus", forma, EventArgs.Empty)
    End Sub

    ' FrmIng18: three products looked up by code are linked to the mold found by its code, which becomes integrating.
    <Fact>
    Public Sub MoldeIntegradorGuardaSusProductos()
        Dim forma = MoldeConProductos(0)
        Muestra(forma,
            Sub()
                EligeMolde(forma)
                For Each codigo In {"TAPA", "VASO", "PLATO"}
                    Escribe(forma, "txtBusquedaProductos", codigo)
                    Llama(forma, "txtBusquedaProductos_LostFocus", forma, EventArgs.Empty)
                    Clic(forma, "tsbAgregar")
                Next
                Clic(forma, "tsbAceptar")
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(3, CInt(Valor("SELECT COUNT(*) FROM moldeintegrador WHERE id_molde = (SELECT id_molde FROM moldes WHERE cve_molde = 'M1')")))
        Assert.Equal(1, CInt(Valor("SELECT integrador FROM moldes")))
    End Sub

    ' FrmIng18 "Eliminar": the chosen product of the mold found by its code leaves the grid; its link is
    ' deleted by Guardar, so the mold is not left with fewer than three links without a save.
    <Fact>
    Public Sub MoldeIntegradorQuitaUnProducto()
        Dim forma = MoldeConProductos(1)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (4, 'JARRA', 'Jarra')",
                "INSERT INTO moldeintegrador (idprodu01, id_molde) SELECT CIDPRODUCTO, (SELECT id_molde FROM moldes) FROM admProductos")
        Dim antes As Integer = 0
        Muestra(forma,
            Sub()
                EligeMolde(forma)
                Dim grid = Busca(Of DataGridView)(forma, "dgvMoldeProductos")
                grid.CurrentCell = grid.Rows(grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "VASO").Index).Cells(0)
                grid.Rows(grid.CurrentCell.RowIndex).Selected = True
                Clic(forma, "tsbCancelar")
                antes = CInt(Valor("SELECT COUNT(*) FROM moldeintegrador"))
                Clic(forma, "tsbAceptar")
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(4, antes)
        Assert.Equal({1, 3, 4}, Consulta("SELECT idprodu01 FROM moldeintegrador ORDER BY idprodu01").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub
End Class
