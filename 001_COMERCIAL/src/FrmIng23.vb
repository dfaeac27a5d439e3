' Maintains a named collection of formulas and the variables they use. The name typed in TxtCodigo
' keys a row in tblnombreformula. dgvValores holds variables as name, value and id, and
' DgvFormulas holds formula text and id. desplegar loads both grids and tsbGuardar_Click writes
' them back. In both grids an id of "0" marks a row not yet stored, so save inserts those rows and
' updates the rest. Formulas are built by dragging a variable into a formula cell, which appends
' "[name]", or by the operator buttons; Button1 swaps each bracketed name for its value and
' evaluates the text as VBScript.
Namespace COMERCIAL
Public Class FrmIng23


#Region "DIM"

    ''' <summary>
    ''' Helper instances shared by every handler; the form only calls InicializaForm, Mensaje,
    ''' formulas, BuscaF3, DevuelveValor, DevuelveDTS and operacion on them.
    ''' </summary>
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Either "Nuevo" or "Actualiza"; only "Nuevo" makes save insert a new tblnombreformula row
    ''' before writing the grids.
    ''' </summary>
    Dim sOperacion As String
    'Manejo de valores
    Dim sValorAnt As String
    ''' <summary>
    ''' sValorAnt holds a variable name captured when editing starts and sValorNue holds the name
    ''' after editing, so formulas can be renamed to match.
    ''' </summary>
    Dim sValorNue As String
    ''' <summary>
    ''' Scratch table reused by desplegar and bttnCodigo_Click; each use overwrites the previous
    ''' contents.
    ''' </summary>
    Dim dtFormula As DataTable
#End Region


    Private Sub FrmIng23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Etiquetas de ayuda
            Dim tip As New System.Windows.Forms.ToolTip()
            ' Help tips for the formula-building buttons, shown after a short delay.
            With tip
                .IsBalloon = False
                .ToolTipIcon = ToolTipIcon.Warning
                .ToolTipTitle = "LORLEREL i® Producción"
                .AutomaticDelay = 300
                .InitialDelay = 1

                .SetToolTip(btnSum, "Realiza la operación de Suma entre dos valore A+B=C")
                .SetToolTip(btnRes, "Realiza la operación de Resta entre dos valore A-B=C")
                .SetToolTip(btnMulti, "Realiza la operación de Multiplicación entre dos valore A*B=C")
                .SetToolTip(btnDiv, "Realiza la operación de División entre dos valore A/B=C")
                .SetToolTip(btnMod, "Devuelve el resto de una división A Mod B")
                .SetToolTip(btnExp, "Realiza el exponencial entre dos números A^B=C")
                .SetToolTip(btnParenIzq, "Abre parentesis según la presedencia de la operación")
                .SetToolTip(btnParenDer, "Cierra parentesis según la presedencia de la operación")
                .SetToolTip(btnComa, "Simbolo que te permite dividir los parametros de una función")
                .SetToolTip(btnRound, "Redondea x con y lugares decimales")
                .SetToolTip(btnAbs, "Devuelve el valor absoluto de x")
                .SetToolTip(btnRaiz, "Devuelve la raíz cuadrada de x")
            End With

            IClsConfiguraControl.InicializaForm(CType(Me, Form), "Catálogo de Fórmulas")

            Me.BackColor = System.Drawing.SystemColors.Control


            'Limpiar mensaje
            ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "", 3)

            ' The form opens in the same state nuevo produces: no stored collection, one blank
            ' variable row and one blank formula row.
            sOperacion = "Nuevo"

            ' Columns are name, value and id; value defaults to "1", and id "0" means the row is
            ' not yet stored.
            dgvValores.Rows.Add("", "1", "0")

            ' Needed so DgvFormulas raises DragOver and DragDrop when a variable is dragged from
            ' dgvValores.
            DgvFormulas.AllowDrop = True

            ' Columns are formula text and id; id "0" means an unsaved formula.
            DgvFormulas.Rows.Add("", "0")


        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

