' Keeps the maquinas table, shown in the grid DgvMaquinas, and lets the user insert, rename,
' delete, or set its Estado column to 1 (baja) or 0 (tsbActiva). The string field operacion is
' shared between handlers: "alta" makes tstAgregar insert a new key, and "modificacion" makes it
' update the row whose key is in TxtClave. Selecting a grid row copies that row into the text
' boxes and switches operacion to "modificacion", while tstNuevo switches it back to "alta". Every
' write is followed by llenagrid, which reloads the grid from the table.
Namespace COMERCIAL
Public Class FrmIng02
    Private WithEvents bsDatos As New BindingSource
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim iclsManttoTablas As New ClsManttoTablas
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim iclsConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Holds either "alta" or "modificacion"; tstAgregar branches on it and does nothing for any
    ''' other value.
    ''' </summary>
    Public operacion As String
    Private Sub FrmIng02_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
#Region "Eventos form"
    ''' <summary>
    ''' Load starts the form in insert mode. Column 0 holds the key, and freezing it keeps the key
    ''' visible while the other columns scroll sideways.
    ''' </summary>
    Private Sub FrmMaquinas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Catálogo Centros de trabajo")
            Me.BackColor = SystemColors.Control
            iclsLlenaControl.Mensaje(LblInfo, imgInfo, "")
            llenagrid()
            operacion = "alta"
            DgvMaquinas.Columns(0).Frozen = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Cargar Datos"
    ''' <summary>
    ''' Rebinds the grid to the first table of a fresh query over every column of maquinas, so the
    ''' grid always reflects the latest writes.
    ''' </summary>
    Private Sub llenagrid()
        Try
            DgvMaquinas.DataSource = ICLSdevuelveDts.DevuelveDTS("*", "maquinas", "").Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Eventos DGV"
    ''' <summary>
    ''' Copies the current row's key into iclsManttoTablas.clave on every key press, before checking
    ''' which key was pressed.
    ''' </summary>
    Private Sub DgvMaquinas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvMaquinas.KeyDown
        If DgvMaquinas.CurrentRow Is Nothing Then Exit Sub
        iclsManttoTablas.clave = DgvMaquinas.Item(0, DgvMaquinas.CurrentRow.Index).Value
        ' Delete works only when the current cell is past column 0, so pressing Delete on the key
        ' column is ignored.
        If e.KeyCode = Keys.Delete And DgvMaquinas.CurrentCell.ColumnIndex > 0 Then
            If DgvMaquinas.RowCount > 0 Then
                iclsLlenaControl.Mensaje(LblInfo, imgInfo, "Eliminar registro")
                imgInfo.Focus()
                elimina()
            Else
                iclsLlenaControl.Mensaje(LblInfo, imgInfo, "No existen elemento por eliminar")
                imgInfo.Focus()
            End If

        End If
    End Sub
#End Region

