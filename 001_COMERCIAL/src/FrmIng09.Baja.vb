' Manages the window's list of mold-machine relations: two toolbar buttons turn the current row's
' active flag off or on, and the form shows the selected row's data and computes a per-hour figure
' as the user types. Both buttons follow the same order. They show a busy message and lock the
' form, then run an UPDATE in the dialect of the configured system, reload and rebind the table,
' reapply FiltrarDatos and unlock. The shared datosCargados and frmCargado flags decide whether
' the grid handler and the piece-count handler do any work.
Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

#Region "Botones dar de baja y habilitar"
    Private Sub tstBaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstBaja.Click
        Try
            'Se envia sota cuando se va a dar de baja una relacion con nivel optimo 1
            If (Trim(dgvMolMaq.CurrentRow.Cells("optimo").Value)) = 1 Then
                MessageBox.Show("No se pude deshabilitar una relación con nivel optimo 1")
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", MSGINFO)
                ' Locks the form while the update runs; the matching call with bInactivo after the
                ' reload unlocks it.
                ICLSLlenaControl.BloqueaControl(Me, bActivo)

                ' AdminPAQ tables take the .F./.T. boolean literals, while any other system gets
                ' 0/1. The WHERE clause is otherwise identical in both branches.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The row key comes from three cells of the current row. idprodu01 and
                    ' cve_molde go in unquoted as numbers, and single quotes in cve_maq are
                    ' doubled so the value stays inside its quoted literal.
                    ICLSManttoTablas.operacion("UPDATE moldes_maquina SET activa=.F. WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) &
                                               " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) &
                                               " AND cve_maq = '" & Replace(Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value), "'", "''") & "'")
                Else
                    ICLSManttoTablas.operacion("UPDATE moldes_maquina SET activa=0 WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) &
                                               " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) &
                                               " AND cve_maq = '" & Replace(Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value), "'", "''") & "'")

                End If

                ' The table is reloaded and the grid rebound so the changed active flag shows, and
                ' the filter is applied again on the new data; with the flag at 0 SelectionChanged
                ' skips the rows the rebinding clears, as in the delete.
                datosCargados = 0
                Call CargarDatosMolMaq()
                bsDatosMolMaq.DataSource = dtDatosMolMaq
                dgvMolMaq.DataSource = bsDatosMolMaq

                Call FiltrarDatos()

                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Relación deshabilitada", MSGOK)
                ICLSLlenaControl.BloqueaControl(Me, bInactivo)

                ' Leaving frmCargado at 0 lets txtPzaFab_TextChanged keep recalculating after a
                ' disable.
                frmCargado = 0
            End If
        Catch x As Exception
            MessageBox.Show(x.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors tstBaja_Click with the flag set to true. There is no optimo check here, and
    ''' exceptions are not caught in this method.
    ''' </summary>
    Private Sub tstActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstActivar.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", MSGINFO)
        ICLSLlenaControl.BloqueaControl(Me, bActivo)

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ICLSManttoTablas.operacion("UPDATE moldes_maquina SET activa=.T. WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) &
                                       " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) &
                                       " AND cve_maq = '" & Replace(Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value), "'", "''") & "'")
        Else
            ICLSManttoTablas.operacion("UPDATE moldes_maquina SET activa=1 WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) &
                                       " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) &
                                       " AND cve_maq = '" & Replace(Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value), "'", "''") & "'")
        End If

        ' Resetting the flag before the reload means the rebinding goes through the same path as
        ' in tstBaja_Click.
        datosCargados = 0
        Call CargarDatosMolMaq()
        bsDatosMolMaq.DataSource = dtDatosMolMaq
        dgvMolMaq.DataSource = bsDatosMolMaq

        Call FiltrarDatos()

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Relación habilitada", 1)
        ICLSLlenaControl.BloqueaControl(Me, bInactivo)

        ' Setting frmCargado to 1 makes txtPzaFab_TextChanged skip all work until something sets
        ' it back to 0.
        frmCargado = 1
    End Sub

#End Region

