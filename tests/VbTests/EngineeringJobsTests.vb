''' <summary>
''' The engineering and planning catalogues and reports of 001 that the menu opens (FrmIng02-FrmIng23,
''' FrmPln06, FrmRpIng01, FrmRptIng21), each shown as its menu item shows it, on a company database of
''' the SQL Server stand-in made as EngineeringFormsTests makes it. A question box is answered Yes, as
''' the user who asked for the job answers it. Runs under Xvfb.
''' </summary>
Public Class EngineeringJobsTests
    Private ReadOnly bd As New EngineeringFormsTests
    Private ReadOnly mensajes As New System.Collections.Generic.List(Of String)

    Private Function Nueva(ByVal nombre As String) As Form
        Return EngineeringFormsTests.NuevaForma(nombre)
    End Function

    Private Shared Function Busca(Of T As Control)(ByVal padre As Control, ByVal nombre As String) As T
        Return EngineeringFormsTests.Busca(Of T)(padre, nombre)
    End Function

    Private Function Valor(ByVal sql As String) As Object
        Dim t = bd.Consulta(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    ''' <summary>Clicks the toolbar button of that name, on whichever tool strip of the form holds it.</summary>
    Private Shared Sub Pulsa(ByVal forma As Form, ByVal nombre As String)
        Dim campo = forma.GetType().GetProperty(nombre, System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        CType(campo.GetValue(forma), ToolStripItem).PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the form modally, as the menu does, and runs the user's steps once it is up; a message
    ''' box is answered Yes and its text kept.
    ''' </summary>
    Private Sub Muestra(ByVal forma As Form, ByVal pasos As Action)
        ' a timer of its own answers the boxes, as the steps' timer does not tick again while they run
        Dim respuesta As New Timer With {.Interval = 200}
        AddHandler respuesta.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "ThreadExceptionDialog" Then
                        Dim campo = f.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
                        mensajes.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
                        f.DialogResult = DialogResult.Yes
                        f.Close()
                    End If
                Next
            End Sub
        Dim reloj As New Timer With {.Interval = 300}
        Dim hecho = False
        Dim limite = DateTime.Now.AddSeconds(60)
        AddHandler reloj.Tick,
            Sub()
                If Not hecho AndAlso forma.Visible Then
                    hecho = True
                    pasos()
                    reloj.Stop()
                    forma.Close()
                ElseIf DateTime.Now > limite Then
                    reloj.Stop()
                    forma.Close()
                End If
            End Sub
        respuesta.Start()
        reloj.Start()
        forma.ShowDialog()
        reloj.Stop()
        respuesta.Stop()
        Assert.True(hecho, "the form did not open")
    End Sub

    ''' <summary>The user picks the row in the grid.</summary>
    Private Shared Sub Elige(ByVal grid As DataGridView, ByVal fila As Integer)
        grid.CurrentCell = grid.Rows(fila).Cells(1)
    End Sub

    ' M21001 "Procesos" (FrmIng11): a new process is saved at its stored scale, then deleted.
    <Fact>
    Public Sub ProcesosDaDeAltaYEliminaUnProceso()
        bd.CreaEmpresa("procesos", "moldes", "tblconfiguraciontk")
        Dim forma = Nueva("FrmIng11")
        Dim tras As Object = Nothing
        Muestra(forma,
            Sub()
                Pulsa(forma, "ToolStripButton2")
                Busca(Of TextBox)(forma, "txtClave").Text = "INY"
                Busca(Of TextBox)(forma, "txtDescrip").Text = "Inyección"
                Busca(Of TextBox)(forma, "txtValInef").Text = "85"
                Busca(Of TextBox)(forma, "txtmerma").Text = "5"
                Pulsa(forma, "TstEmbarque")
                tras = Valor("SELECT V_inef FROM procesos WHERE clave='INY'")

                Pulsa(forma, "ToolStripButton1")
            End Sub)
        Assert.Equal(3060.0, CDbl(tras))
        Assert.Equal(0, bd.Consulta("SELECT clave FROM procesos").Rows.Count)
    End Sub
    ' M21003 "Centros de trabajo" (FrmIng02): a machine is added, renamed, given its leave and deleted.
    <Fact>
    Public Sub CentrosDeTrabajoAltaModificaBajaYElimina()
        bd.CreaEmpresa("maquinas", "planea_produccion", "grupos")
        Dim forma = Nueva("FrmIng02")
        Dim nombre As Object = Nothing, estado As Object = Nothing
        Muestra(forma,
            Sub()
                Pulsa(forma, "tstNuevo")
                Busca(Of TextBox)(forma, "TxtClave").Text = "M1"
                Busca(Of TextBox)(forma, "TxtNombre").Text = "Inyectora"
                Pulsa(forma, "tstAgregar")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Busca(Of TextBox)(forma, "TxtNombre").Text = "Inyectora 250 t"
                Pulsa(forma, "tstAgregar")
                nombre = Valor("SELECT nombre FROM maquinas WHERE clave='M1'")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Pulsa(forma, "tsbBaja")
                estado = Valor("SELECT estado FROM maquinas WHERE clave='M1'")
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Pulsa(forma, "tstElimina")
            End Sub)
        Assert.Equal("Inyectora 250 t", CStr(nombre).Trim())
        Assert.Equal(1, CInt(estado))
        Assert.Equal(0, bd.Consulta("SELECT clave FROM maquinas").Rows.Count)
    End Sub

    ' FrmIng02: a machine with cycles in a group is not deleted.
    <Fact>
    Public Sub CentroDeTrabajoDeUnGrupoNoSeElimina()
        bd.CreaEmpresa("maquinas", "planea_produccion", "grupos")
        bd.Ejecuta("INSERT INTO maquinas (clave, nombre, consumo_kw, precio_kw, linea, estado) VALUES ('M1', 'Inyectora', 0, 0, 0, 0)")
        bd.Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (1, 'INY', 'M1')")
        Dim forma = Nueva("FrmIng02")
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvMaquinas"), 0)
                Pulsa(forma, "tstElimina")
            End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("tiene ciclos asignados"))
        Assert.Equal(1, bd.Consulta("SELECT clave FROM maquinas").Rows.Count)
    End Sub

    ' M21005 "Grupos" (FrmIng04): the ticked machine joins the shift and process chosen; then it leaves.
    <Fact>
    Public Sub GruposAsignaLaMaquinaMarcadaYLaQuita()
        bd.CreaEmpresa("procesos", "tblturnos", "maquinas", "grupos", "moldes_maquina")
        bd.Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        bd.Ejecuta("INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari) VALUES ('5x2', 5, 2)")
        bd.Ejecuta("INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora 1', 0), ('M2', 'Inyectora 2', 0)")
        Dim forma = Nueva("FrmIng04")
        Dim asignada As System.Data.DataTable = Nothing
        Muestra(forma,
            Sub()
                Busca(Of DataGridView)(forma, "dgvMaquinas").Rows(1).Cells("seleccionar").Value = True
                Pulsa(forma, "ToolStripButton6")
                asignada = bd.Consulta("SELECT Maquina, Proceso FROM grupos")
                Elige(Busca(Of DataGridView)(forma, "DgvGrupo"), 0)
                Pulsa(forma, "ToolStripButton7")
            End Sub)
        Assert.Equal(1, asignada.Rows.Count)
        Assert.Equal("M2", CStr(asignada.Rows(0)("Maquina")).Trim())
        Assert.Equal("INY", CStr(asignada.Rows(0)("Proceso")).Trim())
        Assert.Equal(0, bd.Consulta("SELECT Maquina FROM grupos").Rows.Count)
    End Sub

    ''' <summary>Lets the form's background work end.</summary>
    Private Shared Sub Espera(ByVal condicion As Func(Of Boolean))
        Dim limite = DateTime.Now.AddSeconds(30)
        Do Until condicion() OrElse DateTime.Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Two products: the cap with its one-level structure on an operation of the injection process, the glass without one.</summary>
    Private Sub ProductoConEstructura()
        bd.CreaEmpresa("estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "tblconfiguraciontk")
        bd.Ejecuta("INSERT INTO tblconfiguraciontk (ident, ctipodoc, validar) VALUES (44, 102, 0)")
        bd.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'VASO', 'Vaso')")
        bd.Ejecuta("INSERT INTO procesos (clave, nombre, V_inef, Merma) VALUES ('INY', 'Inyección', 3060, 0.05)")
        bd.Ejecuta("INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 4, 0, 1)")
        Dim molde = CInt(Valor("SELECT id_molde FROM moldes"))
        bd.Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde, proceso, cantidad, n_optimo) VALUES ('0', '1', '1" & molde & "', 1, " & molde & ", 'INY', 1, 1)")
    End Sub

    ''' <summary>The rows of the form's grid once its background load has ended, as text.</summary>
    Private Function Listado(ByVal nombre As String) As List(Of String())
        Dim forma = Nueva(nombre)
        Dim filas As New List(Of String())
        Muestra(forma,
            Sub()
                Dim grid = Busca(Of DataGridView)(forma, "dgvMolMaq")
                Espera(Function() Busca(Of TextBox)(forma, "txtDatBuscar").Enabled AndAlso grid.RowCount > 0)
                For Each fila As DataGridViewRow In grid.Rows
                    filas.Add(fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray())
                Next
            End Sub)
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

    ''' <summary>The main window the program runs (My.Forms), told the company the test works on, as the company choice tells it.</summary>
    Private Shared Sub EmpresaAbierta()
        Dim todas = System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Instance
        Dim programa = GetType(COMERCIAL.FrmPrincipal).Assembly
        Dim formas As Object = programa.GetType("My.MyProject").GetProperty("Forms", todas).GetValue(Nothing)
        Dim principal = CType(formas.GetType.GetProperty("FrmPrincipal", todas).GetValue(formas), COMERCIAL.FrmPrincipal)
        principal.PRutaEmpresa = CStr(programa.GetType("COMERCIAL.OdbConnection").GetField("ruta").GetValue(Nothing))
    End Sub

    ' M42003 "Materia prima por estructura" (FrmIng15): the resin chosen shows the product whose structure holds it.
    <Fact>
    Public Sub MateriaPrimaPorEstructuraMuestraLosProductosQueLaUsan()
        bd.CreaEmpresa("estruc_producto", "planea_produccion", "seguimiento", "tblconceptostk")
        bd.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP'), (3, 'VASO', 'Vaso')")
        bd.Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo) VALUES ('0', '1', '1', 1, 1, 1), ('1', '2', '1', 2, 2.5, 1), ('0', '3', '3', 3, 1, 1)")
        EmpresaAbierta()
        Dim forma = Nueva("FrmIng15")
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
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal({"TAPA"}, productos)
    End Sub

    ' M21007 "Factor de conversión" (FrmIng08): the resin, used in a structure in sacks and kept in kilograms, gets its factor; a second save changes it.
    <Fact>
    Public Sub FactorDeConversionGuardaYCambiaElFactorDelProducto()
        bd.CreaEmpresa("estruc_producto", "unidad_conversion", "tblconfiguraciontk")
        bd.Ejecuta("INSERT INTO admUnidadesMedidaPeso (CIDUNIDAD, CNOMBREUNIDAD) VALUES (1, 'KILOGRAMO'), (2, 'BULTO')")
        bd.Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CIDUNIDADBASE) VALUES (2, 'RESINA', 'Resina PP', 1)")
        bd.Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, cantidad, n_optimo, Comp_mt, unidad) VALUES ('1', '2', '1', 2, 1, 1, '1', 2)")
        Dim forma = Nueva("FrmIng08")
        Dim primero As Object = Nothing
        Muestra(forma,
            Sub()
                Dim productos = Busca(Of DataGridView)(forma, "dgvProductos")
                Espera(Function() productos.RowCount > 0 AndAlso Busca(Of TextBox)(forma, "txtFacConv").Enabled)
                Busca(Of TextBox)(forma, "txtFacConv").Text = "25"
                Pulsa(forma, "tstAgregar")
                primero = Valor("SELECT FACTCONV FROM UNIDAD_CONVERSION WHERE CIDPRODU01 = 2")
                Busca(Of TextBox)(forma, "txtFacConv").Text = "20"
                Pulsa(forma, "tstAgregar")
            End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(25.0, CDbl(primero))
        Dim fila = bd.Consulta("SELECT CODIGOP, UENOM, UANOM, FACTCONV FROM UNIDAD_CONVERSION").Rows
        Assert.Equal(1, fila.Count)
        Assert.Equal("RESINA", CStr(fila(0)("CODIGOP")).Trim())
        Assert.Equal("BULTO", CStr(fila(0)("UENOM")).Trim())
        Assert.Equal("KILOGRAMO", CStr(fila(0)("UANOM")).Trim())
        Assert.Equal(20.0, CDbl(fila(0)("FACTCONV")))
    End Sub
End Class
