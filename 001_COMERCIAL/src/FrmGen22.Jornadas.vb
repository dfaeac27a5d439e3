' Handles events for a work-day capture form: Enter moves focus to the next field, a button saves
' the minimum work-day minutes, a date change loads that day's minutes and stamps the grid, and a
' toolbar button cancels the current folio. All reads and writes go through
' iCLSdevuelveDts.DevuelveValor and iClsManttoTablas.operacion against tblconfiguraciontk (entries
' keyed by ctipodoc, 661 for meal minutes and 663 for work-day minutes, with descrip holding the
' weekday), tblcalendario and tblcapturaoper.
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns Enter into Tab so that the keyboard moves through the fields in tab order; the next
    ''' two handlers do the same.
    ''' </summary>
    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtCodOper_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodOper.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtCodOpe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodOpe.KeyPress
        If e.KeyChar = Chr(13) Then SendKeys.Send("{TAB}")
    End Sub
    ''' <summary>
    ''' Inserts the work-day minutes entry if none exists, otherwise updates it. The existence check
    ''' and the UPDATE match on ctipodoc=663 only, so the update writes every 663 row whatever its
    ''' weekday.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim análisis As String = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=663", "S").Trim
        Dim minJornadas As Double
        ' If the text does not parse, minJornadas stays 0 and 0 is saved.
        Double.TryParse(txtMinJornadas.Text, minJornadas)
        ' Invariant culture keeps a dot as the decimal separator, so the number is valid inside
        ' the SQL text, e.g. 450.5.
        Dim sMinJornadas As String = minJornadas.ToString(System.Globalization.CultureInfo.InvariantCulture)
        If análisis = "NULL" Then
            ' A new ident is the current maximum plus one.
            Dim iidentx As String = iCLSdevuelveDts.DevuelveValor("max (ident)+1", "tblconfiguraciontk", "", "S").Trim
            iClsManttoTablas.operacion("insert into tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc) values(" & iidentx & "," & sMinJornadas & ",'" & sDia(dtpFechaLab.Value.DayOfWeek) & "',0,663)")
            MsgBox("El registro se guardo de forma correcta")
        Else
            iClsManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & sMinJornadas & " WHERE ctipodoc=663")
            MsgBox("El registro se actualizo de la forma correcta")
        End If
    End Sub
    ''' <summary>
    ''' Runs on every date change and reloads the per-weekday minutes for the chosen date.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaLab.ValueChanged
        Dim fechax As DateTime
        Dim i As Integer
        fechax = dtpFechaLab.Value
        i = fechax.DayOfWeek

        ' A calendar period that covers the date and has estado "F" is closed, so the date is
        ' rejected.
        If iCLSdevuelveDts.DevuelveValor("estado", "tblcalendario", "where CONVERT(date,diafin,103)>=CONVERT (date, '" & fechax.ToString("dd/MM/yyyy") & "',103) and convert(date,diaini,103) <= CONVERT(date,'" & fechax.ToString("dd/MM/yyyy") & "',103)", "S").Trim = "F" Then
            MsgBox("Esta fecha se encuentra en periodo de semana cerrada, Favor de abrir la semana para poder utilizar esta fecha")
            ' Assigning the value raises this handler again, now with today's date.
            dtpFechaLab.Value = Now
            Exit Sub
        End If

        txtMinComida.Text = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=661 and descrip='" & sDia(i) & "'", "S").Trim

        ' With no entry for this weekday, meal minutes default to 0.
        If txtMinComida.Text = "NULL" Then
            txtMinComida.Text = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.False, TriState.UseDefault)
        Else
            txtMinComida.Text = FormatNumber(txtMinComida.Text, iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        txtMinJornadas.Text = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=663 and descrip='" & sDia(i) & "'", "S").Trim
        If txtMinJornadas.Text = "NULL" Then
            ' With no entry for this weekday, work-day minutes default to 480.
            txtMinJornadas.Text = FormatNumber(480, iDecimalesUnidades, TriState.False, TriState.True, TriState.UseDefault)
        Else
            txtMinJornadas.Text = FormatNumber(txtMinJornadas.Text, iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.False)
        End If

        If CInt(txtMinComida.Text) = 0 Or CInt(txtMinJornadas.Text) = 0 Then MsgBox("Si los conceptos Min. de Jornada & Min. de comida son 0, Favor de ir a la opción de configuración/Funcionalidad/Destajos")
        ' The net work time is work-day minutes minus meal minutes, e.g. 480 - 60 gives 420.
        txtTotalJor.Text = FormatNumber(txtMinJornadas.Text - txtMinComida.Text, iDecimalesUnidades, TriState.UseDefault, TriState.True, TriState.False)

        ' This loop reuses i, which held the weekday. It writes the selected date into cFechaLab
        ' on every grid row.
        For i = 0 To dgvAsignacion.RowCount - 1
            dgvAsignacion("cFechaLab", i).Value = FormatDateTime(dtpFechaLab.Value, DateFormat.GeneralDate)
        Next
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If MsgBox("Realmente deseas cancelar este folio", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim x As String
            ' The cancel flag is written as ".T." when sTipoSistema is "AdminPAQ" and as 1
            ' otherwise.
            If sTipoSistema = "AdminPAQ" Then
                x = ".T."
            Else
                x = "1"
            End If
            Dim folio As Long
            ' If the folio text does not parse, folio is 0 and the update targets folio 0.
            Long.TryParse(txtFolio.Text, folio)
            iClsManttoTablas.operacion("update tblcapturaoper set cancela=" & x & " where folio=" & folio)
            MsgBox("No se podran agregar más capturas de cupones a este folio")
            ' Disabling capture and save stops further entries against the cancelled folio.
            txtCodPrin.Enabled = False
            tsbGrabar.Enabled = False
            lblEstatus.Text = "Cancelado"
        End If
    End Sub
End Class
End Namespace
