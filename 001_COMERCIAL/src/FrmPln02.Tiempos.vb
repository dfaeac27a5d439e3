' Computes the production time for a planned line on this form and resets its scheduling fields.
' CALCULA_TIEMPOS reads the quantity, shift and rate boxes and works out total hours in an
' hours.minutes form. It passes them to IClsFuncionesTK.Verifica_Tiempos and spreads the
' comma-separated reply over the end date, end shift, days and extra-shift boxes. cboMolde and
' cboMaquina are shared state: their ValueMember is switched briefly to read other columns and
' then set back, because SelectedValue is later read as the key. LimpiaDatos also clears the mold
' and machine selections and observations; LimpiaTiempos leaves them.
Imports OpenDbSoftware.MsSQL
Imports System.Data.SqlClient
Imports System.Data.Odbc

Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quits silently when the quantity is zero or negative, or when no machine or mold is chosen.
    ''' Any conversion or lookup failure lands in the Catch and is only shown to the user.
    ''' </summary>
    Private Sub CALCULA_TIEMPOS()
        Dim Mensaje As String
        Dim lgTMuerto As Boolean
        Dim lnpxHora As Double
        Dim lndSemana As Integer
        Dim lnTurnos As Integer
        Dim lnTurnoE As Integer
        Dim lnTurnoI As Integer
        Dim lndTMuerto As Double
        Dim lnFechaI As Date
        Dim lnCantidadP As Double
        Dim lnIdGTurnos As Integer
        Dim lnTUOrig As Double
        Dim lnTMCamM As Integer
        Try

            If txtCantidadP.Text = "" Then txtCantidadP.Text = "0"

            If CDbl(txtCantidadP.Text) <= 0 Then Exit Sub

            If txtMaquina.Text = "" Or txtMolde.Text = "" Then Exit Sub
            Mensaje = ""

            ' For the "Parc. Plan." series the cap is the previously programmed quantity plus the
            ' quantity still to produce. Otherwise it is the quantity to produce alone. The user
            ' may decline and keep the larger figure.
            If tstSerie.Text = "Parc. Plan." Then
                If CDbl(txtCantidadP.Text) > (CDbl(txtCantidadp_Ant.Text) + CDbl(txtProducir.Text)) Then
                    If MessageBox.Show("La cantidad a programar es mayor a la cantidad requerida, deseas ajustar a la cantidad requerida?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbYes Then
                        txtCantidadP.Text = FormatNumber(CDbl(txtProducir.Text) + CDbl(txtCantidadp_Ant.Text), iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                    End If
                End If
            Else
                If CDbl(txtProducir.Text) < CDbl(txtCantidadP.Text) Then
                    If MessageBox.Show("La cantidad a programar es mayor a la cantidad requerida, deseas ajustar a la cantidad requerida?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = vbYes Then
                        txtCantidadP.Text = FormatNumber(CDbl(txtProducir.Text), iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                    End If
                End If
            End If


            lgTMuerto = chkNoLaboral.Checked
            ' These assignments convert the text implicitly, so a non-numeric box throws and ends
            ' the calculation in the Catch.
            lnpxHora = txtpxHora.Text
            lndSemana = txtdSemana.Text
            lnTurnos = txtturnos.Text
            lnTurnoE = txtTurnoE.Text
            lnTurnoI = txtTurnoI.Text
            lndTMuerto = txtTMuerto.Text

            ' The round trip through the short date string drops the time of day from the start
            ' date.
            lnFechaI = CDate(dtpFechaI.Value.ToShortDateString)
            lnCantidadP = CDbl(txtCantidadP.Text)
            lnIdGTurnos = txtIdGTurnos.Text

            ' Zero can still arrive here when the adjustment above capped the quantity to a
            ' required amount of zero. The calculation then carries on after moving focus.
            If lnCantidadP = 0 Then
                txtCantidadP.SelectAll()
                txtCantidadP.Focus()
            End If

            lnTUOrig = 0
            lnTMCamM = 0
            ' The mold change time is stored as hours.minutes, so 1.15 gives lnTMCamM = 1 whole
            ' hour and lnTUOrig ≈ 0.15 minutes-as-hundredths.
            If chkTCambioM.Checked = True Then
                cboMolde.ValueMember = "TCAMBIOM"
                Dim lnMCambioM As Double = Trim(cboMolde.SelectedValue)
                lnTMCamM = CInt(Fix(lnMCambioM))
                lnTUOrig = lnMCambioM - lnTMCamM
                cboMolde.ValueMember = "CODIGO_MO"
            End If

            cboMaquina.ValueMember = "Ftrabajo"
            Dim lnTipoMaquina As Integer = CInt(cboMaquina.SelectedValue)
            Dim lnTHora As Double

            ' Work type 3 and types 1–2 derive hours from quantity divided by pieces per hour and
            ' lock the hours box. Type 4 takes the hours typed by the user. Any other type leaves
            ' lnTHora at zero.
            If lnTipoMaquina > 2 Then
                If lnTipoMaquina = 3 Then
                    cboMaquina.ValueMember = "Ciclo"
                    lnTHora = cboMaquina.SelectedValue
                    lnTHora = CDbl(txtCantidadP.Text) / CDbl(txtpxHora.Text)
                    txtHTotales.Enabled = False
                Else
                    If lnTipoMaquina = 4 Then
                        txtHTotales.Enabled = True
                        lnTHora = txtHTotales.Text
                    End If
                End If
            Else
                txtHTotales.Enabled = False
                lnTHora = (lnCantidadP / lnpxHora)
            End If
            cboMaquina.ValueMember = "CLAVE_MAQ"

            Dim lnHoras As Integer
            Dim lnMinutos As Double
            Dim lntmin As Double
            Dim lnTiempoTot As Double
            Dim lnTurnoF As Integer
            Dim lnDias As Double

            ' Splits decimal hours into whole hours and minutes written as hundredths. For 2.5 h,
            ' lnHoras = 2 and lnMinutos = 0.5*60/100 = 0.30, read as 2h30.
            lnHoras = lnTHora - lnTHora Mod 1
            lnMinutos = (lnTHora - lnHoras) * 60 / 100 + lnTUOrig
            ' lntmin, sent to the scheduler, includes dead time. The displayed total, lnTiempoTot,
            ' leaves it out.
            lntmin = lnHoras + lnMinutos + lndTMuerto + lnTMCamM
            lnTiempoTot = lnHoras + lnMinutos + lnTMCamM
            lnTurnoF = lnTurnoI
            txtHTotales.Text = FormatNumber(lnTiempoTot, 2, TriState.False, TriState.True, TriState.False)

            Dim lnCveMaq As String = Trim(cboMaquina.SelectedValue)
            ' One more working day is passed when the turn count in txtTurnoE differs from the
            ' shift count.
            If lnTurnoE <> lnTurnos Then
                lndSemana = lndSemana + 1
            End If
            Mensaje = IClsFuncionesTK.Verifica_Tiempos(lnFechaI, lnTurnoF, lndSemana, lnTurnos, lnTurnoE, lnpxHora, lgTMuerto, lnIdGTurnos, lnCveMaq, lntmin, "")
            ' words(0) is parsed as the end date, words(1) as a shift count and words(2) as the
            ' end shift.
            Dim words As String() = Mensaje.Split(New Char() {","c})

            If lnTipoMaquina = 3 Then
                dtpFechaF.Value = CDate(words(0))
            End If

            Dim lnIDPRODU01 As Integer = CInt(grdPartidas.CurrentRow.Cells("IDPRODU01").Value)
            ' Single quotes are doubled so the mold code and machine name stay inside their SQL
            ' string literals.
            Dim lncvemolde As String = ICLSDevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE codigo_m='" & cboMolde.Text.Trim.Replace("'", "''") & "'", "S")
            Dim lnfmaq As String = cboMaquina.Text.Trim.Replace("'", "''")
            Dim lnFTrab As String = ICLSDevuelveDts.DevuelveValor("ftrabajo", "moldes_maquina", "WHERE idprodu01=" & lnIDPRODU01 & " AND cve_molde=" & lncvemolde & " AND cve_maq='" & lnfmaq & "'", "S").Trim
            ' Example: words(1) = 7 with 3 shifts gives 2 whole days and 1 additional shift.
            If lnFTrab <> "3" Then
                txtTurnoF.Text = CInt(words(2))
                lnDias = words(1) / lnTurnos
                txtDTotales.Text = FormatNumber(Fix(lnDias), 0, TriState.False, TriState.False, TriState.False)
                txtTAdicional.Text = words(1) Mod lnTurnos
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub LimpiaDatos()

        ' LimpiaCombo is given each combo with its backing table, dttMoldesNomb and
        ' dttMaquinasNomb.
        ICLSLlenaControl.LimpiaCombo(cboMolde, dttMoldesNomb)
        txtobservaciones.Text = ""

        cboMolde.Text = ""
        txtMolde.Text = ""
        ICLSLlenaControl.LimpiaCombo(cboMaquina, dttMaquinasNomb)

        cboMaquina.Text = ""
        txtMaquina.Text = ""

        ' Tiempos
        txtdSemana.Text = 0
        txtturnos.Text = 0
        txtTurnoE.Text = 0
        txtGturnos.Text = 0
        chkNoLaboral.Checked = False
        txtpxHora.Text = 0.0
        chkTCambioM.Checked = False


        '' Temporales

        dtpFechaI.Value = Now
        ' The start shift resets to 1, while every other count resets to 0.
        txtTurnoI.Text = 1
        dtpFechaF.Value = ICLSLlenaControl.FechaServer()
        txtTurnoF.Text = 0
        txtDTotales.Text = 0
        txtTAdicional.Text = 0
        txtHTotales.Text = 0
        txtTMuerto.Text = 0


        TxtTotal.Text = 0
        txtReservados.Text = 0
        txtProducir.Text = 0
        txtCantidadp_Ant.Text = 0
        txtCantidadP.Text = 0

        Dim MyProcess As Process = System.Diagnostics.Process.GetCurrentProcess()
        ' Passing -1 for both sizes asks Windows to trim the process working set after the clear.
        SetProcessWorkingSetSize(MyProcess.Handle, -1&, -1&)
    End Sub
    Private Sub LimpiaTiempos()
        txtdSemana.Text = 0
        txtturnos.Text = 0
        txtTurnoE.Text = 0
        txtGturnos.Text = 0
        chkNoLaboral.Checked = False
        txtpxHora.Text = 0.0

        '' Temporales

        dtpFechaI.Value = ICLSLlenaControl.FechaServer()
        txtTurnoI.Text = 1
        dtpFechaF.Value = ICLSLlenaControl.FechaServer()
        txtTurnoF.Text = 0
        txtDTotales.Text = 0
        txtTAdicional.Text = 0
        txtHTotales.Text = 0
        txtTMuerto.Text = 0
        chkTCambioM.Checked = False

        TxtTotal.Text = 0
        txtReservados.Text = 0
        txtProducir.Text = 0
        txtCantidadp_Ant.Text = 0
        txtCantidadP.Text = 0

    End Sub
End Class
End Namespace
