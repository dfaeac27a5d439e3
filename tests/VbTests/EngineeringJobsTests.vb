''' <summary>
''' The engineering and planning catalogues and reports of 001 that the menu opens (FrmIng02-FrmIng23,
''' FrmPln06, FrmRpIng01, FrmRptIng21), each shown as its menu item shows it, on a company database of
''' the SQL Server stand-in made as EngineeringFormsTests makes it. A question box is answered Yes, as
''' the user who asked for the job answers it. Runs under Xvfb.
''' </summary>
Public Class EngineeringJobsTests
    Private ReadOnly mensajes As New System.Collections.Generic.List(Of String)

    ''' <summary>The user picks the row in the grid.</summary>
    Private Shared Sub Elige(ByVal grid As DataGridView, ByVal fila As Integer)
        grid.CurrentCell = grid.Rows(fila).Cells(1)
    End Sub

    ' M21001 "Procesos" (FrmIng11): a new process is saved at its stored scale, then deleted.
    <Fact>
    Public Sub ProcesosDaDeAltaYEliminaUnProceso()
        Empresa("Ing", "procesos", "moldes", "tblconfiguraciontk")
        Dim forma = NuevaForma("FrmIng11")
        Dim tras As Object = Nothing
        Muestra(forma,
            Sub()
                Clic(forma, "ToolStripButton2")
                Busca(Of TextBox)(forma, "txtClave").Text = "INY"
                Busca(Of TextBox)(forma, "txtDescrip").Text = "Inyección"
                Busca(Of TextBox)(forma, "txtValInef").Text = "85"
                Busca(Of TextBox)(forma, "txtmerma").Text = "5"
                Clic(forma, "TstEmbarque")
                tras = Valor("SELECT V_inef FROM procesos WHERE clave='INY'")

                Clic(forma, "ToolStripButton1")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal(3060.0, CDbl(tras))
        Assert.Equal(0, Consulta("SELECT clave FROM procesos").Rows.Count)
    End Sub
    ' FrmIng11: a process saved with "Genera orden" unchecked shows it unchecked when its row is chosen.
    <Fact>
    Public Sub ProcesoSinGenerarOrdenSeMuestraSinMarcar()
        Empresa("Ing", "procesos", "moldes", "tblconfiguraciontk")
        Dim forma = NuevaForma("FrmIng11")
        Dim marcada As Boolean = True
        Muestra(forma,
            Sub()
                Clic(forma, "ToolStripButton2")
                Busca(Of TextBox)(forma, "txtClave").Text = "INY"
                Busca(Of TextBox)(forma, "txtValInef").Text = "85"
                Busca(Of TextBox)(forma, "txtmerma").Text = "5"
                Clic(forma, "TstEmbarque")
                Elige(Busca(Of DataGridView)(forma, "DgvProceso"), 0)
                marcada = Busca(Of CheckBox)(forma, "chkGenera").Checked
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Assert.False(marcada)
    End Sub
    ' M21003 "Centros de trabajo" (FrmIng02): a machine is added, renamed, given its leave and deleted.
    <Fact>
    Public Sub CentrosDeTrabajoAltaModificaBajaYElimina()
        Empresa("Ing", "maquinas", "planea_produccion", "grupos")
        Dim forma = NuevaForma("FrmIng02")
        Dim nombre As Object = Nothing, estado As Object = Nothing
        Muestra(forma,
            Sub()
                Clic(forma, "tstNuevo")
                Busca(Of TextBox)(forma, "TxtClave").Text = "M1"
                Busca(Of TextBox)(forma, "TxtNombre").Text = "Inyectora"
                Clic(forma, "tstAgregar")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Busca(Of TextBox)(forma, "TxtNombre").Text = "Inyectora 250 t"
                Clic(forma, "tstAgregar")
                nombre = Valor("SELECT nombre FROM maquinas WHERE clave='M1'")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Clic(forma, "tsbBaja")
                estado = Valor("SELECT estado FROM maquinas WHERE clave='M1'")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Clic(forma, "tstElimina")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal("Inyectora 250 t", CStr(nombre).Trim())
        Assert.Equal(1, CInt(estado))
        Assert.Equal(0, Consulta("SELECT clave FROM maquinas").Rows.Count)
    End Sub

    ' FrmIng02: a machine with cycles in a group is not deleted.
    <Fact>
    Public Sub CentroDeTrabajoDeUnGrupoNoSeElimina()
        Empresa("Ing", "maquinas", "planea_produccion", "grupos")
        Ejecuta("INSERT INTO maquinas (clave, nombre, consumo_kw, precio_kw, linea, estado) VALUES ('M1', 'Inyectora', 0, 0, 0, 0)")
        Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'INY', 'M1')")
        Dim forma = NuevaForma("FrmIng02")
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Clic(forma, "tstElimina")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Contains(mensajes, Function(m) m.Contains("tiene ciclos asignados"))
        Assert.Equal(1, Consulta("SELECT clave FROM maquinas").Rows.Count)
    End Sub

    ' FrmIng02: a machine whose planned production runs through today keeps working, not given its leave.
    <Fact>
    Public Sub CentroDeTrabajoConProduccionEnCursoNoSeDaDeBaja()
        Empresa("Ing", "maquinas", "planea_produccion", "grupos")
        Ejecuta("INSERT INTO maquinas (clave, nombre, consumo_kw, precio_kw, linea, estado) VALUES ('M1', 'Inyectora', 0, 0, 0, 0)",
                "INSERT INTO planea_produccion (orden, folio, maquina, seccion, finicial, ffinal, cancel_vir) VALUES (15, 'A', 'M1', 1, '" & Today.AddDays(-1).ToString("yyyyMMdd") & "', '" & Today.AddDays(1).ToString("yyyyMMdd") & "', 0)")
        Dim forma = NuevaForma("FrmIng02")
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Clic(forma, "tsbBaja")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Contains(mensajes, Function(m) m.Contains("tiene producción asignada"))
        Assert.Equal(0, CInt(Valor("SELECT estado FROM maquinas WHERE clave='M1'")))
    End Sub

    ' M21005 "Grupos" (FrmIng04): the machines ticked with the mouse (the last one still in the cell's
    ' edit) join the shift and process chosen on Guardar; then one leaves.
    <Fact>
    Public Sub GruposAsignaLasMaquinasMarcadasConElRatonYQuitaUna()
        Empresa("Ing", "procesos", "tblturnos", "maquinas", "grupos", "moldes_maquina")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        Ejecuta("INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari) VALUES ('5x2', 5, 2)")
        Ejecuta("INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora 1', 0), ('M2', 'Inyectora 2', 0)")
        Dim forma = NuevaForma("FrmIng04")
        Dim asignada As System.Data.DataTable = Nothing
        Muestra(forma,
            Sub()
                ClicEnCelda(Busca(Of DataGridView)(forma, "dgvMaquinas"), 0, "seleccionar")
                ClicEnCelda(Busca(Of DataGridView)(forma, "dgvMaquinas"), 1, "seleccionar")
                Clic(forma, "ToolStripButton6")
                asignada = Consulta("SELECT Maquina, Proceso FROM grupos ORDER BY Maquina")
                Elige(Busca(Of DataGridView)(forma, "DgvGrupo"), 0)
                Clic(forma, "ToolStripButton7")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"M1|INY", "M2|INY"}, asignada.Rows.Cast(Of System.Data.DataRow).Select(Function(r) CStr(r(0)).Trim & "|" & CStr(r(1)).Trim).ToArray)
        Assert.Equal(1, Consulta("SELECT Maquina FROM grupos").Rows.Count)
    End Sub

    ''' <summary>The user clicks the middle of the cell with the mouse (down, click, up).</summary>
    Private Shared Sub ClicEnCelda(ByVal grid As DataGridView, ByVal fila As Integer, ByVal columna As String)
        Dim celda As Drawing.Rectangle = grid.GetCellDisplayRectangle(grid.Columns(columna).Index, fila, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2, 0)
        For Each metodo As String In {"OnMouseDown", "OnClick", "OnMouseClick", "OnMouseUp"}
            GetType(DataGridView).GetMethod(metodo, Privado, Nothing, {If(metodo = "OnClick", GetType(EventArgs), GetType(MouseEventArgs))}, Nothing).Invoke(grid, {e})
        Next
    End Sub

    ' FrmIng04: a machine that still has an operation's cycles (moldes_maquina) stays in its group.
    <Fact>
    Public Sub GrupoNoQuitaLaMaquinaConCiclos()
        Empresa("Ing", "procesos", "tblturnos", "maquinas", "grupos", "moldes_maquina")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari) VALUES ('5x2', 5, 2)",
                "INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora 1', 0)",
                "INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'INY', 'M1')",
                "INSERT INTO moldes_maquina (idprodu01, cve_molde, cve_maq, nivel_maq, ciclo, p_hora, l_ensamble, ftrabajo, pzas_fabri, activa) VALUES (1, '1', 'M1', 1, 12, 1020, 0, 1, 0, 1)")
        Dim forma = NuevaForma("FrmIng04")
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvGrupo"), 0)
                Clic(forma, "ToolStripButton7")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Contains(mensajes, Function(m) m.StartsWith("Para eliminar el centro de trabajo del grupo"))
        Assert.Equal(1, Consulta("SELECT Maquina FROM grupos").Rows.Count)
    End Sub

    ' FrmIng04: Eliminar while no group is listed does nothing.
    <Fact>
    Public Sub GruposEliminarSinGruposNoHaceNada()
        Empresa("Ing", "procesos", "tblturnos", "maquinas", "grupos", "moldes_maquina")
        Dim forma = NuevaForma("FrmIng04")
        Dim fallo As Exception = Nothing
        Muestra(forma,
            Sub()
                Try
                    Clic(forma, "ToolStripButton7")
                Catch ex As Exception
                    fallo = ex
                End Try
            End Sub, mensajes, DialogResult.Yes)
        Assert.Null(fallo)
        Assert.Empty(mensajes)
    End Sub

    ''' <summary>Two products: the cap with its one-level structure on an operation of the injection process, the glass without one.</summary>
    Private Sub ProductoConEstructura()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "tblconfiguraciontk")
        Ejecuta("UPDATE tblconfiguraciontk SET validar = 0 WHERE ident = 44 AND ctipodoc = 102")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'VASO', 'Vaso')")
        Ejecuta("INSERT INTO procesos (clave, nombre, V_inef, Merma) VALUES ('INY', 'Inyección', 3060, 0.05)")
        Ejecuta("INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 4, 0, 1)")
        Dim molde = CInt(Valor("SELECT id_molde FROM moldes"))
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, proceso, cantidad, n_optimo) VALUES ('0', '1', '1" & molde & "', 1, " & molde & ", 'INY', 1, 1)")
    End Sub

    ''' <summary>The rows of the form's grid once its background load has ended, as text.</summary>
    Private Function Listado(ByVal nombre As String) As List(Of String())
        Dim forma = NuevaForma(nombre)
        Dim filas As New List(Of String())
        Muestra(forma,
            Sub()
                Dim grid = Busca(Of DataGridView)(forma, "dgvMolMaq")
                Espera(Function() Busca(Of TextBox)(forma, "txtDatBuscar").Enabled AndAlso grid.RowCount > 0)
                For Each fila As DataGridViewRow In grid.Rows
                    filas.Add(fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                Next
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Return filas
    End Function

    ' M50010 "Productos con estructuras" (FrmIng19): only the product with a structure, with its operation.
    <Fact>
    Public Sub ProductosConEstructurasListaSoloLosQueLaTienen()
        ProductoConEstructura()
        Dim filas = Listado("FrmIng19")
        Assert.Equal(1, filas.Count)
        Assert.Equal("TAPA", filas(0)(0))
        Assert.Equal("OP1", filas(0)(2))
    End Sub

    ' M50011 "Productos con y sin estructura" (FrmIng20): both products, the one without a structure with no operation.
    <Fact>
    Public Sub ProductosConYSinEstructuraListaAmbos()
        ProductoConEstructura()
        Dim filas = Listado("FrmIng20")
        Assert.Equal(2, filas.Count)
        Assert.Equal("OP1", filas(0)(2))
        Assert.Equal("VASO", filas(1)(0))
        Assert.Equal("", filas(1)(2))
    End Sub

    ' M42003 "Materia prima por estructura" (FrmIng15): the resin chosen shows the product whose structure holds it.
    <Fact>
    Public Sub MateriaPrimaPorEstructuraMuestraLosProductosQueLaUsan()
        Empresa("Ing", "estruc_producto", "planea_produccion", "seguimiento", "tblconceptostk")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP'), (3, 'VASO', 'Vaso')")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo) VALUES ('0', '1', '1', 1, 1, 1), ('1', '2', '1', 2, 2.5, 1), ('0', '3', '3', 3, 1, 1)")
        Dim forma = NuevaForma("FrmIng15")
        Dim productos As New List(Of String)
        Muestra(forma,
            Sub()
                Dim combo = Busca(Of ComboBox)(forma, "cmbEstructura")
                Espera(Function() combo.Enabled AndAlso combo.Items.Count > 0)
                combo.SelectedIndex = combo.FindStringExact("RESINA  |  Resina PP")
                GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
                For Each fila As DataGridViewRow In Busca(Of DataGridView)(forma, "dgvProdPadres").Rows
                    productos.Add(CStr(fila.Cells("codigo").Value).Trim())
                Next
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA"}, productos)
    End Sub

    ' FrmIng15: an order that is not cancelled and starts tomorrow is offered among the production orders.
    <Fact>
    Public Sub MateriaPrimaPorEstructuraOfreceLasOrdenesNoCanceladas()
        Empresa("Ing", "estruc_producto", "planea_produccion", "seguimiento", "tblconceptostk")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm')")
        Ejecuta("INSERT INTO planea_produccion (orden, folio, padre, codigo, idprodu01, maquina, finicial, ffinal, cancel_vir) VALUES (15, 'A', '0', '1', 1, '', '" & Today.AddDays(1).ToString("yyyyMMdd") & "', '" & Today.AddDays(2).ToString("yyyyMMdd") & "', 0)")
        Dim forma = NuevaForma("FrmIng15")
        Dim ordenes As New List(Of String)
        Muestra(forma,
            Sub()
                Dim combo = Busca(Of ComboBox)(forma, "cmbProduccion")
                Espera(Function() combo.Enabled)
                For i = 0 To combo.Items.Count - 1
                    ordenes.Add(combo.GetItemText(combo.Items(i)))
                Next
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA  |  Tapa 38 mm"}, ordenes)
    End Sub

    ' M21007 "Factor de conversión" (FrmIng08): the resin, used in a structure in sacks and kept in kilograms, gets its factor; a second save changes it.
    <Fact>
    Public Sub FactorDeConversionGuardaYCambiaElFactorDelProducto()
        Empresa("Ing", "estruc_producto", "unidad_conversion", "tblconfiguraciontk")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILOGRAMO'), (2, 'BULTO')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'RESINA', 'Resina PP', 1)")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo, Comp_mt, unidad) VALUES ('1', '2', '1', 2, 1, 1, '1', 2)")
        Dim forma = NuevaForma("FrmIng08")
        Dim primero As Object = Nothing
        Muestra(forma,
            Sub()
                Dim productos = Busca(Of DataGridView)(forma, "dgvProductos")
                Espera(Function() productos.RowCount > 0 AndAlso Busca(Of TextBox)(forma, "txtFacConv").Enabled)
                Busca(Of TextBox)(forma, "txtFacConv").Text = "25"
                Clic(forma, "tstAgregar")
                primero = Valor("SELECT FACTCONV FROM UNIDAD_CONVERSION WHERE CIDPRODU01 = 2")
                Busca(Of TextBox)(forma, "txtFacConv").Text = "20"
                Clic(forma, "tstAgregar")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Assert.Equal(25.0, CDbl(primero))
        Dim fila = Consulta("SELECT CODIGOP, UENOM, UANOM, FACTCONV FROM UNIDAD_CONVERSION").Rows
        Assert.Equal(1, fila.Count)
        Assert.Equal("RESINA", CStr(fila(0)("CODIGOP")).Trim())
        Assert.Equal("BULTO", CStr(fila(0)("UENOM")).Trim())
        Assert.Equal("KILOGRAMO", CStr(fila(0)("UANOM")).Trim())
        Assert.Equal(20.0, CDbl(fila(0)("FACTCONV")))
    End Sub

    ' FrmIng08: the product picked in the list shows its own structure and sales units, and its code in the search box.
    <Fact>
    Public Sub FactorDeConversionMuestraLasUnidadesDelProductoElegido()
        Empresa("Ing", "estruc_producto", "unidad_conversion", "tblconfiguraciontk")
        Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILOGRAMO'), (2, 'BULTO'), (3, 'LITRO'), (4, 'TAMBO')")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'RESINA', 'Resina PP', 1), (3, 'PIGMENTO', 'Pigmento azul', 3)")
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo, Comp_mt, unidad) VALUES ('1', '2', '1', 2, 1, 1, '1', 2), ('1', '3', '1', 3, 1, 1, '1', 4)")
        Dim forma = NuevaForma("FrmIng08")
        Dim vistos As String() = Nothing
        Muestra(forma,
            Sub()
                Dim productos = Busca(Of DataGridView)(forma, "dgvProductos")
                Espera(Function() productos.RowCount > 1 AndAlso Busca(Of TextBox)(forma, "txtFacConv").Enabled)
                Dim pigmento = productos.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("codigop").Value).Trim() = "PIGMENTO")
                productos.Focus()
                PlanningHandlersTests.ClicEnFila(productos, pigmento.Index)
                vistos = {Busca(Of TextBox)(forma, "txtConProducto").Text, Busca(Of TextBox)(forma, "txtUEstruc").Text, Busca(Of TextBox)(forma, "txtUAdmin").Text}
            End Sub, mensajes, DialogResult.Yes)
        Assert.Empty(mensajes)
        Assert.Equal({"PIGMENTO", "TAMBO", "LITRO"}, vistos)
    End Sub
End Class
