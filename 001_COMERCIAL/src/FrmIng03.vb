' Lets the user list, add, edit and delete rows of the moldes table through a grid and a set of
' entry boxes. Load binds the process list and the grid, then clears the entry boxes. Clicking a
' row copies it into the boxes and stores its id_molde, which turns Save from an insert into an
' update. Save and Delete both reload the grid and clear the boxes afterwards, so idMolde is back
' at 0 after each successful change.
Namespace COMERCIAL
''' <summary>
''' Catalog of operations (menu Ingeniería › Operaciones): the moldes table, each operation with its
''' code, name, process, cavities and change time. FrmIng11 adds one such row per process when
''' operations are not kept apart (configuration 44); this form keeps them when they are.
''' </summary>
Public Class FrmIng03
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' id_molde of the operation being edited; 0 while a new one is entered.
    ''' </summary>
    Dim idMolde As Integer

    Private Sub FrmIng03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSConfiguraControl.InicializaForm(Me, "Catálogo de Operaciones")
            ' The combo's value is the process clave, so SelectedValue is the key that Save writes
            ' into moldes.proceso.
            cboProceso.DataSource = ICLSdevuelveDts.DevuelveDTS("clave,nombre", "procesos", "ORDER BY clave").Tables(0)
            cboProceso.DisplayMember = "nombre"
            cboProceso.ValueMember = "clave"
            llenar()
            limpiar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenar()
        DgvOperacion.DataSource = ICLSdevuelveDts.DevuelveDTS("id_molde,cve_molde AS Clave,nombre AS Nombre,proceso AS Proceso,n_cav AS Cavidades,tcambiom AS TCambio,observacio AS Observacion", "moldes", "ORDER BY cve_molde").Tables(0)
        ' The column stays in the data because CellClick reads it, but the user never sees it.
        DgvOperacion.Columns("id_molde").Visible = False
    End Sub

    Private Sub limpiar()
        idMolde = 0
        txtClave.Text = ""
        txtNombre.Text = ""
        ' A new operation starts with one cavity and a change time of zero.
        txtCavidades.Text = "1"
        txtTCambio.Text = "0"
        txtObserv.Text = ""
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub

    Private Sub DgvOperacion_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOperacion.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        With DgvOperacion.Rows(e.RowIndex)
            idMolde = CInt(.Cells("id_molde").Value)
            txtClave.Text = .Cells("Clave").Value.ToString.Trim
            txtNombre.Text = .Cells("Nombre").Value.ToString.Trim
            cboProceso.SelectedValue = .Cells("Proceso").Value.ToString.Trim
            txtCavidades.Text = .Cells("Cavidades").Value.ToString
            txtTCambio.Text = .Cells("TCambio").Value.ToString
            txtObserv.Text = .Cells("Observacion").Value.ToString.Trim
        End With
        ' The code box is locked while editing because the UPDATE never changes cve_molde, so the
        ' duplicate check made at insert time still holds.
        txtClave.Enabled = False
    End Sub

    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        limpiar()
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "", 0)
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            If txtClave.Text.Trim = "" Or txtNombre.Text.Trim = "" Or cboProceso.SelectedValue Is Nothing Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Capture la clave, el nombre y el proceso de la operación", 1)
                Exit Sub
            End If
            ' IsNumeric also accepts decimals such as 2.5, which CInt below rounds to 2 before
            ' saving.
            If Not IsNumeric(txtCavidades.Text) Or Not IsNumeric(txtTCambio.Text) Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Las cavidades y el tiempo de cambio deben ser números enteros", 1)
                Exit Sub
            End If
            Dim proceso As String = cboProceso.SelectedValue.ToString.Trim
            If idMolde = 0 Then
                ' Only new codes are checked for duplicates; an edit keeps the code it already
                ' has.
                If CInt(Consulta("SELECT COUNT(*) FROM moldes WHERE cve_molde=?", txtClave.Text.Trim).Rows(0)(0)) > 0 Then
                    ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "La clave de la operación ya existe", 1)
                    Exit Sub
                End If
                ' The code doubles as codigo_m, the code shown in structures; state, ownership and
                ' integrator flag take the values FrmIng11 gives a new operation.
                Ejecuta("INSERT INTO moldes(Cve_molde,nombre,n_cav,Tcambiom,codigo_m,estado,proceso,observacio,propiedad,integrador) VALUES (?,?,?,?,?,1,?,?,1,0)",
                        txtClave.Text.Trim, txtNombre.Text.Trim, CInt(txtCavidades.Text), CInt(txtTCambio.Text), txtClave.Text.Trim, proceso, txtObserv.Text.Trim)
            Else
                Ejecuta("UPDATE moldes SET nombre=?,n_cav=?,Tcambiom=?,proceso=?,observacio=? WHERE id_molde=?",
                        txtNombre.Text.Trim, CInt(txtCavidades.Text), CInt(txtTCambio.Text), proceso, txtObserv.Text.Trim, idMolde)
            End If
            ' Reloading and then clearing leaves idMolde at 0, so the next Save inserts unless a
            ' row is clicked again.
            llenar()
            limpiar()
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Operación guardada", 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' An operation used by a product structure or assigned to a work centre stays.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Try
            If idMolde = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Seleccione la operación a eliminar", 1)
                Exit Sub
            End If
            ' Both counts always run. moldes_maquina.cve_molde holds the operation's id_molde, not
            ' its code, because FrmIng09 joins it to MOL.id_molde, so the id is passed as text.
            If CInt(Consulta("SELECT COUNT(*) FROM estruc_producto WHERE id_molde=?", idMolde).Rows(0)(0)) > 0 Or
               CInt(Consulta("SELECT COUNT(*) FROM moldes_maquina WHERE cve_molde=?", idMolde.ToString).Rows(0)(0)) > 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "La operación no se puede eliminar, ya que esta asignada a una estructura o a un centro de trabajo", 2)
                Exit Sub
            End If
            ' The user is asked to confirm only after the usage check passes; answering No keeps
            ' the row selected and the boxes filled.
            If MsgBox("Deseas eliminar el registro seleccionado", vbYesNo) = vbYes Then
                Ejecuta("DELETE FROM moldes WHERE id_molde=?", idMolde)
                llenar()
                limpiar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
