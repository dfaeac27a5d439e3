' Recalculates the nivel_maq ordering of mold/machine records shown in dgvMolMaq by running three
' BackgroundWorkers in a fixed chain. BackgroundWorker1 loads dtDatosMolMaq through
' CargarDatosMolMaq and binds it to the grid. tstRecalcular starts BackgroundWorker2, which
' collects into dttReNivelMaq the idprodu01/cve_molde pairs whose computed p_hora differs from the
' stored value. Its completion starts BackgroundWorker3, which renumbers each collected pair with
' ReordenarNivelMaq, and that worker's completion reloads and rebinds the grid. dttReNivelMaq and
' dtDatosMolMaq are form-level state, so each worker must finish before the next one reads them.
Imports System.Threading
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

#Region "Variables Globales"

#End Region

#Region "Ordenar niveles maquina"
    ''' <summary>
    ''' Renumbers nivel_maq for the working rows (ftrabajo = 1) of one product and mold, writes each
    ''' level to moldes_maquina, and mirrors it into dtDatosMolMaq. Any exception ends the loop at
    ''' that row, so later rows keep their old level and only the message is shown.
    ''' </summary>
    Private Sub ReordenarNivelMaq(ByVal producto As String, ByVal molde As String)
        Dim DtSet As New DataSet
        Try
            DtSet = ICLSDevuelveDts.DevuelveDTS("*", "moldes_maquina ", "WHERE idprodu01 = " + producto + " AND cve_molde = " + molde + " AND ftrabajo = 1")

            If (DtSet.Tables(0).Rows.Count > 0) Then
                For Each dr As DataRow In DtSet.Tables(0).Rows
                    ' Zero marks a row as not yet ranked; the selection loop below relies on this
                    ' to tell ranked rows from unranked ones.
                    dr("nivel_maq") = 0
                Next

                Dim fila As Integer = DtSet.Tables(0).Rows.Count
                Dim regAux As Integer = fila
                Dim mejor_pos, posAdd As Integer

                ' Levels are handed out from the row count down to 1, each time to the unranked
                ' row with the lowest p_hora. With p_hora values 50, 20 and 80 the rows get levels
                ' 2, 3 and 1. Ties go to the earlier row because the comparison is strict.
                While fila > 0
                    mejor_pos = 0
                    ' Finds the first unranked row as the starting candidate for the minimum
                    ' search.
                    For i As Integer = 0 To (regAux - 1) Step 1
                        If (DtSet.Tables(0).Rows(i)("nivel_maq") = 0) Then
                            mejor_pos = i
                            Exit For
                        End If
                    Next

                    posAdd = mejor_pos + 1

                    For n As Integer = posAdd To (regAux - 1) Step 1
                        If (DtSet.Tables(0).Rows(n)("nivel_maq") = 0) Then
                            If (DtSet.Tables(0).Rows(n)("p_hora") < DtSet.Tables(0).Rows(mejor_pos)("p_hora")) Then
                                mejor_pos = n
                            End If
                        End If
                    Next

                    DtSet.Tables(0).Rows(mejor_pos)("nivel_maq") = fila
                    fila -= 1
                End While

                For Each dr As DataRow In DtSet.Tables(0).Rows
                    ' The l_ensamble literal depends on the back end: ".T."/".F." when
                    ' sTipoSistema is "adminPAQ", otherwise "1"/"0".
                    Dim ftrabajo As String = If(OdbConnection.sTipoSistema = "adminPAQ", If(dr("l_ensamble") = "True", ".T.", ".F."), If(CBool(dr("l_ensamble")), "1", "0"))

                    ' The row is matched on product, mold, trimmed cve_maq, l_ensamble and
                    ' ftrabajo, so only that machine's level changes.
                    ICLSManttoTablas.operacion("UPDATE moldes_maquina SET nivel_maq = " & dr("nivel_maq") & " WHERE idprodu01 = " & dr("idprodu01") & " AND cve_molde = " & dr("cve_molde") & " AND cve_maq = '" & Trim(dr("cve_maq")) & "'" & " AND l_ensamble = " & ftrabajo & " AND ftrabajo = 1")
                    Dim foundRows() As DataRow = dtDatosMolMaq.Select("idprodu01 = " & dr("idprodu01") & " AND cve_molde = " & dr("cve_molde") & " AND cve_maq = '" & dr("cve_maq") & "'" & " AND ftrabajo = 1")
                    ' Copies the level into the in-memory table that the grid shows. If no row
                    ' matches, indexing foundRows(0) raises an exception, which the Catch reports.
                    foundRows(0)("nivel_maq") = dr("nivel_maq")
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TrimNULLDataGridView(ByRef miDataGrid As DataGridView)
        Dim row As Integer
        ' Stops at Rows.Count - 2, so the last grid row is never visited.
        For row = 0 To miDataGrid.Rows.Count - 2
            Dim col As Integer
            'For iterate the columns
            For col = 0 To miDataGrid.Columns.Count - 1
                If IsDBNull(miDataGrid.Item(col, row).Value) Then
                    miDataGrid.Rows(row).Cells(col).Value = DBNull.Value
                End If
            Next
        Next
    End Sub
#End Region

#Region "Proceso en Segundo Plano"
    ''' <summary>
    ''' Runs the data load off the UI thread. The binding happens in RunWorkerCompleted, after the
    ''' load has finished.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarDatosMolMaq()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' Binds through bsDatosMolMaq, then hides the key and calculation columns so that only
            ' descriptive columns remain visible.
            bsDatosMolMaq.DataSource = dtDatosMolMaq
            dgvMolMaq.DataSource = bsDatosMolMaq

            dgvMolMaq.Columns.Item("n_cav").Visible = False
            dgvMolMaq.Columns.Item("v_inef").Visible = False
            dgvMolMaq.Columns.Item("idprodu01").Visible = False
            dgvMolMaq.Columns.Item("cve_molde").Visible = False
            dgvMolMaq.Columns.Item("cve_maq").Visible = False
            dgvMolMaq.Columns.Item("p_hora").Visible = False
            dgvMolMaq.Columns.Item("l_ensamble").Visible = False
            dgvMolMaq.Columns.Item("ftrabajo").Visible = False
            dgvMolMaq.Columns.Item("optimo").Visible = False
            dgvMolMaq.Columns.Item("pzas_fabri").Visible = False

            FiltrarDatos()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
            ICLSLlenaControl.BloqueaControl(Me, False)

            ' frmCargado = 1 is set only after the binding and filtering succeed. If an exception
            ' occurs first, it stays unset.
            frmCargado = 1
            txtDatBuscar.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Recalcular"
    Private Sub tstRecalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstRecalcular.Click
        ' Only starts the chain when the grid has rows. The form stays blocked until
        ' BackgroundWorker3 completes.
        If dgvMolMaq.RowCount > 0 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
            ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker2.RunWorkerAsync()
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existe ningún producto registrado actualmente", 3)
            ICLSLlenaControl.BloqueaControl(Me, False)
        End If
    End Sub

