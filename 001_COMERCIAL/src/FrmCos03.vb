' Maintains a catalog of indirect cost amounts in tblcostosgraltk. Each cost has a code, name,
' amount, unit of measure and a type of "M" (machine radio), "P" (personnel radio) or "MO".
' llenarGrid reloads the grid of active costs after each write, and the grid's selection fills the
' edit fields. The selection also switches the shared operacion field between "Nuevo" and
' "Modificacion", which decides whether the save button inserts or updates. Costs are deactivated
' by setting estado to 1 and can be restored from a separate panel, while deletion is refused when
' detail rows reference the cost.
Imports Core.Librerias.Defaults
Imports Core.Librerias.Data
Namespace COMERCIAL
Public Class FrmCos03
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' "Nuevo" makes tstAnalizar insert, and any other value (grid selection sets "Modificacion")
    ''' makes it update the row found by codigoOriginal.
    ''' </summary>
    Public operacion As String = "Nuevo"
    ''' <summary>
    ''' Holds the code of the row as it was when selected in the grid, so the update can find that
    ''' row even after the code is edited in the text box.
    ''' </summary>
    Private codigoOriginal As String = ""

    ''' <summary>
    ''' Resets the fields for a new machine-type entry and clears the status message.
    ''' </summary>
    Private Sub tstFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstFormula.Click
        operacion = "Nuevo"
        txtCodigoP.Text = ""
        txtNombreP.Text = ""
        txtMonto.Text = ""
        txtCodigoP.Enabled = True
        txtNombreP.Enabled = True
        rdbMaq.Checked = True
        grbMO.Visible = False
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 2)
    End Sub

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try
            Dim tipo As String
            ' The type comes from the radio buttons, and when neither is checked (as after
            ' ToolStripButton3 or selecting an "MO" row) the cost is saved as "MO".
            If rdbMaq.Checked Then
                tipo = "M"
            ElseIf rdbPer.Checked Then
                tipo = "P"
            Else
                tipo = "MO"
            End If
            ' The unit combo supplies idunidad for both insert and update, so saving is blocked
            ' while the unit catalog is empty.
            If cmbunidad.Items.Count = 0 Then

                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Debe de existir el catálogo de unidad de medida", CByte(3))
                picMensajes.Focus()

            ElseIf txtCodigoP.Text <> "" And txtNombreP.Text <> "" And txtMonto.Text <> "" Then
                If operacion = "Nuevo" Then
                    ' A returned "NULL" string is treated as "no row found", so the insert runs
                    ' only when no cost already uses this code.
                    If IClsDevuelveDts.DevuelveValor("Codcosto", "tblcostosgraltk", "WHERE Codcosto='" & txtCodigoP.Text.Replace("'", "''") & "'", "S").Trim = "NULL" Then

                        ' New rows get Estado 0 so they appear in the active grid, and CDbl throws
                        ' on non-numeric amount text, which the Catch reports.
                        IClsManttoTablas.operacion("INSERT INTO tblcostosgraltk(Codcosto,Nomcosto,Montocosto,Tipo,Estado,idunidad)" & _
                                                    "VALUES('" & txtCodigoP.Text.Replace("'", "''") & "','" & txtNombreP.Text.Trim.Replace("'", "''") & "'," & CDbl(txtMonto.Text) & ",'" & tipo & "',0," & cmbunidad.SelectedValue & ")")
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El registro se guardo de forma correcta", CByte(1))
                        picMensajes.Focus()
                        txtCodigoP.Text = ""
                        txtNombreP.Text = ""
                        txtMonto.Text = ""
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de costo ya existe", CByte(5))
                        picMensajes.Focus()
                    End If
                Else
                    ' The WHERE uses codigoOriginal, so a code changed in the text box overwrites
                    ' the old one on the same row.
                    IClsManttoTablas.operacion("UPDATE tblcostosgraltk SET codcosto='" & txtCodigoP.Text.Replace("'", "''") & "',Nomcosto='" & txtNombreP.Text.Replace("'", "''") & _
                                                "',montocosto=" & CDbl(txtMonto.Text) & ",idunidad=" & cmbunidad.SelectedValue & ",Tipo='" & tipo & "' WHERE Codcosto='" & codigoOriginal.Replace("'", "''") & "'")

                End If
                ' Reloading the grid raises SelectionChanged, which refills the fields from the
                ' current row and puts operacion back to "Modificacion" when a row exists.
                llenarGrid()
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos por introducir", CByte(1))
                picMensajes.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmCos03_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Performs the same field reset as tstFormula, then binds the process and unit combos and
    ''' loads the grid.
    ''' </summary>
    Private Sub FrmCos03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtCodigoP.Text = ""
            txtNombreP.Text = ""
            txtMonto.Text = ""
            txtCodigoP.Enabled = True
            txtNombreP.Enabled = True
            rdbMaq.Checked = True
            grbMO.Visible = False
            IClsConfiguraControl.InicializaForm(Me, "Montos a Indirectos")
            cmbProcesos.DataSource = IClsDevuelveDts.DevuelveDTS("Clave,Nombre", "procesos", "", 3).Tables(0)
            ' Seeds four units when the table has none, so the unit combo and the grid's join have
            ' rows to use.
            If IClsDevuelveDts.DevuelveValor("COUNT (idunidad)", "tblcostunidMtks", "", "S") = "0" Then
                IClsManttoTablas.operacion("INSERT INTO tblcostunidmtks(codi,nombre,cantidadhr)VALUES('U001','Diario',8)")
                IClsManttoTablas.operacion("INSERT INTO tblcostunidmtks(codi,nombre,cantidadhr)VALUES('U002','Semanal',48)")
                IClsManttoTablas.operacion("INSERT INTO tblcostunidmtks(codi,nombre,cantidadhr)VALUES('U003','Quincenal',96)")
                IClsManttoTablas.operacion("INSERT INTO tblcostunidmtks(codi,nombre,cantidadhr)VALUES('U004','Mensual',192)")
            End If
            ' The unit combo is bound after the seeding so it includes any rows just inserted.
            cmbunidad.DataSource = IClsDevuelveDts.DevuelveDTS("idunidad,nombre", "tblcostunidMtks", "", 0).Tables(0)
            llenarGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCodigoP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.GotFocus, txtNombreP.GotFocus, txtMonto.GotFocus
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the edit fields from the selected row, with columns in llenarGrid's order: code, name,
    ''' unit name, amount, type.
    ''' </summary>
    Private Sub DgvCostos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvCostos.SelectionChanged
        Dim tipo As String
        Try
            If DgvCostos.CurrentRow IsNot Nothing Then
                txtCodigoP.Text = DgvCostos.Item(0, DgvCostos.CurrentRow.Index).Value.ToString.Trim
                codigoOriginal = txtCodigoP.Text
                txtNombreP.Text = DgvCostos.Item(1, DgvCostos.CurrentRow.Index).Value.ToString.Trim
                Dim id As String = DgvCostos.Item(3, DgvCostos.CurrentRow.Index).Value.ToString.Trim
                ' The grid holds only the unit name, so the unit id is looked up by that name, as
                ' the number the list's idunidad holds.
                cmbunidad.SelectedValue = CInt(IClsDevuelveDts.DevuelveValor("idunidad", "tblcostunidMtks", "WHERE nombre='" & DgvCostos.Item(2, DgvCostos.CurrentRow.Index).Value.ToString.Trim.Replace("'", "''") & "'", "S").Trim)
                ' The amount is taken from column 3 and shown with two decimal places.
                txtMonto.Text = FormatNumber(DgvCostos.Item(3, DgvCostos.CurrentRow.Index).Value, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString.Trim
                tipo = DgvCostos.Item(4, DgvCostos.CurrentRow.Index).Value.ToString.Trim
                If tipo = "P" Then
                    rdbPer.Checked = True
                    grbMO.Visible = True
                    txtCodigoP.Enabled = True
                    txtNombreP.Enabled = True
                ElseIf tipo = "M" Then
                    rdbMaq.Checked = True
                    grbMO.Visible = False
                    txtCodigoP.Enabled = True
                    txtNombreP.Enabled = True
                Else
                    rdbMaq.Checked = False
                    rdbPer.Checked = False
                    grbMO.Visible = True
                    txtCodigoP.Enabled = False
                    txtNombreP.Enabled = False
                End If
                operacion = "Modificacion"
            Else
                operacion = "Nuevo"
                txtCodigoP.Text = ""
                txtNombreP.Text = ""

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected cost.
    ''' </summary>
    Private Sub tstGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        Try
            If DgvCostos.RowCount = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay elemento que eliminar", CByte(3))
                picMensajes.Focus()
            Else
                If txtCodigoP.Text <> "" Then
                    If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                        'verificar
                        If IClsDevuelveDts.DevuelveValor("tbldetalleCostostk.idcosto", "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto=tbldetalleCostostk.idcosto", "WHERE Codcosto='" & txtCodigoP.Text.Replace("'", "''") & "'", "S").Trim = "NULL" Then
                            IClsManttoTablas.operacion("DELETE FROM tblcostosgraltk where Codcosto='" & txtCodigoP.Text.Replace("'", "''") & "'")
                            llenarGrid()
                            ' Clears the fields when the grid ends up empty, including the amount,
                            ' which the empty-grid branch of SelectionChanged leaves untouched.
                            If DgvCostos.RowCount = 0 Then
                                txtCodigoP.Text = ""
                                txtNombreP.Text = ""
                                txtMonto.Text = ""
                            End If
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El registro seleccionado no se puede eliminar, porque cuenta con prorrateo", CByte(2))
                            picMensajes.Focus()
                        End If

                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha seleccionado ningún registro para ser eliminado", CByte(1))
                    picMensajes.Focus()

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtMonto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMonto.KeyPress
        ICLSLlenaControl.numeros(e, txtMonto, 0, 2)
    End Sub

    ''' <summary>
    ''' Deactivates rather than deletes: estado 1 drops the row from the active grid, since
    ''' llenarGrid filters on Estado=0, and shows tsbActiva so it can be restored.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If DgvCostos.RowCount = 0 Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay elemntos para dar de baja", CByte(3))
            picMensajes.Focus()

        Else
            If txtCodigoP.Text <> "" Then
                If MsgBox("Deseas dar de baja el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                    IClsManttoTablas.operacion("UPDATE tblcostosgraltk SET estado=1 WHERE Codcosto='" & txtCodigoP.Text.Replace("'", "''") & "'")
                    llenarGrid()
                    If tsbActiva.Visible = False Then
                        tsbActiva.Visible = True
                    End If
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El registro seleccionado no se puede dar de baja", CByte(1))
                picMensajes.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because of the inner join with tblcostunidMtks, a cost is listed only when its idunidad
    ''' matches a unit row, and only active costs (Estado=0) are included.
    ''' </summary>
    Private Sub llenarGrid()
        DgvCostos.DataSource = IClsDevuelveDts.DevuelveDTS("codcosto,nomcosto,nombre,montocosto,tipo", "tblcostosgraltk INNER JOIN tblcostunidMtks ON tblcostosgraltk.idunidad = tblcostunidMtks.idunidad", "WHERE Estado=0", CByte(0)).Tables(0)
        ICLSLlenaControl.TrimDataGridView(DgvCostos)
    End Sub

    ''' <summary>
    ''' Prepares a new "MO" entry: clearing both radios makes tstAnalizar save type "MO", and the
    ''' process group is shown so code and name can be generated from a process.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        grbMO.Visible = True
        operacion = "Nuevo"
        txtCodigoP.Enabled = True
        txtNombreP.Enabled = True
        txtCodigoP.Text = ""
        txtNombreP.Text = ""
        txtMonto.Text = ""
        rdbMaq.Checked = False
        rdbPer.Checked = False

    End Sub
    Private Sub cmbProcesos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProcesos.SelectedValueChanged
        Dim codigo As Integer
        ' The sequence number is the count of existing "MO" costs plus one and is padded to two
        ' digits below 10. With 4 such rows and process clave P1 the code becomes "MO-P1-05", and
        ' with 12 rows "MO-P1-13". The name becomes "MO-" plus the process's display text.
        codigo = IClsDevuelveDts.DevuelveValor("count(idcosto)", "tblcostosgraltk", "WHERE tipo='MO'", "S") + 1
        If cmbProcesos.SelectedValue <> Nothing Then
            If codigo < 10 Then
                txtCodigoP.Text = "MO-" & cmbProcesos.SelectedValue.ToString.Trim() & "-0" & codigo
            Else
                txtCodigoP.Text = "MO-" & cmbProcesos.SelectedValue.ToString.Trim() & "-" & codigo
            End If

            txtNombreP.Text = "MO-" & cmbProcesos.Text
        End If
        txtCodigoP.Text = txtCodigoP.Text
    End Sub

    ''' <summary>
    ''' Calls Mensaje with empty text once the message picture loses focus.
    ''' </summary>
    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        'PICTURE FOCUS
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", CByte(4))

    End Sub


    'MOSTRAR GRID ELEMENTOS INACTIVOS

    Private Sub tsbActiva_Click(sender As System.Object, e As System.EventArgs) Handles tsbActiva.Click
        Dim dtsActiva As DataTable
        Dim intCont As Integer
        Dim intCantReg As Integer

        ' Loads inactive costs into dgvActiva, where column 2 is a selection box starting
        ' unchecked and column 3 keeps idcosto for tsbAceptar to reactivate by.
        dtsActiva = IClsDevuelveDts.DevuelveDTS("Codcosto,nomcosto,idcosto", "tblcostosgraltk", "WHERE estado=1", 1).Tables(0)
        dgvActiva.Rows.Clear()
        intCantReg = dtsActiva.Rows.Count - 1
        intCont = 0
        Do While intCont <= intCantReg
            dgvActiva.Rows.Add()

            dgvActiva.Item(0, intCont).Value = dtsActiva(intCont)(0).ToString.Trim
            dgvActiva.Item(1, intCont).Value = dtsActiva(intCont)(1).ToString.Trim
            dgvActiva.Item(2, intCont).Value = False
            dgvActiva.Item(3, intCont).Value = dtsActiva(intCont)(2).ToString.Trim
            intCont = intCont + 1
        Loop

        ' While the panel is open the main toolbar and search panel are disabled, leaving Aceptar
        ' or Cancelar as the way out.
        PnlActiva.Visible = True
        tsMenu.Enabled = False
        pnlBuscaProd.Enabled = False

    End Sub

    ''' <summary>
    ''' Reactivates each checked row by its idcosto, closes the panel, re-enables the toolbar and
    ''' reloads the active grid.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(sender As System.Object, e As System.EventArgs) Handles tsbAceptar.Click
        Dim codconexpress As String
        Dim intCont As Integer
        Dim intCantReg As Integer
        intCantReg = dgvActiva.RowCount - 1
        intCont = 0
        Do While intCont <= intCantReg

            codconexpress = dgvActiva.Item(1, intCont).Value
            If dgvActiva.Item(2, intCont).Value = True Then
                IClsManttoTablas.operacion("UPDATE tblcostosgraltk SET estado=0 WHERE idcosto=" & dgvActiva.Item(3, intCont).Value)
            End If
            intCont = intCont + 1
        Loop
        PnlActiva.Visible = False
        tsMenu.Enabled = True
        pnlBuscaProd.Enabled = True
        ' tsbActiva stays visible only while at least one inactive cost remains.
        If IClsDevuelveDts.DevuelveValor("idcosto", "tblcostosgraltk", "WHERE estado=1", "S").Trim = "NULL" Then
            tsbActiva.Visible = False
        Else
            tsbActiva.Visible = True
        End If
        llenarGrid()
    End Sub

    ''' <summary>
    ''' Closes the panel without writing anything.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(sender As System.Object, e As System.EventArgs) Handles tsbCancelar.Click
        PnlActiva.Visible = False
        tsMenu.Enabled = True
        pnlBuscaProd.Enabled = True
    End Sub

    ''' <summary>
    ''' A DataGridView checkbox change stays pending until the cell is committed, so committing on
    ''' each click makes column 2 hold the new value when tsbAceptar reads it.
    ''' </summary>
    Private Sub dgvActiva_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgvActiva.CurrentCellDirtyStateChanged
        If dgvActiva.IsCurrentCellDirty Then
            dgvActiva.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

End Class
End Namespace
