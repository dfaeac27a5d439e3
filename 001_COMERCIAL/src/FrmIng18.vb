' Links catalog products to a mold in the moldeintegrador table and keeps that mold's integrador
' flag in step with the links. A mold is chosen first, by typed code or by the shared F3 search,
' and getMoldeProductos loads its stored links into the grid and empties both pending lists.
' Products are then picked the same way. Agregar queues an id in ltProductos, Eliminar queues
' stored ids in ltDeletedProductos, and Guardar applies the deletes, then the inserts, then the
' flag, before reloading. Product columns come from mgw10005 or admProductos depending on
' sTipoSistema.
Namespace COMERCIAL
Public Class FrmIng18
    Dim ICLSdevuelveDTS As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSConfiguraControl As New CLSConfiguraControl

    ''' <summary>
    ''' Runs the raw DELETE, INSERT and UPDATE statements that Guardar builds.
    ''' </summary>
    Dim ICLSManttoTablas As New ClsManttoTablas

    ''' <summary>
    ''' The KeyDown handlers set these flags, and the LostFocus handlers read them to decide whether
    ''' to look up the typed code directly.
    ''' </summary>
    Dim BbanderaF3Moldes As Byte = 0
    Dim BbanderaF3Productos As Byte = 0
    ''' <summary>
    ''' Holds the current mold and product selection. idMolde and idProducto are concatenated into
    ''' SQL, and codigoProducto and nombreProducto are the values Agregar writes into the grid.
    ''' </summary>
    Dim idMolde As Integer = 0
    Dim idProducto As Integer = 0
    Dim codigoProducto As String = ""
    Dim nombreProducto As String = ""

    ''' <summary>
    ''' dttMoldeProductos holds the stored links last loaded. ltProductos holds product ids added
    ''' this session and not yet inserted, and ltDeletedProductos holds stored ids removed this
    ''' session and not yet deleted.
    ''' </summary>
    Dim dttMoldeProductos As New DataTable
    Dim ltProductos As New List(Of Integer)
    Dim ltDeletedProductos As New List(Of Integer)

    Private Sub FrmMoldeProducto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets up the form with its caption and shows an empty message.
        Me.ICLSConfiguraControl.InicializaForm(Me, "Relación de productos con la operacion integradora")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
    End Sub
    Private Sub cmdF3Molde_Click(sender As System.Object, e As System.EventArgs) Handles cmdF3Molde.Click
        ConsultaMoldes()
    End Sub

    Private Sub txtBusquedaMolde_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBusquedaMolde.KeyDown
        ' Enter opens the mold search. The flag set to 1 and the sent Tab then make the LostFocus
        ' handler look up whatever code the field holds. Any other key clears the flag, so leaving
        ' the field without Enter does no lookup.
        If e.KeyCode = 13 Then
            BbanderaF3Moldes = 1
            ConsultaMoldes()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3Moldes = 0
        End If
    End Sub
    Private Sub txtBusquedaMolde_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtBusquedaMolde.LostFocus
        Try
            If BbanderaF3Moldes = 1 Then
                ' This string comparison is true for any non-empty text. Single quotes are doubled
                ' so the code fits inside the SQL literal.
                If txtBusquedaMolde.Text > "" Then
                    Dim dttMoldes As New DataTable
                    dttMoldes = ICLSdevuelveDTS.DevuelveDTS("cve_molde, nombre, id_molde", "moldes", "WHERE cve_molde = '" & Replace(Trim(txtBusquedaMolde.Text), "'", "''") & "'", 0).Tables(0)
                    If dttMoldes.Rows.Count > 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 5)
                        txtBusquedaMolde.Text = Trim(UCase(dttMoldes.Rows(0)("cve_molde").ToString))
                        txtNombreMolde.Text = Trim(UCase(dttMoldes.Rows(0)("nombre").ToString))
                        ' The id comes back as text and is converted implicitly to Integer on
                        ' assignment.
                        idMolde = Trim(UCase(dttMoldes.Rows(0)("id_molde").ToString))
                        ' Changing mold discards products added or removed but not yet saved, before
                        ' the grid is reloaded for the new mold.
                        getMoldeProductos(Trim(UCase(dttMoldes.Rows(0)("id_molde").ToString)))
                    Else
                        ' An unknown code clears the field but leaves the previous mold, its name
                        ' and its grid unchanged.
                        txtBusquedaMolde.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub ConsultaMoldes()
        Try
            ' The global field, table and condition names are set before BuscaF3 runs, and the
            ' chosen row is then read back from FrmGen002_Busquedas. An empty code means no row
            ' was chosen, so the current mold stays.
            Gcampo1 = "cve_molde"
            Gcampo2 = "nombre"
            Gcampo3 = "id_molde"
            Gtabla = " moldes "
            Gcondicion = "where "
            ICLSConfiguraControl.BuscaF3(txtBusquedaMolde, 0, 0, Nothing)
            Dim Codigo As String = Trim(FrmGen002_Busquedas.GCodigo)
            Dim Descrip As String = Trim(FrmGen002_Busquedas.GDescripcion)
            If Codigo <> "" Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 10)

                txtBusquedaMolde.Text = Codigo
                txtNombreMolde.Text = Descrip
                idMolde = Trim(FrmGen002_Busquedas.Gidentificador)
                getMoldeProductos(idMolde)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdF3Productos_Click(sender As System.Object, e As System.EventArgs) Handles cmdF3Productos.Click
        ConsultaProductos()
    End Sub

    Private Sub txtBusquedaProductos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBusquedaProductos.KeyDown
        ' Key 120 is F9. Here the flag works the opposite way from the mold field: F9 sets it to 1
        ' so the LostFocus lookup is skipped after the search, and any other key sets it to 0 so
        ' leaving the field looks up the typed code.
        If e.KeyCode = 120 Then
            BbanderaF3Productos = 1
            ConsultaProductos()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3Productos = 0
        End If
    End Sub

    Private Sub txtBusquedaProductos_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtBusquedaProductos.LostFocus
        Try
            If BbanderaF3Productos = 0 Then
                If txtBusquedaProductos.Text > "" Then
                    Dim dttProductos As New DataTable

                    ' Both branches return the same column names, the second by aliasing the
                    ' admproductos columns, so the row reads below work for either system.
                    If sTipoSistema = "AdminPAQ" Then
                        dttProductos = ICLSdevuelveDTS.DevuelveDTS("ccodigop01, cnombrep01, cidprodu01", "mgw10005", "WHERE ccodigop01 = '" & Replace(Trim(txtBusquedaProductos.Text), "'", "''") & "'", 0).Tables(0)
                    Else
                        dttProductos = ICLSdevuelveDTS.DevuelveDTS("CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,CIDPRODUCTO cidprodu01", "admproductos", "WHERE CCODIGOPRODUCTO = '" & Replace(Trim(txtBusquedaProductos.Text), "'", "''") & "'", 0).Tables(0)
                    End If

                    If dttProductos.Rows.Count > 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 5)

                        ' A found product turns Agregar back on; getMoldeProductos and each
                        ' successful Agregar turn it off.
                        If tsbAgregar.Enabled = False Then
                            tsbAgregar.Enabled = True
                        End If

                        codigoProducto = Trim(UCase(dttProductos.Rows(0)("ccodigop01").ToString))
                        nombreProducto = Trim(UCase(dttProductos.Rows(0)("cnombrep01").ToString))

                        txtBusquedaProductos.Text = codigoProducto
                        txtNombreProductos.Text = nombreProducto
                        idProducto = Trim(UCase(dttProductos.Rows(0)("cidprodu01").ToString))

                    Else
                        txtBusquedaProductos.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub ConsultaProductos()
        Try
            ' Field and table names differ per system, and unlike the direct lookup no aliases are
            ' used here.
            If sTipoSistema = "AdminPAQ" Then
                Gcampo1 = "ccodigop01"
                Gcampo2 = "cnombrep01"
                Gcampo3 = "cidprodu01"
                Gtabla = " mgw10005 "
            Else
                Gcampo1 = "ccodigoproducto"
                Gcampo2 = "cnombreproducto"
                Gcampo3 = "cidproducto"
                Gtabla = "admProductos"
            End If
            Gcondicion = "where "
            ICLSConfiguraControl.BuscaF3(txtBusquedaProductos, 0, 0, Nothing)
            codigoProducto = Trim(FrmGen002_Busquedas.GCodigo)
            nombreProducto = Trim(FrmGen002_Busquedas.GDescripcion)

            ' codigoProducto and nombreProducto have already been overwritten by this point, even
            ' when the search returned nothing.
            If codigoProducto <> "" Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 10)
                If tsbAgregar.Enabled = False Then
                    tsbAgregar.Enabled = True
                End If

                txtBusquedaProductos.Text = codigoProducto
                txtNombreProductos.Text = nombreProducto
                idProducto = Trim(FrmGen002_Busquedas.Gidentificador)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empties both pending lists and rebuilds the grid from stored links only. Columns are
    ''' aliased so both catalogs yield ccodigop01 and cnombrep01.
    ''' </summary>
    Private Sub getMoldeProductos(idMolde)
        ltProductos.Clear()
        ltDeletedProductos.Clear()
        If sTipoSistema = "AdminPAQ" Then
            ' idMolde is concatenated unquoted into the WHERE clause, so it must hold a numeric
            ' id.
            dttMoldeProductos = ICLSdevuelveDTS.DevuelveDTS("id_molde, idprodu01, ccodigop01, cnombrep01", _
                                                            " moldeintegrador INNER JOIN mgw10005 ON idprodu01=cidprodu01 ", _
                                                            "WHERE id_molde = " & idMolde, 8).Tables(0)
        Else
            dttMoldeProductos = ICLSdevuelveDTS.DevuelveDTS("id_molde, idprodu01, ccodigoproducto ccodigop01, cnombreproducto cnombrep01", _
                                                            " moldeintegrador INNER JOIN admProductos ON idprodu01=cidproducto ", _
                                                            "WHERE id_molde = " & idMolde, 0).Tables(0)

        End If
        ' The grid is rebuilt from scratch, so rows added but not saved disappear. Agregar and
        ' Guardar stay disabled until a product is picked or a change is made.
        dgvMoldeProductos.Rows.Clear()
        If tsbAgregar.Enabled = True Then
            tsbAgregar.Enabled = False
        End If

        If tsbAceptar.Enabled Then
            tsbAceptar.Enabled = False
        End If

        ' Eliminar is enabled only when there is a stored row to remove.
        If dttMoldeProductos.Rows.Count > 0 Then
            tsbCancelar.Enabled = True
        Else
            tsbCancelar.Enabled = False
        End If

        txtBusquedaProductos.Text = ""
        txtNombreProductos.Text = ""

        ' Grid column 0 holds the product code, which Eliminar later maps back to an id.
        For Each lm As Object In dttMoldeProductos.Rows
            dgvMoldeProductos.Rows.Add(New Object() {lm("ccodigop01").ToString.Trim, lm("cnombrep01").ToString.Trim})
        Next
    End Sub
    Private Sub FrmIng18_HandleDestroyed(sender As System.Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub tstSalir1_Click(sender As System.Object, e As System.EventArgs) Handles tstSalir1.Click
        ' Closes without running Guardar, so this handler writes none of the queued changes.
        Me.Close()
    End Sub

    Private Sub tsbAgregar_Click(sender As System.Object, e As System.EventArgs) Handles tsbAgregar.Click
        Dim dttMoldeProd As New DataTable


        ' Checks whether the link is already stored for this mold, using the last chosen idMolde
        ' and idProducto.
        dttMoldeProd = ICLSdevuelveDTS.DevuelveDTS("idprodu01", " moldeintegrador ", "WHERE id_molde = " & idMolde & " and idprodu01 = " & idProducto, 5).Tables(0)
        ' Rejects the product if it is already pending in this session or stored for the mold and
        ' not removed in this session, so the same link is never inserted twice. A removed link is
        ' deleted by Guardar before the pending ones are inserted.
        If ltProductos.Contains(idProducto) = 0 And (dttMoldeProd.Rows.Count = 0 Or ltDeletedProductos.Contains(idProducto)) Then
            ' Example: product 42 is stored, removed with Eliminar, then added again. The stored
            ' row count is 1, but 42 is in ltDeletedProductos, so it is queued again.
            ' ltProductos.Contains returns a Boolean that is compared with 0, that is, with False.
            ltProductos.Add(idProducto)
            dgvMoldeProductos.Rows.Add(New Object() {codigoProducto, nombreProducto})

            If tsbAceptar.Enabled = False Then
                tsbAceptar.Enabled = True
            End If
            If tsbCancelar.Enabled = False Then
                tsbCancelar.Enabled = True
            End If
            ' Agregar is turned off so the same selection cannot be queued twice; a new product
            ' lookup turns it back on.
            tsbAgregar.Enabled = False
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro duplicado en la relación.", 4)
        End If
    End Sub

    'Guardar
    Private Sub tsbAceptar_Click(sender As System.Object, e As System.EventArgs) Handles tsbAceptar.Click
        Try
            ' Saves only with zero rows or at least three. Example: 2 rows shows the message and
            ' changes nothing; 3 rows saves and sets integrador to 1; 0 rows deletes every removed
            ' link and sets it to 0.
            If dgvMoldeProductos.RowCount >= 3 Or dgvMoldeProductos.RowCount = 0 Then
                ' Deletes run before inserts, so a product removed and re-added in the same
                ' session ends up with one fresh link row rather than none.
                For Each prodid As Integer In ltDeletedProductos
                    ICLSManttoTablas.operacion("Delete from moldeintegrador where Idprodu01=" & prodid & " and Id_molde=" & idMolde)
                Next
                For Each prodid As Integer In ltProductos
                    ICLSManttoTablas.operacion("INSERT INTO moldeintegrador (Idprodu01,Id_molde) VALUES (" & prodid & ", " & idMolde & ")")
                Next

                ' Given the outer check, RowCount here is either 0 or at least 3, so this picks 0
                ' or 1 to match.
                If dgvMoldeProductos.RowCount >= 2 Then
                    ICLSManttoTablas.operacion("Update moldes set integrador=1 where Id_molde=" & idMolde)
                Else
                    ICLSManttoTablas.operacion("Update moldes set integrador=0 where Id_molde=" & idMolde)
                End If

                ' The reload resets both lists after the inserts, so a later save does not insert
                ' the same ids again.
                getMoldeProductos(idMolde)

                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)

            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar sin no hay más de dos productos asignados.", 3)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tsbCancelar_Click(sender As System.Object, e As System.EventArgs) Handles tsbCancelar.Click
        Dim idprodu As String
        ' Expects a selected grid row. The code in its first cell is mapped back to the product
        ' id, which comes back as a string and is converted implicitly when compared with or
        ' stored in the Integer lists.
        If sTipoSistema = "AdminPAQ" Then
            idprodu = ICLSdevuelveDTS.DevuelveValor("cidprodu01", " mgw10005 ", "WHERE ccodigop01 = '" & Replace(CStr(dgvMoldeProductos.SelectedRows(0).Cells(0).Value), "'", "''") & "'", "S")
        Else
            idprodu = ICLSdevuelveDTS.DevuelveValor("CIDPRODUCTO", " admproductos ", "WHERE CCODIGOPRODUCTO = '" & Replace(CStr(dgvMoldeProductos.SelectedRows(0).Cells(0).Value), "'", "''") & "'", "S")
        End If

        ' A product still pending is only dropped from the insert list. Any other product is
        ' recorded in ltDeletedProductos and deleted when Guardar succeeds.
        If ltProductos.Contains(idprodu) Then
            ' FindIndex finds only the first matching entry, and Agregar never queues the same id
            ' twice.
            ltProductos.RemoveAt(ltProductos.FindIndex(Function(produc) produc = CInt(idprodu)))
        Else
            ltDeletedProductos.Add(idprodu)
        End If
        dgvMoldeProductos.Rows.RemoveAt(dgvMoldeProductos.SelectedRows(0).Index)
        ' The link row is deleted from moldeintegrador at save time, together with the inserts of
        ' pending ids and the reset of the integrador flag.

        If dgvMoldeProductos.RowCount = 0 Then
            tsbCancelar.Enabled = False
        End If
        ' Guardar is enabled after any removal so the change can be saved, subject to its
        ' row-count rule.
        tsbAceptar.Enabled = True
    End Sub
 
 
End Class
End Namespace