#Region "Proceso p/recalcular"
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        dttReNivelMaq = New DataTable
        ' Clone copies only the schema of dtDatosMolMaq. The loop below then removes every column
        ' except idprodu01 and cve_molde, leaving a two-key list.
        dttReNivelMaq = dtDatosMolMaq.Clone

        Dim p_hora As Double = 0
        Dim ftrabajo As String = ""

        For i As Integer = 0 To dtDatosMolMaq.Columns.Count - 1
            If dtDatosMolMaq.Columns.Item(i).ColumnName <> "idprodu01" And dtDatosMolMaq.Columns.Item(i).ColumnName <> "cve_molde" Then
                dttReNivelMaq.Columns.Remove(dtDatosMolMaq.Columns.Item(i).ColumnName)
            End If
        Next

        For Each dr As DataGridViewRow In dgvMolMaq.Rows
            ' As in ReordenarNivelMaq, this picks the l_ensamble literal by back end; here the
            ' comparison is with "AdminPAQ".
            ftrabajo = If(OdbConnection.sTipoSistema = "AdminPAQ", If(dr.Cells("l_ensamble").Value = "True", ".T.", ".F."), If(dr.Cells("l_ensamble").Value = "True", "1", "0"))

            If dr.Cells("FTrabajo").Value = 1 Then
                ' Rows whose ciclo is zero are reported and skipped, which also avoids dividing by
                ' zero below.
                If (dr.Cells("ciclo").Value.ToString = 0) = False Then
                    ' p_hora = v_inef / ciclo * n_cav. For example, v_inef 3600, ciclo 30 and
                    ' n_cav 4 give 3600 / 30 * 4 = 480.
                    p_hora = dr.Cells("v_inef").Value / dr.Cells("ciclo").Value * dr.Cells("n_cav").Value

                    ' A pair is queued when the computed value differs from the stored one or the
                    ' stored one is 0.
                    If p_hora <> dr.Cells("p_hora").Value Or dr.Cells("p_hora").Value = 0 Then
                        Dim regMol() As DataRow = dttReNivelMaq.Select("idprodu01 = " & dr.Cells("idprodu01").Value & " AND cve_molde = " & dr.Cells("cve_molde").Value)

                        ' The Select check keeps each product/mold pair once, even when several
                        ' machine rows share it.
                        If regMol.Any = False Then
                            Dim newRowMol As DataRow = dttReNivelMaq.NewRow
                            newRowMol("idprodu01") = dr.Cells("idprodu01").Value
                            newRowMol("cve_molde") = dr.Cells("cve_molde").Value

                            dttReNivelMaq.Rows.Add(newRowMol)
                        End If

                    End If

                    prodCod = dr.Cells("cprod").Value
                    ' Each working row with a non-zero cycle waits one second before reporting
                    ' progress; prodCod carries the product code to ProgressChanged.
                    Thread.Sleep(1000)
                    BackgroundWorker2.ReportProgress(1)
                Else
                    MsgBox("El valor de Ciclos no puede ser cero para el tipo de trabajo definido actualmente para el producto:" + vbCr + vbCr + dr.Cells("cprod").Value.ToString + "-" + dr.Cells("nprod").Value.ToString + "" + vbCrLf, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error al procesar el producto")
                End If
            Else
                If dr.Cells("p_hora").Value <> 0 Then
                End If
            End If

        Next
    End Sub

    Private Sub BackgroundWorker2_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker2.ProgressChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Procesando Datos: Producto " + prodCod, 2)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted

        ' Refreshes the detail fields from the current grid row, or resets them to defaults when
        ' the grid is empty. BackgroundWorker3 starts only after that.
        If dgvMolMaq.Rows.Count > 0 Then
            MostrarDatos(Trim(dgvMolMaq.CurrentRow.Cells("nprod").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("nmol").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("nmaq").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("n_cav").Value.ToString), Trim(dgvMolMaq.CurrentRow.Cells("v_inef").Value.ToString), dgvMolMaq.CurrentRow.Cells("ftrabajo").Value.ToString, dgvMolMaq.CurrentRow.Cells("activo").Value, dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value)
        Else
            MostrarDatos("", "", "", "0", "0", "False", "0", "0", 0, True, "0")
        End If

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Realizando el reordenamiento de niveles óptimos", 1)
        BackgroundWorker3.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Each queued pair is renumbered independently, using the trimmed key values.
        For Each fila As DataRow In dttReNivelMaq.Rows
            ReordenarNivelMaq(Trim(fila("idprodu01")), Trim(fila("cve_molde")))
        Next
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' datosCargados is 0 while the data reloads, and goes back to 1 only if the grid has rows
        ' afterwards.
        datosCargados = 0
        CargarDatosMolMaq()

        bsDatosMolMaq.DataSource = dtDatosMolMaq
        dgvMolMaq.DataSource = bsDatosMolMaq
        dgvMolMaq.Columns.Item("n_cav").Visible = False
        dgvMolMaq.Columns.Item("v_inef").Visible = False
        dgvMolMaq.Columns.Item("idprodu01").Visible = False
        dgvMolMaq.Columns.Item("cve_molde").Visible = False
        dgvMolMaq.Columns.Item("cve_maq").Visible = False
        dgvMolMaq.Columns.Item("p_hora").Visible = False
        dgvMolMaq.Columns.Item("l_ensamble").Visible = False
        dgvMolMaq.Columns.Item("ftrabajo").Visible = False

        If dgvMolMaq.Rows.Count > 0 Then
            datosCargados = 1
            TrimNULLDataGridView(dgvMolMaq)
            ICLSLlenaControl.TrimDataGridView(dgvMolMaq)
        End If

        ' The box is blanked and then given its old text back, so its TextChanged handling runs
        ' again and the previous search filter is reapplied to the new data.
        Dim filtro As String = txtDatBuscar.Text
        txtDatBuscar.Text = ""
        txtDatBuscar.Text = filtro

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 0)
        ' Unblocks the form, ending the block set in tstRecalcular_Click.
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub
#End Region
#End Region