#Region "Eliminar"
    ''' <summary>
    ''' Refuses the delete if either check below finds dependent rows; otherwise it deletes the
    ''' record and reloads the grid. In the key, single quotes are doubled before it goes into SQL,
    ''' so A'1 becomes the literal 'A''1'.
    ''' </summary>
    Private Sub elimina()

        Try

            If MsgBox("¿Deseas eliminar definitivamente el centro de trabajo seleccionado?", MsgBoxStyle.YesNoCancel) = vbYes Then
                Dim Band As Boolean
                Dim Question As String
                Dim sClave As String
                sClave = Trim(DgvMaquinas.Item(0, DgvMaquinas.CurrentRow.Index).Value).Replace("'", "''")
                ' The first check asks whether a planea_produccion row for this key has a Finicial
                ' to Ffinal span covering the server date. The SQL date syntax depends on
                ' sTipoSistema.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Question = ICLSdevuelveDts.DevuelveBand("maquina", "planea_produccion", "WHERE maquina ='" & sClave & "' AND BETWEEN({^" & iclsLlenaControl.FechaServer.ToString("yyyy/MM/dd") & "},Finicial,Ffinal)")
                Else
                    Question = ICLSdevuelveDts.DevuelveBand("maquina", "planea_produccion", "WHERE maquina ='" & sClave & "' AND (Finicial<='" & iclsLlenaControl.FechaServer.ToString("yyyy/MM/dd") & "' and Ffinal>='" & iclsLlenaControl.FechaServer.ToString("yyyy/MM/dd") & "')")
                End If
                If Question = 1 Then
                    MsgBox("No se puede eliminar el centro de trabajo, ya que tiene producción asignada", MsgBoxStyle.OkOnly)
                Else
                    ' The second check looks for any row in Grupos with this key; the delete runs
                    ' only when both checks come back negative.
                    Band = ICLSdevuelveDts.DevuelveBand("Maquina", "Grupos", "WHERE Maquina='" & sClave & "'")
                    If Band = True Then
                        MsgBox("No se puede eliminar este centro de trabajo, ya que tiene ciclos asignados", MsgBoxStyle.OkOnly)
                    Else
                        iclsManttoTablas.operacion("DELETE FROM maquinas WHERE clave = '" & sClave & "'")
                        llenagrid()
                        ' When the grid is left empty there is no current row, so SelectionChanged
                        ' takes its no-row branch, which leaves the text boxes untouched; they are
                        ' cleared here instead.
                        If DgvMaquinas.RowCount = 0 Then
                            TxtClave.Text = ""
                            TxtNombre.Text = ""
                        End If
                    End If
                End If
            End If
            Call iclsLlenaControl.Mensaje(LblInfo, imgInfo, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
#End Region

#Region "Dar de baja"
    ''' <summary>
    ''' Marks the record inactive by setting Estado to 1. Unlike elimina, it checks only for a
    ''' planea_produccion row covering the server date and does not look at Grupos.
    ''' </summary>
    Private Sub baja()

        Try
            If DgvMaquinas.RowCount > 0 Then
                If MsgBox("Deseas dar de baja el centro de trabajo seleccionado", MsgBoxStyle.YesNoCancel) = vbYes Then
                    Dim sClave As String
                    Dim Question As String
                    sClave = DgvMaquinas.Item(0, DgvMaquinas.CurrentRow.Index).Value.ToString.Trim.Replace("'", "''")
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        Question = ICLSdevuelveDts.DevuelveBand("maquina", "planea_produccion", "WHERE maquina ='" & sClave & "' AND BETWEEN({^" & iclsLlenaControl.FechaServer.ToString("yyyy-MM-dd") & "},Finicial,Ffinal)")
                    Else
                        Question = ICLSdevuelveDts.DevuelveBand("maquina", "planea_produccion", "WHERE maquina ='" & sClave & "' AND (Finicial<='" & iclsLlenaControl.FechaServer.ToString("yyyyMMdd") & "' and Ffinal>='" & iclsLlenaControl.FechaServer.ToString("yyyyMMdd") & "')")
                    End If
                    If Question = 1 Then
                        MsgBox("No se puede dar de baja este centro de trabajo, ya que tiene producción asignada", MsgBoxStyle.OkOnly)
                    Else
                        iclsManttoTablas.operacion("UPDATE maquinas SET Estado =1 WHERE clave = '" & sClave & "'")

                        Call llenagrid()
                    End If
                End If
            Else
                MsgBox("No existen elementos para dar de baja")
            End If
            iclsLlenaControl.Mensaje(LblInfo, imgInfo, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Botonera"
    ''' <summary>
    ''' Enables the key box again (SelectionChanged disables it) and returns the form to insert
    ''' mode.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        TxtClave.Enabled = True
        iclsLlenaControl.limpiarControl(Me, True)
        operacion = "alta"
        TxtClave.Focus()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click

        Try
            If operacion = "alta" Then
                If TxtClave.Text.Trim <> "" Then

                    ' The insert runs only when the lookup for this key returns the string "NULL",
                    ' meaning no row with this key was found.
                    If ICLSdevuelveDts.DevuelveValor("*", "Maquinas", "WHERE clave ='" & TxtClave.Text.Replace("'", "''") & "'", "S") = "NULL" Then
                        iclsManttoTablas.clave = TxtClave.Text
                        iclsManttoTablas.nombre = TxtNombre.Text
                        ' The new row takes the two typed values, and consumo_kw, precio_kw, linea
                        ' and estado all start at 0, so the record begins active.
                        iclsManttoTablas.operacion("INSERT INTO maquinas (clave,nombre,consumo_kw,precio_kw,linea,estado) VALUES ('" & iclsManttoTablas.clave.ToString.Replace("'", "''") & "','" & iclsManttoTablas.nombre.ToString.Replace("'", "''") & "',0,0,0,0)")
                        Call Me.llenagrid()
                        iclsLlenaControl.limpiarControl(Me)
                        Call llenagrid()
                    Else
                        iclsLlenaControl.Mensaje(LblInfo, imgInfo, "El registro ya existe")
                        imgInfo.Focus()
                    End If
                Else
                    iclsLlenaControl.Mensaje(LblInfo, imgInfo, "El campo clave obligatorio, no debe de ir en blanco")
                    imgInfo.Focus()
                End If
            ElseIf operacion = "modificacion" Then
                ' This update also writes 0 into consumo_kw, precio_kw and linea, so any other
                ' values stored there are overwritten on every save.
                iclsManttoTablas.operacion("UPDATE maquinas SET nombre='" & TxtNombre.Text.Replace("'", "''") & "',consumo_kw=0 ,precio_kw= 0 ,linea=0 WHERE clave = '" & TxtClave.Text.Replace("'", "''") & "'")
                llenagrid()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBaja.Click
        baja()
    End Sub

