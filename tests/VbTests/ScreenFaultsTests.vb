Imports System.Reflection

''' <summary>
''' Jobs done by hand on the screens: a new user, saving work centres, typing and
''' Backspace in guarded boxes, leaving forms, opening a form again, shortcuts, the documents of a
''' structure and the status line's messages; each form opened from the main window's menu as the
''' program opens it, on a company database of the SQL Server stand-in. Runs under Xvfb.
''' </summary>
Public Class ScreenFaultsTests

    ' Types the key in the box as the user does: its KeyPress runs, and the box takes it unless refused.
    Friend Shared Sub Teclea(ByVal caja As TextBox, ByVal tecla As Char)
        Dim e As New KeyPressEventArgs(tecla)
        GetType(Control).GetMethod("OnKeyPress", Privado).Invoke(caja, {e})
        If Not e.Handled AndAlso tecla <> ChrW(8) Then caja.SelectedText = tecla
    End Sub

    ' M60001 "Usuarios" (FrmGen07): a new user given its four name fields is saved (Totalopc 0, as
    ' an update writes it), and clicking the try data's user in the grid shows no error.
    <Fact>
    Public Sub Usuarios_GuardaUnUsuarioNuevo()
        Empresa("Gen")
        Usuario("t" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim clave As String = "n" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim mensajes As New List(Of String)
        Dim aviso As String = Nothing
        Abre("M60001", Sub(f)
                           Dim rejilla = Control(Of DataGridView)(f, "dgvUsuarios")
                           rejilla.CurrentCell = rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) Celda(rejilla, r.Index, "Nombre").Trim = "prueba").Cells("Nombre")
                           GetType(Control).GetMethod("OnClick", Privado).Invoke(rejilla, {EventArgs.Empty})
                           Pulsa(f, "ToolStripButton2")
                           Escribe(f, "txtPaterno", "Lopez")
                           Escribe(f, "txtMaterno", "Diaz")
                           Escribe(f, "txtNombre", "Eva")
                           Escribe(f, "txtClave", clave)
                           Pulsa(f, "TstEmbarque")
                           aviso = Busca(f, "LblInfo").Text
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("", aviso)
        Assert.Equal(0, CInt(ConsultaEn("CompacWAdmin", "SELECT Totalopc FROM tbl00001tk WHERE clave='" & clave & "' AND nombre='Eva'").Rows(0)(0)))
    End Sub

    ' M21003 "Centros de trabajo" (FrmIng02): a new centre is saved with no error, its name whole.
    <Fact>
    Public Sub CentrosDeTrabajo_GuardaSinErrorYConElNombreEntero()
        Empresa("Ing", "maquinas", "planea_produccion", "grupos")
        Ejecuta("INSERT INTO maquinas (clave, nombre, consumo_kw, precio_kw, linea, estado) VALUES ('M0', 'Prensa', 0, 0, 0, 0)")
        Dim mensajes As New List(Of String)
        Abre("M21003", Sub(f)
                           Pulsa(f, "tstNuevo")
                           Escribe(f, "TxtClave", "M1")
                           For Each c As Char In "Inyectora"
                               Teclea(Control(Of TextBox)(f, "TxtNombre"), c)
                           Next
                           Pulsa(f, "tstAgregar")
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("INYECTORA", CStr(Valor("SELECT nombre FROM maquinas WHERE clave='M1'")).Trim)
    End Sub

    ' M21001 "Procesos" (FrmIng11): a description typed key by key is kept whole, and Backspace, with
    ' the keyboard on the box itself (as the X server gives it to the box without a window manager),
    ' shows no error and empties nothing.
    <Fact>
    Public Sub Procesos_DescripcionEnteraYRetrocesoSinError()
        Empresa("Ing", "procesos", "moldes", "tblconfiguraciontk")
        Dim mensajes As New List(Of String)
        Dim texto As String = Nothing
        Abre("M21001", Sub(f)
                           Dim caja = Control(Of TextBox)(f, "txtDescrip")
                           For Each c As Char In "inyeccion"
                               Teclea(caja, c)
                           Next
                           DaElTeclado(caja)
                           Teclea(caja, ChrW(8))
                           Application.DoEvents()
                           texto = caja.Text
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal("INYECCION", texto)
    End Sub

    ' M21006 "Materia prima sustituta" (FrmIng06): Guardar with nothing chosen says why on the message
    ' line (kinds 4 and 5, the form's refusal and its box's).
    <Fact>
    Public Sub MateriaPrimaSustituta_GuardarSinDatosLoDice()
        Empresa("Ing", "estruc_producto", "cat_sustitutos")
        Dim aviso As String = Nothing
        Abre("M21006", Sub(f)
                           Pulsa(f, "tstGuardar")
                           aviso = Busca(f, "lblMensajes").Text
                       End Sub)
        Assert.NotEqual("", aviso)
    End Sub

    ' M42002 "Ciclos de producción" (FrmIng05) > Consultar (FrmIng09) three times, and M21001
    ' "Procesos" (FrmIng11) twice with a Guardar between: each opening shows its rows, with no error.
    <Fact>
    Public Sub ConsultaYProcesosAbrenDeNuevo()
        Empresa("Ing", "estruc_producto", "moldes", "procesos", "moldes_maquina", "maquinas", "tblconfiguraciontk")
        Ejecuta("INSERT INTO admProductos (CIDPRODUCTO, CCODIGOPRODUCTO, CNOMBREPRODUCTO, CSTATUSPRODUCTO) VALUES (1, 'TAPA', 'Tapa 38 mm', 1)",
                "INSERT INTO procesos (clave, nombre, V_inef, Merma, Gop, Secuencia) VALUES ('INY', 'Inyección', 3060, 0.05, 1, 1)",
                "INSERT INTO moldes (cve_molde, codigo_m, nombre, proceso, n_cav, tcambiom, estado) VALUES ('OP1', 'OP1', 'Tapa', 'INY', 4, 0, 1)",
                "INSERT INTO maquinas (clave, nombre, estado) VALUES ('M1', 'Inyectora', 0)",
                "INSERT INTO moldes_maquina (idprodu01, cve_molde, cve_maq, nivel_maq, ciclo, p_hora, l_ensamble, ftrabajo, activa, pzas_fabri) VALUES (1, 1, 'M1', 1, 12, 1020, 0, 1, 1, 0)")
        Dim mensajes As New List(Of String)
        Dim filas As New List(Of Integer)
        DesdeMenu("M42002", Sub(f)
                           For vez = 1 To 3
                               EngineeringCatalogsTests.EnLaConsulta(f, Function(consulta)
                                           Application.DoEvents()
                                           filas.Add(Control(Of DataGridView)(consulta, "dgvMolMaq").RowCount)
                                           Return True
                                       End Function, mensajes)
                           Next
                       End Sub, mensajes)
        Assert.Equal("", String.Join("|", mensajes))
        For Each clave In {"PIN", Nothing}
            DesdeMenu("M21001", Sub(f)
                                    filas.Add(Control(Of DataGridView)(f, "DgvProceso").RowCount)
                                    If clave Is Nothing Then Return
                                    Pulsa(f, "ToolStripButton2")
                                    Escribe(f, "txtClave", clave)
                                    Escribe(f, "txtDescrip", "Pintura")
                                    Escribe(f, "txtValInef", "85")
                                    Escribe(f, "txtmerma", "5")
                                    Pulsa(f, "TstEmbarque")
                                End Sub, mensajes)
        Next
        Assert.Empty(mensajes)
        Assert.Equal({1, 1, 1, 1, 2}, filas)
    End Sub

    ' M60003 "Accesos directos" (MenuPrinovio): once loaded, its controls answer (Salir too); it lists
    ' the catalogue that the company's open puts in tksmenu, and a shortcut chosen there and saved
    ' shows on the main window's toolbar, whose button opens its screen.
    <Fact>
    Public Sub AccesosDirectos_AbreHabilitado()
        Empresa("Cfg", "tksmenu", "tblconfiguraciontk", "tblaccesostks")
        Dim ventana = Principal()
        Dim aem As Object = GetType(COMERCIAL.FrmPrincipal).GetField("aem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ventana)
        aem.GetType.GetField("StrRutaDatos").SetValue(aem, Base)
        Dim apagados As String() = Nothing
        DesdeMenu("M60003", Sub(f)
                                apagados = f.Controls.Cast(Of Control).Where(Function(c) Not c.Enabled).Select(Function(c) c.Name).ToArray()
                                Dim disponibles = Control(Of DataGridView)(f, "dgv_dispo")
                                Pulsa(f, "tstModificar")
                                disponibles.CurrentCell = disponibles.Rows.Cast(Of DataGridViewRow).First(Function(r) Celda(disponibles, r.Index, 1) = "Estado de Pedidos").Cells(1)
                                GetType(Control).GetMethod("OnClick", Privado).Invoke(Control(Of PictureBox)(f, "pbagr"), {EventArgs.Empty})
                                Pulsa(f, "tstGuardar")
                            End Sub)
        Assert.Empty(apagados)
        Dim acceso = Boton(ventana, "tst1")
        Assert.True(acceso.Available AndAlso acceso.Enabled)
        Assert.Equal("Estado de Pedidos", acceso.ToolTipText)
        Dim mensajes As New List(Of String)
        Dim pantalla As Form = Nothing
        Conduce(Sub() acceso.PerformClick(), Function()
                                                 pantalla = Abierta("FrmGen05")
                                                 Return pantalla IsNot Nothing
                                             End Function, Function() CierraMensajes(mensajes))
        Assert.NotNull(pantalla)
    End Sub

    ' M21015 "Documentos adjuntos a estructura": the panel shows each of its controls uncovered
    ' within it, and its Aceptar gives the menu back.
    <Fact>
    Public Sub DocumentosAdjuntos_PanelUsableYAceptar()
        Empresa("Ing", "estruc_producto")
        Dim ventana = Principal()
        Dim panel = Control(Of Panel)(ventana, "pnlFichaTec")
        Dim menu = Control(Of MenuStrip)(ventana, "tsmPrincipal")
        Opcion(menu.Items, "M21015").PerformClick()
        Assert.False(menu.Enabled)
        For Each nombre In {"btnAceptar", "btnOper1", "txtCodProd", "txtDesProd", "ListView1"}
            Dim c = Busca(panel, nombre)
            Dim centro As New Point(c.Left + c.Width \ 2, c.Top + c.Height \ 2)
            ' The topmost control of its parent at its own middle is itself, and that middle lies in the panel.
            Assert.Same(c, c.Parent.Controls.Cast(Of Control).First(Function(o) o.Bounds.Contains(centro)))
            Dim dentro As Control = c.Parent
            While dentro IsNot panel
                centro.Offset(dentro.Location)
                Assert.True(dentro.Parent.Controls.Cast(Of Control).First(Function(o) o.Bounds.Contains(centro)) Is dentro, nombre)
                dentro = dentro.Parent
            End While
            Assert.True(New Rectangle(Point.Empty, panel.Size).Contains(centro), nombre)
        Next
        ' The main window is not shown here, so the click is raised as the button raises it.
        GetType(Control).GetMethod("OnClick", Privado).Invoke(Busca(panel, "btnAceptar"), {EventArgs.Empty})
        Assert.True(menu.Enabled)
    End Sub

    ' M44004 "Montos a indirectos" (FrmCos03): an amount typed key by key, 19200.50, goes in whole
    ' (its box gives numeros a length of 0) and is saved so.
    <Fact>
    Public Sub MontosAIndirectos_MontoTecleadoEntero()
        Empresa("Cos", "tblcostosgraltk", "tblcostunidmtks", "procesos")
        Dim mensajes As New List(Of String)
        Abre("M44004", Sub(f)
                           Escribe(f, "txtCodigoP", "REN")
                           Escribe(f, "txtNombreP", "Renta")
                           For Each c As Char In "19200.50"
                               Teclea(Control(Of TextBox)(f, "txtMonto"), c)
                           Next
                           Control(Of ComboBox)(f, "cmbunidad").SelectedIndex = 3
                           Pulsa(f, "tstAnalizar")
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Assert.Equal(19200.5, CDbl(Valor("SELECT Montocosto FROM tblcostosgraltk WHERE Codcosto='REN'")))
    End Sub

    ' M60002 "Permisos" (FrmCng00): a user with no permissions, picked with F3, shows no error and
    ' comes with Ayuda and Salir ticked, which Guardar saves.
    <Fact>
    Public Sub Permisos_UsuarioSinPermisosTraeAyudaYSalir()
        Empresa("Cfg", "tblaccesostks")
        Usuario("s" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim id As String = Principal().Susuario
        Dim mensajes As New List(Of String)
        Abre("M60002", Sub(f)
                           EligeConF3(f, "cmdF3Clientes", id)
                           Pulsa(f, "tstGuardar")
                       End Sub, mensajes)
        Assert.Empty(mensajes)
        Dim guardados = Consulta("SELECT idacceso FROM tblaccesostks WHERE iduser=" & id).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim).ToList()
        Assert.Contains("M70000", guardados)
        Assert.Contains("tsmSalir", guardados)
    End Sub

    ' M60001 "Usuarios" (FrmGen07): a user with access 0, clicked in the grid, shows the Acceso column
    ' and the Activar/Desactivar box as stored, unticked, and Guardar keeps it at 0.
    <Fact>
    Public Sub Usuarios_MuestraYGuardaElAccesoGuardado()
        Empresa("Gen")
        Dim clave As String = "a" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Usuario(clave)
        Dim columna As Object = Nothing, casilla As Boolean = True
        Abre("M60001", Sub(f)
                           Dim rejilla = Control(Of DataGridView)(f, "dgvUsuarios")
                           Dim fila = rejilla.Rows.Cast(Of DataGridViewRow).First(Function(r) Celda(rejilla, r.Index, "cClave2").Trim = clave)
                           rejilla.CurrentCell = fila.Cells("Paterno")
                           columna = fila.Cells("acceso").Value
                           GetType(Control).GetMethod("OnClick", Privado).Invoke(rejilla, {EventArgs.Empty})
                           casilla = Control(Of CheckBox)(f, "chkDesac").Checked
                           Pulsa(f, "TstEmbarque")
                       End Sub)
        Assert.Equal(False, columna)
        Assert.False(casilla)
        Assert.False(CBool(ConsultaEn("CompacWAdmin", "SELECT acceso FROM tbl00001tk WHERE clave='" & clave & "'").Rows(0)(0)))
    End Sub
End Class
