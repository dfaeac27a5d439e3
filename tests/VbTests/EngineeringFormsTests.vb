''' <summary>
''' The engineering and planning jobs of 001 against the SQL Server stand-in (SQLSERVER_INSTANCE):
''' the operations and work-shift catalogs (FrmIng03, FrmIng10) and the reports the menu opens
''' (FrmRpOp01, FrmRpEst01, FrmRptPnl01), each shown as the menu shows it, on a company database
''' of its own whose tables come from the program's own scripts. Runs under Xvfb.
''' </summary>
Public Class EngineeringFormsTests
    ''' <summary>
    ''' Collects the messages that each Muestra call receives; most tests assert it stays empty, so
    ''' any message box raised while a form runs fails them.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)

    ''' <summary>A click on the first row's second cell, as the user picks a row.</summary>
    Private Shared Sub Elige(ByVal grid As DataGridView)
        ' Calls the protected OnCellClick through reflection with column index 1 and row index 0,
        ' so the grid's CellClick handlers run as if that cell were clicked, with no mouse or
        ' screen position involved.
        GetType(DataGridView).GetMethod("OnCellClick", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(1, 0)})
    End Sub

    Private Shared Function Mensaje(ByVal forma As Form) As String
        ' Reads LblInfo, the label where the form reports the outcome of a save or delete, so it
        ' must be called inside the Muestra action while the form is still shown.
        Return Busca(Of Label)(forma, "LblInfo").Text
    End Function

    <Fact>
    Public Sub OperacionesDaDeAltaYModificaUnaOperacion()
        Empresa("Ing", "procesos", "moldes", "estruc_producto", "moldes_maquina")
        ' The only process row, which the saved operation is expected to carry in its proceso
        ' column.
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        Dim forma = NuevaForma("FrmIng03")
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtClave").Text = "OP-INY-1"
                Busca(Of TextBox)(forma, "txtNombre").Text = "Inyectar tapa"
                Busca(Of TextBox)(forma, "txtCavidades").Text = "4"
                Busca(Of TextBox)(forma, "txtTCambio").Text = "30"
                ' The first save inserts the operation; Elige then loads that row back into the
                ' fields, and the second save with the same clave must update it, so moldes ends
                ' with one row holding the new name.
                Clic(forma, "tstGuardar")
                ' the saved row, picked in the grid, renamed
                Dim grid = Busca(Of DataGridView)(forma, "DgvOperacion")
                Elige(grid)
                Busca(Of TextBox)(forma, "txtNombre").Text = "Inyectar tapa grande"
                Clic(forma, "tstGuardar")
            End Sub, mensajes)
        Dim filas = Consulta("SELECT cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado FROM moldes")
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal("OP-INY-1", CStr(filas.Rows(0)("codigo_m")))
        Assert.Equal("Inyectar tapa grande", CStr(filas.Rows(0)("nombre")))
        Assert.Equal("INY", CStr(filas.Rows(0)("proceso")))
        Assert.Equal(4, CInt(filas.Rows(0)("n_cav")))
        Assert.Empty(mensajes)
    End Sub

    <Fact>
    Public Sub OperacionesNoEliminaUnaOperacionDeUnaEstructuraNiRepiteClaves()
        Empresa("Ing", "procesos", "moldes", "estruc_producto", "moldes_maquina")
        Ejecuta("INSERT INTO procesos (clave, nombre) VALUES ('INY', 'Inyección')")
        ' Seeds OP1 so that saving the same clave again must be refused.
        Ejecuta("INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 1, 0, 1)")
        Dim id = CInt(Consulta("SELECT id_molde FROM moldes").Rows(0)(0))
        ' The structure row points at OP1 through id_molde, which is what keeps the operation from
        ' being deleted; producto is '7' followed by the id, so an id of 1 gives '71'.
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, id_molde) VALUES ('0', '1', '7" & id & "', 7, " & id & ")")
        Dim forma = NuevaForma("FrmIng03")
        Dim repetida As String = Nothing
        Dim enUso As String = Nothing
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtClave").Text = "OP1"
                Busca(Of TextBox)(forma, "txtNombre").Text = "Otra"
                ' Saving clave OP1 a second time must report "ya existe" in LblInfo instead of
                ' adding a row.
                Clic(forma, "tstGuardar")
                repetida = Mensaje(forma)
                Elige(Busca(Of DataGridView)(forma, "DgvOperacion"))
                Clic(forma, "tstEliminar")
                enUso = Mensaje(forma)
            End Sub, mensajes)
        Assert.Contains("ya existe", repetida)
        Assert.Contains("no se puede eliminar", enUso)
        ' Still one row, so neither the duplicate was inserted nor the used operation removed.
        Assert.Equal(1, Consulta("SELECT id_molde FROM moldes").Rows.Count)
    End Sub

    <Fact>
    Public Sub JornadasGuardaLosDiasTurnosYHorasTrabajadas()
        Empresa("Ing", "tblturnos", "grupos", "planea_produccion")
        Dim forma = NuevaForma("FrmIng10")
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtNombreGrupo").Text = "5x2"
                Busca(Of TextBox)(forma, "txtDiasSemana").Text = "5"
                Busca(Of TextBox)(forma, "txtTurnosDia").Text = "2"
                Busca(Of TextBox)(forma, "txtHoraIni").Text = "7"
                Dim horas = Busca(Of CheckedListBox)(forma, "lstHoras")
                ' Checks item indices 7 through 22, sixteen items; the assertions expect Horat7 to
                ' stay 0 and Horat8 to be 1, so index h lands in column Horat(h+1) and the 24
                ' columns sum to 16.
                For h = 7 To 22
                    horas.SetItemChecked(h, True)
                Next
                Clic(forma, "tstGuardar")
            End Sub, mensajes)
        Dim fila = Consulta("SELECT * FROM tblturnos").Rows(0)
        Assert.Equal("5x2", CStr(fila("Nombregrup")))
        Assert.Equal(5, CInt(fila("Diacomplet")))
        Assert.Equal(2, CInt(fila("TurnoDiari")))
        Assert.Equal(0, CDbl(fila("Horat7")))
        Assert.Equal(1, CDbl(fila("Horat8")))
        Assert.Equal(16, Enumerable.Range(1, 24).Sum(Function(h) CDbl(fila("Horat" & h))))
        Assert.Empty(mensajes)
    End Sub

    <Fact>
    Public Sub JornadaDeUnGrupoNoSeElimina()
        Empresa("Ing", "tblturnos", "grupos", "planea_produccion")
        ' One shift whose idturno is then referenced by a grupos row; that reference is what
        ' blocks deletion.
        Ejecuta("INSERT INTO tblturnos (Nombregrup, Diacomplet, TurnoDiari) VALUES ('6x1', 6, 1)")
        Ejecuta("INSERT INTO grupos (Idturno, Proceso, Maquina) VALUES (" & CInt(Consulta("SELECT idturno FROM tblturnos").Rows(0)(0)) & ", 'INY', 'M1')")
        Dim forma = NuevaForma("FrmIng10")
        Dim texto As String = Nothing
        Muestra(forma,
            Sub()
                Elige(Busca(Of DataGridView)(forma, "DgvJornada"))
                Clic(forma, "tstEliminar")
                texto = Mensaje(forma)
            End Sub, mensajes)
        Assert.Contains("no se puede eliminar", texto)
        Assert.Equal(1, Consulta("SELECT idturno FROM tblturnos").Rows.Count)
    End Sub

    ''' <summary>Two orders of the same product, each with one material row.</summary>
    Private Sub DosOrdenes()
        ' For each of orders 10 and 11, a parent row for TAPA (padre '0', 1000 pieces on M1) and a
        ' material row for RESINA (padre '1'), with TOTALPROD orden-5, which is 5 for order 10 and
        ' 6 for order 11.
        Empresa("Ing", "planea_produccion")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP')")
        For Each orden In {10, 11}
            Ejecuta("INSERT INTO planea_produccion (orden, folio, padre, codigo, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD, maquina) VALUES (" & orden & ", 'A', '0', '1', 1, 'INY', 3, 1000, 1000, 'M1')")
            Ejecuta("INSERT INTO planea_produccion (orden, folio, padre, codigo, idprodu01, proceso, seccion, CANTIDAD, TOTALPROD) VALUES (" & orden & ", 'A', '1', '2', 2, 'INY', 2, 2.5, " & (orden - 5) & ")")
        Next
    End Sub

    ''' <summary>
    ''' Opens a report form, fills the range, presses Consultar and returns its grid; when titulo is
    ''' given it is set on lblTitulo before the form is shown, and the tests below use it to pick
    ''' between two variants of the same form.
    ''' </summary>
    Private Function Reporte(ByVal nombre As String, ByVal desde As String, ByVal hasta As String, Optional ByVal titulo As String = Nothing) As DataGridView
        Dim forma = NuevaForma(nombre)
        If titulo IsNot Nothing Then Busca(Of Label)(forma, "lblTitulo").Text = titulo
        Dim grid As DataGridView = Nothing
        Muestra(forma,
            Sub()
                Busca(Of TextBox)(forma, "txtDesde").Text = desde
                Busca(Of TextBox)(forma, "txtHasta").Text = hasta
                Clic(forma, "tstConsultar")
                grid = Busca(Of DataGridView)(forma, "DgvReporte")
            End Sub, mensajes)
        Assert.Empty(mensajes)
        Return grid
    End Function

    <Fact>
    Public Sub AgrupacionDeRequerimientosSumaCadaMaterialDeLasOrdenes()
        DosOrdenes()
        ' The range 10–11 covers both orders; their RESINA rows group into one row, with Requerido
        ' equal to 5 + 6 = 11, and TAPA is not listed.
        Dim grid = Reporte("FrmRptPnl01", "10", "11")
        Assert.Equal(1, grid.RowCount)
        Assert.Equal("RESINA", CStr(grid.Rows(0).Cells("Codigo").Value).Trim())
        Assert.Equal(11.0, CDbl(grid.Rows(0).Cells("Requerido").Value))
    End Sub

    <Fact>
    Public Sub OrdenDeProduccionGeneralYPlaneada()
        DosOrdenes()
        ' Under the general title, order 11 gives one row, the TAPA parent.
        Dim general = Reporte("FrmRpOp01", "11", "11", "Orden de producción")
        Assert.Equal(1, general.RowCount)
        Assert.Equal("TAPA", CStr(general.Rows(0).Cells("Codigo").Value).Trim())
        ' Under the planned title, the same order gives two rows, the first carrying machine M1.
        Dim planeada = Reporte("FrmRpOp01", "11", "11", "Orden de producción planeada")
        Assert.Equal(2, planeada.RowCount)
        Assert.Equal("M1", CStr(planeada.Rows(0).Cells("Maquina").Value).Trim())
    End Sub

    <Fact>
    Public Sub EstructurasDeProductosListaLosRenglonesDelRango()
        Empresa("Ing", "estruc_producto")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm'), (2, 'RESINA', 'Resina PP'), (3, 'VASO', 'Vaso')")
        ' TAPA's rows share producto '15', a parent row and a RESINA row with quantity 2.5; VASO's
        ' row, under '35', lies outside the TAPA–TAPA range.
        Ejecuta("INSERT INTO estruc_producto (padre, codigo, producto, idprodu01, proceso, cantidad, n_optimo) VALUES ('0', '1', '15', 1, 'INY', 1, 1), ('1', '2', '15', 2, 'INY', 2.5, 1), ('0', '9', '35', 3, 'INY', 1, 1)")
        Dim grid = Reporte("FrmRpEst01", "TAPA", "TAPA")
        ' Two rows within the range; the second is the RESINA component with its 2.5 quantity.
        Assert.Equal(2, grid.RowCount)
        Assert.Equal("RESINA", CStr(grid.Rows(1).Cells("Componente").Value).Trim())
        Assert.Equal(2.5, CDbl(grid.Rows(1).Cells("Cantidad").Value))
    End Sub
End Class
