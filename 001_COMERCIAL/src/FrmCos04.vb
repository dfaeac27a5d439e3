' Maintains how an expense from tblcostosgraltk is split across processes and expense concepts,
' with each share stored as a row of tbldetalleCostostk. Choosing an expense reloads the grid
' through llenarGrid. That call also fills the amount, works out display factors and refreshes the
' percentage total. Every insert, edit and delete sends SQL through IClsManttoTablas and then
' reloads or re-totals the grid. The percentage column is kept to a sum of at most 100 when a row
' is added and when a cell is edited. Notices go to LblInfo and picMensajes, and focus moves to
' picMensajes so that its lost-focus handler can clear them.
Imports CLS.clsConexion
Imports System.Data.SqlClient
Imports System.Data.OleDb
Namespace COMERCIAL
Public Class FrmCos04
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Holds the cell value captured when a grid edit begins, so CellEndEdit can put it back if the
    ''' new total goes over 100.
    ''' </summary>
    Public porcentaje As Integer
    Private Sub FrmCos04_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmCos04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Prorrateo otros gastos")
        ' cmbGastos is bound before cmbproceso. When cmbproceso's change handler runs during
        ' loading, it then finds expense items instead of showing the missing-catalogue prompt.
        cmbGastos.DataSource = IClsDevuelveDts.DevuelveDTS("idcosto,nomcosto", "tblcostosgraltk", "WHERE Estado=0", 0).Tables(0)
        cmbproceso.DataSource = IClsDevuelveDts.DevuelveDTS("id_pross,nombre", "procesos", "", 0).Tables(0)
        cmbTipoGasto.DataSource = IClsDevuelveDts.DevuelveDTS("idConcepto,Nomconcep", "tblConcepGastosPrinovio", "WHERE Estado=0", 0).Tables(0)
    End Sub

    Private Sub cmbGastos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGastos.SelectedValueChanged
        llenarGrid()
    End Sub
    Private Sub llenarGrid()
        Try
            ' CStr of an empty selection gives an empty string, so the grid and amount are only
            ' reloaded when an expense is selected. The total below is still recomputed from
            ' whatever rows the grid holds.
            Select Case CStr(cmbGastos.SelectedValue)
                Case Is <> ""
                    ' The grid shows process and concept names, not their ids. The update and
                    ' delete handlers therefore look the ids up again by name.
                    DgvdetalleCostos.DataSource = IClsDevuelveDts.DevuelveDTS("tblcostosgraltk.nomcosto ,procesos.nombre ,tbldetalleCostostk.porcentaje,Nomconcep,cantidad,Factor", "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto = tbldetalleCostostk.idcosto INNER JOIN procesos ON procesos.id_pross =tbldetalleCostostk.idproceso INNER JOIN tblConcepGastosPrinovio ON tbldetalleCostostk.idconcepto = tblConcepGastosPrinovio.idconcepto", "WHERE tbldetalleCostostk.idcosto =" & cmbGastos.SelectedValue, 0).Tables(0)
                    ' The amount is stored formatted in txtMonto and read back with CDbl in the
                    ' factor calculation, so that calculation depends on txtMonto being filled
                    ' first.
                    txtMonto.Text = FormatNumber(IClsDevuelveDts.DevuelveValor("Montocosto", "tblcostosgraltk", "WHERE idcosto=" & cmbGastos.SelectedValue, "S").Trim)
                    'calcular la división del factor por la cantidad de elementos
                    For I = 0 To DgvdetalleCostos.RowCount - 1
                        ' Only rows with Factor 0 and a non-zero element count get a calculated
                        ' factor: percentage share of the
                        ' amount, per element, per hour. For example, 25% of 1000 over 5 elements
                        ' and 200 hours gives 250 / 5 / 200 = 0.25. The result is shown in the
                        ' grid but not saved.
                        If DgvdetalleCostos("Cfactor", I).Value = 0 AndAlso CDbl(DgvdetalleCostos("Ccant", I).Value) <> 0 Then
                            ' The hour count comes from the unit linked to the selected expense,
                            ' so it is the same for every row. It is divided into each row's
                            ' share.
                            Dim horasP As Double = IClsDevuelveDts.DevuelveValor("cantidadhr", "tblcostunidmtks INNER JOIN tblcostosgraltk ON tblcostunidmtks.idunidad = tblcostosgraltk.idunidad", "WHERE idcosto=" & cmbGastos.SelectedValue, "S").Trim
                            Dim div As Double = DgvdetalleCostos("Cporcentaje", I).Value / 100
                            div = div * CDbl(txtMonto.Text)
                            Dim artriculos As Double = CDbl(DgvdetalleCostos("Ccant", I).Value)
                            DgvdetalleCostos("Cfactor", I).Value = FormatNumber(((DgvdetalleCostos("Cporcentaje", I).Value / 100) * txtMonto.Text / DgvdetalleCostos("Ccant", I).Value) / horasP)
                        End If
                    Next
            End Select
            ' suma adds into an Integer, so the total shown here is a whole number. The limit
            ' checks use total instead.
            txtTotal.Text = suma()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the percentage column for display in txtTotal.
    ''' </summary>
    Function suma() As Integer
        Dim t As Integer = 0
        For i = 0 To DgvdetalleCostos.RowCount - 1
            t += DgvdetalleCostos("Cporcentaje", i).Value
        Next
        Return t
    End Function

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try
            ' Both the expense list and the concept list must have entries, because the insert
            ' uses their selected values directly.
            If cmbGastos.Items.Count = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de concepto de gastos", 10)
                picMensajes.Focus()
                Exit Sub
            End If
            If cmbTipoGasto.Items.Count = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el catálogo de centro de gastos", 10)
                picMensajes.Focus()
                Exit Sub
            End If

            If txtPorcent.Text <> "" Then
                ' buscarProceso returns 1 when the chosen process and concept pair is already in
                ' the grid. This keeps each pair to one row per expense.
                If buscarProceso() = 0 Then
                    ' The new percentage is added to the grid total before inserting. With 60
                    ' already allocated, entering 40 gives 100 and is accepted, while entering 50
                    ' gives 110 and is rejected.
                    Select Case total() + CDbl(txtPorcent.Text) <= 100
                        Case True
                            ' Unchecked means txtCant is an element count, and Factor is stored as
                            ' 0 so llenarGrid works it out. Checked means the same txtCant value
                            ' is stored as both Cantidad and Factor, and no factor is worked out.
                            If chkFactor.Checked = False Then
                                IClsManttoTablas.operacion("INSERT INTO tbldetalleCostostk(Idcosto,Idproceso,porcentaje,Idconcepto,Cantidad,Factor)VALUES(" & cmbGastos.SelectedValue & "," & cmbproceso.SelectedValue & "," & Numero(txtPorcent.Text) & "," & cmbTipoGasto.SelectedValue & "," & Numero(txtCant.Text) & ",0)")
                            Else
                                IClsManttoTablas.operacion("INSERT INTO tbldetalleCostostk(Idcosto,Idproceso,porcentaje,Idconcepto,Cantidad,Factor)VALUES(" & cmbGastos.SelectedValue & "," & cmbproceso.SelectedValue & "," & Numero(txtPorcent.Text) & "," & cmbTipoGasto.SelectedValue & "," & Numero(txtCant.Text) & "," & Numero(txtCant.Text) & ")")
                            End If
                            ' Reloading makes the new row visible to total and buscarProceso
                            ' before the next insert.
                            llenarGrid()
                            txtPorcent.Text = ""
                        Case Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Sobre pasa el 100%", 15)
                            picMensajes.Focus()
                    End Select
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El proceso y centro de gastos ya existe", 12)
                    picMensajes.Focus()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Falta introducir el valor del porcentaje", 23)
                picMensajes.Focus()
            End If
            ' Focus goes to picMensajes on every path, including success. Its lost-focus handler
            ' then clears any notice when the user moves on.
            picMensajes.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        Try
            ' Removes every allocation row of the selected expense after confirmation. The grid
            ' must have rows, and more than one expense must be listed.
            If DgvdetalleCostos.RowCount = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existen elemento para eliminar", 1)
                picMensajes.Focus()
                Exit Sub
            End If
            If cmbGastos.Items.Count > 1 Then
                If MsgBox("Deseas borrar el concepto de gastos", MsgBoxStyle.YesNo) = vbYes Then
                    IClsManttoTablas.operacion("DELETE FROM tbldetalleCostostk WHERE tbldetalleCostostk.idcosto=" & cmbGastos.SelectedValue)
                    llenarGrid()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay conceptos de gastos que eliminar", 45)
                picMensajes.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the displayed text of cmbproceso and cmbTipoGasto against the Cproceso and Cgasto
    ''' cells. It returns 0 when no row matches and 1 on the first match.
    ''' </summary>
    Function buscarProceso()
        buscarProceso = 0
        For i = 0 To DgvdetalleCostos.RowCount - 1
            If DgvdetalleCostos("Cproceso", i).Value = cmbproceso.Text And DgvdetalleCostos("Cgasto", i).Value = cmbTipoGasto.Text Then
                buscarProceso = 1
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' CDbl reads the text in the current culture, and the result is written in invariant form. For
    ''' example, "12,5" typed under a comma-decimal culture becomes "12.5", the form that is placed
    ''' into the SQL statements.
    ''' </summary>
    Private Function Numero(ByVal valor As Object) As String
        Return CDbl(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Sums the percentages as Double. Both the insert check and the edit check use this sum
    ''' against the limit of 100.
    ''' </summary>
    Function total() As Double
        total = 0
        For I = 0 To DgvdetalleCostos.RowCount - 1
            total += CDbl(DgvdetalleCostos("Cporcentaje", I).Value)
        Next
    End Function
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Close()
        Dispose()
    End Sub

    Private Sub DgvdetalleCostos_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvdetalleCostos.CellBeginEdit
        ' Runs for any column, but only CellEndEdit on column 2 uses the captured value.
        porcentaje = DgvdetalleCostos(e.ColumnIndex, e.RowIndex).Value
    End Sub

    Private Sub DgvdetalleCostos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvdetalleCostos.CellEndEdit
        ' Column 2 is the percentage column. By this point the edited value is already in the
        ' cell, so total includes it.
        If e.ColumnIndex = 2 Then
            If total() <= 100 Then
                ' The ids are resolved from the names shown in the row, because the grid does not
                ' carry the ids.
                Dim idproceso As String = IClsDevuelveDts.DevuelveValor("id_pross", "procesos", "WHERE nombre='" & Convert.ToString(DgvdetalleCostos("Cproceso", e.RowIndex).Value).Replace("'", "''") & "'", "S").Trim
                Dim idconcepto As String = IClsDevuelveDts.DevuelveValor("idConcepto", "tblConcepGastosPrinovio", "WHERE Nomconcep='" & Convert.ToString(DgvdetalleCostos("Cgasto", e.RowIndex).Value).Replace("'", "''") & "'", "S").Trim
                ' The row is matched on process, concept and expense centre, so only the
                ' edited row takes the new percentage.
                IClsManttoTablas.operacion("UPDATE tbldetalleCostostk SET Porcentaje=" & Numero(DgvdetalleCostos(e.ColumnIndex, e.RowIndex).Value) & "  WHERE idproceso=" & idproceso & " AND idcosto=" & cmbGastos.SelectedValue & " AND idconcepto=" & idconcepto)
                txtTotal.Text = suma()
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "La cantidaad introducida sobrepasa el 100%", 23)
                ' Restores the value captured in CellBeginEdit, because the new percentage would
                ' push the total past 100. Nothing is written to the table in this case.
                DgvdetalleCostos(e.ColumnIndex, e.RowIndex).Value = porcentaje
                picMensajes.Focus()
            End If
        End If
    End Sub

    Private Sub DgvdetalleCostos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvdetalleCostos.KeyDown
        ' Key code 46 is the Delete key. It removes only the current row, after confirmation.
        If e.KeyCode = 46 Then
            If DgvdetalleCostos.RowCount > 0 Then
                If MsgBox("Desea eliminar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                    ' As in CellEndEdit, the process and concept ids are looked up from the names
                    ' in the current row.
                    Dim idproceso As String = IClsDevuelveDts.DevuelveValor("id_pross", "procesos", "WHERE nombre='" & Convert.ToString(DgvdetalleCostos("Cproceso", DgvdetalleCostos.CurrentRow.Index).Value).Replace("'", "''") & "'", "S").Trim
                    Dim idconcepto As String = IClsDevuelveDts.DevuelveValor("idConcepto", "tblConcepGastosPrinovio", "WHERE Nomconcep='" & Convert.ToString(DgvdetalleCostos("Cgasto", DgvdetalleCostos.CurrentRow.Index).Value).Replace("'", "''") & "'", "S").Trim
                    ' As with the update, the row is matched on process, concept and expense
                    ' centre, so only the selected one is deleted.
                    IClsManttoTablas.operacion("DELETE FROM tbldetalleCostostk WHERE idproceso=" & idproceso & " AND idcosto=" & cmbGastos.SelectedValue & " AND idconcepto=" & idconcepto)
                    ' Reloading refreshes the grid and the total after the delete.
                    llenarGrid()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay elementos para eliminar", 46)
                picMensajes.Focus()
            End If
        End If
    End Sub

    Private Sub DgvdetalleCostos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DgvdetalleCostos.KeyPress

    End Sub

    Private Sub txtPorcent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcent.GotFocus

    End Sub

    Private Sub txtPorcent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcent.KeyPress
        ' Keystrokes are filtered through numeros before they reach the percentage box.
        ICLSLlenaControl.numeros(e, txtPorcent, 0, 12)
    End Sub

    Private Sub cmbproceso_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbproceso.SelectedValueChanged
        Try
            If cmbproceso.Items.Count > 0 Then
                If cmbGastos.Items.Count > 0 Then
                    ' Only expenses of type "M" get a default element count: the number of
                    ' machines in the groups of the chosen process. Other types start at 0.
                    If IClsDevuelveDts.DevuelveValor("tipo", "tblcostosgraltk", "WHERE Idcosto=" & cmbGastos.SelectedValue, "S").Trim = "M" Then
                        txtCant.Text = IClsDevuelveDts.DevuelveValor("count(maquina)", "grupos INNER JOIN procesos ON grupos.proceso = procesos.clave ", "WHERE Id_pross=" & cmbproceso.SelectedValue, "S").Trim
                    Else
                        txtCant.Text = "0"
                    End If
                Else
                    ' Shown when processes are loaded but no expense exists, because the type
                    ' lookup needs a selected expense.
                    MsgBox("Agregar catálogo de gastos")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFactor.CheckedChanged
        ' The label says how txtCant will be stored on insert: as a factor when checked, or as an
        ' element count when unchecked.
        If chkFactor.Checked = True Then
            lblEstado.Text = "Factor a utilizar para el calculo de costos"
        Else
            lblEstado.Text = "Cantidad de elementos (Centros de Trabajo o Personal)"
        End If
    End Sub

    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        ' Clears the notice with empty text once picMensajes loses focus, so each notice stays
        ' only until the user moves on.
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 6)
    End Sub
    Private Sub txtCant_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCant.KeyPress
        ' Keystrokes in the count box are also filtered through numeros.
        ICLSLlenaControl.numeros(e, txtCant, 8, 13)
    End Sub
End Class
End Namespace
