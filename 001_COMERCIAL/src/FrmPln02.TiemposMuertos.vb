' Records downtime and overtime hours against the line selected in grdPartidas, storing them in
' the tiempome table. cmdF3TM and cmdF3TE set bTiempoME to 1 or 2, disable the main tab and menu,
' fill the concept combo and entry grid, and show the panel. The save, delete and reload handlers
' then read bTiempoME and the current grdPartidas row, so that row must stay selected while the
' panel is open. Closing the panel may copy the downtime total into txtTMuerto and save the plan,
' then re-enables the form.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the downtime panel only when SelOrden succeeds and ValidaUsuario returns 1 for the
    ''' access code; any other result leaves the form untouched. Setting bTiempoME here is what
    ''' makes later saves and reloads use tipo 1.
    ''' </summary>
    Private Sub cmdF3TM_Click(sender As Object, e As EventArgs) Handles cmdF3TM.Click
        Dim bAut As Byte
        If SelOrden() = False Then Return
        bAut = ValidaUsuario(Trim(mskAcceso.Text))
        If bAut = 1 Then
            bTiempoME = 1
            inabilitaform()
            ' Only concepts with ctipodoc 70 and clave PNOP are offered; the combo's value is
            ' ident, which tstGuardar stores as Identtc.
            ICLSLlenaControl.llenaCombo(cboTiempoMuerto, "DESCRIP, ident", "tblconceptostk", " where ctipodoc=70 and clave='PNOP' order by Descrip asc")
            lblTituloTME.Text = "Tiempo Muerto (Horas)"
            txtTiempoME.Text = "0.00"
            Dim dts As New DataTable
            dts = ICLSDevuelveDts.DevuelveDTS("TM.Fecha, tm.Horas, tc.Descrip, tm.ident, tm.identpp, tm.identtc, tm.tipo", "tiempome tm inner join tblconceptostk tc on tm.identtc=tc.ident", " where tm.tipo = 1 and (tc.ctipodoc=70 and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value & ")", 2).Tables(0)
            dgvTiemposMuertos.DataSource = dts
            ' The "I" variant returns text; with no entries the sum comes back empty or "NULL", so
            ' it is replaced by "0.00" before FormatNumber.
            Dim total As String = ICLSDevuelveDts.DevuelveValor("sum(horas) as Horas", "tiempome tm", "Where tm.tipo = 1 and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value, "I")
            If total = "" Or total = "NULL" Then
                total = "0.00"
            End If
            txtTotalTME.Text = FormatNumber(total, iDecimalesUnidades,,,)
            pnlTiemposMuertos.Visible = True
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection makes the next save insert a new entry, because tstGuardar chooses
    ''' insert or update by SelectedRows.Count.
    ''' </summary>
    Private Sub tstNuevo_Click(sender As Object, e As EventArgs) Handles tstNuevo.Click
        txtTiempoME.Text = "0.00"
        dgvTiemposMuertos.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads the clicked entry into the editors, so saving while the row stays selected updates
    ''' that entry instead of adding one.
    ''' </summary>
    Private Sub dgvTiemposMuertos_Click(sender As Object, e As EventArgs) Handles dgvTiemposMuertos.Click
        If dgvTiemposMuertos.RowCount > 0 Then
            Me.dtpTiempoME.Value = dgvTiemposMuertos.CurrentRow.Cells("dgvFecha").Value
            Me.txtTiempoME.Text = dgvTiemposMuertos.CurrentRow.Cells("dgvHoras").Value
            Me.cboTiempoMuerto.SelectedValue = dgvTiemposMuertos.CurrentRow.Cells("dgvidenttc").Value
        End If
    End Sub

    Private Sub tstGuardar_Click(sender As Object, e As EventArgs) Handles tstGuardar.Click
        ' Going through the short date string drops the time of day, so only the day is stored.
        Dim fecha As Date = dtpTiempoME.Value.ToShortDateString
        Dim identtc As Integer = cboTiempoMuerto.SelectedValue
        ' Val parses the text and InvariantCulture formatting keeps a dot as decimal separator in
        ' the SQL whatever the regional settings, so "1.5" is written as 1.5.
        Dim horas As String = Val(txtTiempoME.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

        ' When this test fails nothing is written, but the hours box is still reset below.
        If txtTiempoME.Text > "0.00" Then
            If dgvTiemposMuertos.SelectedRows.Count = 0 Then
                ' The AdminPAQ backend gets an unquoted {^yyyy/MM/dd} date literal; the other
                ' backend gets a quoted 'yyyyMMdd' string.
                If sTipoSistema = "AdminPAQ" Then
                    IClsManttoTablas.operacion("INSERT INTO tiempome (identpp,tipo,Fecha,Horas,Identtc) VALUES (" & grdPartidas.CurrentRow.Cells("IDENT").Value & "," & bTiempoME & "," & fecha.ToString("{^yyyy/MM/dd}") & "," & horas & "," & identtc & ")")
                Else
                    IClsManttoTablas.operacion("INSERT INTO tiempome (identpp,tipo,Fecha,Horas,Identtc) VALUES (" & grdPartidas.CurrentRow.Cells("IDENT").Value & "," & bTiempoME & ",'" & fecha.ToString("yyyyMMdd") & "'," & horas & "," & identtc & ")")
                End If

            Else
                ' The hidden dgvident column of the current grid row holds the tiempome key of the
                ' entry being edited.
                Dim identtm As Integer = dgvTiemposMuertos.CurrentRow.Cells("dgvident").Value
                If sTipoSistema = "AdminPAQ" Then
                    IClsManttoTablas.operacion("UPDATE tiempome SET Fecha=" & fecha.ToString("{^yyyy/MM/dd}") & ", Horas=" & horas & ", Identtc=" & identtc & " WHERE ident=" & identtm)
                Else
                    IClsManttoTablas.operacion("UPDATE tiempome SET Fecha='" & fecha.ToString("yyyyMMdd") & "', Horas=" & horas & ", Identtc=" & identtc & " WHERE ident=" & identtm)
                End If
            End If
            ' The grid is reloaded and the total recomputed after every write; the "D" variant
            ' returns a number, so no empty-result check is done here.
            CargaTiemposME()
            Dim total As Double = ICLSDevuelveDts.DevuelveValor("sum(horas) as Horas", "tiempome tm", "Where tm.tipo = " & bTiempoME & " and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value, "D")
            txtTotalTME.Text = FormatNumber(total, iDecimalesUnidades,,,)
        End If
        txtTiempoME.Text = "0.00"
    End Sub

    Private Sub tstborrar_Click(sender As Object, e As EventArgs) Handles tstborrar.Click
        ' Deleting needs a selected entry; without one the user is prompted and nothing happens.
        If dgvTiemposMuertos.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione un tiempo muerto por favor!", "Atención")
            Exit Sub
        End If
        Dim identtm As Integer = dgvTiemposMuertos.CurrentRow.Cells("dgvident").Value

        If identtm >= 1 Then
            ' No is the default button, so pressing Enter does not delete.
            If MessageBox.Show("Desea eliminar el tiempo muerto?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                IClsManttoTablas.operacion("DELETE FROM tiempome WHERE ident=" & identtm)
                CargaTiemposME()
                ' Same empty-sum handling as when the panel opens: no remaining entries gives a
                ' total of 0.00.
                Dim total As String = ICLSDevuelveDts.DevuelveValor("sum(horas) as Horas", "tiempome tm", "Where tm.tipo = " & bTiempoME & " and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value, "I")
                If total = "" Or total = "NULL" Then
                    total = "0.00"
                End If
                txtTotalTME.Text = FormatNumber(total, iDecimalesUnidades,,,)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads dgvTiemposMuertos with the selected line's entries of tipo bTiempoME: downtime (1) with
    ''' the concepts of document type 70, otherwise overtime with those of type 72.
    ''' </summary>
    Private Sub CargaTiemposME()
        Dim dts As New DataTable
        ' The concept document type follows bTiempoME: 70 for downtime (1), 72 otherwise.
        dts = ICLSDevuelveDts.DevuelveDTS("TM.Fecha, tm.Horas, tc.Descrip, tm.ident, tm.identpp, tm.identtc, tm.tipo", "tiempome tm inner join tblconceptostk tc on tm.identtc=tc.ident", " where tm.tipo = " & bTiempoME & " and (tc.ctipodoc=" & If(bTiempoME = 1, 70, 72) & " and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value & ")", 2).Tables(0)
        dgvTiemposMuertos.DataSource = dts
    End Sub

    Private Sub tstSalirTM_Click(sender As Object, e As EventArgs) Handles tstSalirTM.Click
        ' Only a downtime total larger than the current txtTMuerto is copied and saved: a total of
        ' 3.50 against 2.00 sets txtTMuerto to 3.50 and runs GuardaPlaneacion, while 1.00 against
        ' 2.00 leaves it. Overtime totals never change txtTMuerto.
        If CDbl(txtTotalTME.Text) > CDbl(txtTMuerto.Text) Then
            If bTiempoME = 1 Then
                txtTMuerto.Text = FormatNumber(txtTotalTME.Text, iDecimalesUnidades,,,)
                GuardaPlaneacion()
            End If
        End If
        ' The panel is hidden and the form re-enabled on every exit, whether or not the plan was
        ' saved.
        pnlTiemposMuertos.Visible = False
        abilitaform()
    End Sub

    Private Sub txtTiempoME_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTiempoME.KeyPress
        ICLSLlenaControl.numeros(e, txtTiempoME, True, True)
    End Sub

    Private Sub txtTiempoME_LostFocus(sender As Object, e As EventArgs) Handles txtTiempoME.LostFocus
        ' A blank box is reset to "0.00" so the hours always hold a number when saved.
        If txtTiempoME.Text = "" Or txtTiempoME.Text = "NULL" Then
            txtTiempoME.Text = "0.00"
        End If
    End Sub

    ''' <summary>
    ''' Overtime counterpart of cmdF3TM: requires ValidaUsuario to return 2 and uses tipo 2 with
    ''' concepts of document type 72.
    ''' </summary>
    Private Sub cmdF3TE_Click(sender As Object, e As EventArgs) Handles cmdF3TE.Click
        Dim bAut As Byte
        If SelOrden() = False Then Return
        bAut = ValidaUsuario(Trim(mskAcceso.Text))
        If bAut = 2 Then
            bTiempoME = 2
            inabilitaform()
            lblTituloTME.Text = "Tiempo Extra (Horas)"
            ICLSLlenaControl.llenaCombo(cboTiempoMuerto, "DESCRIP, ident", "tblconceptostk", " where ctipodoc=72 and clave='PNOP' order by Descrip asc")
            txtTiempoME.Text = "0.00"
            Dim dts As New DataTable
            dts = ICLSDevuelveDts.DevuelveDTS("TM.Fecha, tm.Horas, tc.Descrip, tm.ident, tm.identpp, tm.identtc, tm.tipo", "tiempome tm inner join tblconceptostk tc on tm.identtc=tc.ident", " where tm.tipo = 2 and (tc.ctipodoc=72 and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value & ")", 2).Tables(0)
            dgvTiemposMuertos.DataSource = dts
            Dim total As String = ICLSDevuelveDts.DevuelveValor("sum(horas) as Horas", "tiempome tm", "Where tm.tipo = 2 and tm.identpp=" & grdPartidas.CurrentRow.Cells("IDENT").Value, "I")
            If total = "" Or total = "NULL" Then
                total = "0.00"
            End If
            txtTotalTME.Text = FormatNumber(total, iDecimalesUnidades,,,)
            pnlTiemposMuertos.Visible = True
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Locks the main tab and menu while the panel is shown; abilitaform undoes it when the panel
    ''' closes.
    ''' </summary>
    Private Sub inabilitaform()
        tabprincipal.Enabled = False
        pnlMenu.Enabled = False
    End Sub

    Private Sub abilitaform()
        tabprincipal.Enabled = True
        pnlMenu.Enabled = True
    End Sub

    Private Sub TxtRecursoHumano_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtRecursoHumano.KeyPress
        ICLSLlenaControl.Enteros(e, TxtRecursoHumano, False)
    End Sub

    Private Sub TxtRecursoHumano_TextChanged(sender As Object, e As EventArgs) Handles TxtRecursoHumano.TextChanged
        ' Scales the line's hourly output by staffing: PXHORA divided by txtRH, times the new
        ' value, so PXHORA 120, txtRH 4 and 6 entered gives 180. The zero checks keep the division
        ' from running with a zero divisor.
        If TxtRecursoHumano.Text > "" Then
            If grdPartidas.CurrentRow.Cells("PXHORA").Value <> 0.0 And txtRH.Text <> 0.0 Then
                txtpxHora.Text = (grdPartidas.CurrentRow.Cells("PXHORA").Value / txtRH.Text) * TxtRecursoHumano.Text
            End If
        End If
    End Sub

    Private Sub Tstbitacora_Click(sender As Object, e As EventArgs) Handles Tstbitacora.Click
        FrmGen09.Show()
    End Sub

    Private Sub grdPartidas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPartidas.CellContentClick

    End Sub

    Private Sub tstFormatos_Click(sender As Object, e As EventArgs) Handles tstFormatos.Click

    End Sub

    Private Sub cboOrdenP_Click(sender As Object, e As EventArgs) Handles cboOrdenP.Click

    End Sub

    Private Sub cboOrdenP_LostFocus(sender As Object, e As EventArgs) Handles cboOrdenP.LostFocus

    End Sub

    Private Sub btnProd_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnProd_Click_1(sender As Object, e As EventArgs) Handles btnProd.Click
        ' The G* globals name the concept table, columns and filter for the active backend and are
        ' set before BuscaF3 runs the search.
        If sTipoSistema = "AdminPAQ" Then
            GCampo1 = "ccodigoc01"
            GCampo2 = "cnombrec01"
            GCampo3 = "cidconce01"
            Gtabla = "mgw10006"
            GCondicion = "WHERE ciddocum01=2 and "
        Else
            GCampo1 = "CCODIGOCONCEPTO"
            GCampo2 = "CNOMBRECONCEPTO"
            GCampo3 = "CIDCONCEPTODOCUMENTO"
            Gtabla = "admConceptos"
            GCondicion = "where CIDDOCUMENTODE=2 and "
        End If
        ICLSConfiguraControl.BuscaF3(txtCodConcep, 1, 2, Nothing)
        ' The chosen code, description and identifier are read back from FrmGen002_Busquedas after
        ' the search returns.
        txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        sIdConcep = FrmGen002_Busquedas.Gidentificador
        ' The background worker starts only when a concept was actually chosen.
        If txtCodConcep.Text <> "" Then
            bgwPedidos.RunWorkerAsync()
        End If
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If grdPartidas.RowCount > 0 Then
            If grdPartidas.SelectedRows.Count > 0 Then
                ' The date-assignment panel opens only for lines whose ASIGNA_T flag is set; it
                ' starts from the main form's dates and shifts, and iTurnoAnt keeps the final
                ' shift as it was before editing.
                If grdPartidas.CurrentRow.Cells("ASIGNA_T").Value Then
                    pnlAsigFech.Visible = True
                    tabprincipal.Enabled = False
                    ToolStrip1.Enabled = False
                    dtpFechI2.Value = dtpFechaI.Value
                    dtpFechF2.Value = dtpFechaF.Value
                    txtTurnI2.Text = txtTurnoI.Text
                    txtTurnF2.Text = txtTurnoF.Text
                    iTurnoAnt = txtTurnoF.Text
                End If
            Else
                ' Shown when the grid has rows but none is selected.
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un componente", 3)
            End If
        End If
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Closes the date-assignment panel and re-enables the tab and toolbar it locked.
        pnlAsigFech.Visible = False
        tabprincipal.Enabled = True
        ToolStrip1.Enabled = True
    End Sub

End Class
End Namespace
