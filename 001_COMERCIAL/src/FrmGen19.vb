' Maintains operators in tbloperarios, where each operator code and name is stored once per
' assigned process, so the grid DgvOperarios lists one process per row for the code in txtCodOper.
' A code typed in (on losing focus) or picked through the F3 lookup loads the rows joined to
' procesos into the grid. Clicking the code column shows btnGrid, which opens FrmGen002_Busquedas
' to add a process. Saving inserts or updates each grid row and reloads it. The grid always ends
' in a blank row, and r, iColumna and the global GCampo/Gtabla/GCondicion values are shared across
' these steps.
Namespace COMERCIAL
Public Class FrmGen19
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Set to "Nuevo" whenever the form is cleared, and to "Modifica" once an existing operator's
    ''' rows are loaded.
    ''' </summary>
    Dim sOperacion As String
    Dim sIdOper As String
    ''' <summary>
    ''' Display rectangle of the current cell, written by ponerboton and read by catalogoF3 to place
    ''' the lookup form beside the cell.
    ''' </summary>
    Dim r As New Rectangle
    ''' <summary>
    ''' Column of the last clicked grid cell; desplegarVentana and catalogoF3 act only when it is 0.
    ''' </summary>
    Private iColumna As Integer

    Private Sub FrmGen19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Catalogo de Operarios")
            Me.BackColor = System.Drawing.SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 2)
            sOperacion = "Nuevo"
            ' Starts the grid with its single blank row, which every fill routine below keeps at
            ' the end.
            Me.DgvOperarios.Rows.Add()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub PicMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            If txtCodOper.Text <> "" And txtNomOper.Text <> "" Then
                ' Row 0's first cell must be filled, so at least one process has been assigned
                ' before anything is written.
                If DgvOperarios.Item(0, 0).Value <> "" Then
                    ' Stops at RowCount - 2 so the trailing blank row is skipped.
                    For i = 0 To DgvOperarios.RowCount - 2
                        Dim sId As String = DgvOperarios.Item(cIdOperario.Index, i).Value
                        ' Rows with no idoperario are skipped. An id of "0" is set by
                        ' desplegarVentana for newly added processes and produces an INSERT. Any
                        ' other id updates that row, so an edited code or name is written to every
                        ' row of the operator.
                        If sId <> "" Then
                            If DgvOperarios.Item(cIdOperario.Index, i).Value.ToString = "0" Then
                                iClsManttoTablas.operacion("INSERT INTO tbloperarios(codoper,nomoper,idproces)values('" & sqlTexto(txtCodOper.Text) & "','" & sqlTexto(txtNomOper.Text) & "'," & DgvOperarios.Item(cIdPross.Index, i).Value & ")")
                            Else
                                iClsManttoTablas.operacion("UPDATE tbloperarios SET codoper='" & sqlTexto(txtCodOper.Text) & "',nomoper='" & sqlTexto(txtNomOper.Text) & "',idproces=" & DgvOperarios.Item(cIdPross.Index, i).Value & " WHERE idoperario=" & DgvOperarios.Item(cIdOperario.Index, i).Value)
                            End If
                        End If
                    Next
                    ' Reloads from the database so new rows get their real idoperario in place of
                    ' "0".
                    Dim dt As DataTable = iCLSdevuelveDts.DevuelveDTS("clave,nombre,id_pross,idoperario", "procesos inner join tbloperarios on procesos.id_pross=tbloperarios.idproces", "where codoper='" & sqlTexto(txtCodOper.Text) & "'", 0).Tables(0)
                    DgvOperarios.Rows.Clear()
                    DgvOperarios.Rows.Add()
                    ' Grid columns 0 to 3 are filled by position with clave, nombre, id_pross and
                    ' idoperario. Each pass adds a row ahead, so two result rows leave the grid
                    ' with three rows, the last one blank.
                    For i = 0 To dt.Rows.Count - 1
                        DgvOperarios.Item(0, i).Value = dt(i)(0)
                        DgvOperarios.Item(1, i).Value = dt(i)(1)
                        DgvOperarios.Item(2, i).Value = dt(i)(2)
                        DgvOperarios.Item(3, i).Value = dt(i)(3)
                        DgvOperarios.Rows.Add()
                    Next

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Transacción exitosa!!!", 0)
                    PicMsg.Focus()
                Else

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Falta por asignar al menos un proceso para este operario", 1)
                    PicMsg.Focus()
                End If

            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Datos insuficientes para realizar la operación", 2)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        buscaOperario(txtCodOper)

    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        Me.txtCodOper.Text = ""
        Me.txtNomOper.Text = ""
        DgvOperarios.Rows.Clear()
        DgvOperarios.Rows.Add()
        sOperacion = "Nuevo"
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        ' The form is closed and then disposed explicitly.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FrmGen19_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If txtCodOper.Text <> "" Then
                If MsgBox("Deseas eliminar al operario", vbInformation + vbYesNo) = vbYes Then
                    ' Deletes every row with this code, removing all of the operator's process
                    ' assignments at once.
                    iClsManttoTablas.operacion("Delete from tbloperarios where codoper='" & sqlTexto(txtCodOper.Text) & "'")
                    sOperacion = "Nuevo"
                    Me.txtCodOper.Text = ""
                    Me.txtNomOper.Text = ""
                    DgvOperarios.Rows.Clear()
                    DgvOperarios.Rows.Add()
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El registro solicitado se eliminó de forma correcta", 0)
                    PicMsg.Focus()
                End If
            Else
                Me.iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "No existen datos para borrar", 2)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCodOper_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodOper.KeyPress
        ' Enter acts like Tab and moves focus to the next control.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodOper_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodOper.KeyUp
        ' Key code 114 is Keys.F3, which opens the same lookup as btnConcepto.
        If e.KeyCode = 114 Then
            buscaOperario(txtCodOper)
        End If
    End Sub

    ''' <summary>
    ''' Clears the grid, sets the global lookup fields, and lists one entry per operator (grouped by
    ''' codoper and nomoper) through BuscaF3. If a code comes back in FrmGen002_Busquedas.GCodigo,
    ''' the code, name and that operator's processes are loaded. With no code, the grid stays at one
    ''' blank row.
    ''' </summary>
    Private Sub buscaOperario(ByVal txtCodigo As TextBox)

        GCampo1 = "codoper"
        GCampo2 = "nomoper"
        GCampo3 = "idoperario"
        Gtabla = "tbloperarios"
        GCondicion = "WHERE "
        Me.DgvOperarios.Rows.Clear()
        Me.DgvOperarios.Rows.Add()
        Dim dt As DataTable = iCLSdevuelveDts.DevuelveDTS("codoper as codigo,nomoper as descripcion,1 as identificador", "tbloperarios", "group by codoper,nomoper", 2).Tables(0)
        iclsConfiguraControl.BuscaF3(txtCodigo, 0, 1, dt)
        ' String comparison with "" makes this true only for a non-empty code.
        If FrmGen002_Busquedas.GCodigo > "" Then
            txtCodOper.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtNomOper.Text = FrmGen002_Busquedas.GDescripcion.Trim
            sIdOper = FrmGen002_Busquedas.Gidentificador.Trim
            Dim dtPross As DataTable = iCLSdevuelveDts.DevuelveDTS("clave,nombre,id_pross,idoperario", "procesos inner join tbloperarios on procesos.id_pross=tbloperarios.idproces", "where codoper='" & sqlTexto(txtCodOper.Text) & "'", 5).Tables(0)
            For i = 0 To dtPross.Rows.Count - 1
                DgvOperarios.Item(0, i).Value = dtPross(i)(0)
                DgvOperarios.Item(1, i).Value = dtPross(i)(1)
                DgvOperarios.Item(2, i).Value = dtPross(i)(2)
                DgvOperarios.Item(3, i).Value = dtPross(i)(3)
                DgvOperarios.Rows.Add()
            Next
            sOperacion = "Modifica"
        End If
    End Sub

    ''' <summary>
    ''' Reloads the operator whenever the code box loses focus with text in it, discarding any
    ''' unsaved grid edits.
    ''' </summary>
    Private Sub txtCodOper_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodOper.LostFocus

        If txtCodOper.Text <> "" Then
            DgvOperarios.Rows.Clear()
            DgvOperarios.Rows.Add()
            txtNomOper.Text = iCLSdevuelveDts.DevuelveValor("nomoper", "tbloperarios", "WHERE codoper='" & sqlTexto(txtCodOper.Text) & "'", "S")
            ' The text "NULL" back from DevuelveValor is treated as no matching code, so the form
            ' stays ready for a new operator.
            If txtNomOper.Text = "NULL" Then
                txtNomOper.Text = ""
                sOperacion = "Nuevo"
            Else
                sIdOper = iCLSdevuelveDts.DevuelveValor("idoperario", "tbloperarios", "WHERE codoper='" & sqlTexto(txtCodOper.Text) & "'", "S")
                ' The name is queried again and trimmed; the first query above only served the
                ' "NULL" check.
                txtNomOper.Text = iCLSdevuelveDts.DevuelveValor("nomoper", "tbloperarios", "WHERE codoper='" & sqlTexto(txtCodOper.Text) & "'", "S").Trim
                Dim dt As DataTable = iCLSdevuelveDts.DevuelveDTS("clave,nombre,id_pross,idoperario", "procesos inner join tbloperarios on procesos.id_pross=tbloperarios.idproces", "where codoper='" & sqlTexto(txtCodOper.Text) & "'", 2).Tables(0)
                For i = 0 To dt.Rows.Count - 1
                    DgvOperarios.Item(0, i).Value = dt(i)(0)
                    DgvOperarios.Item(1, i).Value = dt(i)(1)
                    DgvOperarios.Item(2, i).Value = dt(i)(2)
                    DgvOperarios.Item(3, i).Value = dt(i)(3)
                    DgvOperarios.Rows.Add()
                Next

                sOperacion = "Modifica"
            End If
        End If
    End Sub

    Private Sub DgvActividades_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOperarios.CellContentClick

    End Sub

    Private Sub DgvActividades_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvOperarios.CellClick
        Try

            ' Clicks on the column header (RowIndex -1) are ignored.
            If e.RowIndex < 0 Then
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 1)
                iColumna = e.ColumnIndex

                DgvOperarios.Focus()
                ubicarCelda(e.ColumnIndex, e.RowIndex)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub ubicarCelda(ByVal col1 As Integer, ByVal ren1 As Integer)
        ' The lookup button is shown only on the process-code column and hidden for any other
        ' column.
        If col1 = cCodPross.Index Then
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 2)
            ponerboton()
        Else
            btnGrid.Visible = 0
        End If
    End Sub

    Private Sub ponerboton()

        ' Stores the rectangle in r so catalogoF3 can later place the lookup form at this cell.
        r = DgvOperarios.GetCellDisplayRectangle(DgvOperarios.CurrentCell.ColumnIndex, DgvOperarios.CurrentCell.RowIndex, True)
        DgvOperarios.GetCellDisplayRectangle(DgvOperarios.CurrentCell.ColumnIndex, DgvOperarios.CurrentCell.RowIndex, False)

        ' Right-aligns the button inside the cell. For example, a cell at X=100 and 80 wide with a
        ' 20-wide button gives x=160, placed at 161 and Y+7.
        Dim x As Integer = r.X + r.Width - btnGrid.Width
        Dim y As Integer = r.Y

        btnGrid.Location = New Point(x + 1, y + 7)

        btnGrid.Visible = 1
    End Sub

    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click

        Try
            desplegarVentana()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub desplegarVentana()
        ' Only column 0 opens the process lookup; other columns do nothing here.
        If iColumna = 0 Then

            Dim cmp1 As String
            cmp1 = "clave"
            Dim cmp2, cmp3 As String
            cmp2 = "nombre"
            cmp3 = "id_pross"
            Dim tbl As String
            tbl = "procesos"
            Dim cond As String
            cond = "WHERE "

            Dim procesos As String

            procesos = catalogoF3(cmp1, cmp2, cmp3, tbl, cond, FrmGen002_Busquedas)

            If procesos > "" Then
                ' A process code already present in any grid row is rejected, so the same process
                ' is never assigned twice in the grid.
                If bBuscaProceso(procesos) Then

                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El proceso que desea asignar ya existe... Favor de introducir otro proceso!!!", 2)
                    PicMsg.Focus()
                Else
                    DgvOperarios.Item(cCodPross.Index, DgvOperarios.CurrentRow.Index).Value = procesos
                    DgvOperarios.Item(cNombrePross.Index, DgvOperarios.CurrentRow.Index).Value = FrmGen002_Busquedas.GDescripcion.Trim()
                    DgvOperarios.Item(cIdPross.Index, DgvOperarios.CurrentRow.Index).Value = FrmGen002_Busquedas.Gidentificador.Trim()
                    ' Only when the chosen row is the last data row (just above the blank one) is
                    ' it marked with idoperario "0" for insertion and a new blank row added.
                    ' Changing an existing row keeps its id, so saving updates that row instead.
                    If DgvOperarios.CurrentRow.Index = DgvOperarios.RowCount - 2 Then
                        DgvOperarios.Item(cIdOperario.Index, DgvOperarios.CurrentRow.Index).Value = "0"
                        DgvOperarios.Rows.Add()
                    End If
                    DgvOperarios.Focus()
                End If
            End If

        End If


    End Sub


    ''' <summary>
    ''' Has no declared return type and returns 0 or 1, which the caller uses as False or True. Each
    ''' cell is trimmed before comparison, but the searched code is not.
    ''' </summary>
    Function bBuscaProceso(ByVal sCodProc As String)
        bBuscaProceso = 0
        For i = 0 To DgvOperarios.RowCount - 1
            Dim sCodigo As String = DgvOperarios.Item(cCodPross.Index, i).Value
            If Trim(sCodigo) = sCodProc Then
                bBuscaProceso = 1
                Exit For
            End If
        Next
        Return bBuscaProceso
    End Function

    ''' <summary>
    ''' Converts r's top-left from grid coordinates to the screen and places f there, then shows it
    ''' modally. FrmGen002_Busquedas also receives the field, table and condition globals. For any
    ''' other form, GCampo1 takes the current row's process code. Returns the chosen code only when
    ''' iColumna is 0, otherwise "".
    ''' </summary>
    Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As System.Windows.Forms.Form) As String

        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
        Dim p As New Point
        p.X = r.X
        p.Y = r.Y
        p = DgvOperarios.PointToScreen(p)
        catalogoF3 = ""

        f.StartPosition = FormStartPosition.Manual

        If f.Name = "FrmGen002_Busquedas" Then
            GCampo1 = cmp1
            GCampo2 = cmp2
            GCampo3 = cmp3
            Gtabla = tbl
            GCondicion = cond
            f.Left = p.X
            ' Cells lower than 160 pixels on screen put the form 135 pixels below the cell (Y=200
            ' gives 335). Higher cells use 22 pixels (Y=100 gives 122).
            If p.Y > 160 Then
                f.Top = p.Y + 174 - 39
            Else
                f.Top = p.Y + 22
            End If

        Else
            f.Left = p.X + 25
            f.Top = p.Y + 18
            GCampo1 = DgvOperarios.Item(cCodPross.Index, DgvOperarios.CurrentRow.Index).Value.ToString.Trim
        End If
        ' Blocks until the lookup form closes; its results are read afterwards from its shared
        ' fields.
        f.ShowDialog()
        DgvOperarios.Focus()
        btnGrid.Visible = 0
        If iColumna = 0 Then
            catalogoF3 = FrmGen002_Busquedas.GCodigo
        End If

    End Function

    Private Sub txtCodOper_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodOper.GotFocus

    End Sub

    Private Sub DgvOperarios_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvOperarios.KeyUp
        ' Key code 46 is Keys.Delete.
        If e.KeyCode = 46 Then
            If MsgBox("Deseas eliminar el registro seleccionado", vbQuestion + vbYesNo) = vbYes Then
                ' The database row is deleted only when nombre and id_pross are filled. It is
                ' matched on columns 2 (id_pross) and 3 (idoperario), so a process added but not
                ' yet saved is only removed from the grid.
                If Convert.ToString(DgvOperarios.Item(1, DgvOperarios.CurrentRow.Index).Value) > "" And Convert.ToString(DgvOperarios.Item(2, DgvOperarios.CurrentRow.Index).Value) > "" Then
                    iClsManttoTablas.operacion("delete from tbloperarios where idproces=" & DgvOperarios.Item(2, DgvOperarios.CurrentRow.Index).Value & " and idoperario=" & DgvOperarios.Item(3, DgvOperarios.CurrentRow.Index).Value)
                End If
                ' The grid's new-row placeholder cannot be removed, so it is left in place; the
                ' success message still shows.
                If Not DgvOperarios.CurrentRow.IsNewRow Then DgvOperarios.Rows.Remove(DgvOperarios.CurrentRow)
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se realizó de forma exitosa....", 1)
                PicMsg.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function sqlTexto(ByVal sTexto As String) As String
        Return Replace(sTexto, "'", "''")
    End Function
End Class
End Namespace
