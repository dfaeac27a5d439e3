' Loads a grid of raw materials from a background worker and keeps a summary grid built from the
' rows the user has checked. Rows with the same product code are merged into one summary line.
' Each line gets its stock, maximum and minimum, and in-transit quantities from one of two
' database schemas, chosen by OdbConnection.sTipoSistema. After each reload, each checkbox toggle
' and each change of the select-all box, fillResumen rebuilds the summary from scratch.
' SetCheckState then keeps the select-all box in line with the row checkboxes.
Imports System.Windows.Forms
Imports excel = Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Partial Public Class FrmCmp02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread once BW1 finishes, so the table filled by the worker can be bound to
    ''' the grid here.
    ''' </summary>
    Private Sub BW1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW1.RunWorkerCompleted
        Try

            ' The sort is set on the default view before binding, so the grid shows rows ordered
            ' by Orden and then ident.
            dttMateriasPrimas.DefaultView.Sort = "Orden,ident"
            dgvMateriasPrimas.DataSource = dttMateriasPrimas
            ' Resetting the select-all box after a reload raises CheckedChanged, which rebuilds
            ' the summary from the new rows. If the box is already clear, the summary is rebuilt here.
            If cbSelectTodos.Checked Then
                cbSelectTodos.Checked = 0
            Else
                fillResumen()
            End If
            ICLSLlenaControl.TrimDataGridView(dgvMateriasPrimas)
            ' Shows the status message only after the grid has been bound and trimmed.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        ' The form is closed and then disposed, so it cannot be shown again after this handler.
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Handles clicks inside cells, but acts only on the Sel checkbox column of data rows; the
    ''' header row has index -1 and is skipped.
    ''' </summary>
    Private Sub dgvMateriasPrimas_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMateriasPrimas.CellContentClick
        Try
            If (e.ColumnIndex = dgvMateriasPrimas.Columns("Sel").Index And e.RowIndex >= 0) Then
                ' Flips the cell by hand between Checked and Unchecked, so the value changes at
                ' once instead of waiting for the edit to commit; any other value is left
                ' unchanged.
                If (dgvMateriasPrimas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CheckState.Checked) Then
                    dgvMateriasPrimas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CheckState.Unchecked
                ElseIf (dgvMateriasPrimas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CheckState.Unchecked) Then
                    dgvMateriasPrimas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CheckState.Checked
                End If
                ' The summary is rebuilt first, and then the select-all box is updated to match
                ' the new row state.
                fillResumen()
                SetCheckState()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the select-all box to Checked or Unchecked when every row's Sel value equals the first
    ''' row's, and to Indeterminate as soon as one row differs.
    ''' </summary>
    Private Sub SetCheckState()
        ' Nothing is updated while the current cell is in the first row.
        If dgvMateriasPrimas.CurrentCell.RowIndex > 0 Then
            Dim estado As CheckState = dgvMateriasPrimas.Rows(0).Cells("Sel").Value
            For Each row As DataGridViewRow In dgvMateriasPrimas.Rows
                If (estado <> row.Cells("Sel").Value) Then
                    cbSelectTodos.CheckState = CheckState.Indeterminate
                    Exit Sub
                End If
                estado = row.Cells("Sel").Value
            Next
            If estado = CheckState.Checked Then
                cbSelectTodos.CheckState = CheckState.Checked
            ElseIf estado = CheckState.Unchecked Then
                cbSelectTodos.CheckState = CheckState.Unchecked
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only a Checked state is copied to every row; Unchecked or Indeterminate leaves the rows as
    ''' they are, and the summary is rebuilt in every case.
    ''' </summary>
    Private Sub cbSelectTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSelectTodos.CheckedChanged
        Try
            If cbSelectTodos.CheckState = CheckState.Checked = True Then
                For Each fila As DataGridViewRow In dgvMateriasPrimas.Rows
                    fila.Cells("Sel").Value = cbSelectTodos.CheckState
                Next
            End If
            fillResumen()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears and refills dgvResumen from the checked rows of dgvMateriasPrimas, then recalculates
    ''' and sorts the quantities to order.
    ''' </summary>
    Private Sub fillResumen()
        Try
            Dim iddepot As Object = Nothing
            ' The warehouse id is looked up by the name shown in cmbAlmacen, using AdminPAQ table
            ' names or the other schema's names; quotes in the name are doubled.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                iddepot = ICLSdevuelveDTS.DevuelveValor("cidalmacen", "mgw10003", "WHERE cnombrea01='" & cmbAlmacen.Text.Replace("'", "''") & "'", "S").Trim
            Else
                iddepot = ICLSdevuelveDTS.DevuelveValor("cidalmacen", "admalmacenes", "WHERE cnombrealmacen='" & cmbAlmacen.Text.Replace("'", "''") & "'", "S").Trim
            End If
            dgvResumen.ClearSelection()
            dgvResumen.Rows.Clear()
            Dim wheredepot As String = Nothing
            ' The stock filter uses the column cidalmacen for AdminPAQ and LORLEREL I COMERCIAL,
            ' and DepotID for every other system.
            If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                wheredepot = "cidalmacen" & "=" & iddepot
            Else
                wheredepot = "DepotID" & "=" & iddepot
            End If
            Dim found As Boolean = False
            For Each row As DataGridViewRow In dgvMateriasPrimas.Rows()
                If row.Cells("sel").Value = CheckState.Checked Then
                    found = True
                    For Each rowinner As DataGridViewRow In dgvResumen.Rows()
                        ' A product code already in the summary only adds its converted quantities
                        ' to the existing line, and no new line is made for it.
                        If rowinner.Cells("codigo").Value.ToString().Trim() = row.Cells("codigo").Value.ToString().Trim() Then
                            rowinner.Cells("uSurtir").Value = FormatNumber((CDbl(rowinner.Cells("uSurtir").Value.ToString()) + CDbl(row.Cells("convSurtir").Value.ToString())).ToString(), OdbConnection.iDecimalesUnidades)
                            rowinner.Cells("uRequeridos").Value = FormatNumber((CDbl(rowinner.Cells("uRequeridos").Value.ToString()) + CDbl(row.Cells("convRequeridos").Value.ToString())).ToString(), OdbConnection.iDecimalesUnidades)
                            ' Clearing found stops the lookup and new-row branch below from
                            ' running for a merged row.
                            found = False
                            Exit For
                        End If
                    Next
                    If found Then
                        Dim dttMaxMin As DataTable = Nothing

                        Dim MaxFriendly As String = Nothing
                        Dim MinFriendly As String = Nothing
                        Dim Existencia As String = Nothing
                        Dim codigo As String = Nothing
                        Dim Transito As String = Nothing
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Column order matters: item 0 is read as the maximum and item 1 as
                            ' the minimum.
                            dttMaxMin = ICLSdevuelveDTS.DevuelveDTS("M16.cexisten02,M16.cexisten01", "mgw10016 M16 INNER JOIN mgw10005 M05 ON M16.cidprodu01=M05.cidprodu01", "where ccodigop01='" & row.Cells("codigo").Value.ToString().Replace("'", "''") & "' and CIDALMACEN=" & iddepot).Tables(0)
                            codigo = ICLSdevuelveDTS.DevuelveValor("cidprodu01", "mgw10005", "WHERE ccodigop01='" & row.Cells("codigo").Value.ToString().Replace("'", "''") & "'", "S").Trim
                            ' The in-transit quantity sums the pending units of the product in
                            ' movements of document type 17 that are still above zero.
                            Transito = ICLSdevuelveDTS.DevuelveValor("sum(CUNIDADE01) transito", "mgw10010", "WHERE ciddocum02=17 AND CUNIDADE01>0 AND cidprodu01=" + codigo, "S")
                        Else
                            dttMaxMin = ICLSdevuelveDTS.DevuelveDTS("CEXISTENCIAMAXBASE,CEXISTENCIAMINBASE", "admMaximosMinimos inner join admProductos on admMaximosMinimos.CIDPRODUCTO=admProductos.CIDPRODUCTO", "where CCODIGOPRODUCTO='" & row.Cells("codigo").Value.ToString().Replace("'", "''") & "' and CIDALMACEN=" & iddepot).Tables(0)
                            codigo = ICLSdevuelveDTS.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO='" & row.Cells("codigo").Value.ToString().Replace("'", "''") & "'", "S").Trim
                            Transito = ICLSdevuelveDTS.DevuelveValor("sum(CUNIDADESPENDIENTES) transito", "admMovimientos", "where CIDDOCUMENTODE=17 and CUNIDADESPENDIENTES>0 and CIDPRODUCTO=" + codigo, "S")
                        End If
                        ' A sum over no movements comes back as NULL or empty and counts as zero.
                        If Transito = "NULL" Or Transito = "" Then Transito = "0"
                        ' With no maximum and minimum row for this product and warehouse, both
                        ' values default to zero.
                        If dttMaxMin.Rows.Count > 0 Then
                            MaxFriendly = dttMaxMin.Rows(0).Item(0)
                            MinFriendly = dttMaxMin.Rows(0).Item(1)
                        Else
                            MaxFriendly = "0"
                            MinFriendly = "0"
                        End If
                        Existencia = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(codigo, wheredepot), OdbConnection.iDecimalesUnidades)
                        Dim dbluSurtir As String = FormatNumber(row.Cells("convSurtir").Value.ToString().Trim(), OdbConnection.iDecimalesUnidades)
                        Dim dbluRequeridos As String = FormatNumber(row.Cells("convRequeridos").Value.ToString().Trim(), OdbConnection.iDecimalesUnidades)
                        ' For example, 10 required, 4 supplied, maximum 20, stock 15 and 3 in
                        ' transit gives 10 - 4 + 20 - (15 - 3) = 14. With stock 40 the result is
                        ' -11, which is raised to 0.
                        Dim dblSolicitados As Double = dbluRequeridos - dbluSurtir + MaxFriendly - (Existencia - Transito)
                        If dblSolicitados < 0 Then
                            dblSolicitados = 0
                        End If
                        ' Cells are in grid column order: code, codand, supplied, required, stock,
                        ' maximum, minimum, in transit, to order, and a checkbox set to True.
                        dgvResumen.Rows.Add(New Object() {row.Cells("codigo").Value.ToString(), row.Cells("codand").Value.ToString(), _
                                    dbluSurtir, _
                                    dbluRequeridos, FormatNumber(Existencia, OdbConnection.iDecimalesUnidades), _
                                    FormatNumber(MaxFriendly, OdbConnection.iDecimalesUnidades), FormatNumber(MinFriendly, OdbConnection.iDecimalesUnidades), _
                                    FormatNumber(Transito, OdbConnection.iDecimalesUnidades), FormatNumber(dblSolicitados, OdbConnection.iDecimalesUnidades), True})
                    End If
                End If
            Next
            ' The quantity to order is recalculated for every line, because merged duplicates
            ' changed the required and supplied totals after the first calculation.
            For index As Integer = 0 To dgvResumen.Rows.Count - 1
                ' Uses the Excedente column in the place where the first pass used the maximum,
                ' and relies on VB converting the formatted text cells back to numbers.
                dgvResumen.Rows(index).Cells("Solicitados").Value = FormatNumber((dgvResumen.Rows(index).Cells("uRequeridos").Value - dgvResumen.Rows(index).Cells("uSurtir").Value + (dgvResumen.Rows(index).Cells("Excedente").Value - (dgvResumen.Rows(index).Cells("Existencia").Value - dgvResumen.Rows(index).Cells("Transito").Value))), OdbConnection.iDecimalesUnidades)
                If dgvResumen.Rows(index).Cells("Solicitados").Value < 0 Then
                    dgvResumen.Rows(index).Cells("Solicitados").Value = FormatNumber(0, OdbConnection.iDecimalesUnidades)
                End If
            Next
            ' The largest quantities to order come first.
            dgvResumen.Sort(dgvResumen.Columns("Solicitados"), System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
