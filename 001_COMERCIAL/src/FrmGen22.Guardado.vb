' Manages the capture of operator work records on this form. An operation is picked through the
' shared search form, which then fills the activity list. A new capture resets the fields and
' takes the next folio. Saving walks every grid row: rows whose column 9 is "0" are inserted into
' tblcapturaoper, and the rest are updated by the ident in column 11. Search parameters are set on
' OdbConnection before BuscaF3 and read back from FrmGen002_Busquedas, and idOperacion is shared
' between the search and the save.
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    Private Sub btnOperacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperacion.Click
        catOperaciones(txtCodOpe)
    End Sub
    ''' <summary>
    ''' Sets the fields and table the search reads, then opens the F3 search over moldes. When
    ''' GCodigo comes back empty, nothing on the form changes.
    ''' </summary>
    Private Sub catOperaciones(ByVal txtCodigo As TextBox)
        OdbConnection.GCampo1 = "cve_molde"
        OdbConnection.GCampo2 = "nombre"
        OdbConnection.GCampo3 = "id_molde"
        OdbConnection.Gtabla = "moldes"
        OdbConnection.GCondicion = "WHERE "
        iclsConfiguraControl.BuscaF3(txtCodigo, Keys.F3, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodOpe.Text = FrmGen002_Busquedas.GCodigo.Trim
            txtNomOpe.Text = FrmGen002_Busquedas.GDescripcion.Trim
            ' CInt throws if the returned identifier is not numeric; the value feeds the activity
            ' query below.
            idOperacion = CInt(FrmGen002_Busquedas.Gidentificador.Trim)
            txtCodOpe.Enabled = False
            ' Loads only the distinct activities assigned to this mold in tblasignacion.
            Dim dtsActividades As DataTable = iCLSdevuelveDts.DevuelveDTS("distinct nomactiv,idactivid", "tblasignacion inner join tblActividades on tblasignacion.idactivida=tblActividades.idactivid", "where idmolde=" & idOperacion).Tables(0)
            cmbActividad.DataSource = dtsActividades
        End If
    End Sub

    Private Sub cmbProceso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProceso.SelectedIndexChanged
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sTotMinComedor As String
        ' The text "NULL" is taken to mean no stored setting and leads to an insert; any other
        ' value leads to an update of the ctipodoc 661 row.
        sTotMinComedor = iCLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ctipodoc=661", "S").Trim
        If (sTotMinComedor = "NULL") Then
            Dim sIdent As String
            ' The new ident is the table-wide maximum plus one.
            sIdent = iCLSdevuelveDts.DevuelveValor("max (ident)+1", "tblconfiguraciontk", "", "S").Trim
            ' Val keeps only the leading number and Str gives it back with a period as decimal
            ' point, so "45 min" stores 45 and "abc" stores 0.
            iClsManttoTablas.operacion("insert into tblconfiguraciontk(ident,valor,descrip,validar,ctipodoc) values(" & sIdent & "," & Str(Val(txtMinComida.Text)).Trim & ",'Total de minutos para comedor',0,661)")
            MsgBox("El registro se guardo de forma correcta", 64, Nothing)
        Else
            iClsManttoTablas.operacion("UPDATE tblconfiguraciontk SET valor=" & Str(Val(txtMinComida.Text)).Trim & " WHERE ctipodoc=661")
            MsgBox("El registro se actualizo de la forma correcta", 48, Nothing)
        End If
    End Sub

    Private Sub txtMinComida_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinComida.TextChanged

    End Sub

    Private Sub txtMinComida_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinComida.KeyPress
        ' Keystrokes pass through the shared numeric filter, with the decimal count taken from
        ' iDecimalesUnidades.
        iCLSLlenaControl.numeros(e, txtMinComida, 0, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Clears the form before taking the next folio; printing and saving stay disabled for the
        ' new capture.
        Nuevo()
        Folios()
        ToolStripButton3.Enabled = False
        dtpFechaLab.Value = Now
        txtCodPrin.Enabled = True
        tsbGrabar.Enabled = False
        lblEstatus.Text = ""
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click
        Try
            ' With an empty grid only a message is shown and nothing is written.
            If dgvAsignacion.RowCount > 0 Then
                ToolStripButton3.Enabled = True
                Dim sOpeProceso As String = Nothing
                Dim fMovimiento As Date = dtpfechaMov.Value
                Dim fFechaLab As Date = dtpFechaLab.Value

                For i As Integer = 0 To dgvAsignacion.RowCount - 1
                    sOpeProceso = sOpeProceso & dgvAsignacion.Item(0, i).Value.ToString.Trim & ","
                Next
                ' Drops the trailing comma, e.g. "5,7," becomes "5,7"; the grid has at least one
                ' row here, so the text is never empty.
                sOpeProceso = sOpeProceso.Substring(0, sOpeProceso.Length - 1)
                Dim sFechaMov As String = Nothing
                Dim sFechaLab As String = Nothing
                Dim sTipComp As String
                Dim sHentrada As String = Nothing
                Dim sHsalida As String = Nothing
                ' Builds "hour:minutes am/pm" with two-digit minutes, e.g. hour 9 and minute 5
                ' give "9:05 am", and hour 14 and minute 30 give "14:30 pm". Hours below 13 get
                ' "am", so 12 gives "12:.. am".
                sHentrada = sHentrada & nudHora.Value & ":"
                sHsalida = sHsalida & nudHoraF.Value & ":"
                If nudMin.Value < 10 Then
                    sHentrada = sHentrada & "0" & nudMin.Value
                Else
                    sHentrada = sHentrada & nudMin.Value
                End If
                If nudMinF.Value < 10 Then
                    sHsalida = sHsalida & "0" & nudMinF.Value
                Else
                    sHsalida = sHsalida & nudMinF.Value
                End If
                If (nudHora.Value < 13) Then
                    sHentrada = sHentrada & " am"
                Else
                    sHentrada = sHentrada & " pm"
                End If
                If (nudHoraF.Value < 13) Then
                    sHsalida = sHsalida & " am"
                Else
                    sHsalida = sHsalida & " pm"
                End If
                ' This fixed value replaces the id chosen in catOperaciones, so every inserted row
                ' carries idmolde 38.
                idOperacion = 38
                ' AdminPAQ takes the Visual FoxPro forms: .F. for cancela and {^yyyy/MM/dd} for
                ' dates. Other systems take 0 and quoted date strings.
                If (sTipoSistema = "AdminPAQ") Then
                    sTipComp = ".F."
                Else
                    sTipComp = "0"
                End If
                For i As Integer = 0 To dgvAsignacion.RowCount - 1
                    sOpeProceso = sOpeProceso & dgvAsignacion.Item(5, i).Value.ToString.Trim & ","
                    ' CDate throws on grid text that is not a date, which ends the loop at that
                    ' row through the catch.
                    fMovimiento = CDate(dgvAsignacion.Item(4, i).Value.ToString.Trim)
                    fFechaLab = CDate(dgvAsignacion.Item(10, i).Value.ToString.Trim)
                    If (sTipoSistema = "AdminPAQ") Then
                        sFechaMov = "{^" & fMovimiento.ToString("yyyy/MM/dd") & "}"
                        sFechaLab = "{^" & fFechaLab.ToString("yyyy/MM/dd") & "}"
                    Else
                        sFechaMov = "'" & fMovimiento.ToString("yyyy/MM/dd") & "'"
                        sFechaLab = "'" & fFechaLab.ToString("yyyy/MM/dd") & "'"
                    End If

                    ' A "0" in column 9 marks a row not yet stored in tblcapturaoper.
                    If dgvAsignacion.Item(9, i).Value.ToString.Trim = "0" Then
                        ' The activity id is looked up from the coupon whose id is in column 8.
                        Dim sIdActi As String = iCLSdevuelveDts.DevuelveValor("Id_act", "tblCupones", "where id=" & dgvAsignacion.Item(8, i).Value.ToString.Trim, "S").Trim
                        ' The header numbers come from text boxes through CDbl, so an empty box
                        ' throws before this row is sent.
                        iClsManttoTablas.operacion("insert into tblcapturaoper(folio,idoperador,idmolde,idactivida,porceprod,totalpza,fecha,cupones,fechatra,jornamin,comidmin,horajor,horacap,cancela,horajorf,cost_act,minu_act)values(" & txtFolio.Text & "," & iIdOper & "," & idOperacion & "," & sIdActi & "," & CDbl(txtPorcenProd.Text) & "," & CDbl(txtTotPza.Text) & "," & sFechaMov & "," & dgvAsignacion.Item(2, i).Value.ToString.Trim & "," & sFechaLab & "," & CDbl(txtMinJornadas.Text) & "," & CDbl(txtMinComida.Text) & ",'" & sHentrada & "','" & dgvAsignacion.Item(3, i).Value.ToString.Trim & "'," & sTipComp & ",'" & sHsalida & "'," & dgvAsignacion.Item(6, i).Value.ToString.Trim & "," & dgvAsignacion.Item(12, i).Value.ToString.Trim & ")")
                        ' Marks the row as stored, so a later save of the same grid takes the
                        ' update branch instead of inserting again.
                        dgvAsignacion.Item(7, i).Value = "1"
                        dgvAsignacion.Item(9, i).Value = "1"
                    Else
                        ' Only the day date, minutes and hours change; coupon, activity and cost
                        ' stay as first inserted.
                        iClsManttoTablas.operacion("UPDATE tblcapturaoper set fechatra =" & sFechaLab & ",jornamin=" & CDbl(txtMinJornadas.Text) & ",comidmin=" & CDbl(txtMinComida.Text) & ",horajor='" & sHentrada & "',horajorf='" & sHsalida & "' WHERE ident=" & dgvAsignacion.Item(11, i).Value.ToString.Trim)
                    End If
                Next
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La transacción se realizó de forma correcta", 64)
                PicMsg.Focus()
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede realizar la operación. No hay registros que anexar!!!", 0)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            ' Grid rows after the one that failed are not sent.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PicMsg_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicMsg.LostFocus
        ' Blanks the message once the message box loses focus.
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", -1)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            ' The panel opens only when the grid has rows; header and toolbar are disabled so that
            ' only the panel takes input.
            If dgvAsignacion.RowCount > 0 Then
                txtOpeCap.Text = ""
                txtNombreCap.Text = ""
                txtCuponCap.Text = ""
                dgvAsigna.Rows.Clear()
                plnAsigna.Visible = True
                grbEncabezado.Enabled = False
                tstMenu.Enabled = False
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Dedes de elegir un folio de cupón capturado", 1)
                PicMsg.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmGen22_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
    Private Sub Folios()
        ' The next folio is the stored maximum plus one, e.g. 41 gives 42. An empty table returns
        ' "NULL" or "" and starts at 1.
        txtFolio.Text = iCLSdevuelveDts.DevuelveValor("max(folio) folio", "tblcapturaoper", "", "S").Trim
        If txtFolio.Text = "NULL" Or txtFolio.Text = "" Then
            txtFolio.Text = "1"
        Else
            txtFolio.Text = CInt(txtFolio.Text) + 1
        End If
    End Sub
    Private Sub Nuevo()
        ' Resets totals, grid, codes, hours and dates to their starting values; the folio is left
        ' to Folios.
        dTotalMinCup = 0
        txtTotPza.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades)
        dgvAsignacion.Rows.Clear()
        iFR_RegistrosNuevos = 0
        txtCodOpe.Text = ""
        txtCodOper.Text = ""
        txtNomOpe.Text = ""
        txtNomOper.Text = ""
        nudHora.Value = 1
        nudHoraF.Value = 1
        nudMin.Value = 0
        nudMinF.Value = 0
        txtPorcenProd.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades)
        txtTotPza.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades)
        txtTotalMin.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades)
        dtpFechaLab.Value = Now
        dtpfechaMov.Value = Now
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        obtenFolio()
    End Sub

End Class
End Namespace
