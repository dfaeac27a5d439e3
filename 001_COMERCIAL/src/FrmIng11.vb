' Maintains the procesos catalog through a grid and an edit panel. llenar loads the table into
' DgvProceso and shows V_inef and Merma as percentage text. Selecting a row copies it into the
' text boxes and sets operacion to "modificacion", while the new button clears them and sets
' "alta". The save button converts the percentages back to stored values, then inserts or updates
' according to operacion, and may add a linked moldes row through grabarOperacion. Grid edits
' write single columns straight to the table, using columna and valAnt captured when editing
' starts.
Imports Belrera.Controles
Imports Belrera.Procesos
Imports Belrera.Integradores

Namespace COMERCIAL
Public Class FrmIng11
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Column index of the cell being edited. DgvProceso_CellBeginEdit sets it only while it is 0,
    ''' and Valid and DgvProceso_CellEndEdit read it.
    ''' </summary>
    Dim columna As Integer
    ''' <summary>
    ''' Cell value at the start of an edit. CellEndEdit compares against it to skip unchanged cells
    ''' and puts it back when a value is rejected.
    ''' </summary>
    Dim valAnt As String
    ''' <summary>
    ''' "alta" makes the save button insert, and "modificacion" makes it update. It is set by llenar
    ''' on an empty grid, by the selection handler and by the new button.
    ''' </summary>
    Public operacion As String
    Public KeyAscii As Short

    Private Sub FrmIng11_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmProceso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
        ICLSConfiguraControl.InicializaForm(Me, "Catálogo Procesos")
        Me.BackColor = SystemColors.Control
        llenar()
    End Sub

    Private Sub llenar()
        Try
            ' The query turns stored values back into percentages. V_inef 1800 gives
            ' (1800/3600)*100 = 50, shown as " 50.00%", and Merma 0.05 gives 5, shown as "
            ' 5.00%". STR pads each to six characters with two decimals, and the other handlers
            ' strip the trailing '%' from these texts.
            DgvProceso.DataSource = ICLSdevuelveDts.DevuelveDTS("clave,Nombre,STR(ROUND((V_inef/3600)*100,2),6,2) + '%' as v_inef,STR(ROUND((Merma*100),4),6,2) + '%' as Merma, Gop, Secuencia", "procesos").Tables(0)
            ' An empty grid has no row to select, so the next save must insert.
            If DgvProceso.RowCount = 0 Then
                operacion = "alta"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TstEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEmbarque.Click
        Dim gop As Byte
        Try
            ' Only key, efficiency and merma are required. Description and sequence are not
            ' checked before writing.
            If txtClave.Text <> "" And txtValInef.Text <> "" And txtmerma.Text <> "" Then

                gop = 0
                If chkGenera.Checked = True Then
                    ' The form saves 2 when checked and 0 when not. The grid handler writes 0 or
                    ' 2.
                    gop = 2
                End If

                ' The text is compared to 100 through implicit numeric conversion, so non-numeric
                ' text throws and is reported by the catch below.
                If txtmerma.Text <= 100 = True Then
                    If txtValInef.Text <= 100 = True Then
                        ' A percentage becomes seconds out of an hour: 50 gives 3600*50/100 =
                        ' 1800, which llenar turns back into 50.00%.
                        Dim vInefCalc As Double = FormatNumber(3600 * CDbl(txtValInef.Text) / 100, 2, TriState.True, TriState.True, TriState.False)
                        ' Merma goes from percent to fraction with four decimals: 5 gives 0.05.
                        Dim mermaCalc As Double = FormatNumber(CDbl(txtmerma.Text) / 100, 4, TriState.True, TriState.True, TriState.True)
                        If operacion = "alta" Then

                            ' DevuelveBand is 0 when no row matches. The else branch reports a
                            ' duplicate key.
                            If ICLSdevuelveDts.DevuelveBand("clave", "procesos", "WHERE clave='" & SqlTexto(txtClave.Text) & "'") = 0 Then

                                ' Secuencia is placed into the SQL as a bare number, so
                                ' txtSecuencia must hold digits. Its KeyPress handler admits only
                                ' digits, backspace and '-'.
                                IClsManttoTablas.operacion("INSERT INTO procesos(clave,Nombre,V_inef,Merma,Cost_mo,Cost_gi,Ccosto,Tipo_proc,Gop, Secuencia)" & "values('" & SqlTexto(txtClave.Text) & "','" & SqlTexto(txtDescrip.Text) & "'," & vInefCalc & "," & mermaCalc & ",0,0,0,0," & gop & "," & txtSecuencia.Text & ")")

                                ' The flag read from tblconfiguraciontk (ident 44, ctipodoc 102)
                                ' is also read by the delete handler. When it converts to False, a
                                ' moldes row is generated here, and deleting the process later
                                ' removes those rows too.
                                If CBool(ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "B").Trim) = 0 Then
                                    grabarOperacion(txtClave.Text)
                                End If

                                ' After an insert the panel is reset for the next entry: sequence
                                ' back to 1 and both percentages to 0.
                                limpiar()
                                txtValInef.Text = "0"
                                txtmerma.Text = "0"

                            Else : ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "La clave ya existe, introduzca otra clave", 2)
                            End If

                        Else : IClsManttoTablas.operacion("UPDATE procesos SET Nombre='" & SqlTexto(txtDescrip.Text) & "',V_inef=" & vInefCalc & ",Merma=" & mermaCalc & ",Gop=" & gop & ",Secuencia=" & txtSecuencia.Text & " WHERE Clave='" & SqlTexto(txtClave.Text) & "'")

                        End If
                        ' Reloading shows the new or changed row. If the refreshed grid selects a
                        ' row, the selection handler refills the panel and sets operacion to
                        ' "modificacion".
                        llenar()
                    Else : ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "El valor de eficiencia debe ser menor ó igual al 100%")
                    End If
                Else : ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "La merma debe ser menor igual a 0.99")
                End If
            Else : ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "Faltan campos obligatorios", 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the moldes row tied to a newly inserted process key. The delete handler removes such
    ''' rows through their proceso column.
    ''' </summary>
    Private Sub grabarOperacion(ByVal sProceso As String)

        Dim sCd_molde As String
        Dim sMolde As String
        Dim sFol As String
        Dim cont As Integer

        ' The next number is the highest moldes id plus one. With 9 as highest id the result is
        ' OP10, "OPERACION 10" and "OP0-000-000-10". With 3 it is OP04.
        cont = CInt(ICLSdevuelveDts.DevuelveValor("MAX(id_molde)", "moldes", "", "I"))

        'Para codigo_m
        cont = cont + 1
        If cont < 10 Then
            sCd_molde = "OP0" & cont
            sMolde = "OPERACION 0" & cont
            sFol = "OP0-000-000-0" & cont
        Else
            sCd_molde = "OP" & cont
            sMolde = "OPERACION " & cont
            sFol = "OP0-000-000-" & cont
        End If


        ' Only key, name, codigo_m and proceso vary. The other columns get fixed values: one
        ' cavity, Tcambiom 1, estado 1, propiedad 1, integrador 0.
        IClsManttoTablas.operacion("INSERT INTO moldes(Cve_molde,nombre,n_cav,Tcambiom,codigo_m,estado,proceso,observacio,propiedad,integrador) VALUES ('" & sCd_molde & "','" & sMolde & "',1,1,'" & sFol & "',1,'" & SqlTexto(sProceso) & "','',1,0)")

    End Sub

    ''' <summary>
    ''' Leaves the sequence at 1 rather than empty so a save still produces a numeric Secuencia.
    ''' </summary>
    Private Sub limpiar()
        txtClave.Text = ""
        txtDescrip.Text = ""
        txtValInef.Text = ""
        txtmerma.Text = ""
        txtSecuencia.Text = "1"
        txtClave.Focus()
    End Sub
    Private Sub txtClave_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClave.GotFocus
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
    End Sub

    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        ' Letras and numeros from CLSLlenaControl filter the keys for each box.
        ICLSLlenaControl.Letras(e, txtClave)
    End Sub

    Private Sub txtDescrip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrip.GotFocus
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
    End Sub

    Private Sub txtDescrip_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescrip.KeyPress
        ICLSLlenaControl.Letras(e, txtDescrip)
    End Sub

    Private Sub txtValInef_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValInef.GotFocus
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
    End Sub

    Private Sub txtValInef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValInef.KeyPress
        ' The 2 here and the 4 for merma match the decimals used when the save converts these
        ' values.
        ICLSLlenaControl.numeros(e, txtValInef, 2)
    End Sub

    Private Sub txtmerma_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmerma.GotFocus
        ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
    End Sub

    Private Sub txtmerma_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtmerma.KeyPress
        ICLSLlenaControl.numeros(e, txtmerma, 4)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Without rows there is no current row to read the key from.
        If DgvProceso.RowCount = 0 Then
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "No existen elementos para eliminar", 3)
            Exit Sub
        End If
        Dim result As Object = MsgBox("Deseas eliminar el registro seleccionado", vbYesNo)
        If result = vbYes Then

            ' With the flag False, the moldes rows generated at insert are deleted along with the
            ' process. Otherwise the process is deleted only when no moldes row references it.
            If CBool(ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "B").Trim) = 0 Then

                IClsManttoTablas.operacion("DELETE FROM procesos WHERE clave='" & SqlTexto(Trim(DgvProceso.Item("clave", DgvProceso.CurrentRow.Index).Value)) & "'")
                IClsManttoTablas.operacion("DELETE FROM moldes WHERE proceso='" & SqlTexto(DgvProceso.Item("clave", DgvProceso.CurrentRow.Index).Value) & "'")
                llenar()
            Else

                ' 0 means no moldes row references this process, so the delete may go ahead.
                If ICLSdevuelveDts.DevuelveBand("Proceso", "moldes", "WHERE Proceso='" & SqlTexto(DgvProceso.Item("clave", DgvProceso.CurrentRow.Index).Value) & "'") = 0 Then
                    IClsManttoTablas.operacion("DELETE FROM procesos WHERE clave='" & SqlTexto(Trim(DgvProceso.Item("clave", DgvProceso.CurrentRow.Index).Value)) & "'")
                    llenar()
                Else : ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "El proceso no se puede eliminar, ya que esta asignado a un centro de trabajo")

                End If

            End If


        End If

    End Sub

    Private Sub DgvProceso_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvProceso.CellBeginEdit
        Try
            ' The column and original value are captured only while columna is 0.
            If columna = 0 Then

                columna = DgvProceso.CurrentCell.ColumnIndex
                ICLSLlenaControl.Mensaje(LblInfo, PictureBox2)
                valAnt = DgvProceso.Item(columna, DgvProceso.CurrentRow.Index).Value

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub DgvProceso_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvProceso.CellEndEdit

        Try
            Dim index As Integer = DgvProceso.CurrentRow.Index
            Dim mer As Double
            Dim veinf As Double

            ' The '%' and the character before it are cut off: " 50.00%" has '%' at index 6, so
            ' Substring(0, 5) gives " 50.0", which is 50. A value typed without '%' is converted
            ' as it stands.
            If DgvProceso.Item("merma", index).Value.ToString.Contains("%") Then
                mer = CDbl(DgvProceso.Item("merma", index).Value.ToString.Substring(0, DgvProceso.Item("merma", index).Value.ToString.LastIndexOf("%") - 1))
            Else : mer = CDbl(DgvProceso.Item("merma", index).Value)
            End If

            If DgvProceso.Item("vInef", index).Value.ToString.Contains("%") Then
                veinf = CDbl(DgvProceso.Item("vInef", index).Value.ToString.Substring(0, DgvProceso.Item("vInef", index).Value.ToString.LastIndexOf("%") - 1))
            Else : veinf = CDbl(DgvProceso.Item("vInef", index).Value)

            End If
            ' Both cells are converted the same way as on save, although only the edited column's
            ' value is written below.
            Dim nveInef As Double = FormatNumber(3600 * veinf / 100, 2, TriState.True, TriState.True, TriState.False)
            Dim mermaf As Double = FormatNumber((mer / 100), 4, TriState.True, TriState.True, TriState.True)

            ' Only columns 2 and 3 write anything; other columns in this range fall through.
            If columna < 7 And columna > 1 Then

                If valAnt <> DgvProceso.Item(columna, index).Value Then

                    If columna = 2 Then

                        ' Efficiency may be at most 100. A larger value shows a message and
                        ' restores valAnt without touching the table.
                        If DgvProceso.Item(columna, index).Value <= 100 = True Then
                            IClsManttoTablas.operacion("UPDATE procesos SET V_inef=" & nveInef & " WHERE clave='" & SqlTexto(DgvProceso.Item("clave", index).Value) & "'")
                            ' Appending '%' keeps the cell in the format llenar produces, so the
                            ' next parse and the selection handler can strip it again.
                            DgvProceso.Item(columna, index).Value = DgvProceso.Item(columna, index).Value & "%"
                        Else : MsgBox("El valor no debe ser mayor al 100%") : DgvProceso.Item(columna, index).Value = valAnt
                        End If
                    ElseIf columna = 3 Then
                        ' Merma must be at most 99 here.
                        If DgvProceso.Item(columna, index).Value <= 99 Then
                            IClsManttoTablas.operacion("UPDATE procesos SET Merma=" & mermaf & " WHERE clave='" & SqlTexto(DgvProceso.Item("clave", index).Value) & "'")
                            DgvProceso.Item(columna, index).Value = DgvProceso.Item(columna, index).Value & "%"
                        Else : MsgBox("El valor no debe ser mayor al 100%") : DgvProceso.Item(columna, index).Value = valAnt
                        End If

                    End If


                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Valid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim tecla As Char = e.KeyChar
        ' Filters keys by the column captured at edit start: letters are upper-cased in column 1,
        ' and only digits, backspace and '.' are allowed in columns 2 and 4.
        If columna = 1 Then
            If Char.IsLetter(tecla) Then
                e.KeyChar = UCase(e.KeyChar)
                e.Handled = False
            Else : e.Handled = True
            End If
        ElseIf columna = 2 Or columna = 4 Then
            If Char.IsDigit(tecla) Or tecla = Chr(Keys.Back) Or tecla = "." Then
                e.Handled = False
            Else : e.Handled = True
            End If

        End If

    End Sub

    Private Sub DgvProceso_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvProceso.CellValueChanged
        Try
            ' Column 5 holds the generate-operation checkbox. A DBNull value writes Gop 0, and any
            ' other value writes 2.
            If e.ColumnIndex = 5 And DgvProceso.RowCount > 0 Then
                Dim gop As Byte
                If DgvProceso.Item("Genop", DgvProceso.CurrentRow.Index).Value Is DBNull.Value Then
                    gop = 0
                Else : gop = 2
                End If
                IClsManttoTablas.operacion("UPDATE procesos SET Gop=" & gop & " WHERE clave='" & SqlTexto(DgvProceso.Item("clave", DgvProceso.CurrentRow.Index).Value) & "'")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try



    End Sub

    Private Sub DgvProceso_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvProceso.CurrentCellDirtyStateChanged

        If DgvProceso.IsCurrentCellDirty Then

            ' Committing at once makes a checkbox click raise CellValueChanged immediately instead
            ' of when the cell loses focus.
            DgvProceso.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If
    End Sub

    Private Sub DgvProceso_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvProceso.EditingControlShowing
        ' The grid reuses its editing control, so removing first keeps Valid subscribed once
        ' instead of once per edit.
        RemoveHandler e.Control.KeyPress, AddressOf Valid

        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub


    Private Sub DgvProceso_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvProceso.SelectionChanged
        If DgvProceso.CurrentRow IsNot Nothing Then
            ' Copies the current row into the panel by column position.
            txtClave.Text = DgvProceso.Item(0, DgvProceso.CurrentRow.Index).Value.ToString.Trim
            txtDescrip.Text = DgvProceso.Item(1, DgvProceso.CurrentRow.Index).Value.ToString.Trim
            ' Mid drops the trailing '%' from the display text: " 50.00%" becomes " 50.00".
            txtValInef.Text = Mid(DgvProceso.Item(2, DgvProceso.CurrentRow.Index).Value, 1, DgvProceso.Item(2, DgvProceso.CurrentRow.Index).Value.ToString.Length() - 1)
            txtmerma.Text = Mid(DgvProceso.Item(3, DgvProceso.CurrentRow.Index).Value, 1, DgvProceso.Item(3, DgvProceso.CurrentRow.Index).Value.ToString.Length() - 1)
            ' CBool treats a stored Gop of 2 as checked and 0 as unchecked.
            chkGenera.Checked = CBool(DgvProceso.Item(4, DgvProceso.CurrentRow.Index).Value)
            txtSecuencia.Text = DgvProceso.Item(5, DgvProceso.CurrentRow.Index).Value
            ' The key is locked while editing an existing process because the update finds the row
            ' by that key.
            txtClave.Enabled = False
            operacion = "modificacion"
        Else : operacion = "alta"
        End If
    End Sub


    ''' <summary>
    ''' Starts a new entry: cleared panel, editable key and an insert on the next save.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        limpiar()
        operacion = "alta"
        txtClave.Enabled = True
        txtClave.Focus()
    End Sub

    ''' <summary>
    ''' Returns 7 for any character that is not a digit, and the character code itself otherwise.
    ''' Digit codes are 48 to 57, so 7 can only mean rejected.
    ''' </summary>
    Public Function SoloNumeros(ByVal codigoAscii As Short) As Short


        If InStr("1234567890", Chr(codigoAscii)) = 0 Then
            SoloNumeros = 7
        Else
            SoloNumeros = codigoAscii
        End If

        ' Backspace (8) and '-' (45) are let through even though they are not digits.
        Select Case codigoAscii
            Case 8
                SoloNumeros = codigoAscii

            Case 45
                SoloNumeros = codigoAscii

            Case Else
                Exit Select
        End Select


    End Function

    Private Sub txtSecuencia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecuencia.KeyPress
        Dim cod As Short = Asc(e.KeyChar)

        cod = SoloNumeros(cod)

        ' Cancelling the key press discards the rejected character.
        If cod = 7 Then
            e.Handled = True
        End If


    End Sub

    Private Function SqlTexto(ByVal valor As Object) As String
        ' Doubles single quotes so the value can sit inside a single-quoted SQL literal. A Nothing
        ' or DBNull value becomes an empty string.
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

End Class
End Namespace
