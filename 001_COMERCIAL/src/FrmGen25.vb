' Maintains the departments table: rows are listed in a grid, and one record at a time is created,
' edited or deleted through three text boxes, with outcomes shown through LblInfo and PicMsg. Two
' shared fields drive every write: sOperacion chooses insert or update on save, and sIdDepto names
' the row that update and delete target. Grid selection, a successful insert and a successful
' delete switch between the two modes. The grid is reloaded from the table after each write.
Namespace COMERCIAL
Public Class FrmGen25

    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Save tests only for exactly "Nuevo", so any other value takes the update path.
    ''' </summary>
    Dim sOperacion As String = Nothing
    ''' <summary>
    ''' Id of the record being edited, set from the grid selection or read back after an insert; it
    ''' is concatenated unquoted into WHERE clauses.
    ''' </summary>
    Dim sIdDepto As String = Nothing

    Private Sub FrmGen25_Load(sender As Object, e As EventArgs) Handles Me.Load
        iclsConfiguraControl.InicializaForm(Me, "Catálogo Departamento")
        Me.BackColor = System.Drawing.SystemColors.Control
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", eRutinas.iInfo)
        Call llenaGrid()
        ' Set after filling the grid because adding rows can fire SelectionChanged, which would
        ' otherwise leave the form in edit mode.
        sOperacion = "Nuevo"
    End Sub
    Private Sub llenaGrid()
        dgvDepto.Rows.Clear()
        ' All columns are read and the first four are copied by position, so the grid's column
        ' order must match the table's column order.
        Dim dtblDepto As DataTable = iCLSdevuelveDts.DevuelveDTS("*", "tbldepartamentos", "", 0).Tables(0)
        For indice As Integer = 0 To dtblDepto.Rows.Count - 1
            dgvDepto.Rows.Add(dtblDepto(indice)(0), dtblDepto(indice)(1), dtblDepto(indice)(2), dtblDepto(indice)(3))
        Next
    End Sub
    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        Try
            ' All three fields must be non-empty before any database access; otherwise only the
            ' error message is shown.
            If txtCodDepto.Text <> "" And txtNomDepto.Text <> "" And txtRespDepto.Text <> "" Then
                If sOperacion = "Nuevo" Then
                    ' A result of "NULL" is taken to mean no row has this code, so the insert goes
                    ' ahead. Single quotes are doubled to keep the text inside the SQL literal.
                    If iCLSdevuelveDts.DevuelveValor("codigo", "tblDepartamentos", "WHERE codigo='" & txtCodDepto.Text.Replace("'", "''") & "'", "S").Trim = "NULL" Then
                        iClsManttoTablas.operacion("INSERT INTO tbldepartamentos(codigo,nombre,responsab)values('" & txtCodDepto.Text.Replace("'", "''") & "','" & txtNomDepto.Text.Replace("'", "''") & "','" & txtRespDepto.Text.Replace("'", "''") & "')")
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Transacción exitosa!!!", eRutinas.iExito)
                        PicMsg.Focus()
                        ' Reads back the new row's id by its code so that a second save updates
                        ' this row instead of inserting a duplicate.
                        sIdDepto = iCLSdevuelveDts.DevuelveValor("id", "tbldepartamentos", "where codigo='" & txtCodDepto.Text.Replace("'", "''") & "'", "S").Trim
                        sOperacion = "Modifica"
                    Else
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de Departamento ya existe!!", eRutinas.iConf)
                        PicMsg.Focus()
                        sOperacion = "Nuevo"
                    End If
                ElseIf iCLSdevuelveDts.DevuelveValor("codigo", "tblDepartamentos", "WHERE codigo='" & txtCodDepto.Text.Replace("'", "''") & "' AND id<>" & sIdDepto, "S").Trim = "NULL" Then
                    iClsManttoTablas.operacion("UPDATE tbldepartamentos SET codigo='" & txtCodDepto.Text.Replace("'", "''") & "',nombre='" & txtNomDepto.Text.Replace("'", "''") & "',responsab='" & txtRespDepto.Text.Replace("'", "''") & "' WHERE id=" & sIdDepto)
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro fue actualizado!!!", eRutinas.iAtencion)
                    PicMsg.Focus()
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de Departamento ya existe!!", eRutinas.iConf)
                    PicMsg.Focus()
                End If
                Call llenaGrid()
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Datos insuficientes para realizar la operación", eRutinas.iError)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the message when the picture box loses focus, then returns focus to it.
    ''' </summary>
    Private Sub PicMsg_LostFocus(sender As Object, e As EventArgs) Handles PicMsg.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", eRutinas.iNulo)
        PicMsg.Focus()
    End Sub
    Private Sub dgvDepto_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDepto.SelectionChanged
        Try
            ' Mono adds a row before it puts its values in, and the first row added selects itself.
            If dgvDepto.RowCount > 0 AndAlso dgvDepto.Item(0, dgvDepto.CurrentRow.Index).Value IsNot Nothing Then
                txtCodDepto.Text = dgvDepto.Item(0, dgvDepto.CurrentRow.Index).Value.ToString.Trim
                txtNomDepto.Text = dgvDepto.Item(1, dgvDepto.CurrentRow.Index).Value.ToString.Trim
                txtRespDepto.Text = dgvDepto.Item(2, dgvDepto.CurrentRow.Index).Value.ToString.Trim
                ' The id is read by column name, not by position like the three text fields.
                sIdDepto = dgvDepto.Item("cIdentAct", dgvDepto.CurrentRow.Index).Value
                sOperacion = "Modifica"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        txtCodDepto.Text = ""
        txtNomDepto.Text = ""
        txtRespDepto.Text = ""
        ' With sOperacion reset, the next save inserts instead of updating the previous selection.
        sOperacion = "Nuevo"
        txtCodDepto.Focus()
    End Sub
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        Try
            ' Delete is allowed only when a record is loaded in edit mode.
            If txtCodDepto.Text <> "" And sOperacion = "Modifica" Then
                If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The delete is refused while any row in tblConceptos_Improductivos still
                    ' references this department id.
                    If iCLSdevuelveDts.DevuelveValor("id_depto", "tblConceptos_Improductivos", "WHERE id_depto=" & sIdDepto, "S") = "NULL" Then
                        iClsManttoTablas.operacion("Delete from tbldepartamentos where id=" & sIdDepto)
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro solicitado se eliminó de forma correcta", eRutinas.iExito)
                        PicMsg.Focus()
                        ' Returns the form to insert mode with empty fields so the deleted id is
                        ' not reused.
                        sOperacion = "Nuevo"
                        txtCodDepto.Text = ""
                        txtNomDepto.Text = ""
                        txtRespDepto.Text = ""
                        Call llenaGrid()
                    Else
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede eliminar el registro tiene asociado conceptos improductivos!!!", eRutinas.iOk)
                        PicMsg.Focus()
                    End If
                End If
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen datos para borrar", eRutinas.iInfo)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
