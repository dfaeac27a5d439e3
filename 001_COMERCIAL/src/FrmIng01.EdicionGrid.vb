' Handles editing of the structure grid, where each row is one component of the product. F3 on a
' component cell calls catalogoF3, which places the product search next to the cell and returns
' the chosen code. desplegarVentana then checks that code, fills the row's section, unit, quantity
' and keys, and adds or renames the component in TreeGridView1. CellBeginEdit and the F3 handler
' record sValorAnt and sCodAnt before a change, and the later handlers use them. Unit and section
' names typed in the grid are turned into the ids that the save reads. ObtieneUsuario briefly
' connects to another database to read a user's name, then reconnects to the company.
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills TxtNombreMP and txtidMP from what is typed in TxtCodigoMP, or empties both when
    ''' nothing matches.
    ''' </summary>
    Private Sub DevuelveIdProductoMP()
        Try
            Dim dsArticulos As DataSet
            Dim dtArticulos As New DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' AdminPAQ and the Comercial tables match on product code, and both accept only
                ' products with status 1 and type 1. Any other system matches the text against
                ' ProductName and leaves out type 4.
                dsArticulos = ICLSdevuelveDts.DevuelveDTS("Cnombrep01, Cidprodu01", "MGW10005", " WHERE Ccodigop01 ='" & TxtCodigoMP.Text.Replace("'", "''") & "' and CSTATUSP01=1 AND CTIPOPRO01=1", 0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dsArticulos = ICLSdevuelveDts.DevuelveDTS("CNOMBREPRODUCTO,CIDPRODUCTO", "admProductos", " WHERE CCODIGOPRODUCTO ='" & TxtCodigoMP.Text.Replace("'", "''") & "' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1", 0)
            Else
                dsArticulos = ICLSdevuelveDts.DevuelveDTS("ProductName,ProductID", "orgProduct", " WHERE ProductName ='" & TxtCodigoMP.Text.Replace("'", "''") & "' and ProductTypeID<>4", 0)
            End If
            dtArticulos = dsArticulos.Tables(0)
            If dtArticulos.Rows.Count >= 1 Then
                ' When more than one row matches, each row overwrites the fields in turn, so the
                ' last row read is the one shown.
                For Each dr As DataRow In dtArticulos.Rows
                    TxtNombreMP.Text = dr(0)
                    txtidMP.Text = dr(1)
                Next
            Else
                TxtNombreMP.Text = ""
                txtidMP.Text = ""
            End If
        Catch ex As Exception 'En caso de haber error en la ejecución del bloque try se atrapa la excepción
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the full name of user IdUsuario from tbl00001tk, which lives in a database other than
    ''' the company's, and returns "" when there is none.
    ''' </summary>
    Friend Function ObtieneUsuario(ByRef IdUsuario As String)
        Dim sBase As String
        Dim nombre As String
        Dim RutaEmp As String = FrmPrincipal.PRutaEmpresa
        ' For AdminPAQ the base is the company path up to its last backslash. For example,
        ' "C:\Emp\A" has its last "\" at index 6, and Mid(…, 1, 6) gives "C:\Emp".
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sBase = Mid(RutaEmp, 1, RutaEmp.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            sBase = "CompacWAdmin"
        Else
            sBase = OdbConnection.sBaseDatos
        End If
        ' The query below runs on this connection. That is why the connection is switched before
        ' reading and switched back to the company path before returning.
        OdbConnection.CreaConnection(sBase, OdbConnection.sTipoSistema)
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' AdminPAQ's SQL uses alltrim, while the other engines use rtrim/ltrim with isnull, so
            ' a missing surname still yields the first name.
            nombre = Trim(ICLSdevuelveDts.DevuelveValor("alltrim(Nombre) + ' ' + allTrim(Paterno) as nombre", "tbl00001tk", "where iduser=" & IdUsuario & "", "S"))
        Else
            nombre = Trim(ICLSdevuelveDts.DevuelveValor("rtrim(ltrim(isnull(Nombre, ''))) + ' ' + rTrim(ltrim(isnull(Paterno, ''))) as nombre", "tbl00001tk", "where iduser=" & IdUsuario & "", "S"))
        End If
        ' The value "NULL" is what DevuelveValor gives back when no row is found, so it is turned
        ' into an empty name.
        If nombre = "" Or nombre = "NULL" Then
            nombre = ""
        End If
        OdbConnection.CreaConnection(RutaEmp, OdbConnection.sTipoSistema)
        Return (nombre)

    End Function

    ''' <summary>
    ''' Runs after F3 on a component cell. It fills the current row from the product chosen in the
    ''' search, after the checks below pass.
    ''' </summary>
    Private Sub desplegarVentana(ByRef sCodProd As String)
        Try
            ' Only AdminPAQ searches mgw10005. Every other system searches admProductos, including
            ' systems that load names from orgProduct elsewhere.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sCodProd = catalogoF3("ccodigop01", "cnombrep01", "cidprodu01", "mgw10005", "Where CSTATUSP01 = 1 And CTIPOPRO01 = 1 And", FrmGen002_Busquedas)
            Else
                sCodProd = catalogoF3("CCODIGOPRODUCTO", "CNOMBREPRODUCTO", "CIDPRODUCTO", "admProductos", "Where CSTATUSPRODUCTO=1 And CTIPOPRODUCTO=1 And", FrmGen002_Busquedas)
            End If
            If sCodProd <> "" Then
                Dim sCtrolInv As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The inventory control kind is read first because only products whose value
                    ' is not 1 must have a unit, as checked below.
                    sCtrolInv = ICLSdevuelveDts.DevuelveValor("ccontrol01", "mgw10005", "WHERE ccodigop01='" & sCodProd & "'", "S").Trim
                Else
                    sCtrolInv = ICLSdevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "WHERE CCODIGOPRODUCTO='" & sCodProd & "'", "S").Trim
                End If
                ' A code already in the grid is rejected, and the cursor goes back to the
                ' component cell of the current row.
                If bBuscarEnGrid(sCodProd) Then
                    MsgBox("El producto que desea asignar ya existe en la colección", vbInformation)
                    grdContDatos.CurrentCell = grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells(grdMP.Index)
                Else
                    ' A product cannot be a component of its own structure. Both codes are
                    ' compared as written, without trimming.
                    If sCodProd = Me.txtCodigoP.Text Then
                        MsgBox("Error... El Producto / MP " & Trim(Me.TxtCodigoMP.Text) & " no puede ser padre e hijo en la misma estructura", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                        Exit Sub
                    Else
                        If CInt(sCtrolInv) <> 1 Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' A unit id of 0 means the product has no unit. The component cell
                                ' is emptied so the row is left without the code.
                                If CDbl(ICLSdevuelveDts.DevuelveValor("cidunida01", "mgw10005", "WHERE ccodigop01='" & sCodProd & "'", "I")) = 0 Then
                                    MsgBox("El producto / MP no cuenta con unidad de medida")
                                    grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdMP").Value = ""
                                    Exit Sub
                                End If
                            Else
                                If CDbl(ICLSdevuelveDts.DevuelveValor("CIDUNIDADBASE", "admProductos", "WHERE CCODIGOPRODUCTO='" & sCodProd & "'", "I")) = 0 Then
                                    MsgBox("El producto / MP no cuenta con unidad de medida")
                                    grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdMP").Value = ""
                                    Exit Sub
                                End If
                            End If
                        End If

                        ' The new row gets a fresh unique id in grdcodigo. Rows loaded by
                        ' DevuelveEstructura keep their stored codigo instead.
                        Dim sIdUnico As String = ICLSLlenaControl.IdentUnico()
                        grdContDatos.Item(grdMP.Index, grdContDatos.CurrentRow.Index).Value = sCodProd
                        grdContDatos.Item(grdNombreMP.Index, grdContDatos.CurrentRow.Index).Value = FrmGen002_Busquedas.GDescripcion.Trim
                        txtidMP.Text = FrmGen002_Busquedas.Gidentificador

                        ' The chosen product counts as MATERIAL when it has its own padre '0' row
                        ' in estruc_producto, and as MATERIA_PRIMA otherwise. Its section is the
                        ' inventory concept key with ident 1 or ident 3 to match.
                        If ICLSdevuelveDts.DevuelveValor("idprodu01", "estruc_producto", "where idprodu01=" & txtidMP.Text & " and padre='0'", "S").Trim <> "NULL" Then
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdSeccion").Value = ICLSdevuelveDts.DevuelveValor("Clave", "TBLConceptosTK", "where ident=1 and CtipoDoc=90", "S").Trim
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdComp_mt").Value = MATERIAL
                        Else
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdSeccion").Value = ICLSdevuelveDts.DevuelveValor("Clave", "TBLConceptosTK", "where ident=3 and CtipoDoc=90", "S").Trim
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdComp_mt").Value = MATERIA_PRIMA
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Both the unit's name and its id come from the product's base unit,
                            ' through a join of the unit table to the product table.
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdUnidad").Value = ICLSdevuelveDts.DevuelveValor("CNOMBREU01", "mgw10026 M26 inner join mgw10005 M05 on M26.CIDUNIDAD=M05.CIDUNIDA01", "where CIDPRODU01=" & txtidMP.Text & "", "S").Trim
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdidunidad").Value = ICLSdevuelveDts.DevuelveValor("CIDUNIDAD", "mgw10026 M26 inner join mgw10005 M05 on M26.CIDUNIDAD=M05.CIDUNIDA01", "where CIDPRODU01=" & txtidMP.Text & "", "S")
                        Else
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdUnidad").Value = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admUnidadesMedidaPeso M26 inner join admProductos M05 on M26.CIDUNIDAD=M05.CIDUNIDADBASE", "where CIDPRODUCTO=" & txtidMP.Text & "", "S").Trim
                            grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdidunidad").Value = ICLSdevuelveDts.DevuelveValor("CIDUNIDAD", "admUnidadesMedidaPeso M26 inner join admProductos M05 on M26.CIDUNIDAD=M05.CIDUNIDADBASE", "where CIDPRODUCTO=" & txtidMP.Text & "", "S").Trim
                        End If
                        ' A new component starts with quantity 0 in the company's decimals. For
                        ' example, with 3 decimals it shows "0.000".
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdCantidad").Value = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.False)
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdcodigo").Value = sIdUnico
                        ' The parent key is the product id followed by the mould id as text. For
                        ' example, product 12 with mould 3 gives "123".
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdProducto").Value = Trim(Me.txtIdProd.Text) & Trim(Me.txtIdMolde.Text)
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdidprodu01").Value = Me.txtidMP.Text
                        ' Rows loaded by DevuelveEstructura get intGravado "1", while rows added
                        ' here get "0".
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("intGravado").Value = "0"
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("RetirarMP").Value = Me.chkRetirarEmp.Checked
                        grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("NivelOp").Value = Me.iNivelOp
                        grdContDatos.CurrentCell = grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdMP")
                        ' The withdraw flag and NivelOp are applied to this row only. Resetting
                        ' them and disabling pnlContCondiciones means the next row starts without
                        ' them.
                        pnlContCondiciones.Enabled = False
                        chkRetirarEmp.Checked = False
                        Me.iNivelOp = 0

                        ' An empty previous code means the row was blank, so a new node is added.
                        ' Otherwise every tree row that shows the old code gets the new code and
                        ' name.
                        If sCodAnt = "" Then
                            AgregarNodo(grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells("grdComp_mt").Value, sCodProd, grdContDatos.Item(grdNombreMP.Index, grdContDatos.CurrentRow.Index).Value)
                        Else
                            If sCodAnt <> sCodProd Then
                                ' Rows.Count - 2 as the upper bound leaves the tree's last row out
                                ' of the rename.
                                Dim intRowCount As Integer = TreeGridView1.Rows.Count - 2
                                For k As Integer = 0 To intRowCount
                                    If TreeGridView1.Item(0, k).Value = sCodAnt Then
                                        TreeGridView1.Item(0, k).Value = sCodProd
                                        TreeGridView1.Item(2, k).Value = FrmGen002_Busquedas.GDescripcion.Trim
                                    End If
                                Next
                            End If
                        End If
                        ' Choosing a product on the grid's last row adds another row. The row at
                        ' RowCount - 2 then gets cFormula "0", as loaded rows do.
                        If grdContDatos.CurrentRow.Index = grdContDatos.RowCount - 1 Then
                            grdContDatos.Rows.Add()
                            grdContDatos.Item(cFormula.Index, grdContDatos.RowCount - 2).Value = "0"
                        End If
                    End If
                End If
            Else
                ' When the search returns no code, the cursor moves to the row's first column and
                ' the row is left unchanged.
                Dim e As System.Windows.Forms.DataGridViewCellEventArgs = New System.Windows.Forms.DataGridViewCellEventArgs(1, grdContDatos.CurrentRow.Index)
                Dim se As Object = New Object
                grdContDatos.CurrentCell = grdContDatos.Rows(grdContDatos.CurrentRow.Index).Cells(0)
            End If

        Catch ex As Exception 'En caso de haber error en la ejecución del bloque try se atrapa la excepción
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the cell's value and the row's component code before the edit: CellEndEdit puts back
    ''' a quantity that is no number, and desplegarVentana renames the tree's node of the code.
    ''' </summary>
    Private Sub grdContDatos_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdContDatos.CellBeginEdit
        ' Convert.ToString turns a Nothing cell into "", so empty cells are kept as "".
        sValorAnt = Convert.ToString(grdContDatos.Item(e.ColumnIndex, e.RowIndex).Value)
        sCodAnt = Trim(Convert.ToString(grdContDatos.Item(grdMP.Index, e.RowIndex).Value))
    End Sub

    ''' <summary>
    ''' A quantity typed in the grid is rounded to the company's decimals, or put back when it is no
    ''' number.
    ''' </summary>
    Private Sub grdContDatos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContDatos.CellEndEdit
        If e.ColumnIndex = grdCantidad.Index Then
            Dim sValor As String = Trim(Convert.ToString(grdContDatos.Item(e.ColumnIndex, e.RowIndex).Value))
            ' A valid quantity is reformatted with a leading zero and no digit grouping. For
            ' example, with 2 decimals "5" becomes "5.00".
            If IsNumeric(sValor) Then
                grdContDatos.Item(e.ColumnIndex, e.RowIndex).Value = FormatNumber(sValor, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
            Else
                ' When the entry is not numeric, the value recorded in CellBeginEdit is put back,
                ' so the cell keeps its last good quantity.
                grdContDatos.Item(e.ColumnIndex, e.RowIndex).Value = sValorAnt
            End If
        End If
    End Sub

    ''' <summary>
    ''' A unit or section chosen in the grid is taken at once: the toolbar's Guardar does not end
    ''' the cell's edit, and the save reads the cell.
    ''' </summary>
    Private Sub grdContDatos_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdContDatos.CurrentCellDirtyStateChanged
        ' Only combo box cells are committed at once. Text cells keep the usual commit when the
        ' edit ends.
        If grdContDatos.IsCurrentCellDirty AndAlso TypeOf grdContDatos.CurrentCell Is DataGridViewComboBoxCell Then
            grdContDatos.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' The unit named in a row gives its id (grdidunidad, that the save writes) and the section
    ''' named its component kind (grdComp_mt), as the section's key of document type 90 numbers it.
    ''' </summary>
    Private Sub grdContDatos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContDatos.CellValueChanged
        Try
            ' A header cell change arrives with row index -1, and the Item lookup below would fail
            ' on it.
            If e.RowIndex < 0 Then Exit Sub
            Dim sValor As String = Trim(Convert.ToString(grdContDatos.Item(e.ColumnIndex, e.RowIndex).Value))
            If e.ColumnIndex = grdUnidad.Index Then
                Dim dtsUnidad As DataTable
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The unit id is matched by name through a parameter. When the name is not
                    ' found, grdidunidad keeps its earlier id.
                    dtsUnidad = ConsultaParametros.Consulta("SELECT CIDUNIDAD FROM MGW10026 WHERE CNOMBREU01 = ?", sValor)
                Else
                    dtsUnidad = ConsultaParametros.Consulta("SELECT CIDUNIDAD FROM admUnidadesMedidaPeso WHERE CNOMBREUNIDAD = ?", sValor)
                End If
                If dtsUnidad.Rows.Count > 0 Then grdContDatos.Item(grdidunidad.Index, e.RowIndex).Value = Trim(dtsUnidad.Rows(0)(0).ToString)
            ElseIf e.ColumnIndex = grdSeccion.Index Then
                ' The section key is matched only among the inventory concepts (document type 90),
                ' and its ident becomes the row's comp_mt.
                Dim dtsSeccion As DataTable = ConsultaParametros.Consulta("SELECT ident FROM tblconceptostk WHERE ctipodoc = " & TiposDoc.Inventario & " AND clave = ?", sValor)
                If dtsSeccion.Rows.Count > 0 Then grdContDatos.Item(grdComp_mt.Index, e.RowIndex).Value = Trim(dtsSeccion.Rows(0)(0).ToString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F3 on a row's component (Elemento) opens the product search at the cell, as desplegarVentana
    ''' fills the row from the product chosen.
    ''' </summary>
    Private Sub grdContDatos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdContDatos.KeyDown
        If e.KeyCode = Keys.F3 AndAlso grdContDatos.CurrentCell IsNot Nothing AndAlso grdContDatos.CurrentCell.ColumnIndex = grdMP.Index Then
            e.Handled = True
            ' F3 can come while no edit is under way, so CellBeginEdit may not have run. The old
            ' code is therefore recorded here for the tree rename.
            sCodAnt = Trim(Convert.ToString(grdContDatos.Item(grdMP.Index, grdContDatos.CurrentRow.Index).Value))
            Dim sCodProd As String = ""
            desplegarVentana(sCodProd)
        End If
    End Sub

    ''' <summary>
    ''' The quantity's editor takes only numbers with the company's decimals, as the quantity box
    ''' of the structure (TxtCantidad) does; the other text columns keep the editor unfiltered.
    ''' </summary>
    Private Sub grdContDatos_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdContDatos.EditingControlShowing
        Dim editor As TextBox = TryCast(e.Control, TextBox)
        If editor Is Nothing Then Exit Sub
        ' The grid reuses the same editing TextBox across columns. Removing the handler first
        ' keeps it from being attached twice, and keeps it off when another column is edited.
        RemoveHandler editor.KeyPress, AddressOf grdCantidad_KeyPress
        If grdContDatos.CurrentCell.ColumnIndex = grdCantidad.Index Then
            AddHandler editor.KeyPress, AddressOf grdCantidad_KeyPress
        End If
    End Sub

    Private Sub grdCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ICLSLlenaControl.numeros(e, CType(sender, TextBox), 25, OdbConnection.iDecimalesUnidades)
    End Sub

    ''' <summary>
    ''' Returns 1 when column 0 of any row already holds sCodProd, and 0 otherwise. The If in
    ''' desplegarVentana reads 1 as True.
    ''' </summary>
    Public Function bBuscarEnGrid(ByVal sCodProd As String)
        Dim bEncontrado As Object = 0
        Dim rowsTotal As Integer
        ' The grid's last row is left out of the search.
        rowsTotal = grdContDatos.RowCount - 2
        For i As Integer = 0 To rowsTotal
            If grdContDatos.Item(0, i).Value = sCodProd Then
                bEncontrado = 1
                Exit For
            End If
        Next
        Return bEncontrado
    End Function

    ''' <summary>
    ''' Opens the search form f below or above the current cell and returns the code the user
    ''' picked, or "" when none is picked.
    ''' </summary>
    Public Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        ' The full display rectangle of the cell is kept in r. Its corner is the point at which
        ' the search form is placed.
        r = grdContDatos.GetCellDisplayRectangle(grdContDatos.CurrentCell.ColumnIndex, grdContDatos.CurrentCell.RowIndex, True)
        Dim rInit As Rectangle = grdContDatos.GetCellDisplayRectangle(grdContDatos.CurrentCell.ColumnIndex, grdContDatos.CurrentCell.RowIndex, False)
        Dim puntoUL As New Point()
        puntoUL.X = r.X
        puntoUL.Y = r.Y
        ' Left and Top of a form with manual start position are screen coordinates, so the cell's
        ' corner is converted from grid coordinates.
        puntoUL = grdContDatos.PointToScreen(puntoUL)

        catalogoF3 = ""

        f.StartPosition = FormStartPosition.Manual

        ' The product search reads its columns, table and condition from these shared fields, so
        ' they are set before ShowDialog.
        If f.Name = "FrmGen002_Busquedas" Then
            GCampo1 = cmp1
            GCampo2 = cmp2
            GCampo3 = cmp3
            Gtabla = tbl
            GCondicion = cond

            f.Left = puntoUL.X
            ' Cells low on the screen open the search above them, and higher cells open it below.
            ' For example, a cell at Y 400 puts the form's top at 265, and one at Y 200 puts it at
            ' 365.
            If puntoUL.Y > 289 Then
                f.Top = puntoUL.Y - 135
            Else
                f.Top = puntoUL.Y + 165
            End If
        Else
            f.Left = puntoUL.X + 47
            f.Top = puntoUL.Y + 181
            ' Any other form receives the current row's column 0 value through GCampo1 and opens
            ' at a fixed offset from the cell.
            GCampo1 = grdContDatos.Item(0, grdContDatos.CurrentRow.Index).Value.ToString().Trim

        End If

        ' ShowDialog blocks until the form closes, so GCodigo is read only after the choice has
        ' been made.
        f.ShowDialog()

        grdContDatos.Focus()
        ' The result always comes from FrmGen002_Busquedas.GCodigo, whichever form was passed as
        ' f.
        catalogoF3 = FrmGen002_Busquedas.GCodigo
    End Function

End Class
End Namespace
