' Runs a range-selection panel where documents are chosen by folio range, by date range or freely
' from a source grid. Each mode enables only the controls it uses. Picking a starting folio
' reloads the end-folio list with production-plan rows whose order is at or above it, using SQL
' syntax that depends on the system type. A services grid filters keys while a cell is edited and
' updates other columns after column 3 changes. Cancelling hides the panel and re-enables the menu
' and groups.
Namespace COMERCIAL
Partial Public Class FrmCos10
    Inherits System.Windows.Forms.Form

    Private Sub LblInfo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInfo.LostFocus
        ' Clears the message shown in the info label and picture when the label loses focus.
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "")

    End Sub
    ''' <summary>
    ''' Each flag, in order, sets Enabled on one control, from the two folio combos through the four
    ''' transfer buttons; the parameters are only read.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean _
        , ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, ByRef opc10 As Boolean)
        cmbFolioInicio.Enabled = opc1
        cmbFolioFin.Enabled = opc2
        dtpFechaI.Enabled = opc3
        dtpFechaF.Enabled = opc4
        dgvFuente.Enabled = opc5
        dgvDestino.Enabled = opc6
        btnAgregaUno.Enabled = opc7
        btnAgregaTodo.Enabled = opc8
        btnRegresaUno.Enabled = opc9
        btnRegresaTodo.Enabled = opc10
    End Sub
    Private Sub rdbFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.CheckedChanged

        If rdbFolio.Checked Then
            ' Folio mode enables only the start and end folio combos.
            Call estadoControl(True, True, False, False, False, False, False, False, False, False)
            ' Unchecking the other two modes keeps exactly one mode active; their handlers ignore
            ' the unchecked state because of the Checked guard.
            rdbFecha.Checked = False
            rdbLibre.Checked = False
        End If
    End Sub

    Private Sub rdbFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.CheckedChanged
        If rdbFecha.Checked Then
            ' Date mode enables the start folio combo and both date pickers, but not the end folio
            ' combo.
            Call estadoControl(True, False, True, True, False, False, False, False, False, False)
            rdbFolio.Checked = False
            rdbLibre.Checked = False
        End If
    End Sub

    Private Sub rdbLibre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.CheckedChanged
        If rdbLibre.Checked Then
            ' Free mode disables every range input and enables both grids and the four transfer
            ' buttons.
            Call estadoControl(False, False, False, False, True, True, True, True, True, True)
            dgvFuente.Refresh()
            rdbFecha.Checked = False
            rdbFolio.Checked = False
        End If
    End Sub

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        PnlRango.Visible = False
        pnlMenu.Enabled = True
        grbDocto.Enabled = True
        grbProrra.Enabled = True
    End Sub

    Private Sub cmbFolioInicio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedIndexChanged
    End Sub

    Private Sub cmbFolioInicio_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedValueChanged
        Try
            ' The separator text is read from tblconceptostk, and the combo text is cut before its
            ' first occurrence; if it is absent, IndexOf gives -1, Substring throws, and the Catch
            ' below handles it.
            Dim eExpr As String = iCLSdevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            Dim esfolio As String = cmbFolioInicio.Text
            esfolio = esfolio.Substring(0, esfolio.IndexOf(eExpr))
            ' CLng turns a prefix such as "0042" into "42" before it is concatenated into the
            ' WHERE clause; non-numeric text throws.
            esfolio = CLng(esfolio).ToString()

            ' Both branches build "orden+folio->tipodoc", adding "_seriedoc" when a series exists;
            ' the CASE form also treats a NULL series as empty.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & esfolio & " AND padre='0' and ent_prod>0", 0).Tables(0)
            Else
                cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & esfolio & " AND padre='0' and ent_prod>0", 0).Tables(0)
            End If
        Catch ex As Exception
            ' On any failure the end-folio list keeps its previous contents.
            MessageBox.Show(ex.Message)
        End Try


    End Sub
    Private Sub Valid(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Only columns 2 and 3 are filtered. They accept digits, backspace and the period, and other
        ' columns take any key.
        Select Case dgvServicios.CurrentCell.ColumnIndex
            Case 2, 3
                If Char.IsDigit(CChar(e.KeyChar)) = True Or e.KeyChar = Chr(Keys.Back) _
                Or CStr(e.KeyChar) = "." Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
        End Select

    End Sub

    Private Sub dgvServicios_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvServicios.EditingControlShowing
        ' Removing before adding keeps a single Valid subscription on an editing control that the
        ' grid reuses between edits.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    Private Sub dgvServicios_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvServicios.CellEndEdit
        Select Case e.ColumnIndex
            Case 3
                ' With an empty column 1, column 2 is reset to zero with no leading digit, so two
                ' decimals give ".00".
                If dgvServicios(1, e.RowIndex).Value = "" Then
                    dgvServicios(2, e.RowIndex).Value = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.False)
                Else
                    ' Column 4 receives column 3 formatted with parentheses for negatives; with
                    ' two decimals, -5 becomes "(5.00)".
                    dgvServicios(4, e.RowIndex).Value = FormatNumber(dgvServicios(3, e.RowIndex).Value, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.True, TriState.UseDefault)
                    ' A positive column 5 marks the row with "1" in column 0 and a tick image in
                    ' column 6; CDbl needs a numeric value there.
                    If CDbl(dgvServicios(5, e.RowIndex).Value) > 0 Then
                        dgvServicios(0, e.RowIndex).Value = "1"
                        dgvServicios(6, e.RowIndex).Value = My.Resources.tick
                    End If
                End If
        End Select
    End Sub

    Private Sub dgvProrrateo_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProrrateo.CellContentClick
    End Sub
End Class
End Namespace
