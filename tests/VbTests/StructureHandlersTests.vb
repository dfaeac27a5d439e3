''' <summary>
''' FrmIng01 (M42001 Estructuras de productos) opened from the main window's menu: the product code
''' typed in its box, F3 on a component of the grid, and the grid's cells edited, through the
''' events the form joins. Under Xvfb, on the SQL Server stand-in.
''' </summary>
Public Class StructureHandlersTests

    ' A tapa whose structure on mold M1 holds 2.5 of resina (raw material, section MP), and an
    ' insert with no structure; units Pieza and Kilo.
    Private Shared Sub Estructura()
        Empresa("EstEv", "estruc_producto", "procesos", "moldes", "tblconceptostk", "tblconfiguraciontk", "tblgextras")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO, CTIPOPRODUCTO, CIDUNIDADBASE, CCONTROLEXISTENCIA, CCLAVESAT) VALUES (1, 'TAPA', 'Tapa 38 mm', 1, 1, 1, 1, '24112400'), (2, 'RESINA', 'Resina PP', 1, 1, 1, 1, '13111000'), (3, 'INSERTO', 'Inserto', 1, 1, 1, 1, '31161500')",
                "INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD, CABREVIATURA, CCLAVEINT) VALUES (1, 'Pieza', 'PZA', 'H87'), (2, 'Kilo', 'KG', 'KGM')",
                "INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')",
                "INSERT INTO moldes (codigo_m, cve_molde, nombre, proceso) VALUES ('M1', 'M1', 'Molde tapa', 'INY')")
        Ejecuta("UPDATE tblconfiguraciontk SET valor = 1, validar = 0 WHERE ident = 44 AND ctipodoc = 102", "UPDATE tblconfiguraciontk SET validar = 1 WHERE ident = 49 AND ctipodoc = 101")
        Dim molde As String = CStr(Valor("SELECT id_molde FROM moldes"))
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, nombre, lineas, rh, comp_mt, unidad, cantidad, proceso, n_optimo, peso_u, peso_c, rango, RetirarMP, FORMULA) VALUES " &
                "('0', 'R1', '1" & molde & "', 1, " & molde & ", '', 1, 0, '', 1, 0, 'INY', 1, 1, 0, 0, 0, '0'), " &
                "('R1', 'C1', '1" & molde & "', 2, 0, '', 0, 0, '3', 1, 2.5, '', 0, 0, 0, 0, 0, '0')")
        Decimales(2)
    End Sub

    ' Raises the control's own event, as the user's key or leaving the box does.
    Friend Shared Sub Evento(ByVal c As Control, ByVal metodo As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(metodo, Privado).Invoke(c, {args})
    End Sub

    ' The tapa typed in the product box and the box left, as the user does.
    Private Shared Sub EscribeProducto(ByVal f As Form)
        Dim caja As TextBox = Control(Of TextBox)(f, "txtCodigoP")
        caja.Text = "TAPA"
        Evento(caja, "OnKeyUp", New KeyEventArgs(Keys.A))
        Evento(caja, "OnLostFocus", EventArgs.Empty)
    End Sub

    ' The tapa's saved structure chosen from its list, which loads it into the form.
    Private Shared Sub AbreEstructura(ByVal f As Form)
        EscribeProducto(f)
        Dim lista As ListBox = Control(Of ListBox)(f, "lstEstructuras")
        lista.SelectedIndex = 0
        Evento(lista, "OnClick", EventArgs.Empty)
    End Sub

    ' A product code typed (no F3) is looked up when the box is left: its name and id show and its
    ' saved structure is listed (the typed code was not looked up, and the structures without
    ' product were listed instead).
    <Fact>
    Public Sub ElProductoEscritoSeBuscaAlSalirDeLaCaja()
        Estructura()
        Dim nombre As String = Nothing, id As String = Nothing, estructuras As Integer
        Assert.Equal(GetType(COMERCIAL.FrmIng01), DesdeMenu("M42001",
            Sub(f)
                EscribeProducto(f)
                nombre = Control(Of TextBox)(f, "txtNombreP").Text
                id = Control(Of TextBox)(f, "txtIdProd").Text
                estructuras = Control(Of ListBox)(f, "lstEstructuras").Items.Count
            End Sub))
        Assert.Equal("Tapa 38 mm", nombre)
        Assert.Equal("1", id)
        Assert.Equal(1, estructuras)
    End Sub

    ' F3 on the Elemento cell of an empty row opens the product search at the cell; the insert
    ' chosen fills the row (code, name as the search shows it, id, unit, raw-material kind) and an empty row follows.
    <Fact>
    Public Sub F3EnElElementoLlenaElRenglon()
        Estructura()
        Dim fila As String() = Nothing, filas As Integer
        DesdeMenu("M42001",
            Sub(f)
                EscribeProducto(f)
                Dim grid As DataGridView = Control(Of DataGridView)(f, "grdContDatos")
                grid.Rows.Clear()
                grid.Rows.Add()
                grid.CurrentCell = grid.Rows(0).Cells("grdMP")
                Using reloj As Timer = EligeEnBusqueda("INSERTO")
                    Evento(grid, "OnKeyDown", New KeyEventArgs(Keys.F3))
                End Using
                fila = {Celda(grid, 0, "grdMP"), Celda(grid, 0, "grdNombreMP"), Celda(grid, 0, "grdidprodu01"), Celda(grid, 0, "grdUnidad"), Celda(grid, 0, "grdidunidad"), Celda(grid, 0, "grdComp_mt")}
                filas = grid.Rows.Count
            End Sub)
        Assert.Equal({"INSERTO", "INSERTO", "3", "Pieza", "1", "3"}, fila)
        Assert.Equal(2, filas)
    End Sub

    ' The opened structure's component edited in the grid: the quantity is rounded to the company's
    ' decimals (and put back when it is no number), the unit and the section chosen in their lists
    ' give their id and kind; saved, the component keeps the quantity and kind edited.
    <Fact>
    Public Sub LasCeldasEditadasSeTomanComoSeGuardan()
        Estructura()
        Dim celdas As New List(Of String)
        DesdeMenu("M42001",
            Sub(f)
                AbreEstructura(f)
                Dim grid As DataGridView = Control(Of DataGridView)(f, "grdContDatos")
                For Each texto As String In {"3.456", "tres"}
                    grid.CurrentCell = grid.Rows(0).Cells("grdCantidad")
                    grid.BeginEdit(True)
                    grid.EditingControl.Text = texto
                    grid.EndEdit()
                    celdas.Add(Celda(grid, 0, "grdCantidad"))
                Next
                For Each eleccion As String() In {({"grdUnidad", "Kilo", "grdidunidad"}), ({"grdSeccion", "PT", "grdComp_mt"})}
                    grid.CurrentCell = grid.Rows(0).Cells(eleccion(0))
                    grid.BeginEdit(True)
                    CType(grid.EditingControl, ComboBox).SelectedItem = eleccion(1)
                    grid.EndEdit()
                    celdas.Add(Celda(grid, 0, eleccion(2)))
                Next
                Clic(f, "tstGuardar")
            End Sub)
        Assert.Equal({"3.46", "3.46", "2", "1"}, celdas)
        Dim componente = Consulta("SELECT cantidad, comp_mt FROM estruc_producto WHERE codigo = 'C1'")
        Assert.Equal(3.46, CDbl(componente.Rows(0)("cantidad")))
        Assert.Equal("1", Trim(CStr(componente.Rows(0)("comp_mt"))))
    End Sub

    ' "Serv. por orden" on the opened structure: the production service chosen with F3 and 3 a
    ' production order, Aceptar puts it on the grid's empty row and Guardar saves it under the root as
    ' the structure's service line (section 7, kind PROD-2, the service's unit).
    <Fact>
    Public Sub ElServicioPorOrdenSeGuardaEnLaEstructura()
        Estructura()
        Ejecuta(Script("tblmonextC"), "INSERT INTO tblgextras (codgtoext, nomgtoext, iunigtoext) VALUES ('MAQ', 'Maquila', 1)", "INSERT INTO tblmonext (monto, idgtoext) VALUES (12.5, 1)")
        DesdeMenu("M42001",
            Sub(f)
                AbreEstructura(f)
                Clic(f, "btnServicio")
                Using EligeEnBusqueda("MAQ")
                    Clic(f, "btnConcepto")
                End Using
                Escribe(f, "txtCantidadServ", "3")
                Clic(f, "ToolStripButton2")
                Clic(f, "tstGuardar")
            End Sub)
        Dim servicio = Consulta("SELECT padre, idprodu01, comp_mt, nombre, unidad, cantidad FROM estruc_producto WHERE codigo NOT IN ('R1', 'C1')")
        Assert.Equal(1, servicio.Rows.Count)
        Assert.Equal("R1|1|7|PROD-2|1|3", String.Join("|", servicio.Rows(0).ItemArray.Select(Function(v) Convert.ToString(v).Trim)))
    End Sub
End Class