#Region "Tipo de Datos para p/hora"
    ''' <summary>
    ''' Fixed time mode: cycle and pieces are locked at 0, and txtPxH is locked at 1. The Integer
    ''' values given to Enabled convert to Boolean, with 0 meaning False.
    ''' </summary>
    Private Sub rdoTiempoFijo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTiempoFijo.CheckedChanged
        txtCiclo.Text = "0"
        txtPzaFab.Text = "0"
        txtCiclo.Enabled = False
        txtPzaFab.Enabled = False

        txtPxH.Text = "1"
        txtPxH.Enabled = 0
    End Sub

    ''' <summary>
    ''' Cycle mode: txtCiclo is cleared for entry, pieces stay editable from 0, and txtPxH is locked
    ''' at 0 because it is derived from the cycle.
    ''' </summary>
    Private Sub rdoCiclos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoCiclos.CheckedChanged
        txtCiclo.Text = ""
        txtPzaFab.Text = "0"
        txtCiclo.Enabled = 1
        txtPzaFab.Enabled = 1

        txtPxH.Text = "0"
        txtPxH.Enabled = 0
    End Sub

    ''' <summary>
    ''' User time mode: only txtPxH is editable. Cycle and pieces are locked at 0.
    ''' </summary>
    Private Sub rdoTiempoUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTiempoUser.CheckedChanged
        txtCiclo.Text = "0"
        txtPzaFab.Text = "0"
        txtCiclo.Enabled = 0
        txtPzaFab.Enabled = 0

        txtPxH.Text = "0"
        txtPxH.Enabled = 1
    End Sub

#End Region

End Class
End Namespace
