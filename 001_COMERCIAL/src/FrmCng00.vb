' Windows form that edits one user's menu permissions as a checkbox tree. A user is picked through
' a search over tbl00001tk, that user's idacceso rows from tblaccesostks are passed with
' FrmPrincipal.tsmPrincipal and TreeView1 to ICLSConfiguraControl.Permisos, and saving replaces
' those rows with one row per option that obtenerOpciones collects from the tree. The shared
' OdbConnection is switched between rutatemp for the user list and rutactual for everything else.
' Node clicks push checks down to descendants and up to parents, keeping "Salir" checked and
' "Ayuda" unchecked. IDuser ties search, load and save together.
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Public Class FrmCng00
    ' Control y llena controles
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Raised only while the click handler sets a parent's Checked; the handler returns at once
    ''' while it is True.
    ''' </summary>
    Dim CheckingFromChildNode As Boolean = False
    ''' <summary>
    ''' Rows of tblaccesostks loaded for the current user by CargarPermisosUsuario.
    ''' </summary>
    Dim dttpermiso As New DataTable
    ''' <summary>
    ''' Set from the search result in ConsultaUsuario and used in every query and in the special
    ''' cases for 0, 1 and 42.
    ''' </summary>
    Dim IDuser As Integer
    Dim Id As String
    ''' <summary>
    ''' Pieces of the comma-joined option list, one per row inserted by GuardaPermisos.
    ''' </summary>
    Dim array As String()
    ''' <summary>
    ''' Segments of the clicked node's path, filled in the click handler.
    ''' </summary>
    Dim nomb As String()
    Dim opciones, rutactual, rutatemp As String
    ''' <summary>
    ''' Output of VerificaNodosHijos; being a field, it keeps its previous value when that method
    ''' gets an empty collection.
    ''' </summary>
    Dim status As Boolean

    ''' <summary>
    ''' Both paths are fixed here before any query runs, because ConsultaUsuario connects to
    ''' rutatemp and must reconnect to rutactual afterwards.
    ''' </summary>
    Private Sub FrmCng00_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Keeps the text before the last backslash, that is the parent folder: for
            ' "C:\Emp\Dat" LastIndexOf gives 6 and Mid(…, 1, 6) gives "C:\Emp".
            rutatemp = Strings.Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            rutatemp = "CompacWAdmin"
        Else
            rutatemp = OdbConnection.sBaseDatos
        End If
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Permisos del Usuario")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 10)
    End Sub

    Private Sub cmdF3Clientes_Click(sender As Object, e As EventArgs) Handles cmdF3Clientes.Click
        ConsultaUsuario()
    End Sub

    Private Sub ConsultaUsuario()
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
      
            ' The user table is read through the rutatemp connection, so GCampo1–3, Gtabla and
            ' GCondicion are set for BuscaF3 before it opens the search.
            OdbConnection.CreaConnection(rutatemp, OdbConnection.sTipoSistema)
            OdbConnection.GCampo1 = "str(iduser)"
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo2 = "ALLTRIM(nombre) + ' ' + ALLTRIM(paterno) + ' ' + ALLTRIM(materno)"
            Else
                OdbConnection.GCampo2 = "RTRIM(LTRIM(ISNULL(nombre, ''))) + ' ' + RTRIM(LTRIM(ISNULL(paterno, ''))) + ' ' + RTRIM(LTRIM(ISNULL(materno, '')))"
            End If
            OdbConnection.GCampo3 = "str(iduser)"
            OdbConnection.Gtabla = " tbl00001tk "
            OdbConnection.GCondicion = "WHERE "

            ICLSConfiguraControl.BuscaF3(Me.txtNCliente, 0, 0, Nothing)
            Id = FrmGen002_Busquedas.GCodigo
            ' A string comparison: it is true only when the search returned a non-empty code, so
            ' cancelling the search leaves the current user and tree untouched.
            If Id > "" Then
                IDuser = CInt(Id)
                Me.txtNCliente.Text = FrmGen002_Busquedas.GDescripcion
                ' The permission rows live under the company path, so the connection is switched
                ' back before the tree is reloaded.
                OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
                TreeView1.Nodes.Clear()
                CargarPermisosUsuario()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs on success and on failure, so no path leaves the form connected to rutatemp.
            OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        End Try
    End Sub

    Private Sub tstSalir_Click(sender As Object, e As EventArgs) Handles tstSalir.Click
        TreeView1.Nodes.Clear()
        Me.txtNCliente.Text = ""
        Me.Close()
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim BCount As Integer
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 14)

            ' Skips all propagation while a parent is being updated from inside this handler.
            If CheckingFromChildNode Then Return
            TreeView1.BeginUpdate()

            If e.Node.Nodes.Count > 0 Then
                ' A parent click copies its state to every descendant at any depth.
                MarcarDesmarcarSubNodos(e.Node.Nodes, e.Node.Checked)
            End If

            If e.Node.Parent IsNot Nothing Then
                ' Counts checked siblings of the clicked node, itself included; the parent stays
                ' checked while at least one child is. BCount stays 0 for root nodes.
                BCount = _
                    (From pre As TreeNode In e.Node.Parent.Nodes.OfType(Of TreeNode) _
                    Where pre.Checked = True).Count()
                CheckingFromChildNode = True
                If BCount > 0 Then
                    e.Node.Parent.Checked = True
                Else
                    e.Node.Parent.Checked = False
                End If
                CheckingFromChildNode = False
            End If

            ' Checking "Opciones" forces "Salir" on and "Ayuda" off, with its whole subtree, under
            ' the root.
            If e.Node.Text = "Opciones" Then
                If e.Node.Checked = True Then
                    For Each d In TreeView1.Nodes(0).Nodes
                        If d.Text = "Salir" Then
                            d.Checked = True
                        End If
                        If d.Text = "Ayuda" Then
                            d.Checked = False
                            d.Collapse()
                            VerificaNodosHijos(d.Nodes, True)
                            MarcarDesmarcarSubNodos(d.Nodes, False)
                        End If
                    Next
                End If

            End If
            

            Dim Permisos As String = e.Node.FullPath
            ' The scan stops one character short of the end, so banclick is True only for a node
            ' below a root, whose path contains a separator before its last character.
            Dim largo As Integer = Len(Permisos) - 2
            Dim banclick As Boolean
            For i As Integer = 0 To largo
                If Permisos(i) = "\" Then
                    banclick = True
                End If
            Next
            If banclick Then
                ' Cuts the path from its fifth character onwards. For "Opciones\X\Y", LastIndexOf
                ' is 10 and Mid(…, 5, 10) gives "ones\X\Y", so the first split piece is a leftover
                ' of the root name, which i > 0 skips.
                Permisos = Mid(Permisos, 5, Permisos.LastIndexOf("\"))
                nomb = Permisos.Split("\"c)
                For i As Integer = 0 To nomb.Length - 1
                    Dim nombre As String = nomb(i)
                    ' Each remaining path name is compared only with the direct children of the
                    ' first root, so only the top-level ancestor under that root is updated.
                    For Each x As TreeNode In TreeView1.Nodes(0).Nodes
                        If i > 0 Then
                            If x.Text = nombre Then
                                ' If a sibling is still checked the ancestor is checked; otherwise
                                ' it stays checked only if one of its direct children is still
                                ' checked.
                                If BCount > 0 Then
                                    x.Checked = True
                                Else
                                    x.Checked = False
                                    VerificaNodosHijos(x.Nodes, status)
                                    If status Then
                                        x.Checked = True
                                    Else
                                        x.Checked = False
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            End If

            ' These two entries are forced on every click, whatever the click did to them.
            If e.Node.Text = "Salir" Then
                e.Node.Checked = True
            End If
            If e.Node.Text = "Ayuda" Then
                e.Node.Checked = False
                e.Node.Collapse()
                MarcarDesmarcarSubNodos(e.Node.Nodes, False)
            End If

            TreeView1.EndUpdate()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets state True at the first checked item and False while none is found. An empty collection
    ''' leaves state unchanged.
    ''' </summary>
    Private Sub VerificaNodosHijos(ByVal collection As TreeNodeCollection, ByRef state As Boolean)
        For Each item As TreeNode In collection
            If item.Checked Then
                state = True
                Exit For
            Else
                state = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recursive, so state reaches every level beneath the given collection.
    ''' </summary>
    Public Sub MarcarDesmarcarSubNodos(ByVal collection As TreeNodeCollection, ByVal state As Boolean)
        For Each item As TreeNode In collection
            item.Checked = state
            If item.Nodes.Count > 0 Then
                MarcarDesmarcarSubNodos(item.Nodes, state)
            End If
        Next
    End Sub

    Private Sub tstGuardar_Click(sender As Object, e As EventArgs) Handles tstGuardar.Click
        Try
            Dim band As Integer
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 4)
            ' Saving needs a user chosen through the search, which fills txtNCliente.
            If Me.txtNCliente.Text > "" Then
                ' Cleared so the option list comes only from the current tree.
                opciones = ""
                ICLSConfiguraControl.obtenerOpciones(TreeView1, opciones, band)
                ' obtenerOpciones sets band to 1 when no option is checked: nothing is saved then.
                If band = 1 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Selecciona una de las opciones", 4)
                Else
                    ' Every saved row gets operacion 2, and the tree is disabled again until
                    ' Modificar is pressed.
                    GuardaPermisos(opciones, 2)
                    HabilitaDeshabilitaNodos(0)
                End If
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione un usuario", 7)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub GuardaPermisos(ByVal opciones As String, ByVal opr As Integer)
        Try
            ' Each piece of the list obtenerOpciones joins with commas becomes one row.
            array = opciones.Split(","c)

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 11)
            ICLSLlenaControl.BloqueaControl(Me, True)

            ' Replaces rather than merges: all of the user's rows are deleted before the new set
            ' is inserted.
            ICLSManttoTablas.operacion("DELETE FROM tblaccesostks WHERE iduser=" & IDuser)
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' In xBase tables DELETE only marks rows, and PACK removes them.
                ICLSManttoTablas.operacion("PACK tblaccesostks ")
            End If
            For j = 0 To array.Length - 1
                ' Single quotes in the option text are doubled so the SQL literal stays intact;
                ' edoitem is always 1.
                ICLSManttoTablas.operacion("INSERT INTO tblaccesostks (iduser,idacceso,operacion,edoitem)VALUES (" & IDuser & ",'" & array(j).Replace("'", "''") & "'," & opr & ",1)")
            Next

            ICLSLlenaControl.BloqueaControl(Me, False)
            HabilitaDeshabilitaNodos(0)
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 13)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CargarPermisosUsuario()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 9)
        ICLSLlenaControl.BloqueaControl(Me, True)

        Dim dts As DataSet = ICLSDevuelveDts.DevuelveDTS(" idacceso ", " tblaccesostks ", " WHERE iduser=" & IDuser, CLSdevuelveDts.DataSetDevuelve.DEVUELVEDATTABLE)
        dttpermiso = dts.Tables(0)
        ' VB array bounds are inclusive, so this holds Rows.Count + 2 entries, and those not
        ' filled from rows stay Nothing. With no rows it has two Nothing entries.
        Dim permisos(dttpermiso.Rows.Count + 1) As String

        If (dttpermiso.Rows.Count > 0) = False Then
            ' User 1 with no rows gets whatever Permisos builds from an empty list, with the tree
            ' left enabled.
            If IDuser = 1 Then
                ICLSLlenaControl.BloqueaControl(Me, False)
                ICLSConfiguraControl.Permisos(FrmPrincipal.tsmPrincipal, TreeView1, permisos)
                HabilitaDeshabilitaNodos(1)
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El usuario no cuenta con permisos registrados actualmente", 15)
                ICLSLlenaControl.BloqueaControl(Me, False)
                ICLSConfiguraControl.Permisos(FrmPrincipal.tsmPrincipal, TreeView1, permisos)

                ' A user with no rows starts with these four entries under the root "Opciones"
                ' checked.
                Dim TreeViews As String() = {"Ayuda", "Acerca de...", "Acerca de", "Salir"}
                ' Each first-level child of the root is compared with all four names; i runs 0 to
                ' 3.
                For Each dnode As TreeNode In TreeView1.Nodes(0).Nodes
                    Dim i As Integer = 0
                    Do
                        If dnode.Text = TreeViews(i) Then
                            dnode.Checked = True

                            If dnode.Nodes.Count > 0 Then
                                MarcarDesmarcarSubNodos(dnode.Nodes, True)
                            End If
                        End If
                        i += 1
                    Loop While i <= 3
                Next
                HabilitaDeshabilitaNodos(0)
            End If
        Else
            For j = 0 To dttpermiso.Rows.Count - 1
                ' Values are trimmed so padding stored in idacceso does not affect how Permisos
                ' uses them.
                permisos(j) = dttpermiso.Rows(j).Item(0).ToString.Trim
            Next
            ' Only user 42 gets an enabled tree after loading; any other user with rows gets a
            ' disabled tree.
            If IDuser = 42 Then
                ICLSConfiguraControl.Permisos(FrmPrincipal.tsmPrincipal, TreeView1, permisos)
                ICLSLlenaControl.BloqueaControl(Me, False)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 14)
                contraenodo()
                HabilitaDeshabilitaNodos(52)
            Else
                ICLSConfiguraControl.Permisos(FrmPrincipal.tsmPrincipal, TreeView1, permisos)
                ICLSLlenaControl.BloqueaControl(Me, False)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                contraenodo()
                HabilitaDeshabilitaNodos(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Collapses the "Ayuda" entry under the first root after loading, as the click handler does
    ''' when it is clicked.
    ''' </summary>
    Private Sub contraenodo()
        For Each dnode As TreeNode In TreeView1.Nodes(0).Nodes
            If dnode.Text = "Ayuda" Then
                dnode.Collapse()
            End If
        Next
    End Sub
    Private Sub HabilitaDeshabilitaNodos(ByVal band As Integer)
        ' Only 0 disables the tree; any other value, such as 1, 20 or 52, enables it.
        If band = 0 Then
            TreeView1.Enabled = False
        Else
            TreeView1.Enabled = True
        End If
    End Sub

    Private Sub tstModificar_Click(sender As Object, e As EventArgs) Handles tstModificar.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        ' A Nothing string compares equal to "" in VB, so both tests mean "a user is shown".
        If Me.txtNCliente.Text > "" Or Me.txtNCliente.Text <> Nothing Then
            If TreeView1.Enabled Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se encuentra en modo de edición", 1)
            Else
                ' Passing 0 leaves the tree disabled here; the branch below decides the final
                ' state.
                HabilitaDeshabilitaNodos(0)
            End If

            ' Both branches enable the tree and differ only in the message shown for users 0 and
            ' 42.
            If IDuser = 0 Or IDuser = 42 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Lo permisos de administrador son permanentes", 2)
                HabilitaDeshabilitaNodos(52)
            Else
                HabilitaDeshabilitaNodos(20)
            End If
        End If
    End Sub

End Class

End Namespace
