''' <summary>
''' Screens whose designer values hid or covered what their jobs use: each opened from
''' its menu item on a company holding the program's tables, as the user opens it.
''' </summary>
Public Class ScreenLayoutTests

    ' A company with every add-on table the company's open makes (the scripts My.Resources.&lt;tabla&gt;C), its
    ' decimals and its identifier (K, as the try data gives it), which the shipping sheet's folio needs.
    Private Shared Sub EmpresaCompleta()
        Prueba.Empresa("Pantallas")
        Ejecuta("INSERT INTO admParametros (CDECIMALESUNIDADES, CDECIMALESPRECIOVENTA, CDECIMALESTIPOSCAMBIO) VALUES (2, 2, 2)",
                "UPDATE tblconceptostk SET clave = 'K' WHERE ident = 3 AND ctipodoc = 1000")
        Dim recursos As New Resources.ResourceManager("COMERCIAL.Resources", Programa)
        For Each r As Collections.DictionaryEntry In recursos.GetResourceSet(Globalization.CultureInfo.InvariantCulture, True, True)
            Dim sql = TryCast(r.Value, String)
            If sql IsNot Nothing AndAlso sql.TrimStart.StartsWith("CREATE TABLE", StringComparison.OrdinalIgnoreCase) Then
                Try
                    Ejecuta(sql)
                Catch ex As Exception
                    ' made already by Prueba.Empresa
                End Try
            End If
        Next
    End Sub

    ' The control's rectangle on the form's client.
    Private Shared Function EnForma(ByVal c As Control, ByVal f As Form) As Rectangle
        Return f.RectangleToClient(c.RectangleToScreen(New Rectangle(Point.Empty, c.Size)))
    End Function

    ' What hides the rectangle r (on the form's client) of the control c or of an item on it: a container
    ' whose client it leaves, or a shown control above it in the z-order (added before it to the same
    ' parent, or before one of its containers) that covers more than a line of it; Nothing when none.
    Private Shared Function Oculta(ByVal nombre As String, ByVal c As Control, ByVal r As Rectangle, ByVal f As Form) As String
        Dim n As Control = c
        While n IsNot f
            Dim padre = n.Parent
            Dim cliente = New Rectangle(f.PointToClient(padre.PointToScreen(Point.Empty)), padre.ClientSize)
            If Not cliente.Contains(r) Then Return nombre & " " & r.ToString & " lies outside " & padre.Name & " " & cliente.ToString
            For Each hermano As Control In padre.Controls
                If hermano Is n Then Exit For
                Dim tapa = Rectangle.Intersect(EnForma(hermano, f), r)
                If hermano.Visible AndAlso tapa.Width > 2 AndAlso tapa.Height > 2 Then Return nombre & " lies under " & hermano.Name
            Next
            n = padre
        End While
        Return Nothing
    End Function

    ' Checks the named controls of the form f as TheScreenShowsTheControlsOfItsJob tells, adding what hides each.
    Private Shared Sub Revisa(ByVal f As Form, ByVal nombres As IEnumerable(Of String), ByVal fallas As List(Of String))
        Espera(Function() Not Cargando(f))
        Dim resto = nombres.ToList()
        While resto.Count > 0
            Dim nombre = resto(0)
            resto.RemoveAt(0)
            If nombre.StartsWith("!") Then
                Dim partes = nombre.Substring(1).Split(":"c)
                If partes.Length = 1 Then
                    Pulsa(f, partes(0))
                    Continue While
                End If
                ' The button opens another form modally: its controls are the rest of the list.
                Dim siguientes = resto.ToList()
                resto.Clear()
                Dim vista = False
                Dim reloj As New Timer With {.Interval = 200}
                AddHandler reloj.Tick, Sub()
                                           Dim otra = Abierta(partes(1))
                                           If otra Is Nothing Then Return
                                           reloj.Stop()
                                           vista = True
                                           Try
                                               Revisa(otra, siguientes, fallas)
                                           Catch ex As Exception
                                               fallas.Add(ex.Message)
                                           End Try
                                           otra.Close()
                                       End Sub
                reloj.Start()
                Pulsa(f, partes(0))
                reloj.Dispose()
                If Not vista Then fallas.Add(partes(1) & " did not open")
                Continue While
            End If
            Dim c = Busca(f, nombre)
            Dim barra = TryCast(c, ToolStrip)
            If barra Is Nothing Then
                fallas.Add(Oculta(nombre, c, EnForma(c, f), f))
            Else
                For Each boton As ToolStripItem In barra.Items
                    If Not boton.Available OrElse TypeOf boton Is ToolStripSeparator Then Continue For
                    If boton.Placement <> ToolStripItemPlacement.Main Then fallas.Add(boton.Name & " is not on " & barra.Name)
                    Dim r = boton.Bounds
                    r.Offset(EnForma(barra, f).Location)
                    fallas.Add(Oculta(boton.Name, barra, Rectangle.Intersect(r, EnForma(barra, f)), f))
                Next
            End If
        End While
        If Not Screen.PrimaryScreen.WorkingArea.Contains(f.Bounds) Then fallas.Add(f.Name & " leaves the screen")
    End Sub

    ''' <summary>
    ''' Each control the screen's job uses, with its label, lies within its containers' clients, under
    ''' no other control, and every shown button of its toolbar stands on the bar, not in the overflow
    ''' (a name after ! is a button the user clicks first, for the controls it shows, such as a message
    ''' bar; !button:Form a button that opens that form, whose controls follow).
    ''' </summary>
    <Theory>
    <InlineData("M21005", "Label1 CmbGrupo Label4 CmbProceso Label8 dgvMaquinas Label7 DgvGrupo")>
    <InlineData("M41004", "tstMenu Label5 TxtAlm Button3 txtNombreAlm Label21 txtCodigoP cmdF3P")>
    <InlineData("M42005", "Label3 txtPendientes")>
    <InlineData("M44004", "Label21 txtCodigoP Label3 txtNombreP Label4 txtMonto rdbMaq rdbPer Label2 cmbunidad DgvCostos tsMenu")>
    <InlineData("M44004", "!tstAnalizar LblInfo")>
    <InlineData("M10005", "Label1 Label4 mskAcceso chkIng btnConcepto")>
    <InlineData("M45001", "ToolStrip1 Label12 LblEdo Label11 txtPwd Label74 cmbConceptoCom Label3 dtpFechaPed Label4 TxtCodigo bttnCodigo Label5 TxtNombre Label8 txtMoneda Button2 Label13 txtTipo Label21 Txtserie Label10 txtFolio btnFolio Label16 dtpFechaEnt Label2 dtpfechaVen btnRef DgvCompras Label60 txtTotalProd Label19 txtSub Label70 txtDesc Label18 txtIva Label17 txtTotal")>
    <InlineData("M60002", "Label8 txtNCliente cmdF3Clientes TreeView1 ToolStrip1")>
    <InlineData("M10004", "ToolStrip1 Label21 txtCodigoP cmdF3P Label3 txtRuta !ToolStripButton1 ToolStrip5 chk01 chk02 chk03 chk04 chk05 chk06 chk07 chk08 chk09 chk10 chk11 chk12 chk13 chk14 chk15 chk16 Label2")>
    <InlineData("M21007", "tstMenu Label6 Label9 txtConProducto dgvProductos txtUEstruc Label2 Label1 txtFacConv Label12 txtUAdmin Label10 dgvConversiones")>
    <InlineData("M44006", "ToolStrip1 Label2 TxtCodigo btnConcepto Label3 txtMonto Label5 TxtUnidMed Button1 Label4 TxtDescrip")>
    <InlineData("M20003", "ToolStrip1 Label2 txtIdTrans Label6 txtPlacas Label3 txtTrans Label5 CmbEstadoTrans Label4 txtNocircula Label23 dgvTransportes LblInfo")>
    <InlineData("M60001", "ToolStrip1 Label1 txtPaterno Label2 txtMaterno Label3 txtNombre Label4 txtClave btnConcep Label8 txtCorreo Label5 txtpassword Label11 txtSMTP Label12 txtPuerto Label10 chkSSL chkDesac Label7 dgvUsuarios")>
    <InlineData("M30001", "ToolStrip1 Label19 txtPwd Label22 txtCodCon btnConcep txtDesCon Label21 Txtserie Label15 TxtNoPedido Button4 Label2 TxtFechaVen Label5 TxtNombre Label6 TxtRfc Label4 TxtCodigo Label3 TxtFecha Label7 TxtDirCli Label12 Label16 Label13 Label17 DgvPedidos TextBox2 TxtNeto TextBox5 TxtImpuesto TextBox6 TxtTotal Label18 CmbTipoDoc")>
    <InlineData("M42001", "tlsMenu Label1 lstEstructuras Label21 txtCodigoP cmdF3P Label20 txtNombreP lblunidad cboUnidadP Label4 txtCodigoM cmdF3M txtNombreM Label5 txtNivelOptimo grdContDatos TreeGridView1 chkDuplicaEstruc Label15 cboProcesos btnServicio btnServicio2 !btnServicio ToolStrip1 rdbComercial rdbProduccion Label18 txtCodMon btnConcepto Label17 TxtDescrip Label14 TxtUnidMed Label2 txtUnidad Label19 txtCantidadServ Label3 txtMonto")>
    <InlineData("M32003", "ToolStrip1 Label10 txtPwd CmbMotivo Label11 txtInstruccion dgvLote txtBusca dgvDocumento DgvDetalle Label6 txtPiezaEmp Label7 txtFormaEmp Label5 txtCantidad Label8 txtObserv Label1 txtFolio Label2 dtpEmbarques Label3 TxtElabora Label21 txtNomUni Label16 TxtCodUni btnBusca dgvEmbarques")>
    <InlineData("M31001", "ToolStrip1 Label12 LblEdo Label11 txtPwd Label10 TxtNoPedido Button4 Label21 Txtserie Label2 TxtFechaVen Label3 TxtFecha Label4 TxtCodigo Label5 TxtNombre Label6 TxtRfc Label7 TxtDirCli Label8 TxtDirEnv DgvPedidos BtnCanPedido BtnSolicitud CmbMotivo ChkEtiqueta ChkReetiqueta TextBox2 TextBox5 TextBox6")>
    <InlineData("M41005", "ToolStrip1 Label5 Label21 txtCodigoP cmdF3P txtNombreP DgvPedidos")>
    <InlineData("M10001", "Label21 txtCodigoP cmdF3P Label2 txtNombreP lblLoteB txtLote GrdLotesP lbllote txtELote ToolStrip1")>
    <InlineData("M21003", "Label1 TxtClave Label2 Label5")>
    <InlineData("M21003", "!tstAgregar LblInfo imgInfo")>
    <InlineData("M10005", "!btnConcepto LblInfo picMensajes")>
    <InlineData("M80005", "mskAcceso chkOProgramadas chkOCerradas")>
    <InlineData("M42002", "tstMenu Label4 Label9 txtCProducto cmdF3Producto Label5 txtNomProducto Label1 txtCMolde cmdF3Molde txtNomMolde Label6 txtCMaquina cmdF3Maquina txtNomMaquina Label13 rdoCiclos txtCiclo txtPxH")>
    Public Sub TheScreenShowsTheControlsOfItsJob(ByVal item As String, ByVal controles As String)
        EmpresaCompleta()
        ' The signed-in user has a password, which Saldo cero's empty box does not give.
        Usuario("k" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim fallas As New List(Of String)
        Dim mensajes As New List(Of String)
        Dim abierta = False
        Abre(item, Sub(f)
                       abierta = True
                       Revisa(f, controles.Split(" "c), fallas)
                   End Sub, mensajes)
        Assert.True(abierta, String.Join("; ", mensajes))
        fallas.RemoveAll(Function(falla) falla Is Nothing)
        Assert.True(fallas.Count = 0, String.Join("; ", fallas))
    End Sub

    ''' <summary>
    ''' Tesorería (M30001): the toolbar lies over none of Acceso, its password box and frame, Estado
    ''' and the state; under Mono a form shown again (the menu's ShowDialog of the same form) stacks
    ''' the bar above them, so a bar docked across the panel hid the password box.
    ''' </summary>
    <Fact>
    Public Sub TesoreriaBarLiesOverNoneOfItsPanel()
        EmpresaCompleta()
        Dim fallas As New List(Of String)
        Abre("M30001", Sub(f)
                           Espera(Function() Not Cargando(f))
                           Dim barra = EnForma(Busca(f, "ToolStrip1"), f)
                           For Each nombre In {"Label19", "txtPwd", "Panel14", "Label14", "LblEdo"}
                               If EnForma(Busca(f, nombre), f).IntersectsWith(barra) Then fallas.Add(nombre & " lies under ToolStrip1")
                           Next
                       End Sub, New List(Of String))
        Assert.True(fallas.Count = 0, String.Join("; ", fallas))
    End Sub

    ''' <summary>
    ''' The simulator's indirect-cost sheet (FrmCos06, Hoj. Indirecto once a cost is calculated): its toolbar,
    ''' the indirect and the administration groups with their titles lie inside the form.
    ''' </summary>
    <Fact>
    Public Sub HojaDeIndirectosShowsBothGroups()
        CostJobsTests.DatosSimulador("Pantallas", 0)
        Dim fallas As New List(Of String)
        Dim pedida = False, vista = False
        Dim hoja = Function(f As Form) As Boolean
                       If Not pedida Then
                           pedida = True
                           f.BeginInvoke(New Action(Sub() Pulsa(f, "TsbGastos")))
                           Return False
                       End If
                       Dim otra = Abierta("FrmCos06")
                       If otra Is Nothing Then Return False
                       vista = True
                       Revisa(otra, "ToolStrip1 Label9 stackPanel1 Label10 stackPanel2".Split(" "c), fallas)
                       Return True
                   End Function
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", CostJobsTests.Simula(Function(f) True).Concat({hoja}).ToArray())
        Assert.True(vista, String.Join("; ", mensajes))
        fallas.RemoveAll(Function(falla) falla Is Nothing)
        Assert.True(fallas.Count = 0, String.Join("; ", fallas))
    End Sub

    ''' <summary>
    ''' A toolbar over its panel's bar (BackColor Transparent, drawn by the system renderer) lets the
    ''' bar show: Mono's system renderer clears a bar without a background image to its BackColor,
    ''' which a surface without alpha, as the screen's, shows black, so its buttons' text could not be read.
    ''' </summary>
    <Theory>
    <InlineData("M32004", "ToolStrip1")>
    <InlineData("M50171", "ToolStrip6")>
    <InlineData("M30001", "ToolStrip1")>
    <InlineData("M60001", "ToolStrip1")>
    <InlineData("M41005", "ToolStrip1")>
    <InlineData("M42005", "ToolStrip1")>
    <InlineData("M50021", "ToolStrip6")>
    <InlineData("M31001", "ToolStrip1")>
    <InlineData("M45001", "ToolStrip3")>
    Public Sub TheToolbarDoesNotPaintBlack(ByVal item As String, ByVal barra As String)
        EmpresaCompleta()
        Dim pixel As Color
        Abre(item, Sub(f)
                       Espera(Function() Not Cargando(f))
                       Dim tira = Busca(Of ToolStrip)(f, barra)
                       Using imagen As New Bitmap(tira.Width, tira.Height, Imaging.PixelFormat.Format24bppRgb)
                           tira.DrawToBitmap(imagen, New Rectangle(Point.Empty, tira.Size))
                           pixel = imagen.GetPixel(tira.Width - 3, tira.Height \ 2)
                       End Using
                   End Sub, New List(Of String))
        Assert.NotEqual(Color.FromArgb(255, 0, 0, 0), pixel)
    End Sub

    ''' <summary>
    ''' Ciclos de producción's Consultar (FrmIng09): the search, its filters, the relation picked and its
    ''' cycle and the message bar lie on the form; the cycle typed there for the relation picked is saved with its
    ''' pieces per hour.
    ''' </summary>
    <Fact>
    Public Sub ConsultaDeCiclosGuardaElCicloDesdeLaPantalla()
        EmpresaCompleta()
        EngineeringCatalogsTests.TapaConRelaciones("('M1', 'Inyectora', 0)", "(1, '1', 'M1', 1, 12, 1020, 0, 1, 0, 1)")
        Dim fallas As New List(Of String)
        Dim mensajes As New List(Of String)
        Dim guardado = False, terminado = False
        DesdeMenu("M42002", Sub(f)
                                EngineeringCatalogsTests.EnLaConsulta(f, Function(consulta)
                                            If guardado Then
                                                ' The user waits for the recalculation's "Puede continuar"; then the form is his again.
                                                If Not Busca(consulta, "lblMensajes").Text.Contains("Puede continuar") Then Return False
                                                terminado = True
                                                For Each nombre In {"tstMenu", "dgvMolMaq", "txtDatBuscar"}
                                                    If Not Busca(consulta, nombre).Enabled Then fallas.Add(nombre & " stays locked after Guardar")
                                                Next
                                                If Not consulta.ControlBox Then fallas.Add("FrmIng09 has no close box after Guardar")
                                                Return True
                                            End If
                                            guardado = True
                                            Revisa(consulta, "tstMenu txtDatBuscar rdoProducto rdoMolde rdoMaquina chkVerDesactivados dgvMolMaq txtProducto txtMolde txtMaquina rdoCiclos txtCiclo txtPxH pnlMsg".Split(" "c), fallas)
                                            Dim grid = Busca(Of DataGridView)(consulta, "dgvMolMaq")
                                            grid.CurrentCell = grid.Rows(0).Cells("cprod")
                                            Escribe(consulta, "txtCiclo", "15")
                                            Pulsa(consulta, "tstGuardar")
                                            Return False
                                        End Function, mensajes)
                            End Sub, mensajes)
        Assert.True(mensajes.Count = 0, String.Join(" | ", mensajes))
        Assert.True(terminado, "Guardar's recalculation did not end with Puede continuar")
        fallas.RemoveAll(Function(falla) falla Is Nothing)
        Assert.True(fallas.Count = 0, String.Join("; ", fallas))
        ' 3060 / 15 seconds * 4 cavities, the one centre at level 1
        Assert.Equal({"15", "816", "1"}, Consulta("SELECT ciclo, p_hora, nivel_maq FROM moldes_maquina").Rows(0).ItemArray.Select(Function(v) CDec(v).ToString("0.###")).ToArray())
    End Sub

    ''' <summary>
    ''' The simulator (M44001): once a cost is calculated its totals, direct cost, operating expense and
    ''' production cost with their captions, show below the cost-basis group, uncovered.
    ''' </summary>
    <Fact>
    Public Sub SimuladorShowsItsTotals()
        CostJobsTests.DatosSimulador("Pantallas", 0)
        Dim fallas As New List(Of String)
        Dim totales = "Label16 txtCostoDir Label14 txtGastoOp Label13 txtCostoProd".Split(" "c)
        Dim mensajes = Menu("M44001_Click_1", "FrmCos01", CostJobsTests.Simula(
            Function(f)
                fallas.AddRange(From nombre In totales Where Not Busca(f, nombre).Visible Select nombre & " is hidden")
                Revisa(f, totales, fallas)
                Return True
            End Function))
        fallas.RemoveAll(Function(falla) falla Is Nothing)
        Assert.True(fallas.Count = 0, String.Join("; ", fallas.Concat(mensajes)))
    End Sub

    ''' <summary>
    ''' Marbetes (M42005): the Total marbetes box lies within its frame and above it, as the other boxes
    ''' of its row, where the frame was a line above it.
    ''' </summary>
    <Fact>
    Public Sub MarbetesTotalBoxLiesInItsFrame()
        EmpresaCompleta()
        Dim falla As String = Nothing
        Abre("M42005", Sub(f)
                           Espera(Function() Not Cargando(f))
                           Dim caja = Busca(f, "TxtTotalMarbetes"), marco = EnForma(Busca(f, "Panel5"), f)
                           falla = Oculta(caja.Name, caja, EnForma(caja, f), f)
                           If Not marco.Contains(EnForma(caja, f)) Then falla = caja.Name & " lies outside its frame " & marco.ToString
                       End Sub, New List(Of String))
        Assert.Null(falla)
    End Sub
End Class
