' Maintains the rows of tblConceptos_Improductivos, each linked to a department, through a grid
' and four text boxes. On load the grid is filled from a join with tbldepartamentos and sOperacion
' starts as "Nuevo". Selecting a grid row copies its values into the boxes, stores the concept and
' department ids in sIdConcep and sIdDepto, and switches sOperacion to "Modifica". Save inserts or
' updates according to sOperacion, delete removes the row with id sIdConcep, and both reload the
' grid. A department code becomes an id when the user leaves the code box, or through the F3 key
' or button search.
Namespace COMERCIAL
Public Class FrmGen26
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Holds "Nuevo" or "Modifica": save picks INSERT or UPDATE from it, and delete runs only under
    ''' "Modifica".
    ''' </summary>
    Dim sOperacion As String = Nothing
    ''' <summary>
    ''' Id of the selected concept, set only from grid column 3; it goes unquoted into the UPDATE
    ''' and DELETE WHERE clauses.
    ''' </summary>
    Dim sIdConcep As String = Nothing
    ''' <summary>
    ''' Department id kept as text and concatenated unquoted into the SQL.
    ''' </summary>
    Dim sIdDepto As String

    Private Sub FrmGen26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Conceptos Improductivos")
        Me.BackColor = SystemColors.Control
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
        llenaGrid()
        sOperacion = "Nuevo"
    End Sub
    ''' <summary>
    ''' Sets the shared OdbConnection search fields (code, name and id columns, and the table)
    ''' before BuscaF3 runs, then reads the choice back from FrmGen002_Busquedas's shared fields. An
    ''' empty GCodigo leaves the boxes and sIdDepto unchanged.
    ''' </summary>
    Private Sub buscarDepto(ByVal txtCodigo As TextBox)
        OdbConnection.GCampo1 = "codigo"
        OdbConnection.GCampo2 = "nombre"
        OdbConnection.GCampo3 = "id"
        OdbConnection.Gtabla = "tbldepartamentos"
        OdbConnection.GCondicion = "WHERE "
        iclsConfiguraControl.BuscaF3(txtCodigo)

        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodDepto.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtNomDepto.Text = FrmGen002_Busquedas.GDescripcion.Trim
            sIdDepto = FrmGen002_Busquedas.Gidentificador.Trim
        End If
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        buscarDepto(txtCodDepto)
    End Sub

    ''' <summary>
    ''' Repeats the two-argument Mensaje call used on load and takes focus back to PicMsg.
    ''' </summary>
    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
        PicMsg.Focus()
    End Sub

    ''' <summary>
    ''' Grid column order is concept code, concept name, department name, concept id, department id;
    ''' dgvImpro_SelectionChanged reads the cells by these indexes.
    ''' </summary>
    Private Sub llenaGrid()
        dgvImpro.Rows.Clear()
        Dim dtsImpro As DataTable
        dtsImpro = iCLSdevuelveDts.DevuelveDTS("CI.codigo,CI.nombre,DE.nombre,CI.id,DE.id", "tblConceptos_Improductivos CI inner join tbldepartamentos DE on CI.id_depto=DE.id", "", 0).Tables(0)
        For x As Integer = 0 To dtsImpro.Rows.Count - 1
            dgvImpro.Rows.Add(dtsImpro(x)(0), dtsImpro(x)(1), dtsImpro(x)(2), dtsImpro(x)(3), dtsImpro(x)(4))
        Next
    End Sub

    ''' <summary>
    ''' Doubling quotes keeps the typed code inside the SQL literal. The code treats the text "NULL"
    ''' from DevuelveValor as no match.
    ''' </summary>
    Private Sub txtCodDepto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodDepto.LostFocus
        If txtCodDepto.Text <> "" Then
            Dim sNomInpro As String
            sNomInpro = iCLSdevuelveDts.DevuelveValor("nombre", "tbldepartamentos", "where codigo='" & txtCodDepto.Text.Replace("'", "''") & "'", "S").Trim
            If sNomInpro <> "NULL" Then
                txtNomDepto.Text = sNomInpro
                ' Same WHERE clause as above. When the code is not found, sIdDepto and the name
                ' box keep their earlier values.
                sIdDepto = iCLSdevuelveDts.DevuelveValor("id", "tbldepartamentos", "where codigo='" & txtCodDepto.Text.Replace("'", "''") & "'", "S")
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de departamento no existe!!!", 2)
                PicMsg.Focus()
            End If
        End If
    End Sub

    Private Sub dgvImpro_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvImpro.SelectionChanged
        Try
            ' Mono adds a row before it puts its values in, and the first row added selects itself.
            If dgvImpro.RowCount > 0 AndAlso dgvImpro(0, dgvImpro.CurrentRow.Index).Value IsNot Nothing Then
                txtCodInpro.Text = dgvImpro(0, dgvImpro.CurrentRow.Index).Value.ToString.Trim
                txtNomInpro.Text = dgvImpro(1, dgvImpro.CurrentRow.Index).Value.ToString.Trim
                txtNomDepto.Text = dgvImpro(2, dgvImpro.CurrentRow.Index).Value.ToString.Trim
                ' The grid holds only the department name, so the code is looked up by the id in
                ' column 4.
                txtCodDepto.Text = iCLSdevuelveDts.DevuelveValor("codigo", "tbldepartamentos", "WHERE id=" & dgvImpro(4, dgvImpro.CurrentRow.Index).Value.ToString.Trim, "S")
                ' The cell Object is converted implicitly to String.
                sIdConcep = dgvImpro(3, dgvImpro.CurrentRow.Index).Value
                sIdDepto = dgvImpro(4, dgvImpro.CurrentRow.Index).Value.ToString.Trim
                sOperacion = "Modifica"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
        Dispose()
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        ' Clearing the boxes does not reset sIdConcep or sIdDepto; "Nuevo" keeps them out of the
        ' SQL until they are set again.
        txtCodInpro.Text = ""
        txtNomInpro.Text = ""
        txtCodDepto.Text = ""
        txtNomDepto.Text = ""
        sOperacion = "Nuevo"
        txtCodInpro.Focus()
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            ' All three boxes must be filled, and the department name is not checked. And
            ' evaluates every operand.
            If txtCodInpro.Text <> "" And txtNomInpro.Text <> "" And txtCodDepto.Text <> "" Then
                If sOperacion = "Nuevo" Then
                    ' sIdDepto goes in unquoted as a numeric id. It is read here for the code in the
                    ' box, since a toolbar click does not leave the box.
                    sIdDepto = iCLSdevuelveDts.DevuelveValor("id", "tbldepartamentos", "where codigo='" & txtCodDepto.Text.Replace("'", "''") & "'", "S").Trim
                    If sIdDepto = "NULL" Then
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El código de departamento no existe!!!", 2)
                        PicMsg.Focus()
                        Exit Sub
                    End If
                    ' Quotes are doubled in the text values, and the id is numeric.
                    iClsManttoTablas.operacion("INSERT INTO tblConceptos_Improductivos(codigo,nombre,id_depto)values('" & txtCodInpro.Text.Replace("'", "''") & "','" & txtNomInpro.Text.Replace("'", "''") & "'," & sIdDepto & ")")
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Transacción exitosa!!!", 1)
                    PicMsg.Focus()
                    sOperacion = "Modifica"
                Else
                    ' sIdDepto here comes from the last grid selection, code lookup or search, not
                    ' from a fresh read of the code box.
                    iClsManttoTablas.operacion("UPDATE tblConceptos_Improductivos SET codigo='" & txtCodInpro.Text.Replace("'", "''") & "',nombre='" & txtNomInpro.Text.Replace("'", "''") & "',id_depto=" & sIdDepto & " WHERE id=" & sIdConcep)
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro fue actualizado!!!", 1)
                    PicMsg.Focus()
                End If
                ' Both branches reload the grid, so a new or changed row appears right away.
                llenaGrid()
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Datos insuficientes para realizar la operación", 3)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            ' Deleting needs a selected row ("Modifica") and a filled department code box.
            If txtCodDepto.Text <> "" And sOperacion = "Modifica" Then
                ' 68 is the YesNo style (4) plus the Information icon (64), so the reply is Yes or
                ' No.
                If MsgBox("Deseas eliminar el registro seleccionado", 68) = MsgBoxResult.Yes Then
                    iClsManttoTablas.operacion("Delete from tblConceptos_Improductivos where id=" & sIdConcep)
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro solicitado se eliminó de forma correcta", 0)
                    PicMsg.Focus()
                    ' The form returns to the empty "Nuevo" state so the next save inserts.
                    sOperacion = "Nuevo"
                    txtCodInpro.Text = ""
                    txtNomInpro.Text = ""
                    txtCodDepto.Text = ""
                    txtNomDepto.Text = ""
                    llenaGrid()
                End If
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen datos para borrar", 3)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCodDepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodDepto.KeyPress
        ' Enter becomes Tab, so focus leaves the box and txtCodDepto_LostFocus resolves the code.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodDepto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodDepto.KeyUp
        ' F3 opens the same department search as btnConcepto.
        If e.KeyCode = Keys.F3 Then
            buscarDepto(txtCodDepto)
        End If
    End Sub
End Class
End Namespace