#End Region

#Region "Txb"
    Private Sub TxbClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtClave.KeyPress
        iclsLlenaControl.Letras(e, TxtClave)
    End Sub
    Private Sub TxbNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNombre.KeyPress
        iclsLlenaControl.Letras(e, TxtNombre)
    End Sub
#End Region
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns early on an empty grid, since elimina reads CurrentRow without checking it.
    ''' </summary>
    Private Sub tstElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstElimina.Click
        If DgvMaquinas.RowCount = 0 Then
            Exit Sub
        End If
        elimina()
    End Sub
    ''' <summary>
    ''' Loading a row disables TxtClave so the key cannot change, because the update in tstAgregar
    ''' locates the row by TxtClave.
    ''' </summary>
    Private Sub DgvMaquinas_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMaquinas.SelectionChanged
        If DgvMaquinas.CurrentRow IsNot Nothing Then
            TxtClave.Text = DgvMaquinas.Item(0, DgvMaquinas.CurrentRow.Index).Value.ToString.Trim
            TxtNombre.Text = DgvMaquinas.Item(1, DgvMaquinas.CurrentRow.Index).Value.ToString.Trim
            TxtClave.Enabled = False
            operacion = "modificacion"
            ' When Estado is "0" the row is active, so only tsbBaja is enabled; any other value
            ' enables only tsbActiva.
            If DgvMaquinas.Item("Estado", DgvMaquinas.CurrentRow.Index).Value.ToString.Trim = "0" Then
                tsbBaja.Enabled = True
                tsbActiva.Enabled = False
            Else
                tsbBaja.Enabled = False
                tsbActiva.Enabled = True
            End If
        Else
            operacion = "alta"
        End If
    End Sub
    ''' <summary>
    ''' Messages are shown together with a focus move to imgInfo, and they stay up until focus
    ''' leaves it, which clears them here.
    ''' </summary>
    Private Sub imgInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgInfo.LostFocus
        iclsLlenaControl.Mensaje(LblInfo, imgInfo, "")
    End Sub

    ''' <summary>
    ''' Reverses baja by setting Estado back to 0 for the current row's key, then reloads the grid
    ''' so the button states are recomputed on selection.
    ''' </summary>
    Private Sub tsbActiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbActiva.Click
        Dim sClave As String
        sClave = DgvMaquinas.Item(0, DgvMaquinas.CurrentRow.Index).Value.ToString.Trim.Replace("'", "''")
        iclsManttoTablas.operacion("UPDATE maquinas SET Estado=0 WHERE clave = '" & sClave & "'")

        Call llenagrid()
    End Sub
End Class
End Namespace
