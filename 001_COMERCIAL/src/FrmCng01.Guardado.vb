' Edits and saves a form's notification and authorization settings: recipient lists, per-operation
' message texts, per-user authorized-process sums and general mail flags, each written as a SQL
' string through ICLSManttoTablas.operacion. The event handlers share the datCargados field as a
' load-phase gate, and each handler reacts only when it holds a particular value (0, 1, 3, 4 or
' 5). Selecting a user unpacks that user's stored sum into ticks in the process grid. Ticking
' processes repacks the ticked valor amounts into the user's row, which GuardarAutorProcesUsuarios
' later writes. A message is selected in dgvSubopera, shown in the text boxes, and saved by
' GuardarMensajes.
Imports System.Net.Sockets
Namespace COMERCIAL
Partial Public Class FrmCng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the cursor and the grid, rebinds dgvSubopera to a copy of dttSubopera, and hides
    ''' the text and key columns, which stay readable for dgvSubopera_SelectionChanged.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Me.Cursor = Cursors.Default
        dgvSubopera.Enabled = True

        If dgvSubopera.RowCount > 0 Then
            ' Copy copies the columns and the rows.
            Dim datSubopera As DataTable = dttSubopera.Copy
            dgvSubopera.DataSource = datSubopera
            dgvSubopera.Columns("asunto").Visible = 0
            dgvSubopera.Columns("cuerpo").Visible = 0
            dgvSubopera.Columns("firma").Visible = 0
            dgvSubopera.Columns("operacion").Visible = 0
            dgvSubopera.Columns("subopera").Visible = 0

        End If

        ' BackgroundWorker1 is started only here, so its load always follows the second worker's
        ' completion.
        Me.BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Only rows in the Added state are written, and they become UPDATEs of tbl00002tk rows matched
    ''' by operacion, not INSERTs. Doubling single quotes keeps the text inside the SQL literals. An
    ''' exception shows a message box and ends the loop, so later rows are not written.
    ''' </summary>
    Private Sub GuardarMensajesEdoPedidos()
        Try
            For Each row As DataRow In dttMensajesEdoPedidos.Rows
                If row.RowState = DataRowState.Added Then
                    ICLSManttoTablas.operacion("UPDATE tbl00002tk SET para_to = '" _
                                               & Replace(row("para_to").ToString, "'", "''") _
                                               & "'" _
                                               & ", para_cc = '" _
                                               & Replace(row("para_cc").ToString, "'", "''") & "', para_bcc = '" & Replace(row("para_bcc").ToString, "'", "''") & "'" _
                                               & " WHERE operacion = " & row("operacion"))
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each Added row as an upsert: DevuelveBand checks whether the operacion and subopera
    ''' pair exists, then the row is either UPDATEd or INSERTed. The body and signature go through
    ''' PreparaCadenaMemo mode 0, which drops carriage returns, before their quotes are doubled.
    ''' </summary>
    Private Sub GuardarMensajes()
        Try
            For Each row As DataRow In dttMensajes.Rows
                If row.RowState = DataRowState.Added Then
                    Dim Cuerpo As String = Replace(PreparaCadenaMemo(row("cuerpo").ToString, 0), "'", "''")
                    Dim firma As String = Replace(PreparaCadenaMemo(row("firma").ToString, 0), "'", "''")
                    If ICLSDevuelveDts.DevuelveBand("operacion", "tbl00003tk", "WHERE operacion = " & row("operacion") & " AND subopera = " & row("subopera")) > 0 Then
                        ICLSManttoTablas.operacion("UPDATE tbl00003tk SET asunto = '" _
                                                   & Replace(row("asunto").ToString, "'", "''") _
                                                   & "', cuerpo = '" _
                                                   & cuerpo _
                                                   & "', firma = '" _
                                                   & firma & "' WHERE operacion = " & row("operacion") & " AND subopera = " & row("subopera"))
                    Else
                        ' No column list is given, so the values must match the table's column
                        ' order: operacion, subopera, asunto, cuerpo, firma.
                        ICLSManttoTablas.operacion("INSERT INTO tbl00003tk VALUES (" _
                                                   & row("operacion") _
                                                   & ", " _
                                                   & row("subopera") _
                                                   & ", '" _
                                                   & Replace(row("asunto").ToString, "'", "''") _
                                                   & "', '" _
                                                   & Cuerpo _
                                                   & "', '" _
                                                   & firma _
                                                   & "')")

                    End If

                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the string one character at a time. Mode 0 drops every character with code 13, so
    ''' "a" CR LF "b" becomes "a" LF "b". Any other mode adds an extra LF after each LF, so "a" LF
    ''' "b" becomes "a" LF LF "b". An empty input returns an empty string.
    ''' </summary>
    Private Function PreparaCadenaMemo(ByVal cadena As String, ByVal preparar As Byte) As String
        Dim cadenalimpia As String
        Dim cadenacomp As String = ""
        Dim x As Integer

        If preparar = 0 Then
            For x = 1 To cadena.Length
                Dim valascii As Integer = 0
                valascii = Asc(Mid(cadena, x, 1))

                If valascii <> 13 Then
                    cadenacomp += Mid(cadena, x, 1)
                End If
            Next
        Else
            For x = 1 To cadena.Length
                Dim valascii As Integer = 0
                valascii = Asc(Mid(cadena, x, 1))
                If valascii = 10 Then
                    cadenacomp = cadenacomp + Mid(cadena, x, 1) + vbLf

                Else
                    cadenacomp = cadenacomp + Mid(cadena, x, 1)

                End If
            Next
        End If

        cadenalimpia = cadenacomp
        Return cadenalimpia

    End Function

    ''' <summary>
    ''' Each Modified user row re-creates the connection from rutatemp before its UPDATE. Once the
    ''' loop finishes, the connection is re-created from rutactual so later calls use it again.
    ''' </summary>
    Private Sub GuardarAutorProcesUsuarios()
        Try
            For Each row As DataRow In dttAutorUsuarios.Rows
                If row.RowState = DataRowState.Modified Then
                    CreaConnection(rutatemp, sTipoSistema)
                    ICLSManttoTablas.operacion("UPDATE tbl00001tk SET autoproces = " _
                                               & row("autoproces") _
                                               & " WHERE iduser = " _
                                               & row("iduser"))
                End If
            Next
            CreaConnection(rutactual, sTipoSistema)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Maps the checkboxes onto two tblconceptostk rows: ident 1 with ctipodoc 5000, and ident 4
    ''' with ctipodoc 5003. Comparing Checked with 0 relies on VB treating False as 0.
    ''' </summary>
    Private Sub GuardarGenerales()
        Try
            If chkSrvOutlook.Checked = 0 Then
                If chkEnvioAdministrador.Checked = True Then
                    ' With the Outlook server option off, valida is cleared and clave carries the
                    ' administrator-send flag as '1' or '0'.
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 0, clave = '1' WHERE ident = 1 AND ctipodoc = 5000")

                Else
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 0, clave = '0' WHERE ident = 1 AND ctipodoc = 5000")
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 0, clave = '0' WHERE ident = 4 AND ctipodoc = 5003")
                    ' When administrator sending is off, the second row is also cleared, and the
                    ' display checkbox is unticked to match.
                    chkVisualizaMSN.Checked = 0
                End If
            Else
                ' With the Outlook server option on, row 1 is validated, and row 4's valida
                ' follows chkVisualizaMSN.
                ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 1 WHERE ident = 1 AND ctipodoc = 5000")

                If chkVisualizaMSN.Checked = 0 Then
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 0 WHERE ident = 4 AND ctipodoc = 5003")
                Else
                    ICLSManttoTablas.operacion("UPDATE tblconceptostk SET valida = 1 WHERE ident = 4 AND ctipodoc = 5003")
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The TcpClient constructor connects synchronously to the trimmed host on port 25 and throws
    ''' on failure. Success leaves mensajeSMTP empty. Failure sets the error text and records the
    ''' host in servidorSMTP.
    ''' </summary>
    Private Sub ValidarSMTP()
        Try
            mensajeSMTP = ""
            Dim Tcpc As New TcpClient(Trim(txtSrvSMTP.Text), "25")
            If Tcpc.Connected = True Then
                Tcpc.Close()

            End If
        Catch ex As Exception
            mensajeSMTP = "Error en el Servidor SMTP especificado"
            servidorSMTP = Trim(txtSrvSMTP.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Shows message 30 only in load phase 4, so text set during loading does not trigger it.
    ''' </summary>
    Private Sub txtSrvSMTP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSrvSMTP.TextChanged
        If datCargados = 4 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 30)

        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Code 0 resets the message area whenever the tab changes.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)

    End Sub

    Private Sub dgvAutorUsuarios_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAutorUsuarios.SelectionChanged
        ' Acts only in load phase 3. A DBNull or blank autoproces is treated as "0", which unticks
        ' every process.
        If datCargados = 3 Then
            dgvAutorProcesos.Enabled = 1
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 31)
            Dim AutorProces As String
            If dgvAutorUsuarios.CurrentRow.Cells("autoproces").Value Is DBNull.Value Then
                AutorProces = ""

            Else
                AutorProces = dgvAutorUsuarios.CurrentRow.Cells("autoproces").Value.ToString.Trim
            End If
            AutorProces = IIf(AutorProces = "", "0", AutorProces)

            If AutorProces = "0" Then
                For i = 0 To dgvAutorProcesos.RowCount - 1

                    dgvAutorProcesos.Rows(i).Cells("autoproces").Value = "False"
                Next
            Else
                ' A process is shown as granted when the summed value has its valor bit set. For
                ' example, with a sum of 5 and a valor of 4, 5 And 4 = 4, so the box is ticked.
                ' CInt throws if the stored value is not numeric.
                For i = 0 To dgvAutorProcesos.RowCount - 1
                    Dim valor As Integer = CInt(dgvAutorProcesos.Rows(i).Cells("valor").Value)
                    Dim resultado As Integer
                    resultado = CInt(AutorProces) And valor
                    If resultado >= valor Then
                        dgvAutorProcesos.Rows(i).Cells("autoproces").Value = "True"
                    Else
                        dgvAutorProcesos.Rows(i).Cells("autoproces").Value = "False"
                    End If

                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moving the current cell to the first row ends any pending checkbox edit, so the tick reaches
    ''' dttAutorProcesos before the sum is recalculated.
    ''' </summary>
    Private Sub dgvAutorProcesos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAutorProcesos.LostFocus
        If datCargados = 1 Then
            If dgvAutorProcesos.RowCount > 0 Then
                dgvAutorProcesos.CurrentCell = dgvAutorProcesos.Item("descrip", 0)

                AgregarAutorProcesos()
            End If
        End If

    End Sub

    Private Sub dgvAutorProcesos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAutorProcesos.SelectionChanged
        If datCargados = 1 Then
            If dgvAutorProcesos.RowCount > 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 32)
                AgregarAutorProcesos()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sums valor over every process row whose autoproces reads "True"; for example, ticked values
    ''' 1 and 4 give 5. The total goes into dttAutorUsuarios at the current grid row's index, so
    ''' that grid's row order must match the table's. CurrentRow must not be Nothing.
    ''' </summary>
    Private Sub AgregarAutorProcesos()
        Dim total As Integer = 0
        Dim i As Integer
        For i = 0 To dttAutorProcesos.Rows.Count - 1
            Dim val As String = ""
            val = dttAutorProcesos.Rows(i).Item("autoproces").ToString
            If val = "True" Then
                total += CInt(dttAutorProcesos.Rows(i).Item("valor").ToString)
            End If
        Next
        ' Only the in-memory row changes here. GuardarAutorProcesUsuarios picks it up later as a
        ' Modified row.
        dttAutorUsuarios.Rows(dgvAutorUsuarios.CurrentRow.Index).Item("autoproces") = total

    End Sub

    Private Sub dgvSubopera_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSubopera.SelectionChanged
        ' Phase 0 while the text boxes are filled keeps the phase-gated handlers idle. Phase 5 is
        ' set at the end even when the grid is empty.
        datCargados = 0

        If dgvSubopera.RowCount > 0 Then
            pnlMSN.Enabled = True
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
            Dim mensaje As String = dgvSubopera.CurrentRow.Cells("asunto").Value.ToString
            txtAsunto.Text = Trim(dgvSubopera.CurrentRow.Cells("asunto").Value.ToString)
            ' The body has carriage returns stripped (mode 0), while the signature has each LF
            ' doubled (mode 1), so the two are shown differently.
            txtMSN.Text = PreparaCadenaMemo(Trim(dgvSubopera.CurrentRow.Cells("cuerpo").Value.ToString), 0)
            txtFirma.Text = PreparaCadenaMemo(Trim(dgvSubopera.CurrentRow.Cells("firma").Value.ToString), 1)
            ' operacion and subopera are kept in form fields as the key of the message being
            ' edited.
            operacion = dgvSubopera.CurrentRow.Cells("operacion").Value
            subopera = dgvSubopera.CurrentRow.Cells("subopera").Value

            txtAsunto.Enabled = 1
            txtMSN.Enabled = 1
            txtFirma.Enabled = 1

        End If
        datCargados = 5

    End Sub

    Private Sub NuevoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripMenuItem.Click
        ' Proposes the next process value as twice the highest valor for ctipodoc 110; for
        ' example, a highest value of 8 gives 16. The Trim and CInt calls throw if no value is
        ' returned.
        Dim numero As Integer = CInt(ICLSDevuelveDts.DevuelveValor("TOP 1 valor", "tblconfiguraciontk", "WHERE ctipodoc=110 ORDER BY valor DESC", "S").Trim)
        txtClave.Text = numero * 2
        txtDescrip.Text = ""
        ' The panel is modal in effect: the tabs and menu stay disabled until Accept or Cancel.
        PnlProceso.Visible = True
        TabControl1.Enabled = False
        tstMenu.Enabled = False

    End Sub

    Private Sub tsbCancelarMovEnl_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        PnlProceso.Visible = False
        TabControl1.Enabled = True
        tstMenu.Enabled = True
        txtDescrip.Focus()

    End Sub

    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        ' numeros filters keystrokes so the value can later pass CLng in tsbAceptarMovEnl_Click.
        ICLSLlenaControl.numeros(e, txtClave, 1)

    End Sub

    Private Sub dgvAutorUsuarios_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAutorUsuarios.CellContentClick

    End Sub

    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            ' The new ident is the highest ident in the whole table plus one, not limited to
            ' ctipodoc 110.
            Dim numero As Integer = CInt(ICLSDevuelveDts.DevuelveValor("TOP 1 ident", "tblconfiguraciontk", "ORDER BY ident desc", "S").Trim)
            Dim clave As Long = CLng(txtClave.Text.Trim)
            ' validar is written unquoted, either as .T. or, for one sTipoSistema value, as 1.
            Dim iauto As String = ".T."

            If sTipoSistema = "LORLEREL I COMERCIAL" Then
                iauto = "1"
            End If

            ' A non-numeric clave makes CLng throw before this line. The catch then shows the
            ' message, and the panel stays open.
            ICLSManttoTablas.operacion("INSERT INTO tblconfiguraciontk (ident,valor,descrip,validar,ctipodoc)" _
                                       & "VALUES(" & (numero + 1) & "," _
                                       & clave & ",'" _
                                       & Replace(txtDescrip.Text, "'", "''") _
                                       & "'," _
                                       & iauto & "," _
                                       & "110)")
            ' Reloads the process data and rebinds both grids so the new process appears. Clearing
            ' the user selection means no user's ticks are shown until one is picked again.
            CargarProcesos()
            dgvAutorProcesos.DataSource = dttAutorProcesos
            dgvUsuarios.DataSource = dttUsuarios
            PnlProceso.Visible = False
            TabControl1.Enabled = True
            tstMenu.Enabled = True
            dgvAutorUsuarios.ClearSelection()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
