' Maintains per-service distribution factors: the user picks a service product, and the grid lists
' the products linked to it in tblfactorServ, each with a factor and the row's idfactor. Every
' query branches on the shared sTipoSistema flag between the mgw10005 and admproductos product
' tables. Picking a service sets sIdServ and reloads the grid; editing column 0 opens the shared
' FrmGen002_Busquedas search form; saving inserts or updates each filled row and then reloads. The
' grid always ends with one blank row for new entries, so row loops stop at RowCount - 2.
Namespace COMERCIAL
Public Class FrmGen27
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Screen position of the cell being edited, set by catalogoF3 and used to place the search
    ''' form next to that cell.
    ''' </summary>
    Private r As New Rectangle
    ''' <summary>
    ''' Database id of the chosen service, used in every tblfactorServ query; it stays Nothing until
    ''' buscarServicio gets a result.
    ''' </summary>
    Dim sIdServ As String = Nothing

    Private Sub FrmGen27_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Factor distribución de Gastos")
            Me.BackColor = SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub btnServicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServicio.Click
        buscarServicio()
    End Sub

    ''' <summary>
    ''' Lists only products whose type field equals 3 (codigo, descripcion, identificador) and hands
    ''' them to BuscaF3. It reads the choice back from the shared FrmGen002_Busquedas fields.
    ''' </summary>
    Private Sub buscarServicio()
        Try
            Dim dts As DataTable
            If sTipoSistema = "AdminPAQ" Then
                dts = iCLSdevuelveDts.DevuelveDTS("ccodigop01 as codigo,cnombrep01 as descripcion,cidprodu01 as identificador", "mgw10005", "WHERE ctipopro01=3").Tables(0)
            Else
                dts = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO as codigo,CNOMBREPRODUCTO as descripcion,CIDPRODUCTO as identificador", "admproductos", "where CTIPOPRODUCTO=3", 0).Tables(0)
            End If
            ' The typed code is exposed through sTextoF3 only for the duration of the BuscaF3 call
            ' and is reset right after it.
            sTextoF3 = txtCodServ.Text
            iclsConfiguraControl.BuscaF3(txtCodServ, 0, 1, dts)
            sTextoF3 = ""
            ' A non-empty GCodigo means the user picked something; a cancelled search leaves the
            ' current service and grid unchanged.
            If FrmGen002_Busquedas.GCodigo > "" Then
                txtCodServ.Text = FrmGen002_Busquedas.GCodigo.Trim
                txtNomServ.Text = FrmGen002_Busquedas.GDescripcion.Trim
                sIdServ = FrmGen002_Busquedas.Gidentificador.Trim
                llenar_factor()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from tblfactorServ for sIdServ. Columns are 0 = product code, 1 = name, 2
    ''' = formatted factor and 3 = idfactor; column 3 is what later makes saving choose UPDATE over
    ''' INSERT.
    ''' </summary>
    Private Sub llenar_factor()
        Dim iDtsFactor As DataTable
        ' Starting with one row and adding one more after each record keeps exactly one blank
        ' trailing row. For example, 2 records give 3 rows, with rows 0 and 1 filled.
        dgvFactor.Rows.Clear()
        dgvFactor.Rows.Add()
        'añadir nuevo
        If sTipoSistema = "AdminPAQ" Then
            iDtsFactor = iCLSdevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,factor,idfactor", "tblfactorserv FS inner join mgw10005 M05 on FS.idprodu01=M05.cidprodu01", "where idservicio=" & sIdServ, 4).Tables(0)
        Else
            iDtsFactor = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,factor,idfactor", "tblfactorserv FS inner join admproductos M05 on FS.idprodu01=M05.cidproducto", "where idservicio=" & sIdServ, 0).Tables(0)
        End If

        For i As Integer = 0 To iDtsFactor.Rows.Count - 1
            dgvFactor.Item(0, i).Value = iDtsFactor(i)(0)
            dgvFactor.Item(1, i).Value = iDtsFactor(i)(1)
            ' The factor is shown with iDecimalesUnidades decimals and no digit grouping, so CDbl
            ' in tsbGuardar_Click can read it back.
            dgvFactor.Item(2, i).Value = FormatNumber(iDtsFactor(i)(2), iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.False)
            dgvFactor.Item(3, i).Value = iDtsFactor(i)(3)
            dgvFactor.Rows.Add()
        Next i
        dgvFactor.Focus()
        dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(0)
    End Sub

    Private Sub txtCodServ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodServ.KeyUp
        ' Both comparisons are negated, so the condition holds only when the key is exactly F3;
        ' any other key does nothing.
        If (e.KeyValue < Keys.F3 = False) And (e.KeyValue > Keys.F3 = False) Then
            buscarServicio()
        End If
    End Sub

    Private Sub txtCodServ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodServ.Click
        ' Clicking an empty code box opens the search at once; clicking a filled box does not.
        If txtCodServ.Text = "" Then
            buscarServicio()
        End If
    End Sub

    ''' <summary>
    ''' Runs when a column 0 cell starts editing. It opens the product search limited to rows of
    ''' estruc_producto whose padre is '0'.
    ''' </summary>
    Private Sub desplegarVentana()
        'BUSCAR PRODUCTO 
        Dim prod As String
        If sTipoSistema = "AdminPAQ" Then
            prod = catalogoF3("ccodigop01", "cnombrep01", "cidprodu01", "estruc_producto EP INNER JOIN mgw10005 M05 ON EP.idprodu01=M05.cidprodu01", "WHERE padre='0' and ", FrmGen002_Busquedas)
        Else
            prod = catalogoF3("CCODIGOPRODUCTO", "CNOMBREPRODUCTO", "CIDPRODUCTO", "estruc_producto EP inner join admProductos M05 on EP.idprodu01=M05.CIDPRODUCTO", "where padre='0' AND", FrmGen002_Busquedas)
        End If
        If prod > "" Then
            ' Rejects a product already present in the grid, so each product appears at most once
            ' per service.
            Dim resultd As Boolean = bBuscarEnGrid(prod)
            If resultd Then
                MsgBox("El producto que desea asignar ya existe en la colección", MsgBoxStyle.Information)
                dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(0)
            Else
                dgvFactor.Item(0, dgvFactor.CurrentRow.Index).Value = prod
                dgvFactor.Item(1, dgvFactor.CurrentRow.Index).Value = FrmGen002_Busquedas.GDescripcion.Trim
                ' A new row starts with factor 0. Column 3 is left empty, so the row is inserted
                ' on save.
                dgvFactor.Item(2, dgvFactor.CurrentRow.Index).Value = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.True)
                ' If the trailing blank row was just filled, another blank row is appended to keep
                ' the new-entry row.
                If dgvFactor.CurrentRow.Index = dgvFactor.RowCount - 1 Then
                    dgvFactor.Rows.Add()
                End If
                dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(1)
            End If
        Else
            ' With no selection, the CellEndEdit handler is invoked directly for column 0; that
            ' blanks the code cell and ends the edit.
            Dim es As New DataGridViewCellEventArgs(0, dgvFactor.CurrentRow.Index)
            Dim obj As New Object
            dgvFactor_CellEndEdit(obj, es)
            dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Positions form f beside the current cell, shows it modally and returns
    ''' FrmGen002_Busquedas.GCodigo. The search form gets its fields, table and condition through
    ''' the shared GCampo1..3, Gtabla and GCondicion values set here.
    ''' </summary>
    Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        r = dgvFactor.GetCellDisplayRectangle(dgvFactor.CurrentCell.ColumnIndex, dgvFactor.CurrentCell.RowIndex, True)
        dgvFactor.GetCellDisplayRectangle(dgvFactor.CurrentCell.ColumnIndex, dgvFactor.CurrentCell.RowIndex, False)
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
        Dim P As Point
        P.X = r.X
        P.Y = r.Y
        ' Converts the cell's grid-relative corner to screen coordinates, because the form uses
        ' manual start position.
        P = dgvFactor.PointToScreen(P)
        catalogoF3 = ""
        f.StartPosition = FormStartPosition.Manual
        If f.Name = "FrmGen002_Busquedas" Then
            GCampo1 = cmp1
            GCampo2 = cmp2
            GCampo3 = cmp3
            Gtabla = tbl
            GCondicion = cond
            f.Left = P.X
            ' Cells low on the screen open the search above them, others open below. For example,
            ' P.Y = 400 gives Top = 75, while P.Y = 200 gives Top = 211.
            If P.Y > 321 Then
                f.Top = CInt(P.Y - 325)
            Else
                f.Top = CInt(P.Y + 11)
            End If
        Else 'trayectoria
            f.Left = CInt(P.X + 50)
            f.Top = CInt(P.Y + 21)
            ' Any other form instead receives the current row's code in GCampo1 and is offset 50
            ' right and 21 down from the cell.
            GCampo1 = dgvFactor.Item(0, dgvFactor.CurrentRow.Index).Value.ToString.Trim
        End If
        f.ShowDialog()
        dgvFactor.Focus()
        btnGrid.Visible = False
        ' The result is always read from FrmGen002_Busquedas, whichever form was shown.
        catalogoF3 = FrmGen002_Busquedas.GCodigo
    End Function


    Private Sub dgvFactor_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvFactor.CellBeginEdit
        If e.ColumnIndex = 0 Then
            desplegarVentana()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a product with code sCodProc already has a row in tblfactorServ. Quotes
    ''' are doubled before the code goes into the WHERE clause.
    ''' </summary>
    Function bBuscaServicio(ByVal sCodProc As String)
        bBuscaServicio = False
        Dim sCod As String
        If sTipoSistema = "AdminPAQ" Then
            sCod = iCLSdevuelveDts.DevuelveValor("ccodigop01", "tblfactorServ FS inner join mgw10005 M05 on FS.idprodu01=M05.cidprodu01", "where ccodigop01='" & Replace(sCodProc, "'", "''") & "'", "S").Trim
        Else
            sCod = iCLSdevuelveDts.DevuelveValor("ccodigoproducto", "tblfactorServ FS inner join admproductos M05 on FS.idprodu01=M05.cidproducto", "Where ccodigoproducto='" & Replace(sCodProc, "'", "''") & "'", "S").Trim
        End If
        ' DevuelveValor is treated as returning the text "NULL" when nothing matches.
        If sCod <> "NULL" Then
            bBuscaServicio = True
        End If
    End Function

    ''' <summary>
    ''' Scans column 0 of every row except the trailing blank one, stopping at the first match.
    ''' </summary>
    Function bBuscarEnGrid(ByVal sCodProd As String)
        bBuscarEnGrid = False
        For r As Integer = 0 To dgvFactor.RowCount - 2
            If dgvFactor.Item(0, r).Value = sCodProd Then ' si se encontró en el grid
                bBuscarEnGrid = True
                Exit For
            End If
        Next r
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FrmGen27_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    ''' <summary>
    ''' For column 2, reformats the typed factor with grouping and moves the cursor back to column
    ''' 0. For column 0, the code cell is cleared, so a code can only be set through the search in
    ''' desplegarVentana.
    ''' </summary>
    Private Sub dgvFactor_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFactor.CellEndEdit
        If e.ColumnIndex = 2 Then
            dgvFactor.Item(2, e.RowIndex).Value = FormatNumber(dgvFactor.Item(2, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.True)
            dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(0)
        ElseIf e.ColumnIndex = 0 Then
            dgvFactor.CurrentCell = dgvFactor.Rows(dgvFactor.CurrentRow.Index).Cells(0)
            dgvFactor.Item(0, e.RowIndex).Value = ""
            dgvFactor.EndEdit()
        End If
    End Sub

    ''' <summary>
    ''' Requires a chosen service. It then writes each grid row that has a code, resolving the code
    ''' to the product id first.
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            Dim sIdProd As String
            If txtCodServ.Text > "" Then
                If dgvFactor.RowCount > 0 Then
                    ' Stops at RowCount - 2 to skip the trailing blank row.
                    For i As Integer = 0 To dgvFactor.RowCount - 2
                        If dgvFactor.Item(0, i).Value <> Nothing Then
                            sIdProd = Nothing
                            If sTipoSistema = "AdminPAQ" Then
                                sIdProd = iCLSdevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "where ccodigop01='" & dgvFactor.Item(0, i).Value.ToString.Replace("'", "''") & "'", "S").Trim
                            Else
                                sIdProd = iCLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO='" & dgvFactor.Item(0, i).Value.ToString.Replace("'", "''") & "'", "S").Trim
                            End If
                            ' Rows without an idfactor are new and get inserted; rows loaded from
                            ' the database are updated by idfactor.
                            If dgvFactor.Item(3, i).Value = Nothing Then
                                iClsManttoTablas.operacion("insert into tblfactorServ(idservicio,idprodu01,factor) values (" & sIdServ & "," & sIdProd & "," & CDbl(dgvFactor.Item(2, i).Value) & ")")
                            Else
                                iClsManttoTablas.operacion("UPDATE tblfactorServ set idprodu01=" & sIdProd & ",factor=" & CDbl(dgvFactor.Item(2, i).Value) & "WHERE idfactor=" & dgvFactor.Item(3, i).Value)
                            End If
                        End If
                    Next i
                    ' Reloading pulls the idfactor values of newly inserted rows, so saving again
                    ' updates them instead of inserting duplicates.
                    llenar_factor()
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se completo de forma correcta", 11)
                    PicMsg.Focus()
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No has agredado productos con factor", 3)
                    PicMsg.Focus()
                End If
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Eliga un servicio", 6)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If MsgBox("Deseas eliminar el servicio", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                ' Removes every factor row of the current service, then clears the form.
                iClsManttoTablas.operacion("DELETE FROM tblFactorServ WHERE idServicio=" & sIdServ)
                limpia()
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se realizo de forma correcta", 2)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        limpia()
    End Sub

    ''' <summary>
    ''' Clears the service boxes and every grid row, including the blank entry row.
    ''' </summary>
    Private Sub limpia()
        txtCodServ.Clear()
        txtNomServ.Clear()
        dgvFactor.Rows.Clear()
    End Sub

    Private Sub dgvFactor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvFactor.KeyDown
        Try
            ' 46 is Keys.Delete. The check needs more than one row, so the form never acts when
            ' only the blank row is left.
            If e.KeyCode = 46 Then
                If dgvFactor.RowCount > 1 Then
                    ' Style 3 is YesNoCancel, and 6 is the Yes result.
                    Dim iResp As Integer = MsgBox("Deseas eliminar el registro seleccionado", 3)
                    If iResp = 6 Then
                        ' The database row is deleted only when the grid row has an idfactor; rows
                        ' never saved are just removed from the grid.
                        If dgvFactor.Item(3, dgvFactor.CurrentRow.Index).Value & "" <> "" Then
                            iClsManttoTablas.operacion("delete from tblFactorServ where idfactor=" & dgvFactor.Item(3, dgvFactor.CurrentRow.Index).Value)
                        End If
                        ' The grid row is removed only if it has a code, so the blank trailing row
                        ' is never removed.
                        If dgvFactor.Item(0, dgvFactor.CurrentRow.Index).Value & "" <> "" Then
                            dgvFactor.Rows.Remove(dgvFactor.CurrentRow)
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se realizó de forma exitosa....", 11)
                            PicMsg.Focus()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' KeyPress filter for the factor column: only digits, backspace and '.' get through, and other
    ''' columns are unaffected.
    ''' </summary>
    Private Sub Valid(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim c As Char = e.KeyChar
        If dgvFactor.CurrentCell.ColumnIndex = 2 Then
            If Char.IsDigit(c) Or c = Chr(Keys.Back) Or c = "." Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub dgvFactor_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvFactor.EditingControlShowing
        ' The editing control is reused between cells, so removing the handler first keeps Valid
        ' attached only once.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    Private Sub txtCodServ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodServ.TextChanged

    End Sub

    Private Sub dgvFactor_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFactor.CellContentClick

    End Sub
End Class
End Namespace
