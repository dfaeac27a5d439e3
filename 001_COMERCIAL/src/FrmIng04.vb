' Lets the user assign machines (work centers) to a group and process, saving each assignment as a
' row of the grupos table, and lists the current assignments in DgvGrupo. Load fills the process
' and group combos and the machine grid from the database, then llenar loads the assignment grid.
' Saving walks the checked machine rows and inserts a grupos row for each machine that has none
' yet, reports any skipped ones, then reloads the assignment grid. Deleting works on the current
' DgvGrupo row. ToolStripButton7's caption decides whether that button cancels a new entry or
' deletes.
Namespace COMERCIAL
Public Class FrmIng04

    'General
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Set to 0 on load and when DgvGrupo is clicked, 1 by the New button, and 2 by Cancel.
    ''' </summary>
    Dim nuevo As Byte
    Private WithEvents bs As New BindingSource()
    Dim dtsGrid As New DataSet
    Dim dtgrid As New DataTable

    'Salir del Formulario
    Private Sub FrmIng04_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    'CARGA DEL FORMULARIO
    Private Sub FrmGrupos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ICLSConfiguraControl.InicializaForm(Me, "Catálogo de Grupos")
        Me.BackColor = System.Drawing.SystemColors.Control

        Try
            ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
            ' Clears the controls before the data sources are bound, so the form starts empty.
            ICLSLlenaControl.limpiarControl(Me) 'LIMPIAR LOS CONTROLES
            nuevo = 0
            ' The combos are bound to two-column tables; the save handler reads their
            ' SelectedValue as the group and process keys.
            CmbProceso.DataSource = ICLSdevuelveDts.DevuelveDTS("clave,nombre", "Procesos").Tables(0)
            CmbGrupo.DataSource = ICLSdevuelveDts.DevuelveDTS("idturno,Nombregrup", "tblturnos").Tables(0)
            ' Gives the machine grid its clave and nombre columns. The save handler also reads a
            ' "seleccionar" check column from this grid.
            dgvMaquinas.DataSource = ICLSdevuelveDts.DevuelveDTS("clave,nombre", "maquinas").Tables(0)
            llenar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'NUEVA OPERACION
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Enters new-entry mode: Save is enabled, and button 7 becomes Cancel until a DgvGrupo
        ' click switches it back to Eliminar.
        ICLSLlenaControl.limpiarControl(Me, False)
        nuevo = 1
        ToolStripButton4.Enabled = False
        ToolStripButton6.Enabled = True
        ToolStripButton7.Enabled = True
        ToolStripButton7.Text = "Cancelar"
    End Sub

    'GUARDAR
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim asignados As Integer = 0
        Dim idgrupo, idproceso As String

        Try
            ' Commits any pending cell edit, so the loop below reads each checkbox's final value.
            dgvMaquinas.EndEdit()
            idgrupo = Trim(CmbGrupo.SelectedValue)
            idproceso = Trim(CmbProceso.SelectedValue)

            ' Se inicializa la variable.
            Dim sMesagge As String = ""
            
            '-----------Recorremos el datagrid-----------
            For i = 0 To dgvMaquinas.RowCount - 1 Step 1
                'Condición del Checkbox.
                Dim chequeado As Boolean = dgvMaquinas.Rows(i).Cells("seleccionar").Value

                ' Only checked rows are inserted; unchecked rows are passed over.
                If dgvMaquinas.Rows(i).Cells("seleccionar").Value = True Then
                    Dim existente As Boolean
                    ' The lookup filters only on the machine key, across all groups and processes,
                    ' so a machine already in any group is skipped. Doubling apostrophes keeps a
                    ' key such as M'01 from ending the SQL literal early.
                    existente = ICLSdevuelveDts.DevuelveBand("maquina", "grupos", "WHERE maquina ='" & Replace(dgvMaquinas.Rows(i).Cells("clave").Value & "", "'", "''") & "'")

                    If existente = False Then
                        ' With group 3, process P1 and machine M'01 this runs INSERT INTO grupos
                        ' (Idturno,Proceso,Maquina) VALUES (3,'P1','M''01'). The group key goes in
                        ' without quotes, unlike the other two values.
                        IClsManttoTablas.operacion("INSERT INTO grupos (Idturno,Proceso,Maquina) VALUES (" & idgrupo & ",'" & Replace(idproceso, "'", "''") & "','" & Replace(dgvMaquinas.Rows(i).Cells("clave").Value & "", "'", "''") & "')")
                        asignados += 1
                    Else ' Si ya existe el centro de trabajo
                        ' Collects each skipped machine's key and name, one per line, for the
                        ' notice shown after the count.
                        sMesagge = sMesagge & dgvMaquinas.Rows(i).Cells("clave").Value & " " & dgvMaquinas.Rows(i).Cells("maquinas").Value & Chr(13)
                    End If

                End If

            Next

            ' Mensaje que indica los centros de trabajo que se insertaron.
            MsgBox(asignados & " registro(s) asignados")
            ' Reloads the assignment grid so the new rows appear.
            llenar()
            LblInfo.Focus()

            If sMesagge <> "" Then
                MsgBox("Los siguientes centros de trabajo no se pudieron agregar a los grupos debido a que ya están asignados: " + Chr(13) + sMesagge, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            End If

            ' Se deschequean todos los checkbox seleccionados.
            For i = 0 To dgvMaquinas.RowCount - 1 Step 1
                ' Clears every check once saving is done, so a second Save does not resubmit the
                ' same machines.
                dgvMaquinas.Rows(i).Cells("seleccionar").Value = False
            Next
         
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'EDICION DEL DATAGRID(TABLA)
    Private Sub DgvGrupo_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvGrupo.CellBeginEdit
        ' Starting an edit in the assignment grid clears the input controls and shows the editing
        ' notice.
        ICLSLlenaControl.limpiarControl(Me, False)
        imgInfo.Visible = True
        LblInfo.Text = "Editando Registros"
    End Sub

    'CLICK EN LA TABLA
    Private Sub DgvGrupo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvGrupo.Click
        ' Clicking an existing assignment turns button 7 into Eliminar, so its next click deletes.
        ToolStripButton7.Text = "Eliminar"
        nuevo = 0
        ICLSLlenaControl.limpiarControl(Me, True)
    End Sub

    'MANDA LLAMAR LA ELIMINACION CON LA TECLA SUPRIMIR
    Private Sub DgvGrupo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvGrupo.KeyDown
        ' The Delete key runs the same delete path as the Eliminar button.
        If e.KeyCode = Keys.Delete Then
            elimina()
        End If
    End Sub

    'BOTON DE ELIMINAR O CANCELAR EDICION DE ALGUN CAMPO CUANDO YA EXISTE EL REGISTRO
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The button's caption is the mode switch: the New button sets Cancelar and a DgvGrupo
        ' click sets Eliminar.
        If ToolStripButton7.Text = "Cancelar" Then
            LblInfo.Text = ""
            imgInfo.Visible = False
            ICLSLlenaControl.limpiarControl(Me)
            nuevo = 2
        Else
            elimina()
            DgvGrupo.Focus()
        End If
    End Sub
    'ELIMINAR
    Private Sub elimina()
        ' With no current row there is nothing to delete, and no confirmation is shown.
        If DgvGrupo.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Desea eliminar la celda seleccionada", MsgBoxStyle.YesNo, "LORLEREL i® Producción") = vbYes Then
            ' Column 3 is ClaveMaq in llenar's field order (Clave, Grupo, Proceso, ClaveMaq,
            ' Maquina). A machine listed in Moldes_maquina is blocked from deletion.
            If ICLSdevuelveDts.DevuelveBand("Cve_maq", "Moldes_maquina", " WHERE Cve_maq = '" & Replace(Trim(DgvGrupo.Item(3, DgvGrupo.CurrentRow.Index).Value), "'", "''") & "'") = 1 Then
                MsgBox("Para eliminar el centro de trabajo del grupo de trabajo., Primero se debe de eliminar la relación operacion centros de trabajo")
            Else
                IClsManttoTablas.Gmaquinas = Trim(DgvGrupo.Item(3, DgvGrupo.CurrentRow.Index).Value & "")
                ' The filter uses only the machine key, so every grupos row for that machine is
                ' deleted, not just the selected one.
                IClsManttoTablas.operacion("DELETE FROM grupos WHERE maquina = '" & Replace(IClsManttoTablas.Gmaquinas, "'", "''") & "'")
                ' Removes the row from the grid directly instead of reloading it.
                DgvGrupo.Rows.RemoveAt(DgvGrupo.CurrentCell.RowIndex)
            End If
        End If
        ' Resets the info label and icon whatever the outcome, including a No at the prompt.
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'GOT FOCUS DEL TEXTBOX DE GRUPOS
    Private Sub TxtGrupo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'GOT FOCUS DEL TEXTBOX DE TURNO
    Private Sub TxtTurno_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'LLENAR LA TABLA
    Private Sub llenar()
        Try
            ' The aliases become the grid's column headers. Their order fixes the column index
            ' that elimina reads.
            Dim selcampos As String = "G.clave as Clave,T.nombregrup as Grupo,P.Nombre as Proceso,G.maquina as ClaveMaq,M.nombre as Maquina"
            ' Inner joins hide any grupos row whose turno, process or machine has no match in its
            ' lookup table.
            Dim seltabla As String = "grupos as G INNER JOIN tblturnos as T ON G.idturno=T.idturno INNER JOIN Procesos as P ON g.proceso=P.clave INNER JOIN Maquinas as m ON G.maquina=M.clave order by G.clave"
            Dim selgrupos As DataTable = ICLSdevuelveDts.DevuelveDTS(selcampos, seltabla).Tables(0)
            DgvGrupo.DataSource = selgrupos
            ' Trims the cell text after binding.
            ICLSLlenaControl.TrimDataGridView(DgvGrupo)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    'GOT FOCUS EN EL TEXTBOX DE IDMAQ
    Private Sub TxtMaq_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'SALIR
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
    End Sub

    'CLICK EN EL DATA GRID MAQUINAS
    Private Sub dgvMaquinas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMaquinas.Click
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'CLICK EN EL COMBO PROCESO
    Private Sub CmbProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbProceso.Click
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    'CLICK EN EL COMBO GRUPO
    Private Sub CmbGrupo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbGrupo.Click
        ICLSLlenaControl.Mensaje(LblInfo, imgInfo)
    End Sub

    Private Sub dgvMaquinas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMaquinas.CurrentCellDirtyStateChanged
        ' A checkbox change stays pending until the cell loses focus, so committing it at once
        ' makes each click update the cell value straight away.
        If dgvMaquinas.IsCurrentCellDirty Then
            dgvMaquinas.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
End Class
End Namespace
