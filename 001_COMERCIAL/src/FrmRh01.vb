' Maintains a table of non-working days, either for every production cycle of every shift group or
' for a single cycle of one machine. On load and after each save or delete, a BackgroundWorker
' reruns CargarDiasNoLab off the UI thread, and RunWorkerCompleted binds the result to
' dgvDiasNoLab, refills the concept combo and unlocks the form. The concept combo picks the mode:
' with concept 1, rows are generated in dgvTurnosNoLab and saved in bulk; otherwise a machine is
' looked up and one of its cycles is chosen from cmbTurnos. Each query and insert formats dates
' one of two ways depending on OdbConnection.sTipoSistema: a brace-caret literal or a quoted
' yyyyMMdd string.
Namespace COMERCIAL
Public Class FrmRh01
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Which grid tstEliminar acts on: 1 is the unsaved dgvTurnosNoLab, 2 is the saved
    ''' dgvDiasNoLab. It is set by the grids' GotFocus handlers and by the concept change.
    ''' </summary>
    Dim focoGrid As Short = 0
    ''' <summary>
    ''' Shift group id of the current machine, set by CargarTurnos (0 when none) and stored with a
    ''' machine-mode insert.
    ''' </summary>
    Dim idTurnoMaq As Short = 0
    ''' <summary>
    ''' Set to 1 while an F3 search is in progress, so the LostFocus that follows the sent TAB does
    ''' not repeat the lookup.
    ''' </summary>
    Dim BbanderaF3 As Byte = 0
    ''' <summary>
    ''' Stays 0 until RunWorkerCompleted finishes, so filling and selecting cmbConcepto during a
    ''' reload does not run the concept-change logic early.
    ''' </summary>
    Dim datCargados As Byte = 0
    Dim rutactual As String
    Dim rutatemp As String
    ''' <summary>
    ''' Filled on the worker thread and bound to dgvDiasNoLab only in RunWorkerCompleted, back on
    ''' the UI thread.
    ''' </summary>
    Private WithEvents dtDiasNoLab As DataTable

    Private Sub FRMRH01_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Dispose is called when the window handle goes away.
        Me.BackgroundWorker1.Dispose()
    End Sub
    Private Sub FrmDiasNoLaboral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Keeps the parent folder without its trailing backslash, e.g. "C:\Empresas\Emp1" has
            ' its last backslash at index 11, so Mid(…,1,11) gives "C:\Empresas". A path with no
            ' backslash gives a length of -1, and Mid throws.
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = "VelrilorAdmin"
        End If
        ' The connection has to exist before the worker runs its queries.
        Call CreaConnection(rutactual, OdbConnection.sTipoSistema)
        Me.datCargados = 0
        ICLSConfiguraControl.InicializaForm(Me, "Dias No Laborales")
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 4)
        ' The form stays locked until RunWorkerCompleted unlocks it.
        Call ICLSLlenaControl.BloqueaControl(Me, True)
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub CargarDiasNoLab()
        Try
            datCargados = 0
            Dim ds As New DataSet
            ' The INNER JOIN on tblturnos drops any record whose idtblturno has no shift. The LEFT
            ' JOINs keep records whose machine or concept is missing.
            ds = ICLSDevuelveDts.DevuelveDTS("DN.fecha, DN.turno, DN.maquina, M.nombre, CTK.descrip as concepto, DN.idtblconce, DN.idtblturno", "dias_no_laborales DN LEFT JOIN Maquinas M ON DN.maquina = M.clave LEFT JOIN tblconceptostk CTK ON CTK.ident = DN.idtblconce AND CTK.ctipodoc = 80 INNER JOIN tblturnos turnos ON DN.idtblturno=turnos.idturno", "ORDER BY DN.fecha", 0)
            dtDiasNoLab = ds.Tables(0)
            Dim dsTurnos As New DataSet
            dsTurnos = ICLSDevuelveDts.DevuelveDTS("idturno, nombregrup", "tblturnos", "", 0)
            ' Rows with concept 1 are stored with the machine "N/A", so the machine join gives no
            ' name. The shift group name is written into the nombre column instead.
            For Each fila As DataRow In dtDiasNoLab.Rows
                If fila.Item("idtblconce") = "1" Then
                    Dim tablaAux() As DataRow
                    ' If the shift id is not found, tablaAux is empty and tablaAux(0) throws. The
                    ' catch reports the error, and the rows already processed keep their changes.
                    tablaAux = dsTurnos.Tables(0).Select("idturno = " & fila.Item("idtblturno"))
                    fila.Item("nombre") = Trim(tablaAux(0).Item("nombregrup"))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ConsultaMaquina()
        ' A code that is showing an error message is cleared before searching.
        If lblMensajes.Text <> "" Then
            txtCodigoM.Text = ""
        End If

        Try
            ' These shared fields configure the generic search used by BuscaF3. The result is read
            ' back from FrmGen002_Busquedas after it returns.
            OdbConnection.GCampo1 = "clave"
            OdbConnection.GCampo2 = "nombre"
            OdbConnection.GCampo3 = "estado"
            OdbConnection.Gtabla = "maquinas"
            OdbConnection.GCondicion = "WHERE estado=0 and"
            Call ICLSConfiguraControl.BuscaF3(txtCodigoM, 0, 0, Nothing)
            ' Setting the code fires TextChanged, which clears the name and the cycles. That is
            ' why the name is assigned after the code and not before.
            txtCodigoM.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNombreM.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            Me.LimpiarComboBox(Me.cmbTurnos)
            ' Cycles are loaded only when the search returned a machine.
            If Trim(txtNombreM.Text) <> "" Then
                Call CargarTurnos()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmdF3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdF3.Click
        ConsultaMaquina()
    End Sub
    Private Sub txtCodigoM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoM.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.BbanderaF3 = 1
            Call ConsultaMaquina()
            ' TAB moves the focus away, but because BbanderaF3 is 1 the LostFocus handler skips
            ' its own lookup.
            SendKeys.Send("{TAB}")
        Else
            ' Any other key re-enables validation on LostFocus.
            Me.BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCodigoM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoM.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter acts like TAB, so leaving the field triggers the LostFocus validation.
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub CargarTurnos()
        Try
            Dim cTurno As String = ""
            ' Reads the machine's shift group from grupos. The helper may return the text "NULL"
            ' as well as an empty string, and both count as no group.
            cTurno = Trim(ICLSDevuelveDts.DevuelveValor("idturno", "grupos", "WHERE maquina = '" & Replace(Trim(txtCodigoM.Text), "'", "''") & "'", "S"))
            If cTurno = "NULL" Or cTurno = "" Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este Centro de Tabajo no tiene Ciclos de Producción asignados", 3)
                Me.idTurnoMaq = 0
            Else
                ' CShort throws on non-numeric text, which is caught below.
                Me.idTurnoMaq = CShort(cTurno)
                Dim DsTurno As New DataSet
                DsTurno = ICLSDevuelveDts.DevuelveDTS("nombregrup, turnodiari", "tblturnos", " WHERE idturno = " & idTurnoMaq, 0)
                If DsTurno.Tables(0).Rows.Count > 0 Then
                    ' turnodiari is the number of cycles per day. For example, 3 adds "CICLO 1",
                    ' "CICLO 2" and "CICLO 3", and the saved turn number is SelectedIndex + 1, so
                    ' CICLO 3 is saved as 3. The combo is not cleared here, so callers clear it
                    ' first.
                    Dim TurnosMaxMinMaq As Short = DsTurno.Tables(0).Rows(0).Item("turnodiari")
                    For i As Short = 1 To TurnosMaxMinMaq Step 1
                        cmbTurnos.Items.Add("CICLO " & i)
                    Next
                    ' If turnodiari is 0, no items are added and this line throws. The catch
                    ' reports the error.
                    cmbTurnos.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCodigoM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoM.LostFocus
        Try
            ' Skipped after F3, because ConsultaMaquina has already filled the name and cycles.
            If Me.BbanderaF3 = 0 Then
                If txtCodigoM.Text <> "" Then
                    Dim cMaq As String = ""
                    cMaq = Trim(ICLSDevuelveDts.DevuelveValor("nombre", "maquinas", "WHERE clave='" & Replace(txtCodigoM.Text, "'", "''") & "' AND estado=0", "S"))
                    ' Verifica si es nulo
                    If cMaq = "NULL" Or cMaq = "" Then
                        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                        txtNombreM.Text = ""
                    Else
                        txtNombreM.Text = Trim(cMaq)
                        Call CargarTurnos()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCodigoM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoM.TextChanged
        ' Any edit to the code makes the name and the cycle list stale, so both are cleared along
        ' with the message.
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 6)
        txtNombreM.Text = ""
        Me.LimpiarComboBox(Me.cmbTurnos)

    End Sub
    Private Sub cmbConcepto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConcepto.SelectedIndexChanged
        ' Concept 1 covers every shift group, so the machine panel is disabled and emptied. Other
        ' concepts need a machine, so the generated grid is emptied and disabled.
        If datCargados = 1 Then
            Dim concept As Short
            concept = cmbConcepto.SelectedValue
            If concept = 1 Then
                focoGrid = 1
                pnlMaquinas.Enabled = False
                txtCodigoM.Text = ""
                txtNombreM.Text = ""
                Call LimpiarComboBox(cmbTurnos)
                dgvTurnosNoLab.Enabled = True
                Call CargarTurnosNoLab()
            Else
                focoGrid = 2
                pnlMaquinas.Enabled = True
                dgvTurnosNoLab.Rows.Clear()
                dgvTurnosNoLab.Enabled = False
            End If
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        End If
    End Sub

    Private Sub CargarTurnosNoLab()
        Try
            ' Builds one row per cycle per shift group, counting rows with i across groups. For
            ' example, groups A with 2 cycles and B with 3 give five rows: A1, A2, B1, B2, B3.
            dgvTurnosNoLab.Rows.Clear()

            Dim dsturnosNoLab As New DataSet
            dsturnosNoLab = ICLSDevuelveDts.DevuelveDTS("idturno, nombregrup, turnodiari", "tblturnos", "", 0)

            Dim i As Integer = 0
            Dim NTurnos As Short

            For Each fila As DataRow In dsturnosNoLab.Tables(0).Rows
                NTurnos = Trim(fila.Item("turnodiari"))
                For j As Short = 1 To NTurnos Step 1
                    dgvTurnosNoLab.Rows.Add()
                    ' Each row takes the picker's current date, and dtpDiaNoLaboral_ValueChanged
                    ' keeps it in step later.
                    dgvTurnosNoLab.Item("fecha", i).Value = dtpDiaNoLaboral.Text
                    dgvTurnosNoLab.Item("turno", i).Value = j
                    dgvTurnosNoLab.Item("nombre", i).Value = Trim(fila.Item("nombregrup"))
                    dgvTurnosNoLab.Item("idturno", i).Value = Trim(fila.Item("idturno"))
                    i = i + 1
                Next
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        Call ICLSLlenaControl.limpiarControl(Me, True)
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        ' Resets the date to the server's date, which is also the picker's MinDate.
        dtpDiaNoLaboral.Text = ICLSLlenaControl.FechaServer.Date()
        txtNombreM.Enabled = False

        ' Selecting index 1 fires cmbConcepto_SelectedIndexChanged, which sets up the matching
        ' mode.
        cmbConcepto.SelectedIndex = 1
    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Call Me.Close()
    End Sub
    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 4)
        ' The lock is held through the save. Every early exit unlocks explicitly, and successful
        ' paths unlock when the worker reload completes.
        Call ICLSLlenaControl.BloqueaControl(Me, True)

        Dim CodigoConcepto As Short
        CodigoConcepto = Me.cmbConcepto.SelectedValue
        Dim fechaTurno As Date
        fechaTurno = dtpDiaNoLaboral.Text
        Dim NombreConce As String = Trim(cmbConcepto.GetItemText(cmbConcepto.SelectedItem))

        Try
            ' Concept 1 saves every remaining row of dgvTurnosNoLab. Rows the user removed with
            ' Eliminar are not saved.
            If CodigoConcepto = 1 Then
                If Me.dgvTurnosNoLab.Rows.Count > 0 Then

                    For i As Short = 0 To Me.dgvTurnosNoLab.Rows.Count - 1 Step 1

                        fechaTurno = dgvTurnosNoLab.Item("fecha", i).Value
                        Dim valorMaximo As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' A result of 1 means a record with the same date, cycle, concept 1
                            ' and shift group exists, and that row is skipped instead of inserted.
                            valorMaximo = ICLSDevuelveDts.DevuelveBand("turno", "dias_no_laborales", "WHERE fecha = {^" & fechaTurno.ToString("yyyy/MM/dd") & "} AND turno = " & dgvTurnosNoLab.Item("turno", i).Value & " AND idtblconce = 1" & " AND idtblturno = " & dgvTurnosNoLab.Item("idturno", i).Value)
                        Else
                            valorMaximo = ICLSDevuelveDts.DevuelveBand("turno", "dias_no_laborales", "WHERE fecha = '" & fechaTurno.ToString("yyyyMMdd") & "' AND turno = " & dgvTurnosNoLab.Item("turno", i).Value & " AND idtblconce = 1" & " AND idtblturno = " & dgvTurnosNoLab.Item("idturno", i).Value)
                        End If

                        If Not valorMaximo = 1 Then
                            ' The insert takes the date from the picker, not the row's fecha cell.
                            ' The two match because ValueChanged rewrites every row's date.
                            GuardarDatos(NombreConce, dgvTurnosNoLab.Item("turno", i).Value, dtpDiaNoLaboral.Text, "N/A", cmbConcepto.SelectedValue, dgvTurnosNoLab.Item("idturno", i).Value)
                        End If
                    Next
                    Me.dgvTurnosNoLab.Rows.Clear()
                    ' The reload refreshes dgvDiasNoLab and unlocks the form when it completes.
                    Me.BackgroundWorker1.RunWorkerAsync()
                Else
                    Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No existen Ciclos de Poducción capturados, favor de verificarlo.", 3)
                    Call ICLSLlenaControl.BloqueaControl(Me, False)
                    Me.cmbTurnos.Focus()
                End If
            Else
                If txtNombreM.Text = "" Then
                    Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede guardar por falta de registros", 2)
                    Call ICLSLlenaControl.BloqueaControl(Me, False)
                    txtCodigoM.Focus()
                Else
                    If cmbTurnos.SelectedIndex = -1 Then
                        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Este Centro de Tabajo no tiene Ciclos de Producción asignados", 3)
                        Call ICLSLlenaControl.BloqueaControl(Me, False)
                        Me.cmbTurnos.Focus()
                    Else
                        Dim valorMaximo As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Duplicates in machine mode are checked by date, cycle and machine
                            ' key, whatever the concept is.
                            valorMaximo = ICLSDevuelveDts.DevuelveBand("*", "dias_no_laborales", "WHERE fecha = {^" & fechaTurno.ToString("yyyy/MM/dd") & "} AND turno = " & cmbTurnos.SelectedIndex + 1 & " AND maquina = '" & Replace(txtCodigoM.Text, "'", "''") & "'")
                        Else
                            valorMaximo = ICLSDevuelveDts.DevuelveBand("*", "dias_no_laborales", "WHERE fecha = '" & fechaTurno.ToString("yyyyMMdd") & "' AND turno = " & cmbTurnos.SelectedIndex + 1 & " AND maquina = '" & Replace(txtCodigoM.Text, "'", "''") & "'")
                        End If

                        If valorMaximo = 1 Then
                            Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "El registro ya existe", 3)
                            Call ICLSLlenaControl.BloqueaControl(Me, False)
                            Me.cmbConcepto.Focus()
                        Else
                            ' The cycle number is the combo position plus one, and the shift id is
                            ' the one CargarTurnos stored for this machine.
                            GuardarDatos(NombreConce, cmbTurnos.SelectedIndex + 1, dtpDiaNoLaboral.Text, txtCodigoM.Text, cmbConcepto.SelectedValue, idTurnoMaq)
                            Me.BackgroundWorker1.RunWorkerAsync()
                            ' This message is set before the worker finishes, and
                            ' RunWorkerCompleted then clears the message area.
                            Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Proceso terminado... Puede continuar", 1)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Unlocks the form here because no reload will run after a failure.
            Call ICLSLlenaControl.BloqueaControl(Me, False)
        End Try
    End Sub
    Private Sub GuardarDatos(ByVal concepto As String, ByVal turno As Short, ByVal fecha As Date, ByVal clvMaquina As String, ByVal idtblConcepto As Short, ByVal idtblTurno As Short)
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Values are inserted by position: date, cycle, concept text, machine key, concept id,
            ' shift id. Concept-1 rows carry "N/A" as the machine.
            ICLSManttoTablas.operacion("INSERT INTO dias_no_laborales VALUES ({^" & fecha.ToString("yyyy/MM/dd") & "}, " & turno & ", '" & Replace(concepto, "'", "''") & "', '" & Replace(clvMaquina, "'", "''") & "', " & idtblConcepto & ", " & idtblTurno & ")")
        Else
            ICLSManttoTablas.operacion("INSERT INTO dias_no_laborales VALUES ('" & fecha.ToString("yyyyMMdd") & "', " & turno & ", '" & Replace(concepto, "'", "''") & "', '" & Replace(clvMaquina, "'", "''") & "', " & idtblConcepto & ", " & idtblTurno & ")")
        End If
    End Sub
    Private Sub LimpiarComboBox(ByRef combo As ComboBox)
        combo.Items.Clear()
        combo.Items.Add("Aaa")
        combo.Items.Clear()
    End Sub
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 4)
        Try
            ' Removing a row from the generated grid only drops it from the pending list. Nothing
            ' is deleted from the database.
            If focoGrid = 1 Then
                If Me.dgvTurnosNoLab.Rows.Count > 0 Then
                    Me.dgvTurnosNoLab.Rows.RemoveAt(dgvTurnosNoLab.CurrentRow.Index)
                End If
            Else
                If Me.dgvDiasNoLab.Rows.Count > 0 Then
                    If MessageBox.Show("¿Desea eliminar este día no laboral?", "Atención", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        ' Clearing the code fires TextChanged, which also empties the name and the
                        ' cycle list.
                        txtCodigoM.Text = ""
                        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 4)
                        Call ICLSLlenaControl.BloqueaControl(Me, True)
                        ' The values come from the current row's columns of the bound table. Each
                        ' is trimmed and converted implicitly, and an unconvertible value throws
                        ' into the catch.
                        Dim fechaDel As Date = Trim(dgvDiasNoLab.CurrentRow.Cells("nfecha").Value)
                        Dim turnoDel As Short = Trim(dgvDiasNoLab.CurrentRow.Cells("nturno").Value)
                        Dim maqDel As String = Trim(dgvDiasNoLab.CurrentRow.Cells("nmaquina").Value)
                        Dim idtblConceDel As Short = Trim(dgvDiasNoLab.CurrentRow.Cells("nidtblconce").Value)

                        ' A concept-1 record is identified by date, cycle, concept and shift
                        ' group, so every matching record is deleted whatever its machine column
                        ' holds.
                        If idtblConceDel = 1 Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ICLSManttoTablas.operacion("DELETE FROM dias_no_laborales WHERE fecha = {^" & fechaDel.ToString("yyyy/MM/dd") & "} AND turno = " & turnoDel & " AND idtblconce = 1" & " AND idtblturno = " & Trim(dgvDiasNoLab.CurrentRow.Cells("nidtblturno").Value))

                            Else
                                ICLSManttoTablas.operacion("DELETE FROM dias_no_laborales WHERE fecha = '" & fechaDel.ToString("yyyyMMdd") & "' AND turno = " & turnoDel & " AND idtblconce = 1" & " AND idtblturno = " & Trim(dgvDiasNoLab.CurrentRow.Cells("nidtblturno").Value))
                            End If
                        Else
                            ' Other records are identified by date, cycle and machine, so the
                            ' delete is not restricted by concept.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ICLSManttoTablas.operacion("DELETE FROM dias_no_laborales WHERE fecha = {^" & fechaDel.ToString("yyyy/MM/dd") & "} AND turno = " & turnoDel & " AND maquina = '" & Replace(maqDel, "'", "''") & "'")
                            Else
                                ICLSManttoTablas.operacion("DELETE FROM dias_no_laborales WHERE fecha = '" & fechaDel.ToString("yyyyMMdd") & "' AND turno = " & turnoDel & " AND maquina = '" & Replace(maqDel, "'", "''") & "'")
                            End If
                        End If
                        ' If the user answered No, the form was never locked and no reload runs.
                        Me.BackgroundWorker1.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub cmbTurno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTurnos.SelectedIndexChanged
        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 3)
    End Sub
    Private Sub dtpDiaNoLaboral_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDiaNoLaboral.ValueChanged
        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 3)
        If dgvTurnosNoLab.Rows.Count > 0 Then
            For i As Short = 0 To Me.dgvTurnosNoLab.Rows.Count - 1 Step 1
                ' Keeps the pending rows' dates equal to the picker, which the bulk save relies
                ' on.
                dgvTurnosNoLab.Item("fecha", i).Value = dtpDiaNoLaboral.Text
            Next
        End If

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on a worker thread, so it only fills dtDiasNoLab and touches no controls.
        CargarDiasNoLab()
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' Runs on the UI thread after the load. datCargados is still 0 at this point, so
            ' filling the combo does not run the concept handler.
            ICLSLlenaControl.llenaCombo(cmbConcepto, "ident, descrip", "tblconceptostk", "WHERE ident > 0 AND ctipodoc = 80")
            ' Stops a date earlier than the server's current date from being picked.
            dtpDiaNoLaboral.MinDate = ICLSLlenaControl.FechaServer.Date()
            dgvDiasNoLab.DataSource = dtDiasNoLab
            Call ICLSLlenaControl.TrimDataGridView(dgvDiasNoLab)
            Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 4)
            Call ICLSLlenaControl.BloqueaControl(Me, False)

            pnlMaquinas.Enabled = False
            ' datCargados is set before SelectedIndex, so the concept handler runs for index 1 and
            ' configures the matching mode.
            datCargados = 1
            cmbConcepto.SelectedIndex = 1
            cmbConcepto.Focus()
            Call ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 4)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub dgvTurnosNoLab_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvTurnosNoLab.GotFocus
        focoGrid = 1
    End Sub

    Private Sub dgvDiasNoLab_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDiasNoLab.GotFocus
        focoGrid = 2
    End Sub
End Class
End Namespace