#Region "EVENTOS"
    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        'Limpiar mensaje
        ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "", 7)
    End Sub

#End Region

    ''' <summary>
    ''' Writes the whole screen in three steps: the collection name (only when new), then each
    ''' variable row, then each formula row. It then reloads everything through desplegar so freshly
    ''' inserted rows receive their database ids. An exception stops the loop where it happens, and
    ''' rows written before that point stay written.
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            Dim iIdNombreForm As Integer
            ' A blank name stops the save and only shows a message.
            If TxtCodigo.Text <> "" Then

                If sOperacion = "Nuevo" Then
                    iClsManttoTablas.operacion("INSERT INTO tblnombreformula(nombre)values('" & TextoSql(TxtCodigo.Text) & "')")
                Else
                End If
                ' The id is read back by name on both paths, so it also works right after the
                ' insert above.
                iIdNombreForm = iCLSdevuelveDts.DevuelveValor("idnomform", "tblnombreformula", "where nombre='" & TextoSql(TxtCodigo.Text) & "'", "I")

                ' Rows with an empty name are skipped, which lets the blank starter row stay in
                ' the grid harmlessly.
                For x As Integer = 0 To dgvValores.RowCount - 1
                    'Valores
                    If dgvValores.Item(0, x).Value <> "" Then
                        ' Id "0" means the row came from Load, nuevo or the Insert key rather than
                        ' from the database.
                        If dgvValores.Item(2, x).Value = "0" Then
                            'insert
                            iClsManttoTablas.operacion("INSERT INTO tblValorFormula(idnomform,nombre,valor)values('" & iIdNombreForm & "','" & TextoSql(dgvValores.Item(0, x).Value) & "'," & NumeroSql(dgvValores.Item(1, x).Value) & ")")
                        Else
                            'update

                            iClsManttoTablas.operacion("update tblValorFormula set nombre='" & TextoSql(dgvValores.Item(0, x).Value) & "',valor=" & NumeroSql(dgvValores.Item(1, x).Value) & " where idvalor=" & dgvValores.Item(2, x).Value)
                        End If
                    End If

                Next

                'Actualizar tblformula y estruc_producto
                For x As Integer = 0 To DgvFormulas.RowCount - 1
                    'Formulas 
                    If DgvFormulas.Item(0, x).Value <> "" Then
                        ' Same insert-or-update rule as the variables, keyed on the formula id in
                        ' column 1.
                        If DgvFormulas.Item(1, x).Value = "0" Then
                            'insert
                            iClsManttoTablas.operacion("INSERT INTO tblFormulas(idnomform,formula)values('" & iIdNombreForm & "','" & TextoSql(DgvFormulas.Item(0, x).Value) & "')")
                        Else

                            ' Tag holds the text loaded by desplegar, so only formulas whose text
                            ' changed since loading are rewritten, along with the product
                            ' structures that use them.
                            If Convert.ToString(DgvFormulas.Rows(x).Tag).CompareTo(DgvFormulas.Item(0, x).Value) <> 0 Then

                                Dim stemp As String
                                Dim stemp2 As String
                                ' Before copying into estruc_producto, every "]" becomes "=1]".
                                ' For example, "[A]*2" is stored there as "[A=1]*2".
                                Dim stemp3 As String = "=1]"

                                stemp = CStr(DgvFormulas.Item(1, x).Value)
                                stemp2 = CStr(DgvFormulas.Item(0, x).Value)

                                stemp2 = stemp2.Replace("]", stemp3)

                                ' One configured system name uses SUBSTR and every other uses
                                ' SUBSTRING; both match rows whose FORMULA starts with "<id>:".
                                ' For id 12, that is the first 3 characters equal to "12:".
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' The whole FORMULA value is replaced by "<id>:" followed by
                                    ' the rewritten text, keeping the id prefix so later lookups
                                    ' still match.
                                    iClsManttoTablas.operacion("update estruc_producto set formula='" & stemp & ":" & TextoSql(stemp2) & "' where SUBSTR(FORMULA,1," & stemp.Length + 1 & ")='" & stemp & ":'")
                                Else
                                    iClsManttoTablas.operacion("update estruc_producto set formula='" & stemp & ":" & TextoSql(stemp2) & "' where SUBSTRING(FORMULA,1," & stemp.Length + 1 & ")='" & stemp & ":'")
                                End If

                                iClsManttoTablas.operacion("update tblFormulas set formula='" & TextoSql(DgvFormulas.Item(0, x).Value) & "' where idformula=" & DgvFormulas.Item(1, x).Value)

                            End If
                        End If
                    End If

                Next
                ' Reloads by the stored name's id as text. This refreshes ids and Tags and
                ' switches sOperacion to "Actualiza", so a second save updates instead of
                ' inserting again.
                desplegar(iCLSdevuelveDts.DevuelveValor("idnomform", "tblnombreformula", "where nombre='" & TextoSql(TxtCodigo.Text) & "'", "S").Trim)
                MsgBox("La transacción se realizó de forma correcta")
            Else
                ' Shows the message and moves focus to picMensajes; its LostFocus handler later
                ' clears the message.
                ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "Faltan datos por introducir", 0)
                picMensajes.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads both grids from the database for one collection id, given as text and placed
    ''' unquoted into the WHERE clause. An id with no rows leaves both grids empty.
    ''' </summary>
    Private Sub desplegar(ByVal sidNombre As String)
        Try

            'Cargar valores y formulas
            dgvValores.Rows.Clear()
            DgvFormulas.Rows.Clear()

            ' Column order nombre, valor, idvalor matches the grid's name, value and id columns.
            dtFormula = iCLSdevuelveDts.DevuelveDTS("nombre,valor,idvalor", "tblValorFormula", "where idnomform=" & sidNombre, 0).Tables(0)
            DgvFormulas.Rows.Clear()
            For f As Integer = 0 To dtFormula.Rows.Count - 1
                dgvValores.Rows.Add(dtFormula(f).Item(0).ToString.Trim, dtFormula(f).Item(1).ToString.Trim, dtFormula(f).Item(2))
            Next

            dtFormula = iCLSdevuelveDts.DevuelveDTS("formula,idformula", "tblFormulas", "where idnomform=" & sidNombre, 0).Tables(0)
            DgvFormulas.Rows.Clear()
            For g As Integer = 0 To dtFormula.Rows.Count - 1
                ' Tag keeps the trimmed text as loaded, which save compares against to detect
                ' edits.
                Dim iFila As Integer = DgvFormulas.Rows.Add(dtFormula(g).Item(0).ToString.Trim, dtFormula(g).Item(1))
                DgvFormulas.Rows(iFila).Tag = dtFormula(g).Item(0).ToString.Trim
            Next
            ' Marks the screen as showing a stored collection, so save will not insert the name
            ' again.
            sOperacion = "Actualiza"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a search over every collection, where Codigo and Identificador are both idnomform and
    ''' Descripcion is the name. It then reads the choice from FrmGen002_Busquedas.
    ''' </summary>
    Private Sub bttnCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCodigo.Click
        Try

            dtFormula = iCLSdevuelveDts.DevuelveDTS("idnomform as Codigo,nombre as Descripcion,idnomform as Identificador", "tblnombreformula", "", 0).Tables(0)
            IClsConfiguraControl.BuscaF3(TxtCodigo, 0, 1, dtFormula)


            ' The code treats an empty GCodigo as no selection, and then leaves the screen
            ' unchanged.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                TxtCodigo.Text = FrmGen002_Busquedas.GDescripcion
                Dim siNombre As String = FrmGen002_Busquedas.Gidentificador

                desplegar(siNombre)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvFormulas_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvFormulas.CellClick

    End Sub

    Private Sub txtFormula_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula.KeyPress
        ' Key filtering for txtFormula is delegated entirely to the helper's formulas method.
        ICLSLlenaControl.formulas(e, txtFormula)
    End Sub

    Private Sub txtFormula_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFormula.HandleDestroyed

    End Sub
    Private Sub TsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DgvFormulas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvFormulas.CellEndEdit
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Delete removes the current formula after confirmation; Insert appends a blank unsaved
    ''' formula row.
    ''' </summary>
    Private Sub DgvFormulas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvFormulas.KeyDown

        Try
            If e.KeyCode = Keys.Delete Then

                ' MsgBox returns 6 for Yes.
                If MsgBox("Deseas eliminar la fórmula seleccionado", MsgBoxStyle.YesNo) = 6 Then

                    Dim iIdformula As Integer
                    ' Column 1 holds the formula id, which is "0" for a row not yet saved.
                    iIdformula = DgvFormulas.Item(1, DgvFormulas.CurrentRow.Index).Value

                    ' Deletion is allowed only when the lookup returns the string "NULL", which
                    ' the code treats as no estruc_producto FORMULA starting with "<id>:". The
                    ' database row is removed first, then the grid row.
                    If iCLSdevuelveDts.DevuelveValor("FORMULA", "estruc_producto", "where SUBSTRING(FORMULA,1," & iIdformula.ToString.Length + 1 & ")='" & DgvFormulas.Item(1, DgvFormulas.CurrentRow.Index).Value & ":'", "S") = "NULL" Then
                        iClsManttoTablas.operacion("delete from tblformulas where idformula=" & DgvFormulas.Item(1, DgvFormulas.CurrentRow.Index).Value)
                        'borrar
                        DgvFormulas.Rows.RemoveAt(DgvFormulas.CurrentRow.Index)
                    Else
                        MsgBox("Esta fórmula NO SE PUEDE ELIMINAR debido a que esta asignada a una o varias estructura")
                    End If

                End If

            ElseIf e.KeyCode = Keys.Insert Then
                DgvFormulas.Rows.Add("", "0")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the whole collection, meaning its formulas, variables and name, but only when none
    ''' of its formulas is referenced by a product structure. Afterwards the screen resets through
    ''' nuevo.
    ''' </summary>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            Dim sNomForm As String

            If DgvFormulas.RowCount > 0 Then

                If MsgBox("Deseas eliminar todas las fórmulas de la colección", MsgBoxStyle.YesNo) = 6 Then
                    'Verificar que fórmula que ya se estuvieran utilizando no se puedan borrar

                    sNomForm = iCLSdevuelveDts.DevuelveValor("idnomform", "tblnombreformula", "where nombre='" & TextoSql(TxtCodigo.Text) & "'", "S")

                    ' "NULL" means the typed name is not stored, so nothing is deleted and no
                    ' message is shown.
                    If sNomForm <> "NULL" Then

                        Dim dtFormula As DataTable
                        Dim stemp As String
                        Dim sFormula As String

                        ' Collects every formula id belonging to the named collection, taken from
                        ' the database rather than from the grid.
                        dtFormula = iCLSdevuelveDts.DevuelveDTS("FR.idformula", "tblnombreformula NFR inner join tblFormulas FR on NFR.idnomform=fr.idnomform", "where nombre='" & TextoSql(TxtCodigo.Text) & "'", 0).Tables(0)

                        Dim bEli As Boolean = True

                        For g As Integer = 0 To dtFormula.Rows.Count - 1

                            ' The id's text length sizes the prefix comparison. For example, id 7
                            ' compares the first 2 characters with "7:".
                            stemp = dtFormula(g).Item(0)

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sFormula = iCLSdevuelveDts.DevuelveValor("FORMULA", "estruc_producto", "where SUBSTR(FORMULA,1," & stemp.Length + 1 & ") = '" & dtFormula(g).Item(0) & ":'", "S")
                            Else
                                sFormula = iCLSdevuelveDts.DevuelveValor("FORMULA", "estruc_producto", "where SUBSTRING(FORMULA,1," & stemp.Length + 1 & ") = '" & dtFormula(g).Item(0) & ":'", "S")
                            End If
                            ' The first referenced formula blocks the whole deletion, so the
                            ' remaining ids are not checked.
                            If sFormula <> "NULL" Then
                                bEli = False
                                Exit For
                            End If
                        Next

                        If bEli Then
                            'Borrar formulas validas

                            iClsManttoTablas.operacion("delete from tblFormulas where idnomform=" & sNomForm)
                            iClsManttoTablas.operacion("delete from tblValorFormula where idnomform=" & sNomForm)

                            iClsManttoTablas.operacion("delete from tblnombreformula where idnomform=" & sNomForm)

                            nuevo()

                        Else
                            MsgBox("Esta fórmula NO SE PUEDE ELIMINAR debido a que esta asignada a una o varias estructura")
                        End If


                    End If
                End If
            Else
                MsgBox("No existen colección de fórmulas para ser eliminadas")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub FrmIng23_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub TxtCodigo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodigo.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the name box loads the collection when that name is already stored. For an unknown
    ''' name, the grids and sOperacion stay as they are, so a new collection can be typed in.
    ''' </summary>
    Private Sub TxtCodigo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus
        Try
            If TxtCodigo.Text <> "" Then
                Dim iNombre As String

                iNombre = iCLSdevuelveDts.DevuelveValor("idnomform", "tblnombreformula", "WHERE nombre='" & TextoSql(TxtCodigo.Text) & "'", "S")

                If iNombre <> "NULL" Then
                    desplegar(iNombre)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNuevo.Click

        nuevo()

    End Sub
    ''' <summary>
    ''' Clears the name and both grids, seeds one blank row in each, and returns to "Nuevo",
    ''' matching the state after Load.
    ''' </summary>
    Private Sub nuevo()
        TxtCodigo.Clear()

        DgvFormulas.Rows.Clear()
        dgvValores.Rows.Clear()

        dgvValores.Rows.Add("", "1", "0")

        DgvFormulas.Rows.Add("", "0")

        sOperacion = "Nuevo"

    End Sub

    ''' <summary>
    ''' Delete removes the current variable after confirmation, but only if no formula row in the
    ''' grid contains "[name]". Insert appends a blank variable with value "1" and id "0".
    ''' </summary>
    Private Sub dgvValores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvValores.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then

                If MsgBox("Deseas eliminar el valor de la variable seleccionada", MsgBoxStyle.YesNo) = 6 Then
                    'Verificamos que el valor no esta utulizado
                    Dim sValor As String
                    sValor = dgvValores.Item(0, dgvValores.CurrentRow.Index).Value

                    For k As Integer = 0 To DgvFormulas.RowCount - 1
                        Dim sFor As String
                        Dim bResult As Boolean
                        sFor = DgvFormulas.Item(0, k).Value

                        ' The match includes the brackets, so deleting "A" is not blocked by
                        ' "[AB]", only by "[A]".
                        bResult = sFor IsNot Nothing AndAlso sFor.Contains("[" & sValor & "]")
                        If bResult Then
                            MsgBox("No se puede eliminar las variable seleccionada, ya que está asignada a una fórmula")
                            Exit Sub
                        End If
                    Next

                    ' Removes the row by its idvalor, which is "0" for a row never saved.
                    iClsManttoTablas.operacion("delete from tblValorFormula where idvalor=" & dgvValores.Item(2, dgvValores.CurrentRow.Index).Value)
                    dgvValores.Rows.RemoveAt(dgvValores.CurrentRow.Index)
                End If
            ElseIf e.KeyCode = Keys.Insert Then
                dgvValores.Rows.Add("", "1", "0")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvValores_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgvValores.DragDrop

    End Sub

    ''' <summary>
    ''' Starts a drag carrying the clicked row's index as a boxed Integer. DgvFormulas_DragDrop
    ''' reads that Integer back to find the variable name.
    ''' </summary>
    Private Sub dgvValores_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvValores.MouseDown
        Try
            Dim iRow As Integer

            ' No drag starts when the current cell is empty.
            If dgvValores.Item(dgvValores.CurrentCell.ColumnIndex, dgvValores.CurrentRow.Index).Value Is Nothing Then

            Else
                iRow = dgvValores.HitTest(e.X, e.Y).RowIndex

                ' HitTest returns -1 when the mouse is not over a row, such as on headers or blank
                ' space.
                If iRow >= 0 Then
                    dgvValores.DoDragDrop(CType(iRow, Object), DragDropEffects.All)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvFormulas_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DgvFormulas.DragOver
        ' Accepting the drag as Move is what lets DragDrop fire on this grid.
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub DgvFormulas_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DgvFormulas.DragDrop
        Try
            Dim iIndex As Integer
            Dim cCellHitTestInfo As DataGridView.HitTestInfo
            Dim iColumn As Integer

            ' The payload is the row index in dgvValores placed there by dgvValores_MouseDown.
            iIndex = Convert.ToInt32(e.Data.GetData(Type.GetType("System.Int32")))

            ' DragEventArgs gives screen coordinates, so they are converted to the grid's client
            ' area before the hit test.
            Dim p As Point = DgvFormulas.PointToClient(New Point(e.X, e.Y))
            cCellHitTestInfo = DgvFormulas.HitTest(p.X, p.Y)

            ' Drops outside a cell are ignored. A drop on any column still appends to column 0,
            ' the formula text.
            If cCellHitTestInfo.Type = DataGridViewHitTestType.Cell Then

                Dim indexRow As Integer = cCellHitTestInfo.RowIndex

                iColumn = 0

                ' Appends the variable in brackets. For example, a cell holding "2*" with variable
                ' "Largo" becomes "2*[Largo]".
                DgvFormulas.Rows(indexRow).Cells(iColumn).Value = DgvFormulas.Rows.Item(indexRow).Cells(iColumn).Value & "[" & dgvValores.Rows.Item(iIndex).Cells(0).Value & "]"

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' One handler for every operator button, appending to the formula of the current row. Round,
    ''' Abs and Sqr append the VBScript function name and an opening parenthesis. Mod and the
    ''' exponent button append their caption with a space on each side, and the rest append the
    ''' caption as is.
    ''' </summary>
    Private Sub btnSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSum.Click, btnRes.Click, btnMulti.Click, btnDiv.Click, btnMod.Click, _
                btnParenIzq.Click, btnParenDer.Click, btnRound.Click, btnRaiz.Click, btnExp.Click, btnAbs.Click, btnComa.Click

        Try
            Dim btn As Button

            btn = CType(sender, Button)

            If btn.Name = "btnRound" Then
                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & "Round("
            ElseIf btn.Name = "btnAbs" Then
                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & "Abs("
            ElseIf btn.Name = "btnRaiz" Then
                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & "Sqr("
            ElseIf btn.Name = "btnMod" Then
                ' The spaces keep a word operator such as Mod from merging with the operands next
                ' to it.
                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & " " & btn.Text & " "

            ElseIf btn.Name = "btnExp" Then
                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & " " & btn.Text & " "
            Else

                DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = DgvFormulas.Rows.Item(DgvFormulas.CurrentRow.Index).Cells(0).Value & btn.Text

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Evaluates the current formula. It copies the text character by character, and each "[name]"
    ''' is replaced by that variable's value from the grid. For example, "[A]*2" with A equal to 3
    ''' becomes "3*2", which VBScript evaluates to 6, and the result is shown in txtResult.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            If DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value = "" Then
                MsgBox("No existe una Fómula para evaluar... Favor de generar una Fórmula")
            Else
                Dim sFormula As String

                sFormula = CStr(DgvFormulas.Rows(DgvFormulas.CurrentRow.Index).Cells(0).Value)


                Dim array As Char() = sFormula.ToArray()


                Dim stemp As String = Nothing
                ' Flag that is 1 while reading between "[" and "]"; those characters build the
                ' variable name in stemp3 instead of the output in stemp.
                Dim stemp2 As Byte = 0
                Dim stemp3 As String = Nothing
                Dim icalibre_ini As Integer = 0

                For caracter As Integer = 0 To array.Length - 1
                    If CStr(array(caracter)) = "[" Then
                        stemp2 = 1
                    ElseIf CStr(array(caracter)) <> "]" Then
                        If stemp2 = 1 Then
                            stemp3 = stemp3 & CStr(array(caracter))
                        Else
                            stemp = stemp & CStr(array(caracter))
                        End If
                    Else
                        ''''aquí se esta leyendo el valor de la matriz'''''
                        If CStr(array(caracter)) = "]" Then
                            ' A name with no matching variable gives "", so "[X]+1" becomes "+1"
                            ' before evaluation.
                            stemp = stemp & buscaValor(stemp3)
                            stemp2 = 0
                            stemp3 = ""
                            icalibre_ini = icalibre_ini + 1
                        Else
                        End If
                    End If
                Next caracter

                ' The substituted text runs through the script control as a VBScript expression,
                ' so operators and functions follow VBScript rules.
                Dim oScriptControl As MSScriptControl.ScriptControl
                oScriptControl = New MSScriptControl.ScriptControlClass
                oScriptControl.Language = "VBScript"

                ' CDbl requires a numeric result; anything else raises an error that the Catch
                ' shows as a message.
                txtResult.Text = CStr(CDbl(oScriptControl.Eval(stemp)))

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the value column of the first dgvValores row whose name equals sValor exactly, or ""
    ''' when none matches.
    ''' </summary>
    Public Function buscaValor(ByVal sValor As String) As String
        buscaValor = ""
        Try

            For g As Integer = 0 To dgvValores.RowCount - 1
                If dgvValores.Item(0, g).Value = sValor Then
                    buscaValor = dgvValores.Item(1, g).Value
                    Exit For
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Doubles each single quote so the text fits inside a quoted SQL literal. Convert.ToString
    ''' turns Nothing into "".
    ''' </summary>
    Private Function TextoSql(ByVal v As Object) As String
        Return Convert.ToString(v).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses with the invariant culture, so the decimal separator must be "." and a comma makes it
    ''' throw. The round-trip "R" format writes the value back with ".", so "2.50" becomes "2.5".
    ''' </summary>
    Private Function NumeroSql(ByVal v As Object) As String
        Return Double.Parse(Convert.ToString(v), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub dgvValores_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvValores.CellBeginEdit
        ' Captures the name column of the current row before any edit; dgvValores_CellEndEdit
        ' compares against it.
        sValorAnt = dgvValores.Rows.Item(dgvValores.CurrentRow.Index).Cells(0).Value
    End Sub

    ''' <summary>
    ''' After an edit, every formula's "[old]" becomes "[new]". Renaming A to Ancho turns "[A]*2"
    ''' into "[Ancho]*2" and leaves "[AB]" untouched. When the name did not change, the replace does
    ''' nothing.
    ''' </summary>
    Private Sub dgvValores_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvValores.CellEndEdit
        Try
            sValorNue = dgvValores.Rows.Item(dgvValores.CurrentRow.Index).Cells(0).Value

            For j As Integer = 0 To DgvFormulas.RowCount - 1
                Dim sFormula As String = CStr(DgvFormulas.Rows.Item(j).Cells(0).Value)
                ' Empty formula cells are skipped.
                If sFormula <> "" Then

                    sFormula = sFormula.Replace("[" & sValorAnt & "]", "[" & sValorNue & "]")
                    DgvFormulas.Rows.Item(j).Cells(0).Value = sFormula
                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
