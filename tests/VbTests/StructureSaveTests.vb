''' <summary>
''' FrmIng01 (M42001 Estructuras de productos) saving the structure of a product that has none:
''' the root row and the component rows in estruc_producto; then that structure opened again from
''' the product's list, shown, changed, duplicated onto another product and mold, and a component
''' deleted. Under Xvfb, on the SQL Server stand-in.
''' </summary>
Public Class StructureSaveTests

    Private ReadOnly mensajes As New List(Of String)

    ' The tapa, resina and inserto (the products with the SAT keys the company checks), unit Pieza, and
    ' mold M1 of process INY; no structure yet.
    Private Shared Sub Productos()
        Empresa("Est", "estruc_producto", "procesos", "moldes", "tblconceptostk", "tblconfiguraciontk", "tblgextras")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE, CCLAVESAT) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1, '24112400'), (2, 'RESINA', 'Resina PP', 1, 1, 1, '13111000'), (3, 'INSERTO', 'Inserto', 1, 1, 1, '31161500')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA, CCLAVEINT) VALUES (1, 'Pieza', 'PZA', 'H87')",
                "UPDATE tblconfiguraciontk SET valor = 1, validar = 0 WHERE ident = 44 AND ctipodoc = 102", "UPDATE tblconfiguraciontk SET validar = 1 WHERE ident = 49 AND ctipodoc = 101",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO moldes (codigo_m, cve_molde, nombre, proceso) VALUES ('M1', 'M1', 'Molde tapa', 'INY')")
    End Sub

    ' A tapa with no structure yet, on mold M1 (the products with the SAT keys the company checks):
    ' "Duplicar Estructura" ticked, the product chosen (as the F3 search leaves it) and the question
    ' answered Yes; the component (id, code, quantity, section, comp_mt) typed in the grid's row,
    ' followed by the empty row its editing adds; then saved. Returns the rows saved, the root first.
    Private Function GuardaEstructura(ByVal ParamArray componente() As String) As DataTable
        Productos()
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
                fila.Cells("grdidprodu01").Value = componente(0)
                fila.Cells(4).Value = componente(1)
                fila.Cells("grdMP").Value = componente(1)
                fila.Cells("grdidunidad").Value = "1"
                fila.Cells("grdCantidad").Value = componente(2)
                fila.Cells("grdSeccion").Value = componente(3)
                fila.Cells("grdComp_mt").Value = componente(4)
                grid.Rows.Add()
                Clic(forma, "tstGuardar")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿Desea Duplicar esta Estructura de Producto? S/N"}, mensajes)
        Return Consulta("SELECT padre, codigo, producto, idprodu01, cantidad, unidad, n_optimo, clasifi_presi FROM estruc_producto ORDER BY padre")
    End Function

    ' 2.5 of resina (a raw material, section 3): the component gets its own code under the root's.
    <Fact>
    Public Sub GuardaLaEstructuraNuevaConSuRaizYSuComponente()
        Dim filas = GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        Dim molde As String = CStr(Valor("SELECT id_molde FROM moldes"))
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal("0", Trim(filas.Rows(0)("padre")))
        Assert.Equal("1" & molde, Trim(filas.Rows(0)("producto")))
        Assert.Equal(1, CInt(filas.Rows(0)("unidad")))
        Assert.Equal(Trim(filas.Rows(0)("codigo")), Trim(filas.Rows(1)("padre")))
        Assert.NotEqual("", Trim(filas.Rows(1)("codigo")))
        Assert.Equal("1" & molde, Trim(filas.Rows(1)("producto")))
        Assert.Equal(2, CInt(filas.Rows(1)("idprodu01")))
        Assert.Equal(2.5, CDbl(filas.Rows(1)("cantidad")))
        ' Both rows are costed as raw material (FrmCos01): the root with its process and mould, the resin.
        Assert.Equal({True, True}, {CBool(filas.Rows(0)("clasifi_presi")), CBool(filas.Rows(1)("clasifi_presi"))})
    End Sub

    ' A made part (section 1) that has no structure of its own is saved with no optimum level.
    <Fact>
    Public Sub GuardaUnaPiezaFabricadaSinEstructuraPropia()
        Dim filas = GuardaEstructura("3", "INSERTO", "1", "PT", "1")
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal(3, CInt(filas.Rows(1)("idprodu01")))
        Assert.Equal(0, CInt(filas.Rows(1)("n_optimo")))
    End Sub

    ' A new structure entered from the menu as the user does: the tapa's code typed and its box left,
    ' a key typed in the mold's box opens its search and M1 is chosen, F3 on the grid's Elemento picks
    ' the resina, its quantity typed and section MP chosen; Guardar saves the structure's own row
    ' (padre '0', the tapa on M1) and the resina under it (the resina's row alone was saved, under an
    ' empty padre).
    <Fact>
    Public Sub LaEstructuraNuevaEscritaGuardaSuRaiz()
        Productos()
        Decimales(2)
        DesdeMenu("M42001",
            Sub(f)
                Dim caja = Control(Of TextBox)(f, "txtCodigoP")
                caja.Text = "TAPA"
                StructureHandlersTests.Evento(caja, "OnKeyUp", New KeyEventArgs(Keys.A))
                StructureHandlersTests.Evento(caja, "OnLostFocus", EventArgs.Empty)
                Using EligeEnBusqueda("M1")
                    StructureHandlersTests.Evento(Control(Of TextBox)(f, "txtCodigoM"), "OnKeyDown", New KeyEventArgs(Keys.M))
                End Using
                Dim grid = Control(Of DataGridView)(f, "grdContDatos")
                grid.CurrentCell = grid.Rows(0).Cells("grdMP")
                Using EligeEnBusqueda("RESINA")
                    StructureHandlersTests.Evento(grid, "OnKeyDown", New KeyEventArgs(Keys.F3))
                End Using
                grid.CurrentCell = grid.Rows(0).Cells("grdCantidad")
                grid.BeginEdit(True)
                grid.EditingControl.Text = "2.5"
                grid.EndEdit()
                grid.CurrentCell = grid.Rows(0).Cells("grdSeccion")
                grid.BeginEdit(True)
                CType(grid.EditingControl, ComboBox).SelectedItem = "MP"
                grid.EndEdit()
                Clic(f, "tstGuardar")
            End Sub)
        Dim filas = Consulta("SELECT padre, codigo, producto, idprodu01, cantidad FROM estruc_producto ORDER BY padre")
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal("0", Trim(filas.Rows(0)("padre")))
        Assert.Equal("1" & CStr(Valor("SELECT id_molde FROM moldes")), Trim(filas.Rows(0)("producto")))
        Assert.Equal(Trim(filas.Rows(0)("codigo")), Trim(filas.Rows(1)("padre")))
        Assert.Equal(2, CInt(filas.Rows(1)("idprodu01")))
        Assert.Equal(2.5, CDbl(filas.Rows(1)("cantidad")))
    End Sub

    ' The saved structure opened again as the user opens it: the product typed lists its structures and
    ' the first one is chosen.
    Private Shared Sub AbreEstructura(ByVal forma As Form)
        Campo(forma, "BbanderaF3", CByte(1))
        Escribe(forma, "txtCodigoP", "TAPA")
        Llama(forma, "txtCodigoP_LostFocus", forma, EventArgs.Empty)
        Busca(Of ListBox)(forma, "lstEstructuras").SelectedIndex = 0
        Llama(forma, "lstEstructuras_Click", forma, EventArgs.Empty)
    End Sub

    ' M42001 opened again: the chosen structure shows its root's code and its component in the grid,
    ' followed by the empty row for a new one.
    <Fact>
    Public Sub AbreLaEstructuraGuardadaConSusComponentes()
        GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        mensajes.Clear()
        Decimales(2)
        Dim forma = NuevaForma("FrmIng01")
        Dim fila As String() = Nothing, codigo As String = Nothing, filas As Integer
        Muestra(forma,
            Sub()
                AbreEstructura(forma)
                Dim grid = Busca(Of DataGridView)(forma, "grdContDatos")
                fila = {Celda(grid, 0, "grdMP"), Celda(grid, 0, "grdNombreMP"), Celda(grid, 0, "grdCantidad"), Celda(grid, 0, "grdSeccion")}
                filas = grid.Rows.Count
                codigo = Busca(forma, "txtCodigo").Text
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal({"RESINA", "Resina PP", "2.50", "MP"}, fila)
        Assert.Equal(2, filas)
        Assert.Equal(Trim(CStr(Valor("SELECT codigo FROM estruc_producto WHERE padre = '0'"))), codigo)
    End Sub

    ' The opened structure's changes are saved in place (they were refused as a new structure that
    ' already exists), a unit weight pasted with its thousands separator as the number it reads, and
    ' the structure shown again holds its one component and the empty row.
    <Fact>
    Public Sub GuardaLosCambiosDeLaEstructuraAbierta()
        GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        mensajes.Clear()
        Dim forma = NuevaForma("FrmIng01")
        Dim grid = Busca(Of DataGridView)(forma, "grdContDatos")
        Dim mostradas As Integer
        Muestra(forma,
            Sub()
                AbreEstructura(forma)
                grid.Rows(0).Cells("grdCantidad").Value = "3"
                Escribe(forma, "txtRH", "7")
                Escribe(forma, "txtPesoUnitario", "1,250")
                Clic(forma, "tstGuardar")
                mostradas = grid.Rows.Count
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(2, mostradas)
        Dim filas = Consulta("SELECT rh, cantidad, peso_u FROM estruc_producto ORDER BY padre")
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal(7.0, CDbl(filas.Rows(0)("rh")))
        Assert.Equal(1250.0, CDbl(filas.Rows(0)("peso_u")))
        Assert.Equal(3.0, CDbl(filas.Rows(1)("cantidad")))
    End Sub

    ' A component whose product lacks its SAT key is named in the warning when the structure opens.
    <Fact>
    Public Sub AvisaDelComponenteSinClaveSat()
        GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        mensajes.Clear()
        Ejecuta("UPDATE admProductos SET CCLAVESAT = '' WHERE CIDPRODUCTO = 2")
        Dim forma = NuevaForma("FrmIng01")
        Muestra(forma, Sub() AbreEstructura(forma), mensajes, DialogResult.OK)
        Assert.Equal({"El producto RESINA no tiene relación con los Códigos o UM del SAT."}, mensajes)
    End Sub
    ' "Duplicar Estructura" ticked on the opened structure of the tapa (the question answered Yes), the
    ' product changed to another tapa and mold M2 chosen as the search leaves it, then saved: the copy is
    ' a new structure of the other tapa on M2 with the source's component, and the source is unchanged.
    <Fact>
    Public Sub DuplicaLaEstructuraAbiertaEnOtroProductoYMolde()
        GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        mensajes.Clear()
        Decimales(2)
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE, CCLAVESAT) VALUES (4, 'TAPA2', 'Tapa 28 mm', 1, 1, 1, '24112400')",
                "INSERT INTO moldes (codigo_m, cve_molde, nombre, proceso) VALUES ('M2', 'M2', 'Molde tapa 28', 'INY')")
        Dim fuente = Consulta("SELECT padre, codigo, producto, idprodu01, cantidad FROM estruc_producto ORDER BY padre")
        Dim molde2 As String = CStr(Valor("SELECT id_molde FROM moldes WHERE codigo_m = 'M2'"))
        Dim forma = NuevaForma("FrmIng01")
        Muestra(forma,
            Sub()
                Campo(forma, "BbanderaF3", CByte(1))
                Escribe(forma, "txtCodigoP", "TAPA")
                Llama(forma, "txtCodigoP_LostFocus", forma, EventArgs.Empty)
                Busca(Of CheckBox)(forma, "chkDuplicaEstruc").Checked = True
                Busca(Of ListBox)(forma, "lstEstructuras").SelectedIndex = 0
                Llama(forma, "lstEstructuras_Click", forma, EventArgs.Empty)
                Escribe(forma, "txtCodigoP", "TAPA2")
                Llama(forma, "txtCodigoP_LostFocus", forma, EventArgs.Empty)
                Escribe(forma, "txtCodigoM", "M2")
                Escribe(forma, "txtIdMolde", molde2)
                Escribe(forma, "txtNombreM", "Molde tapa 28")
                Clic(forma, "tstGuardar")
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal({"¿Desea Duplicar esta Estructura de Producto? S/N"}, mensajes)
        Dim copia = Consulta("SELECT padre, codigo, idprodu01, id_molde, cantidad FROM estruc_producto WHERE producto = '4" & molde2 & "' ORDER BY padre")
        Assert.Equal(2, copia.Rows.Count)
        Assert.Equal("0", Trim(copia.Rows(0)("padre")))
        Assert.Equal(4, CInt(copia.Rows(0)("idprodu01")))
        Assert.Equal(CInt(molde2), CInt(copia.Rows(0)("id_molde")))
        Assert.Equal(Trim(copia.Rows(0)("codigo")), Trim(copia.Rows(1)("padre")))
        Assert.Equal(2, CInt(copia.Rows(1)("idprodu01")))
        Assert.Equal(2.5, CDbl(copia.Rows(1)("cantidad")))
        Dim despues = Consulta("SELECT padre, codigo, producto, idprodu01, cantidad FROM estruc_producto WHERE producto = '" & Trim(fuente.Rows(0)("producto")) & "' ORDER BY padre")
        Assert.Equal(fuente.Rows.Count, despues.Rows.Count)
        For i As Integer = 0 To fuente.Rows.Count - 1
            Assert.Equal(fuente.Rows(i).ItemArray, despues.Rows(i).ItemArray)
        Next
    End Sub
    ' "Elim. Elemento" with no structure on screen is refused; then on the opened structure the resina's
    ' row chosen and the question answered Yes: its row leaves estruc_producto at once (logged), and the
    ' root and the other component stay.
    <Fact>
    Public Sub EliminaUnComponenteDeLaEstructuraAbierta()
        GuardaEstructura("2", "RESINA", "2.5", "MP", "3")
        mensajes.Clear()
        Ejecuta(Script("log_estrucC"))
        Servidor()
        Usuario("K3")
        Dim raiz As String = Trim(CStr(Valor("SELECT codigo FROM estruc_producto WHERE padre = '0'")))
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, nombre, lineas, rh, comp_mt, unidad, cantidad, proceso, n_optimo, peso_u, peso_c, rango, RetirarMP, FORMULA) " &
                "SELECT '" & raiz & "', 'C2', producto, 3, 0, '', 0, 0, '1', 1, 4, '', 0, 0, 0, 0, 0, '0' FROM estruc_producto WHERE padre = '0'")
        Dim forma = NuevaForma("FrmIng01")
        Dim grid = Busca(Of DataGridView)(forma, "grdContDatos")
        Dim rehusado As String = Nothing, quedan As New List(Of String)
        Muestra(forma,
            Sub()
                Clic(forma, "tstEliminar")
                rehusado = Busca(forma, "Mensajes").Text
                AbreEstructura(forma)
                grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(f) Celda(grid, f.Index, "grdMP") = "RESINA").Cells("grdMP")
                Clic(forma, "tstEliminar")
                quedan.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(f) Celda(grid, f.Index, "grdMP")))
            End Sub, mensajes, DialogResult.Yes)
        Assert.Equal("No se puede Eliminar por falta de registros", rehusado)
        Assert.Equal({"Deseas eliminar el registro selecionado"}, mensajes)
        Assert.Equal({"INSERTO", ""}, quedan)
        Dim filas = Consulta("SELECT padre, idprodu01 FROM estruc_producto ORDER BY padre")
        Assert.Equal(2, filas.Rows.Count)
        Assert.Equal("0", Trim(filas.Rows(0)("padre")))
        Assert.Equal(3, CInt(filas.Rows(1)("idprodu01")))
        Assert.Equal("RESINA", Trim(CStr(Valor("SELECT producto FROM log_estruc WHERE movimiento = 'Eliminación'"))))
    End Sub
End Class
