' A Windows Forms catalog of transport units: it lists cat_unidades joined to their status
' descriptions in dgvTransportes, and lets the user add or edit a unit, change its status, or
' delete it. The shared field operacion switches TstEmbarque_Click between INSERT and UPDATE. It
' becomes "modificacion" whenever a grid row is current, and "alta" after tstNuevo or when the
' grid is empty. Status changes to ids 2, 4 or 5, made from the combo box or by editing the grid,
' go through UnidadConEmbarques and are refused while the unit has shipments from the current date
' on. Messages go through Mensaje and picMsg then takes focus, so that picMsg_LostFocus can clear
' them.
Namespace COMERCIAL
Public Class FrmEmb03
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Holds "alta" or "modificacion". "alta" makes the save insert a new row and enables the
    ''' duplicate-id check on leaving txtIdTrans. Any other value makes the save update the grid's
    ''' current unit.
    ''' </summary>
    Public operacion As String = Nothing
    Private Sub FrmEmb03_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    ''' <summary>
    ''' Status value of the current grid row, captured when a cell edit begins, so that a refused
    ''' status change can be put back.
    ''' </summary>
    Dim anterior As String
    Private Sub FrmTransporte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSLlenaControl.Mensaje(LblInfo, picMsg, "")
            IClsConfiguraControl.InicializaForm(Me, "Catálogo Unidades de Transporte")
            Me.BackColor = SystemColors.Control
            ' Uses the same tblconceptostk rows (ctipodoc=30) that llenar joins against, so the
            ' combo's SelectedValue is an Ident that can be written straight into
            ' cat_unidades.Estado.
            CmbEstadoTrans.DataSource = ICLSdevuelveDts.DevuelveDTS("Ident,Descrip", "tblconceptostk", "WHERE ctipodoc=30").Tables(0)
            Call llenar()
            ' Sets the starting mode from whether any unit exists; the SelectionChanged handler
            ' also sets operacion from the row state.
            If dgvTransportes.RowCount > 0 Then
                operacion = "modificacion"
            Else
                operacion = "alta"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub llenar()
        Try
            ' The INNER JOIN drops units whose estado has no matching ctipodoc=30 concept, so such
            ' units never appear in the grid.
            dgvTransportes.DataSource = ICLSdevuelveDts.DevuelveDTS("U.unidad,U.Nombre,U.Placas,U.Nocircula,C.Descrip", "cat_unidades as U INNER JOIN tblconceptostk as C ON U.estado=C.ident", "WHERE ctipodoc=30 ORDER BY unidad").Tables(0)
            ICLSLlenaControl.TrimDataGridView(dgvTransportes)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtIdTrans_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdTrans.GotFocus, txtTrans.GotFocus,
        txtNocircula.GotFocus, txtPlacas.GotFocus

    End Sub
    Private Sub txtIdTrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdTrans.KeyPress
        ICLSLlenaControl.Enteros(e, Me.txtIdTrans, 10)
    End Sub
    Private Sub txtIdTrans_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdTrans.LostFocus
        Try
            ' Runs only for new units, and only once an id has been typed; for existing units the
            ' box is disabled anyway.
            If (txtIdTrans.Text <> "" And operacion = "alta") Then
                If ICLSdevuelveDts.DevuelveBand("unidad", "cat_unidades", "WHERE Unidad=" & txtIdTrans.Text) = 1 Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMsg, "El registro ya existe")
                    Me.picMsg.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub txtNocircula_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNocircula.KeyPress
        ICLSLlenaControl.Enteros(e, Me.txtNocircula, 7)
    End Sub
    Private Sub TstEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEmbarque.Click
        Try
            ' All four text boxes are required; the status combo is not checked here.
            If (txtIdTrans.Text <> "" And txtTrans.Text <> "" And txtPlacas.Text <> "" And txtNocircula.Text <> "") Then
                ' The text is compared numerically with the bounds, so "3" goes on to the save
                ' while "0" (the value tstNuevo leaves) or "8" shows the range message.
                If txtNocircula.Text <= 7 And txtNocircula.Text >= 1 Then
                    If operacion = "alta" Then
                        ' A new row is inserted only when the lookup for this id yields the text
                        ' "NULL". Any existing id gives the duplicate message instead.
                        If ICLSdevuelveDts.DevuelveValor("unidad", "cat_unidades", "WHERE unidad=" & Me.txtIdTrans.Text, "S").ToString = "NULL" Then
                            IClsManttoTablas.operacion("INSERT INTO cat_unidades(Unidad,Nombre,Placas,Nocircula,Estado)Values(" & txtIdTrans.Text & ",'" & txtTrans.Text.Replace("'", "''") & "','" & txtPlacas.Text.Replace("'", "''") & "'," & txtNocircula.Text & "," & CmbEstadoTrans.SelectedValue & ")")
                        Else
                            MsgBox("El Id Transporte ya existe")
                        End If
                    Else
                        Dim est As String = Convert.ToString(CmbEstadoTrans.SelectedValue)
                        If est <> "" Then
                            ' Only these three target statuses need the shipment check; each has
                            ' its own message below. Every other status is saved directly.
                            If est = 2 Or est = 4 Or est = 5 Then
                                Dim fecha As Date = ICLSLlenaControl.FechaServer
                                If UnidadConEmbarques(fecha) Then
                                    Dim msg As String = ""
                                    Select Case (est)
                                        Case 2
                                            msg = "La unidad tiene embarque pendientes por surtir, no se puede programar para mantenimiento"
                                        Case 4
                                            msg = "La unidad no se puede poner en obsoleta, ya que tiene embarque por surtir"
                                        Case 5
                                            msg = "La unidad no se puede dar de baja ya que tiene embarque por surtir"
                                    End Select
                                    ICLSLlenaControl.Mensaje(LblInfo, picMsg, msg)
                                    Me.picMsg.Focus()
                                    est = 0
                                    ' Resets the combo to the row's stored status text, so the
                                    ' refused choice is not left selected.
                                    CmbEstadoTrans.Text = dgvTransportes.Item("estado", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
                                    Exit Sub
                                End If
                            End If

                        End If
                        ' The WHERE uses the grid's current unit, not txtIdTrans. The two match
                        ' because SelectionChanged copies the row into the box and disables it.
                        IClsManttoTablas.operacion("UPDATE cat_unidades SET Nombre='" & txtTrans.Text.Replace("'", "''") & "',Placas='" & txtPlacas.Text.Replace("'", "''") & "',Nocircula=" & txtNocircula.Text & ",Estado=" & CmbEstadoTrans.SelectedValue & " WHERE Unidad=" & dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value)
                    End If
                    ' Reloads after either insert or update, so the grid shows the saved values.
                    Call llenar()
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMsg, "El número de día de 'no circula' debe ser mayor o igual a 1 ó, menor o igual a 7")
                    Me.picMsg.Focus()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMsg, "Los datos obligatorios no deben de ir en blanco")
                Me.picMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub limpia()
        Try
            txtIdTrans.Text = "" : txtNocircula.Text = "" : txtPlacas.Text = "" : txtTrans.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Whether the current grid row's unit has shipments from the given date on: FoxPro's date literal on
    ''' AdminPAQ, parameters on the host system's company.
    ''' </summary>
    Private Function UnidadConEmbarques(ByVal fecha As Date) As Boolean
        ' Reads from the current grid row, so this is only meaningful for units that already
        ' exist; both callers reach it only in that state.
        Dim unidad As Object = dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value
        If sTipoSistema = "AdminPAQ" Then
            Return ICLSdevuelveDts.DevuelveBand("Unidad", "doc_embarque", "WHERE Unidad=" & unidad & " AND Fecha>=" & fecha.ToString("{^yyyy/MM/dd}")) = 1
        End If
        ' Passes unit and date as parameters; fecha.Date drops the time part, so every shipment
        ' dated today counts.
        Return ConsultaParametros.Consulta("SELECT Unidad FROM doc_embarque WHERE Unidad = ? AND Fecha >= ?", unidad, fecha.Date).Rows.Count > 0
    End Function
    Private Sub dgvTransportes_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvTransportes.CellBeginEdit
        ' Captured before the edit so that CellEndEdit can restore it. The value is taken from the
        ' status column whichever cell is being edited.
        anterior = dgvTransportes.Item("estado", dgvTransportes.CurrentRow.Index).Value
    End Sub
    Private Sub dgvTransportes_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTransportes.CellEndEdit
        Try
            ' Maps the edited description back to its Ident. The UPDATE below writes all the row's
            ' current cells, so editing any column saves the whole row.
            Dim est As String = ICLSdevuelveDts.DevuelveValor("Ident", "tblconceptostk", "WHERE Descrip ='" & dgvTransportes.Item("estado", dgvTransportes.CurrentRow.Index).Value & "' and ctipodoc=30", "S")
            ' The shipment check only runs when the edited cell is the fifth column (index 4).
            If dgvTransportes.CurrentCell.ColumnIndex = 4 Then
                If est = 2 Or est = 4 Or est = 5 Then
                    Dim fecha As Date = ICLSLlenaControl.FechaServer
                    If UnidadConEmbarques(fecha) Then
                        Dim msg As String = ""
                        Select Case (est)
                            Case 2
                                msg = "La unidad tiene embarque pendientes por surtir, no se puede programar para mantenimiento"
                            Case 4
                                msg = "La unidad no se puede poner en obsoleta, ya que tiene embarque por surtir"
                            Case 5
                                msg = "La unidad no se puede dar de baja ya que tiene embarque por surtir"
                        End Select
                        ICLSLlenaControl.Mensaje(LblInfo, picMsg, msg)
                        Me.picMsg.Focus()
                        est = Nothing
                        ' Puts the pre-edit status back into the cell and leaves before the
                        ' UPDATE, so the database keeps the old status.
                        dgvTransportes.Item("estado", dgvTransportes.CurrentRow.Index).Value = anterior
                        Exit Sub
                    End If
                End If
            End If
            IClsManttoTablas.operacion("UPDATE cat_unidades SET Nombre='" & dgvTransportes.Item("nombre", dgvTransportes.CurrentRow.Index).Value & "',Placas='" & dgvTransportes.Item("placas", dgvTransportes.CurrentRow.Index).Value & "',Nocircula=" & dgvTransportes.Item("nocircula", dgvTransportes.CurrentRow.Index).Value & ",Estado=" & est & " WHERE Unidad=" & dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If dgvTransportes.RowCount > 0 Then
                ' Style 4 is Yes/No and 6 is the Yes result, so deletion only proceeds on Yes.
                If MsgBox("Deseas eliminar la celda seleccionada", 4) = 6 Then
                    ' Unlike UnidadConEmbarques, this ignores dates: any shipment row for the
                    ' unit, past or future, blocks deletion.
                    If ICLSdevuelveDts.DevuelveBand("Unidad", "doc_embarque", "WHERE Unidad=" & dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value) = 0 Then
                        IClsManttoTablas.operacion("DELETE FROM cat_unidades WHERE Unidad=" & dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value)
                        ' Clears the form for a new entry, with no-circula set to "0", before the
                        ' grid is rebound.
                        txtIdTrans.Text = "" : txtTrans.Text = "" : txtPlacas.Text = "" : txtNocircula.Text = "0"
                        txtIdTrans.Enabled = True
                        Call llenar()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "No se puede borrar esta unidad, ya que tiene asignadas hojas de embarque")
                        Me.picMsg.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' KeyPress filter for grid cell editors: letters are uppercased and kept, and every other key
    ''' (digits, spaces, punctuation) is swallowed.
    ''' </summary>
    Private Sub Valid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim caracter As Char = e.KeyChar
            If Char.IsLetter(caracter) Then
                e.KeyChar = UCase(e.KeyChar)
                e.Handled = False
            Else
                ' The integer 1 converts to True, so the key is discarded.
                e.Handled = 1
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub dgvTransportes_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvTransportes.EditingControlShowing
        ' The editing control can be reused between edits. Removing the handler before adding it
        ' keeps Valid attached only once, instead of stacking one extra call per edit.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
        Dispose()
    End Sub
    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
    Private Sub dgvTransportes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTransportes.SelectionChanged
        ' Binding the list raises this before a row is current.
        If dgvTransportes.RowCount > 0 AndAlso dgvTransportes.CurrentRow IsNot Nothing Then
            ' Copies the selected row into the edit boxes and locks the id, so a save will update
            ' this unit.
            txtIdTrans.Text = dgvTransportes.Item("unidad", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
            CmbEstadoTrans.Text = dgvTransportes.Item("estado", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
            txtTrans.Text = dgvTransportes.Item("nombre", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
            txtPlacas.Text = dgvTransportes.Item("placas", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
            txtNocircula.Text = dgvTransportes.Item("nocircula", dgvTransportes.CurrentRow.Index).Value.ToString.Trim
            txtIdTrans.Enabled = False
            operacion = "modificacion"
        Else
            operacion = "alta"
        End If
    End Sub
    Private Sub tstNuevo_Click(sender As System.Object, e As System.EventArgs) Handles tstNuevo.Click
        ' Switches the form to insert mode. The "0" in no-circula must be changed to 1 through 7
        ' before the save will pass the range check.
        operacion = "alta"
        txtIdTrans.Text = "" : txtTrans.Text = "" : txtPlacas.Text = "" : txtNocircula.Text = "0"
        txtIdTrans.Enabled = True
    End Sub

    Private Sub txtIdTrans_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIdTrans.TextChanged

    End Sub

    Private Sub picMsg_LostFocus(sender As Object, e As EventArgs) Handles picMsg.LostFocus
        ' Clears the message once the focus moved there by a previous message leaves picMsg.
        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "")
    End Sub
End Class
End Namespace
