' Loads users and configuration rows into tables, lets the user edit the subject, body and
' signature of messages in dttMensajes, and maps the comma-separated iduser lists in each
' dttMensajesEdoPedidos row onto the para_to, para_cc and para_bcc check columns of dgvUsuarios
' and back. Saving is handed to BackgroundWorker2. The handlers share the form-level datCargados
' value as a gate: each one acts only when it holds that handler's number. Several handlers set it
' to 0 while they change grids or text boxes, then set the number that enables the next step. The
' operacion and subopera fields, set when a dgvMensajes row is picked, decide which dttMensajes
' row the text-box handlers write to.
Namespace COMERCIAL
Partial Public Class FrmCng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads users through the rutatemp connection and switches back to rutactual afterwards, in
    ''' the error handler as well, so the form returns to its usual connection both on success and
    ''' on error.
    ''' </summary>
    Private Sub CargarUsuarios()
        On Error GoTo ErrHandler
        Call CreaConnection(rutatemp, OdbConnection.sTipoSistema)

        ' Both branches build the same usuario column from paterno, materno and nombre joined with
        ' spaces, using each sTipoSistema's trim functions. The second branch maps NULL parts to
        ' empty strings so that one missing part does not null the whole name. The 'false'
        ' literals start every recipient flag unchecked as text.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dttUsuarios = ICLSDevuelveDts.DevuelveDTS("iduser,autoproces,ALLTRIM(paterno) +' '+ ALLTRIM(materno) + ' ' + ALLTRIM(nombre) + ' ' as usuario, 'false' as para_to, 'false' as para_cc, 'false' as para_bcc", "tbl00001tk").Tables(0)
        Else
            dttUsuarios = ICLSDevuelveDts.DevuelveDTS("iduser, autoproces, RTRIM(LTRIM(ISNULL(paterno, ''))) + ' ' + RTRIM(LTRIM(ISNULL(materno, ''))) + ' ' + RTRIM(LTRIM(ISNULL(nombre, ''))) as usuario, 'false' as para_to, 'false' as para_cc, 'false' as para_bcc", "tbl00001tk").Tables(0)
        End If

        Call CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ' Copy is taken before any column is removed, so both tables start from the same rows.
        ' dttAutorUsuarios keeps iduser, autoproces and usuario, while dttUsuarios keeps iduser,
        ' usuario and the three flags.
        dttAutorUsuarios = dttUsuarios.Copy
        dttAutorUsuarios.Columns.Remove("para_to")
        dttAutorUsuarios.Columns.Remove("para_cc")
        dttAutorUsuarios.Columns.Remove("para_bcc")
        dttUsuarios.Columns.Remove("autoproces")
        Exit Sub
ErrHandler:
        Call CreaConnection(rutactual, OdbConnection.sTipoSistema)
        MessageBox.Show(Err.Description)
    End Sub

    Private Sub CargarProcesos()
        On Error GoTo ErrHandler

        ' Each loaded row gets an autoproces column starting as the text 'false'. Only ctipodoc
        ' 110 rows are read, and the four listed ident values are left out.
        dttAutorProcesos = ICLSDevuelveDts.DevuelveDTS("valor, descrip, 'false' as autoproces,ident", "tblconfiguraciontk", "WHERE ctipodoc = 110 and ident not in(23,30,32,36)").Tables(0)
        Exit Sub
ErrHandler:
        MessageBox.Show(Err.Description)
    End Sub

    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub chkSrvOutlook_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSrvOutlook.CheckedChanged
        ' Mensaje is called only while datCargados is 1, but the enabling below runs in any state.
        If datCargados = 1 Then Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
        ' Checking the box makes the SMTP server box and chkEnvioAdministrador usable and locks
        ' chkVisualizaMSN; unchecking reverses all three.
        If chkSrvOutlook.Checked = vbTrue Then
            chkVisualizaMSN.Enabled = False
            txtSrvSMTP.Enabled = True
            chkEnvioAdministrador.Enabled = True
        Else
            chkVisualizaMSN.Enabled = True
            txtSrvSMTP.Enabled = False
            chkEnvioAdministrador.Enabled = False
        End If
    End Sub

    Private Sub dgvMensajesEdoPedidos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMensajesEdoPedidos.SelectionChanged
        On Error GoTo ErrHandler
        Dim xTo As String
        Dim xCc As String
        Dim xBC As String

        ' Acts only at datCargados 2, the value that CellContentClick and KeyPress restore after
        ' editing dgvUsuarios.
        If datCargados = 2 Then
            dgvUsuarios.Enabled = True
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)

            ' A DBNull list is treated as empty, so that column ends up fully unchecked.
            If dgvMensajesEdoPedidos.CurrentRow.Cells("para_to").Value Is DBNull.Value = False Then xTo = Trim(dgvMensajesEdoPedidos.CurrentRow.Cells("para_to").Value) Else xTo = ""
            If dgvMensajesEdoPedidos.CurrentRow.Cells("para_cc").Value Is DBNull.Value = False Then xCc = Trim(dgvMensajesEdoPedidos.CurrentRow.Cells("para_cc").Value) Else xCc = ""
            If dgvMensajesEdoPedidos.CurrentRow.Cells("para_bcc").Value Is DBNull.Value = False Then xBC = Trim(dgvMensajesEdoPedidos.CurrentRow.Cells("para_bcc").Value) Else xBC = ""

            ' Each column is cleared first and then re-marked from the stored list, so checks from
            ' the previously selected row do not carry over. For example, para_to "3,7" leaves
            ' only the rows with iduser 3 and 7 checked in para_to.
            Call ActivarCodigos(xTo, dgvUsuarios, "iduser", "para_to", "limpiar")
            If xTo <> "" Then Call ActivarCodigos(xTo, dgvUsuarios, "iduser", "para_to")

            Call ActivarCodigos(xCc, dgvUsuarios, "iduser", "para_cc", "limpiar")
            If xCc <> "" Then Call ActivarCodigos(xCc, dgvUsuarios, "iduser", "para_cc")

            Call ActivarCodigos(xBC, dgvUsuarios, "iduser", "para_bcc", "limpiar")
            If xBC <> "" Then Call ActivarCodigos(xBC, dgvUsuarios, "iduser", "para_bcc")
        End If
        Exit Sub
ErrHandler:
        MessageBox.Show(Err.Description)
    End Sub

    ''' <summary>
    ''' Any non-empty limpiar value selects the clearing branch, which ignores codigos and sets
    ''' columnaSelec to "False" in every row. Otherwise each comma-separated code is compared with
    ''' columnaID in every row, costing codes times rows. Codes with no match are skipped, and
    ''' repeated codes just set "True" again.
    ''' </summary>
    Private Sub ActivarCodigos(ByVal codigos As String, ByRef grid As DataGridView, ByVal columnaID As String, ByVal columnaSelec As String, Optional ByVal limpiar As String = "")
        Dim ind, indg As Integer
        Dim cod() As String

        If limpiar = "" Then
            cod = codigos.Split(",")
            For ind = 0 To cod.Length - 1
                For indg = 0 To grid.Rows.Count - 1
                    If grid.Item(columnaID, indg).Value = cod(ind) Then
                        ' The flags are written as the text "True" and "False", the same text
                        ' AgregarCodigos compares against.
                        grid.Rows(indg).Cells(columnaSelec).Value = "True"
                    End If
                Next
            Next
        Else
            For indg = 0 To grid.Rows.Count - 1
                grid.Rows(indg).Cells(columnaSelec).Value = "False"
            Next
        End If
    End Sub

    Private Sub dgvMensajes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMensajes.SelectionChanged
        ' Runs only at datCargados 1. Holding 0 meanwhile keeps the TextChanged handlers from
        ' writing the cleared and loaded text back into dttMensajes. Setting 3 at the end enables
        ' txtAsunto_TextChanged, even when dgvMensajes has no rows.
        If datCargados = 1 Then
            datCargados = 0
            If dgvMensajes.RowCount > 0 Then
                pnlMSN.Enabled = True
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
                txtAsunto.Text = ""
                txtMSN.Text = ""
                txtFirma.Text = ""

                Dim Fila() As DataRow
                Dim Ind As Integer
                ' The grid is first bound to an empty clone with its columns hidden, so the
                ' previous operacion's sub-rows disappear.
                dttSubopera = dttMensajes.Clone
                dgvSubopera.DataSource = dttSubopera
                dgvSubopera.Columns("asunto").Visible = False
                dgvSubopera.Columns("cuerpo").Visible = False
                dgvSubopera.Columns("firma").Visible = False
                dgvSubopera.Columns("operacion").Visible = False
                dgvSubopera.Columns("subopera").Visible = False

                ' A second Clone gives a fresh empty table to fill, leaving the one just bound
                ' untouched.
                dttSubopera = dttMensajes.Clone
                ' The operacion value is concatenated into the filter as is, so it must form valid
                ' filter text, such as a number.
                Fila = dttMensajes.Select("operacion = " & dgvMensajes.CurrentRow.Cells("operacion").Value)
                For Ind = 0 To Fila.Count - 1
                    ' Rows with subopera 1 are left out; only the other sub-operations go into
                    ' dgvSubopera.
                    If Fila(Ind).Item("subopera") <> 1 Then dttSubopera.ImportRow(Fila(Ind))
                Next

                If dttSubopera.Rows.Count > 0 Then
                    dgvSubopera.Enabled = True
                    dgvSubopera.DataSource = dttSubopera
                    dgvSubopera.Columns("asunto").Visible = True
                    dgvSubopera.Columns("cuerpo").Visible = True
                    dgvSubopera.Columns("firma").Visible = True
                    dgvSubopera.Columns("operacion").Visible = False
                    dgvSubopera.Columns("subopera").Visible = False
                Else
                    If dttSubopera.Rows.Count > 0 Then
                        operacion = Fila(0).Item("operacion")
                    Else
                        operacion = dgvMensajes.CurrentRow.Cells("operacion").Value
                    End If

                    ' With no other sub-operations, the single message is edited directly:
                    ' subopera is fixed at 1, dgvSubopera is disabled and the text boxes load from
                    ' Fila(0). This needs at least one dttMensajes row matching operacion.
                    subopera = 1
                    dgvSubopera.Enabled = False
                    txtAsunto.Text = Trim(Fila(0).Item("asunto").ToString)
                    txtMSN.Text = PreparaCadenaMemo(Fila(0).Item("cuerpo").ToString, 1)
                    txtFirma.Text = PreparaCadenaMemo(Fila(0).Item("firma").ToString, 2)
                End If

                Call ICLSLlenaControl.TrimDataGridView(dgvSubopera)
                txtAsunto.Enabled = True
                txtMSN.Enabled = True
                txtFirma.Enabled = True
            End If
            datCargados = 3
        End If
    End Sub

    Private Sub txtAsunto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAsunto.TextChanged
        Dim Fila() As DataRow

        ' Writes each keystroke into the dttMensajes row keyed by the form's operacion and
        ' subopera, and mirrors it into the current dgvSubopera row when that grid has rows.
        ' Fila(0) is read without a count check, so a matching row must exist.
        If datCargados = 3 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
            Fila = dttMensajes.Select("operacion = " & operacion & " AND subopera = " & subopera)
            Fila(0).Item("asunto") = txtAsunto.Text
            If dgvSubopera.RowCount > 0 Then dgvSubopera.CurrentRow.Cells("asunto").Value = txtAsunto.Text
        End If
    End Sub

    Private Sub txtMSN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMSN.TextChanged
        Dim Fila() As DataRow

        ' Same write-back for cuerpo, but gated on datCargados 4, which tstGuardar_Click also
        ' sets.
        If datCargados = 4 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
            Fila = dttMensajes.Select("operacion = " & operacion & " AND subopera = " & subopera)
            Fila(0).Item("cuerpo") = txtMSN.Text
            If dgvSubopera.RowCount > 0 Then dgvSubopera.CurrentRow.Cells("cuerpo").Value = txtMSN.Text
        End If
    End Sub

    Private Sub txtFirma_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirma.TextChanged
        Dim Fila() As DataRow

        ' Same write-back for firma, gated on datCargados 5.
        If datCargados = 5 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
            Fila = dttMensajes.Select("operacion = " & operacion & " AND subopera = " & subopera)
            Fila(0).Item("firma") = txtFirma.Text
            If dgvSubopera.RowCount > 0 Then dgvSubopera.CurrentRow.Cells("firma").Value = txtFirma.Text
        End If
    End Sub

    Private Sub dgvUsuarios_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsuarios.CellContentClick
        ' Only the three recipient check columns are handled, and only when the click turns a
        ' check on. GetEditedFormattedValue is read because the clicked checkbox's new value is
        ' not yet committed at this point.
        If e.ColumnIndex = dgvUsuarios.Columns("para_to").Index Or e.ColumnIndex = dgvUsuarios.Columns("para_cc").Index Or e.ColumnIndex = dgvUsuarios.Columns("para_bcc").Index Then
            If CBool(dgvUsuarios.CurrentCell.GetEditedFormattedValue(dgvUsuarios.CurrentRow.Index, DataGridViewDataErrorContexts.Commit)) = True Then
                ' datCargados 0 keeps dgvUsuarios_SelectionChanged and the selection-gated
                ' handlers idle while the current cell moves.
                datCargados = 0
                Dim col As Short = e.ColumnIndex
                Dim ren As Short = e.RowIndex
                Call DesactivarCheckUsuarios(e.ColumnIndex)
                ' Moving the current cell to row 0 and back to the clicked cell ends the pending
                ' edit, so the values set by DesactivarCheckUsuarios show. Row 0 exists because a
                ' row was just clicked. Restoring 2 re-enables
                ' dgvMensajesEdoPedidos_SelectionChanged.
                dgvUsuarios.CurrentCell = dgvUsuarios.Item("usuario", 0)
                dgvUsuarios.CurrentCell = dgvUsuarios.Item(col, ren)
                datCargados = 2
            End If
        End If
    End Sub

    Private Sub dgvUsuarios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvUsuarios.KeyPress
        If dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns("para_to").Index Or dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns("para_cc").Index Or dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns("para_bcc").Index Then
            ' Keyboard counterpart of CellContentClick; it reads the committed CurrentCell.Value
            ' instead of the edited value.
            If CBool(dgvUsuarios.CurrentCell.Value) = True Then
                datCargados = 0
                Dim col As Short = dgvUsuarios.CurrentCell.ColumnIndex
                Dim ren As Short = dgvUsuarios.CurrentCell.RowIndex
                Call DesactivarCheckUsuarios(dgvUsuarios.CurrentCell.ColumnIndex)
                dgvUsuarios.CurrentCell = dgvUsuarios.Item("usuario", 0)
                dgvUsuarios.CurrentCell = dgvUsuarios.Item(col, ren)
                datCargados = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the three flags exclusive for the current user. The column given by colIndex becomes
    ''' True and the other two False, written as text in dttUsuarios and as Booleans in the grid.
    ''' For example, picking para_cc leaves para_to and para_bcc False for that user. The grid row
    ''' index is used as the dttUsuarios row index, so both must list users in the same order.
    ''' </summary>
    Private Sub DesactivarCheckUsuarios(ByVal colIndex As Integer)

        System.Threading.Thread.Sleep(50)
        If dgvUsuarios.Columns("para_to").Index = colIndex Then
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_to") = "True"
            dgvUsuarios.CurrentRow.Cells("para_to").Value = True
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_cc") = "False"
            dgvUsuarios.CurrentRow.Cells("para_cc").Value = False
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_bcc") = "False"
            dgvUsuarios.CurrentRow.Cells("para_bcc").Value = False
        End If
        If dgvUsuarios.Columns("para_cc").Index = colIndex Then
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_to") = "False"
            dgvUsuarios.CurrentRow.Cells("para_to").Value = False
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_cc") = "True"
            dgvUsuarios.CurrentRow.Cells("para_cc").Value = True
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_bcc") = "False"
            dgvUsuarios.CurrentRow.Cells("para_bcc").Value = False
        End If
        If dgvUsuarios.Columns("para_bcc").Index = colIndex Then
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_to") = "False"
            dgvUsuarios.CurrentRow.Cells("para_to").Value = False
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_cc") = "False"
            dgvUsuarios.CurrentRow.Cells("para_cc").Value = False
            dttUsuarios.Rows(dgvUsuarios.CurrentRow.Index)("para_bcc") = "True"
            dgvUsuarios.CurrentRow.Cells("para_bcc").Value = True
        End If
    End Sub

    Private Sub dgvUsuarios_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvUsuarios.LostFocus
        ' Acts only at datCargados 6.
        If datCargados = 6 Then
            If dgvUsuarios.RowCount > 0 Then
                ' Moves to the usuario column of row 2, or of the last row when there are fewer
                ' (one row gives row 0). This ends any pending check edit before the lists are
                ' rebuilt.
                dgvUsuarios.CurrentCell = dgvUsuarios.Item("usuario", Math.Min(2, dgvUsuarios.RowCount - 1))
                AgregarCodigos()
            End If
        End If
    End Sub

    Private Sub dgvUsuarios_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvUsuarios.SelectionChanged
        ' At datCargados 7 the lists are rebuilt on every selection change.
        If datCargados = 7 Then
            If dgvUsuarios.RowCount > 0 Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
                Call AgregarCodigos()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inverse of ActivarCodigos: scans every dttUsuarios row and joins the trimmed iduser of each
    ''' flagged row into one comma list per column, with no leading comma. For example, users 3
    ''' (para_to), 5 (para_cc) and 7 (para_to) give "3,7", "5" and "". The lists overwrite the
    ''' dttMensajesEdoPedidos row at the current dgvMensajesEdoPedidos index, so that grid needs a
    ''' current row in the table's order.
    ''' </summary>
    Private Sub AgregarCodigos()
        Dim xMSNEdoPedidosTo As String = ""
        Dim xMSNEdoPedidosCC As String = ""
        Dim xMSNEdoPedidosCB As String = ""
        Dim xCodigo As String = ""

        For ind = 0 To dttUsuarios.Rows.Count - 1
            xCodigo = ""
            xCodigo = dttUsuarios.Rows(ind).Item("para_to").ToString
            ' The check is a case-sensitive text match, so both the query's initial 'false' and
            ' "False" count as unchecked.
            If xCodigo = "True" Then
                If xMSNEdoPedidosTo = "" Then xMSNEdoPedidosTo = Trim(dttUsuarios.Rows(ind).Item("iduser").ToString) Else xMSNEdoPedidosTo = xMSNEdoPedidosTo & "," & Trim(dttUsuarios.Rows(ind).Item("iduser").ToString)
            End If

            xCodigo = dttUsuarios.Rows(ind).Item("para_cc").ToString
            If xCodigo = "True" Then
                If xMSNEdoPedidosCC = "" Then xMSNEdoPedidosCC = Trim(dttUsuarios.Rows(ind).Item("iduser").ToString) Else xMSNEdoPedidosCC = xMSNEdoPedidosCC & "," & Trim(dttUsuarios.Rows(ind).Item("iduser").ToString)
            End If

            xCodigo = dttUsuarios.Rows(ind).Item("para_bcc").ToString
            If xCodigo = "True" Then
                If xMSNEdoPedidosCB = "" Then xMSNEdoPedidosCB = Trim(dttUsuarios.Rows(ind).Item("iduser").ToString) Else xMSNEdoPedidosCB = xMSNEdoPedidosCB & "," & Trim(dttUsuarios.Rows(ind).Item("iduser").ToString)
            End If
        Next

        dttMensajesEdoPedidos.Rows(dgvMensajesEdoPedidos.CurrentRow.Index)("para_to") = xMSNEdoPedidosTo
        dttMensajesEdoPedidos.Rows(dgvMensajesEdoPedidos.CurrentRow.Index)("para_cc") = xMSNEdoPedidosCC
        dttMensajesEdoPedidos.Rows(dgvMensajesEdoPedidos.CurrentRow.Index)("para_bcc") = xMSNEdoPedidosCB
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        ' Focus moves to the toolbar first, taking it away from whatever control is being edited.
        tstMenu.Focus()

        proceso = 1
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ' datCargados 4 turns off the handlers gated on 1, 2, 3, 5, 6 and 7 while the save runs;
        ' txtMSN_TextChanged is the one gated on 4.
        datCargados = 4

        ICLSLlenaControl.BloqueaControl(Me)
        ' RunWorkerAsync returns at once, and it throws if BackgroundWorker2 is still busy with a
        ' previous save.
        BackgroundWorker2.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' The four saves run one after another on the worker thread, in this order. An exception
        ' in one skips the rest and reaches RunWorkerCompleted through e.Error.
        Call GuardarMensajesEdoPedidos()
        Call GuardarMensajes()
        Call GuardarAutorProcesUsuarios()
        Call GuardarGenerales()
    End Sub
End Class
End Namespace