#Region "chkVerDesactivados_CheckedChanged"
    ''' <summary>
    ''' Reapplies the same filter that both buttons run after reloading, each time the box is
    ''' toggled.
    ''' </summary>
    Private Sub chkVerDesactivados_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVerDesactivados.CheckedChanged
        Call FiltrarDatos()
    End Sub
    ''' <summary>
    ''' Verifico si se están cargando datos y despliego los datos del molde.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgvMolMaq_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMolMaq.CellValueChanged
        ' Despite its name, this runs on CellValueChanged, and only while datosCargados is 0. It
        ' clears the message area and passes the current row's fields to MostrarDatos. Eight of
        ' them are trimmed strings, ftrabajo is an untrimmed string, and activo and pzas_fabri are
        ' passed as raw cell values.
        If datosCargados = 0 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", MSGINFO)

            Call MostrarDatos(Trim(dgvMolMaq.CurrentRow.Cells("nprod").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("nmol").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("nmaq").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("n_cav").Value.ToString),
                              Trim(dgvMolMaq.CurrentRow.Cells("v_inef").Value.ToString),
                              dgvMolMaq.CurrentRow.Cells("ftrabajo").Value.ToString,
                              dgvMolMaq.CurrentRow.Cells("activo").Value, dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value)
        End If
    End Sub

    Private Sub txtPzaFab_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPzaFab.KeyPress
        ' Every keystroke is screened by numeros with the EsDecimal and SoloUnPunto settings,
        ' which keeps the box numeric for the CDec and CDbl calls below.
        ICLSLlenaControl.numeros(e, txtPzaFab, EsDecimal, SoloUnPunto)
    End Sub
#End Region

#Region "TextChanged"
    Private Sub txtPzaFab_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPzaFab.TextChanged
        ' Does nothing while frmCargado is 1, which is the state after tstActivar_Click.
        If frmCargado = 0 Then
            ' Empty text and a lone "." are excluded here so that CDec below does not fail on
            ' them. Both rdoCiclos and rdoTiempoUser must also be unchecked.
            If txtCiclo.Text <> "" And txtCiclo.Text.Trim() <> "." _
                            And txtPzaFab.Text <> "" And txtPzaFab.Text.Trim() <> "." And rdoCiclos.Checked = False And rdoTiempoUser.Checked = False Then

                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
                ' The calculation runs only with fixed time selected and both values above zero.
                ' Otherwise only the ciclos message branch below is considered.
                If CDec(txtCiclo.Text) > 0 And CDec(txtPzaFab.Text) > 0 And rdoTiempoFijo.Checked = True Then
                    If txtMolde.Text <> "" Then

                        If rdoCiclos.Checked = True Or rdoTiempoUser.Checked = True Then
                            txtPxH.Text = "0"
                        Else
                            If txtCiclo.Text <> "" And txtCiclo.Text <> "." And txtPzaFab.Text <> "" And
                                txtPzaFab.Text <> "." Then
                                ' Each string is compared to 0 by numeric conversion, so "0.0"
                                ' also counts as zero.
                                If txtCiclo.Text <> 0 And txtPzaFab.Text <> 0 Then
                                    Console.WriteLine(v_inef)
                                    ' Example: with v_inef 3600, 2 pieces and cycle 4, the result
                                    ' is 3600*2/(4*3600) = 0.5, which is written back as text.
                                    txtPxH.Text = (Convert.ToDouble(v_inef) * CDbl(txtPzaFab.Text)) / (CDbl(txtCiclo.Text) * 3600)  'Piezas por hora
                                Else
                                    txtPxH.Text = "0"
                                End If

                            Else
                                txtPxH.Text = "0"
                            End If
                        End If
                    Else
                        ' When no mold is chosen, the cycle is cleared, an error is shown and
                        ' focus moves to txtCMolde so the operation can be picked.
                        txtCiclo.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Falta por seleccionar la operación", MSGERROR)
                        txtCMolde.Focus()
                    End If
                Else
                    If CDec(txtCiclo.Text) <= 0 And rdoCiclos.Checked = True Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede poner un número menor o igual a cero para el calculo con ciclos" & vbCr, MSGINFO)
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "CellContent"
    ''' <summary>
    ''' Clicking cell content has no effect; the selected row's data is shown by the
    ''' CellValueChanged handler above.
    ''' </summary>
    Private Sub dgvMolMaq_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMolMaq.CellContentClick
    End Sub

#End Region

End Class
End Namespace
