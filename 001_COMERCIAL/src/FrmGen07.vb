' A Windows Forms user catalogue that lists, edits, inserts and deletes rows of table tbl00001tk.
' On load it switches the shared OdbConnection to a database picked by sTipoSistema, fills the
' grid through llenar, and on handle destruction reconnects to the company path. Clicking a grid
' row copies its values into the text boxes. The save button either inserts or updates depending
' on op, which ToolStripButton2 sets to 2 for a new record. Boolean fields are written as
' ".T."/".F." literals for one system type and as 1/0 for the others.
Namespace COMERCIAL
Public Class FrmGen07
    Dim ICLSdevuelveDts As New CLSdevuelveDts()
    Dim ICLSLlenaControl As New CLSLlenaControl()
    Dim IClsManttoTablas As New ClsManttoTablas()
    Dim IClsConfiguraControl As New CLSConfiguraControl()
    Dim anterior As String
    Dim ren11 As Integer
    ''' <summary>
    ''' Captured when the form is built; HandleDestroyed uses it to restore the connection that Load
    ''' replaced.
    ''' </summary>
    Dim rutaActual As String = FrmPrincipal.PRutaEmpresa
    ''' <summary>
    ''' Save mode flag: 2 means insert (set by the new button), 0 is set by a grid click and 3 after
    ''' an update; any value other than 2 takes the update branch.
    ''' </summary>
    Dim op As Byte = 0
    ''' <summary>
    ''' Holds the access flag already converted to the literal form the SQL text expects, such as
    ''' ".T." or "1".
    ''' </summary>
    Dim acceso1 As String
    Dim idUser As String

    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub FrmGen07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Undoes the connection switch made in Load, so later forms use the company path again.
        OdbConnection.CreaConnection(rutaActual, OdbConnection.sTipoSistema)
    End Sub

    Private Sub FrmUsuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Inputs stay disabled until a row is clicked or the new button is pressed.
            habilitarControl(False)
            IClsConfiguraControl.InicializaForm(Me, "Catálogo de Usuario")
            Me.BackColor = SystemColors.Control
            ' An empty message clears the label and picture used for notices.
            ICLSLlenaControl.Mensaje(LblInfo, picMsg, "")
            Dim base4 As String

            ' For the first system type the database is the parent folder of the company path, for
            ' example "C:\Empresas\Emp01" gives LastIndexOf 11 and Mid returns "C:\Empresas"
            ' without the trailing backslash.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                base4 = Mid(rutaActual, 1, rutaActual.LastIndexOf("\"))
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    base4 = "CompacWAdmin"
                Else
                    base4 = OdbConnection.sBaseDatos
                End If
            End If
            ' The connection must be switched before llenar, because the grid query runs on
            ' whatever connection is current.
            OdbConnection.CreaConnection(base4, OdbConnection.sTipoSistema)
            llenar()
            ICLSLlenaControl.TrimDataGridView(dgvUsuarios)
            dgvUsuarios.ClearSelection()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenar()
        ' The ClaveEncrip column is a fixed literal, so the grid never shows the stored value
        ' under that column; Clave is still selected and is what the editing and delete code read.
        dgvUsuarios.DataSource = ICLSdevuelveDts.DevuelveDTS("Paterno,Materno,Nombre,Totalopc,'**********' ClaveEncrip,acceso,Iduser,email, Clavec, Servsmtp, Puerto, Seguridad,Clave", "tbl00001tk", "", 1).Tables(0)

    End Sub

    Private Sub dgvUsuarios_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvUsuarios.CellBeginEdit
        ' Keeps the key value as it was before editing, so CellEndEdit can use it in the WHERE
        ' clause or write it back to the cell.
        anterior = dgvUsuarios.Item("clave", dgvUsuarios.CurrentRow.Index).Value
    End Sub

    Private Sub dgvUsusarios_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsuarios.CellEndEdit
        Try
            ren11 = dgvUsuarios.CurrentRow.Index
            acceso1 = dgvUsuarios.Item("acceso", ren11).Value
            ' The grid hands back the boolean as text; it is turned into the literal used by the
            ' UPDATE statements.
            If acceso1 = "True" Then
                acceso1 = ".T."
            ElseIf acceso1 = "False" Then
                acceso1 = ".F."
            End If

            ' Editing the column at index 4 changes only the key, matched by its previous value;
            ' edits in any other column rewrite the name, access and email fields for the row's
            ' current key.
            If dgvUsuarios.CurrentCell.ColumnIndex = 4 Then
                If ICLSdevuelveDts.DevuelveBand("clave", "tbl00001tk", "WHERE clave='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("clave", ren11).Value) & "'") = True Then
                    IClsManttoTablas.operacion("UPDATE tbl00001tk SET clave='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("clave", ren11).Value) & "' WHERE clave='" & Funciones_Globales.ValidarSQL(anterior) & "'")
                Else
                    MsgBox("La clave que desea cambiar ya se encuentra dada de alta, favor de poner otra clave")
                    ' Writes the previous key back into the cell so the grid matches the table
                    ' again.
                    dgvUsuarios.Item("clave", ren11).Value = anterior
                End If
            Else
                IClsManttoTablas.operacion("UPDATE tbl00001tk SET Paterno='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("Paterno", ren11).Value) & "',Materno='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("Materno", ren11).Value) & "',Nombre='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("Nombre", ren11).Value) & "',Acceso=" & acceso1 & ",email='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("correo", ren11).Value) & "' WHERE clave='" & Funciones_Globales.ValidarSQL(dgvUsuarios.Item("clave", ren11).Value) & "'")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvUsusarios_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsuarios.CellEnter
        If e.ColumnIndex = 2 Or e.ColumnIndex = 5 Or e.ColumnIndex = 20 Then
        Else
        End If
    End Sub

    Private Sub dgvUsusarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvUsuarios.Click
        Try
            ' Reading totalOpc first means a row with a null or non-numeric value throws here and
            ' the catch shows the message before any field is filled.
            Dim opc As Integer = dgvUsuarios.Item("totalOpc", dgvUsuarios.CurrentRow.Index).Value

            op = 0
            habilitarControl(True)
            ' The lookup result, trimmed, decides which of the name fields and the deactivate box
            ' can be edited: "0" enables Paterno and Nombre, any other value enables Materno and
            ' chkDesac.
            If ICLSdevuelveDts.DevuelveValor("Iduser", "tbl00001tk", "WHERE Iduser=" & dgvUsuarios.Item("ident", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim, "S").Trim = "0" Then
                txtPaterno.Enabled = True
                txtMaterno.Enabled = False
                txtNombre.Enabled = True
                chkDesac.Enabled = False
            Else
                txtPaterno.Enabled = False
                txtMaterno.Enabled = True
                txtNombre.Enabled = False
                chkDesac.Enabled = True
            End If

            txtPaterno.Text = dgvUsuarios.Item("Paterno", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtMaterno.Text = dgvUsuarios.Item("Materno", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtNombre.Text = dgvUsuarios.Item("Nombre", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtClave.Text = dgvUsuarios.Item("cClave2", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtCorreo.Text = dgvUsuarios.Item("correo", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtSMTP.Text = dgvUsuarios.Item("SMTP", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtpassword.Text = dgvUsuarios.Item("Clavec", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            txtPuerto.Text = dgvUsuarios.Item("Puerto", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            If CBool(dgvUsuarios.Item("SSL", dgvUsuarios.CurrentRow.Index).Value) Then
                chkSSL.Checked = True
            Else
                chkSSL.Checked = False
            End If
            ' Stored for the form, while the update statement itself takes the key from grid
            ' column 6.
            idUser = dgvUsuarios.Item("ident", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim
            acceso1 = dgvUsuarios.Item("acceso", dgvUsuarios.CurrentRow.Index).Value
            ' The same text-to-literal conversion as in CellEndEdit, also syncing chkDesac with
            ' the stored flag.
            If acceso1 = "True" Then
                acceso1 = ".T."
                chkDesac.Checked = True
            ElseIf acceso1 = "False" Then
                acceso1 = ".F."
                chkDesac.Checked = False
            End If

            Dim posi As Integer = dgvUsuarios.Item("ident", dgvUsuarios.CurrentRow.Index).Value

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TstEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEmbarque.Click
        Try

            Dim depto As Integer = 0
            ' Moving focus off the text boxes first makes pending edits, such as the port
            ' LostFocus default, run before the values are read.
            LblInfo.Focus()
            depto = 0
            If op = 2 Then
                ' Insert only goes ahead when no row already has this key and the four name and
                ' key fields are all filled in.
                If ICLSdevuelveDts.DevuelveBand("clave", "tbl00001tk", "WHERE Clave='" & Funciones_Globales.ValidarSQL(txtClave.Text) & "'") = False Then
                    If txtPaterno.Text <> "" And txtMaterno.Text <> "" And txtNombre.Text <> "" And txtClave.Text <> "" Then

                            Dim cAcceso As String = Nothing
                            ' New users are always created with access enabled, in whichever
                            ' literal form the system type needs.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                cAcceso = ".T."
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                cAcceso = "1"
                            Else
                                cAcceso = "1"
                            End If

                            ' ValorFoxPro gives ".T." or ".F."; for any system type other than the
                            ' first this becomes "1" or "0".
                            Dim valorSsl As String = Funciones_Globales.ValorFoxPro(chkSSL.Checked)
                            If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                                If valorSsl = ".T." Then
                                    valorSsl = "1"
                                Else
                                    valorSsl = "0"
                                End If
                            End If


                            ' Totalopc is written as depto, which is always 0 here; Seg, Depto_req
                            ' and autoproces get fixed starting values.
                            IClsManttoTablas.operacion("INSERT INTO tbl00001tk(Paterno,Materno,Nombre,Clave,Totalopc,Acceso,Seg,Depto_req,email,autoproces,Clavec, Servsmtp, Puerto, Seguridad)values('" & Funciones_Globales.ValidarSQL(txtPaterno.Text) & "','" & Funciones_Globales.ValidarSQL(txtMaterno.Text) & "','" & Funciones_Globales.ValidarSQL(txtNombre.Text) & "','" & Funciones_Globales.ValidarSQL(txtClave.Text) & "'," & depto & "," & cAcceso & ",'',0,'" & Funciones_Globales.ValidarSQL(txtCorreo.Text) & "',0,'" & Funciones_Globales.ValidarSQL(txtpassword.Text) & "','" & Funciones_Globales.ValidarSQL(txtSMTP.Text) & "'," & txtPuerto.Text & "," & valorSsl & ")")
                            ' The grid is reloaded before the fields are cleared, so the new row
                            ' shows up, and the inputs are locked again until a row is chosen.
                            llenar()
                            limpia()
                            habilitarControl(False)
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "Faltan datos obligatorios")
                        picMsg.Focus()
                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMsg, "La clave de usuario ya existe")
                    picMsg.Focus()
                End If
            Else
                Dim valorSsl As String
                ' In update mode the access flag comes from chkDesac, not from the value read on
                ' the row click.
                If chkDesac.Checked = True Then
                    acceso1 = ".T."
                    If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                        acceso1 = "1"
                    End If
                Else
                    acceso1 = ".F."
                    If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                        acceso1 = "0"
                    End If
                End If

                ' The uniqueness check runs only when the key has changed from the selected row's
                ' value, so saving a row without changing its key is not refused as a duplicate.
                If txtClave.Text <> dgvUsuarios.Item("cClave2", dgvUsuarios.CurrentRow.Index).Value.ToString.Trim Then
                    If ICLSdevuelveDts.DevuelveBand("clave", "tbl00001tk", "WHERE clave='" & Funciones_Globales.ValidarSQL(txtClave.Text) & "'") = 1 Then
                        MsgBox("La clave que desea cambiar ya se encuentra dada de alta, favor de poner otra clave")
                        Exit Sub
                    End If
                End If
                valorSsl = Funciones_Globales.ValorFoxPro(chkSSL.Checked)
                If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                    If valorSsl = ".T." Then
                        valorSsl = "1"
                    Else
                        valorSsl = "0"
                    End If

                End If

                Dim valorPuerto As String = txtPuerto.Text
                ' An empty port is sent as 0 in updates.
                If valorPuerto = "" Then
                    valorPuerto = "0"
                End If

                ' The row is matched by the grid column at index 6 instead of by the key, so the
                ' key itself can be changed in the same statement.
                IClsManttoTablas.operacion("UPDATE tbl00001tk SET Paterno='" & Funciones_Globales.ValidarSQL(txtPaterno.Text) & "',Materno='" & Funciones_Globales.ValidarSQL(txtMaterno.Text) & "',Nombre='" & Funciones_Globales.ValidarSQL(txtNombre.Text) & "',Acceso=" & acceso1 & ",email='" & Funciones_Globales.ValidarSQL(txtCorreo.Text) & "',clave='" & Funciones_Globales.ValidarSQL(txtClave.Text) & "',Totalopc=" & depto & ",Clavec='" & Funciones_Globales.ValidarSQL(txtpassword.Text) & "', Servsmtp='" & Funciones_Globales.ValidarSQL(txtSMTP.Text) & "', Puerto=" & valorPuerto & ",Seguridad=" & valorSsl & "  WHERE Iduser=" & dgvUsuarios.Item(6, dgvUsuarios.CurrentRow.Index).Value)
                ' After an update the inputs stay enabled and op is no longer 2, so the next save
                ' updates again.
                op = 3
                llenar()
                limpia()
                habilitarControl(True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub limpia()
        txtClave.Text = ""
        txtMaterno.Text = ""
        txtNombre.Text = ""
        txtPaterno.Text = ""
        ' Defaults for a blank record: email starts as "@", port as 25, and SSL off.
        txtCorreo.Text = "@"
        txtpassword.Text = ""
        txtPuerto.Text = "25"
        txtSMTP.Text = ""
        chkSSL.Checked = False


        LblInfo.Focus()
    End Sub

    Private Sub Valid(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Try
            Dim o As Char = e.KeyChar
            ' Only letters get through in grid cells; other keys are suppressed. Letters are
            ' uppercased except in the clave and correo columns.
            If (Char.IsLetter(o)) Then
                If dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns("clave").Index Or dgvUsuarios.CurrentCell.ColumnIndex = dgvUsuarios.Columns("correo").Index Then
                    e.KeyChar = e.KeyChar
                Else
                    e.KeyChar = UCase(e.KeyChar)
                End If
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvUsusarios_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvUsuarios.EditingControlShowing

        ' The grid reuses its editing control, so the handler is removed before adding it again to
        ' keep one subscription per control.
        RemoveHandler e.Control.KeyPress, AddressOf Valid

        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    Private Sub txtMaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaterno.KeyPress
        letras(e)
    End Sub

    Private Sub letras(ByVal e As KeyPressEventArgs)
        ' Enter moves to the next control instead of being typed into the box.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtPaterno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPaterno.KeyPress
        letras(e)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        letras(e)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Deleting is refused only when all four fields are empty, meaning no row has been
            ' loaded into the form.
            If txtPaterno.Text = "" And txtMaterno.Text = "" And txtNombre.Text = "" And txtClave.Text = "" Then
                ICLSLlenaControl.Mensaje(LblInfo, picMsg, "No se ha selecciona un registro para eliminar")
                picMsg.Focus()
                Return
            End If

            If MsgBox("Deseas eliminar el registro seleccionado") = vbOK Then
                Dim posi As Integer = dgvUsuarios.Item("ident", dgvUsuarios.CurrentRow.Index).Value
                ' One row per system type is protected from deletion: ident 1 for the first type,
                ' ident 3 for the others.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    If posi = 1 Then
                        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "El usuario que selecciono, no se puede eliminar")
                        picMsg.Focus()
                    Else
                        elimina()
                    End If
                Else
                    If posi = 3 Then
                        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "El usuario que selecciono, no se puede eliminar")
                        picMsg.Focus()
                    Else
                        elimina()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub elimina()
        ' Deletes by the selected row's key, trimmed before being used in the query.
        IClsManttoTablas.operacion("DELETE FROM tbl00001tk WHERE clave='" & Funciones_Globales.ValidarSQL(Trim(dgvUsuarios.Item("cClave2", dgvUsuarios.CurrentRow.Index).Value)) & "'")
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Sent only for the first system type; the xBase pack command removes rows already
            ' marked as deleted.
            IClsManttoTablas.operacion("pack tbl00001tk")
        End If
        ' Fields are cleared before the reload; the inputs keep their enabled state.
        limpia()
        llenar()

    End Sub


    Private Sub chkDesac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDesac.Click

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        limpia()
        op = 2
        ' The integer 1 converts to True, enabling all inputs for a new record.
        habilitarControl(1)
    End Sub

    Private Sub habilitarControl(ByVal tipo As Boolean)
        txtClave.Enabled = tipo
        txtMaterno.Enabled = tipo
        txtNombre.Enabled = tipo
        txtPaterno.Enabled = tipo
        txtCorreo.Enabled = tipo
        txtpassword.Enabled = tipo
        txtSMTP.Enabled = tipo
        chkSSL.Enabled = tipo
        txtPuerto.Enabled = tipo
    End Sub

    Private Sub txtCorreo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCorreo.TextChanged
        ' Only typing in the box fills the server; setting the text from code, as limpia and the
        ' row click do, leaves txtSMTP unchanged.
        If txtCorreo.Focused Then

            If txtCorreo.Text.IndexOf("@") > 0 Then
                txtSMTP.Text = "smtp." & txtCorreo.Text.Substring(txtCorreo.Text.IndexOf("@") + 1)
            Else
                txtSMTP.Text = ""
            End If

        End If
    End Sub

    Private Sub txtPuerto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPuerto.KeyPress
        ' Key filtering for the port is done by the shared helper Enteros.
        ICLSLlenaControl.Enteros(e, txtPuerto)
    End Sub

    Private Sub txtPuerto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPuerto.LostFocus
        ' Leaving the box empty puts in 0, so the insert statement, which uses the text as it is,
        ' gets a number.
        If txtPuerto.Text = "" Then
            txtPuerto.Text = "0"
        End If

    End Sub


    Private Sub picMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMsg.LostFocus
        ' Clears the notice once the user moves off the message picture.
        ICLSLlenaControl.Mensaje(LblInfo, picMsg, "")
    End Sub

    Private Sub btnConcep_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnConcep.MouseDown
        ' The key is shown in txtClave2 only while the mouse button is held down; MouseUp hides it
        ' again.
        txtClave2.Visible = True
        txtClave2.Text = txtClave.Text
    End Sub

    Private Sub btnConcep_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnConcep.MouseUp
        txtClave2.Visible = False
    End Sub
End Class
End Namespace
