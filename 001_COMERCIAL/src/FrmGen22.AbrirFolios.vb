' Reopens production records in tblcapturaoper by setting idmolde to 1, either for every row dated
' within a calendar week or for one folio, and only after the password passes AutorizaProceso. The
' week option also sets that week's tblcalendario estado to 'T'. Either path ends by re-enabling
' the header and menu. The date picker rejects dates falling in a week whose estado is 'F'.
Namespace COMERCIAL
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

#Region " Declaracion de variables "

#End Region

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Dim iResp As Integer = 0

        If txtPwd.Text <> "" Then
            ' A result of 1 allows the update, 0 means the user lacks privileges, and any other
            ' value is treated as a wrong password.
            iResp = iCLSLlenaControl.AutorizaProceso(Me.txtPwd.Text, 4)
            If iResp = 1 Then
                If rdbSemana.Checked = True Then
                    ' Both bounds come from the tblcalendario row selected in cmbSemanas; the
                    ' trimmed text is converted to Date implicitly, so unparsable text throws
                    ' here.
                    Dim iDiaIni As Date = iCLSdevuelveDts.DevuelveValor("diaini", "tblcalendario", "where id=" & cmbSemanas.SelectedValue, "S").Trim
                    Dim iDiaFin As Date = iCLSdevuelveDts.DevuelveValor("diafin", "tblcalendario", "where id=" & cmbSemanas.SelectedValue, "S").Trim

                    ' BETWEEN includes both ends, so rows dated on diaini and on diafin are both
                    ' reopened.
                    iClsManttoTablas.operacion("update tblcapturaoper set idmolde=1 where fechatra between '" & iDiaIni.ToString("yyyy/MM/dd") & "' and '" & iDiaFin.ToString("yyyy/MM/dd") & "'")

                    iClsManttoTablas.operacion("update tblcalendario set estado='T' where id=" & cmbSemanas.SelectedValue)
                Else
                    If txtFolCerr.Text <> "" Then
                        If MsgBox("Realmente deseas abrir el folio seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            ' Doubling single quotes keeps the folio text inside the SQL literal.
                            iClsManttoTablas.operacion("update tblcapturaoper set idmolde=1 where folio='" & txtFolCerr.Text.Replace("'", "''") & "'")
                        End If
                    Else
                        MsgBox("Introduce el folio", MsgBoxStyle.Information)
                    End If
                End If

                pnlCerrar.Visible = True
                grbEncabezado.Enabled = True
                tstMenu.Enabled = True
            Else

                If iResp = 0 Then
                    iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "El usuario no tiene privilegios para realizar esta operación", 2)
                    PicMsg.Focus()
                Else
                    iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "Contraseña incorrecta", 3)
                    PicMsg.Focus()
                End If

            End If

            ' The password is cleared after every attempt, whatever the result.
            txtPwd.Text = ""
        Else
            iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "Introduzca la contraseña", 2)
            PicMsg.Focus()

        End If
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        pnlCerrar.Visible = True
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
    End Sub

    Private Sub dtpFechaProd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaProd.ValueChanged
        Dim ifecha As Date = dtpFechaProd.Value
        ' Both sides are compared using style 103 (dd/MM/yyyy), so a row matches when diaini <=
        ' date <= diafin.
        If iCLSdevuelveDts.DevuelveValor("estado", "tblcalendario", "where CONVERT(date,diafin,103)>=CONVERT (date, '" & ifecha.ToString("dd/MM/yyyy") & "',103) and convert(date,diaini,103) <= CONVERT(date,'" & ifecha.ToString("dd/MM/yyyy") & "',103)", "S").Trim = "F" Then
            MsgBox("Esta fecha se encuentra en periodo de semana cerrada, Favor de abrir la semana para poder utilizar esta fecha", MsgBoxStyle.Information)
            ' The picker is reset to the previous date.
            dtpFechaProd.Value = CDate(sFechaLab)
        End If
    End Sub
End Class
End Namespace
