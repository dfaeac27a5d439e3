' Saves edits to the selected dgvMolMaq row back to moldes_maquina. The UPDATE chosen depends on
' which timing radio button is checked and on the row's current ftrabajo value (1, 2, 3 or
' another). Each UPDATE finds the record by its keys plus the old nivel_maq, ciclo, p_hora,
' l_ensamble and ftrabajo values taken from the grid, so the grid cells are rewritten only after
' each statement is built. A change that moves a row into ftrabajo 2 or 3 is refused when the
' product and mold appear on more than one moldes_maquina record. Some paths call
' ReordenarNivelMaq, and any path that sent an UPDATE locks the form and starts BackgroundWorker2.
Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three blocks are tested in order, each guarded by its own radio button: rdoCiclos writes
    ''' measured data with ftrabajo 1, rdoTiempoFijo keeps the row at ftrabajo 2 or moves it there,
    ''' and rdoTiempoUser does the same with ftrabajo 3. Nuevo records that an UPDATE was sent,
    ''' whether or not it matched a row.
    ''' </summary>
    Private Sub tstGuardar_Click(sender As System.Object, e As System.EventArgs) Handles tstGuardar.Click
        Dim Nuevo As Boolean = False
        Try
            If dgvMolMaq.RowCount > 0 Then
                ' Shown before validation, so a failed check replaces it with its own message.
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", My.Resources.espera)

                ''//////////////////////////////////////////////////////// Primero Validamos la Duración
                Dim tiempoSerialTxt As Decimal = 0
                ' With rdoTiempoUser a nonzero duration is required before anything is written.
                ' txtCiclo is converted to Decimal by implicit conversion in the current culture,
                ' and text that is not a number throws into the Catch.
                If rdoTiempoUser.Checked = True Then
                    ' Empty text and a lone decimal point are left as 0 rather than converted, and
                    ' so fail the check below.
                    If txtCiclo.Text <> "" And txtCiclo.Text <> "." Then
                        tiempoSerialTxt = txtCiclo.Text
                    End If

                    ''/////////////// si es cero, entonces verifica la duracion
                    If tiempoSerialTxt = 0 Then
                        txtCiclo.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de teclear la duración", My.Resources.marca)
                        Me.txtCiclo.Focus()
                        ' Leaving here skips every update and leaves Nuevo False, so
                        ' BackgroundWorker2 is not started.
                        Exit Sub
                    End If

                End If


                ' This block writes only when the integer part of txtPxH is short enough. It does
                ' not test for zero.
                If rdoCiclos.Checked = True Then
                    Dim sTiempoX() As String
                    ' Split always returns at least one element, so index 0 exists even for empty
                    ' text. For "12345678.5" the integer part "12345678" has 8 digits and is
                    ' rejected, while "1234567.5" passes.
                    sTiempoX = txtPxH.Text.Split(".")

                    If sTiempoX(0).Length > 7 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error en las piezas por hora, solo se permiten 7 digitos en la parte entera.", My.Resources.marca)
                        ' After this rejection the block writes nothing.
                        Me.txtPxH.Focus()
                    Else

                        ' sldM holds the l_ensamble value currently in the grid and is used in the
                        ' WHERE to match the stored record. sldC holds the new value from
                        ' chkLEnsam and is used in the SET.
                        Dim sldM As String = ""
                        Dim sldC As String = ""

                        ' Logical values are written as .T./.F. for the dialect selected here and
                        ' as 1/0 otherwise, in every branch of this method.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The cell's text is compared with "True", so any other content,
                            ' including an empty cell, counts as false.
                            If Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True" Then
                                sldM = ".T."
                            Else
                                sldM = ".F."
                            End If
                        Else
                            If Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True" Then
                                sldM = "1"
                            Else
                                sldM = "0"
                            End If
                        End If


                        ' Both branches send the same UPDATE and differ only in the value of sldC.
                        If chkLEnsam.Checked = "True" Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldC = ".T."
                            Else
                                sldC = "1"
                            End If

                            ' Sets ftrabajo to 1 and stores ciclo, p_hora and pzas_fabri through
                            ' ValorNumerico. The WHERE also requires the stored nivel_maq, ciclo,
                            ' p_hora, l_ensamble and ftrabajo to equal the grid's copies, so a
                            ' record whose stored values differ from the grid is not updated.
                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = " & ValorNumerico(txtCiclo.Text) & ", " & _
                                           "p_hora" & " = " & ValorNumerico(txtPxH.Text) & ", " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 1, " & _
                                           "pzas_fabri" & "=" & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)


                            Nuevo = True

                        Else
                            ' Same statement as the checked branch, with l_ensamble written as
                            ' false.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldC = ".F."
                            Else
                                sldC = "0"
                            End If

                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = " & ValorNumerico(txtCiclo.Text) & ", " & _
                                           "p_hora" & " = " & ValorNumerico(txtPxH.Text) & ", " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 1, " & _
                                           "pzas_fabri" & "= " & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)


                            Nuevo = True
                        End If

                        ''//////////////////////////////// Datos en pantalla

                        dgvMolMaq.CurrentRow.Cells("ciclo").Value = Trim(txtCiclo.Text)
                        ' Like the ciclo cell just above, these cells are rewritten only after the
                        ' UPDATE, because its WHERE reads the old values from these same cells.
                        ' The grid keeps the trimmed text typed by the user, not the ValorNumerico
                        ' form.
                        dgvMolMaq.CurrentRow.Cells("p_hora").Value = Trim(txtPxH.Text)
                        ' Stored as a Boolean. A later save reads it back through Trim, which
                        ' turns True into the text "True" that the flag checks compare with.
                        dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                        dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 1
                        ' ReordenarNivelMaq is called after the grid update, with the product and
                        ' mold keys of the same row.
                        dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value = Trim(txtPzaFab.Text)

                        ''//////////////////////////////////////////////////// Ordenar el nivel de la maquina
                        ReordenarNivelMaq(Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value), Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value))

                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)
                    End If
                End If

                ' rdoTiempoFijo depends on the row's ftrabajo before saving. If it is already 2,
                ' the values are updated in place with no reorder. If it is 1, the row moves to 2
                ' and ReordenarNivelMaq runs. Any other value also moves to 2, but without the
                ' reorder.
                If rdoTiempoFijo.Checked = True Then

                    ''///////////////   CICLO Y LUZ DE ENSAMBLE FIJOS

                    If dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 2 Then
                        ' _slduser is the grid's old flag, used in the WHERE; _slfijo is the
                        ' checkbox's new flag, used in the SET.
                        Dim _slduser As String = ""
                        Dim _slfijo As String = ""
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            _slduser = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                            _slfijo = IIf(chkLEnsam.Checked, ".T.", ".F.")
                        Else
                            _slduser = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                            _slfijo = IIf(chkLEnsam.Checked, "1", "0")
                        End If

                        ' Keeps ftrabajo at 2 and, unlike the other paths into ftrabajo 2, stores
                        ' txtPxH in p_hora.
                        ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                       "ciclo" & " = " & ValorNumerico(txtCiclo.Text) & ", " & _
                                       "l_ensamble" & " = " & _slfijo & ", " & _
                                       "pzas_fabri" & " = " & ValorNumerico(txtPzaFab.Text) & "," & _
                                       "p_hora" & "=" & ValorNumerico(txtPxH.Text) & _
                                       " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                       "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                       "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                       "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                       "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                       "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                       "l_ensamble" & " = " & _slduser & " AND " & _
                                       "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                        ''//////////////////////////////////////////////////////// Se informa que se llevo a cabo la ejecución
                        Nuevo = True
                        ''////////////////////////////////////////////////////// Actualiza en pantalla
                        dgvMolMaq.CurrentRow.Cells("ciclo").Value = Trim(txtCiclo.Text)
                        ' No ReordenarNivelMaq call follows, since this UPDATE changes neither
                        ' ftrabajo nor nivel_maq.
                        dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                        dgvMolMaq.CurrentRow.Cells("p_hora").Value = Trim(txtPxH.Text)
                        dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value = Trim(txtPzaFab.Text)

                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)

                    ElseIf dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 1 Then

                        ' nTrabajo counts every moldes_maquina record for this idprodu01 and
                        ' cve_molde, whatever its machine or ftrabajo, and the row being saved is
                        ' included. A count of 1 therefore means this is the mold's only record; a
                        ' mold on two machines counts 2 and the change is refused.
                        Dim nTrabajo As Integer = 0
                        ''////////////////////////////////////////////////// DEVUELVE LOS REGISTROS QUE CORRESPONDAN AL MTTO DE LA MAQUINA A DIAR,AL MOLDE, NIVEL ///////////////////////////////////////////////////
                        nTrabajo = ICLSDevuelveDts.DevuelveValor("COUNT(idprodu01)", "moldes_maquina", "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value), "S")

                        ''//////////////////////////////////////////// Si no existe un registro de trabajo anterior, entonces puede pasar a trabajo y se ejecuta el ORDNIVMAQ en primer plano

                        If nTrabajo > 1 Then
                            ' The refusal writes nothing in this block and moves focus to
                            ' rdoCiclos.
                            MsgBox("El cambio solicitado no se puede realizar ya que causaría un conflicto en los niveles óptimos", MsgBoxStyle.OkOnly)
                            Me.rdoCiclos.Focus()
                        Else


                            Dim sldC As String = ""
                            Dim sldM As String = ""

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                                sldC = IIf(chkLEnsam.Checked, ".T.", ".F.")
                            Else
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                                ' The UPDATE below moves the row from ftrabajo 1 to 2 and forces
                                ' p_hora to 0, so txtPxH is not stored on this path.
                                sldC = IIf(chkLEnsam.Checked, "1", "0")
                            End If

                            ''//////////////////////////////////////// Se actualiza el pase a 2 de la maquina a optimizar en el moldes_maquina

                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = " & ValorNumerico(txtCiclo.Text) & ", " & _
                                           "p_hora" & " = 0, " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 2, " & _
                                           "pzas_fabri" & " = " & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                            ''//////////////////////////////////////////////////////// Se informa que se llevo a cabo la ejecución
                            Nuevo = True

                            ''////////////////////////////////////////////////////////////// Actualizar en plataforma

                            dgvMolMaq.CurrentRow.Cells("ciclo").Value = Trim(txtCiclo.Text)
                            ' The grid takes the zero p_hora and the new ftrabajo so that the next
                            ' save's WHERE matches the stored record. ReordenarNivelMaq then runs
                            ' for this product and mold.
                            dgvMolMaq.CurrentRow.Cells("p_hora").Value = 0
                            dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                            dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 2

                            ''//////////////// Procesa el ordenamiento de la maquina cuando cambia a trabajo la actual
                            ReordenarNivelMaq(Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value), Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value))


                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)

                        End If

                    Else
                        ''//////////////////////////////////////////// Verifica primero que exista un registro en trabajo ya sea en moldes_maquina y molde activo
                        Dim nTrabajo As Integer = 0
                        ' The same count check, here for a row whose ftrabajo is neither 1 nor 2.
                        nTrabajo = ICLSDevuelveDts.DevuelveValor("COUNT(idprodu01)", "moldes_maquina", "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value), "S")

                        If nTrabajo > 1 Then
                            ''////////////////////// si entra es porque ya hay un trabajo activo
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El cambio solicitado no se puede realizar ya que causaría un conflicto en los niveles óptimos", My.Resources.marca)
                            Me.rdoCiclos.Focus()
                        Else

                            Dim sldC As String = ""
                            Dim sldM As String = ""

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                                sldC = IIf(chkLEnsam.Checked, ".T.", ".F.")
                            Else
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                                sldC = IIf(chkLEnsam.Checked, "1", "0")
                            End If

                            ' The same move to ftrabajo 2 as the path from 1, but
                            ' ReordenarNivelMaq is not called afterwards.
                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = " & ValorNumerico(txtCiclo.Text) & ", " & _
                                           "p_hora" & " = 0, " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 2, " & _
                                           "pzas_fabri" & " = " & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                            Nuevo = True
                            ''//////////////////////////////////////////////////////// Actualizar en Pantalla
                            dgvMolMaq.CurrentRow.Cells("ciclo").Value = Trim(txtCiclo.Text)
                            ' p_hora and ftrabajo in the grid must match what was just stored, or
                            ' the next save's WHERE would look for the old values.
                            dgvMolMaq.CurrentRow.Cells("p_hora").Value = 0
                            dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                            dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 2

                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)

                        End If

                    End If

                    ''////////////////     FIN CICLO Y LUZ DE ENSAMBLE FIJOS 

                End If

                ' rdoTiempoUser mirrors the fixed-time block with ftrabajo 3. If the row is
                ' already 3, only ciclo and l_ensamble change. If it is 1, it moves to 3 and is
                ' reordered. Any other value moves to 3 without a reorder. In every case ciclo is
                ' stored as 0.
                If rdoTiempoUser.Checked = True Then

                    ''/////////////// LUZ ENSAMBLE FIJO
                    If dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 3 Then
                        ' As above, sldM carries the grid's old flag for the WHERE and sldC the
                        ' checkbox value for the SET.
                        Dim sldM As String = ""
                        Dim sldC As String = ""

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                            sldC = IIf(chkLEnsam.Checked, ".T.", ".F.")
                        Else
                            sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                            sldC = IIf(chkLEnsam.Checked, "1", "0")
                        End If

                        ' Leaves p_hora, pzas_fabri, ftrabajo and nivel_maq unchanged, so no
                        ' reorder is needed.
                        ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                       "ciclo" & " = 0, " & _
                                       "l_ensamble" & " = " & sldC & _
                                       " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                       "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                       "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                       "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                       "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                       "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                       "l_ensamble" & " = " & sldM & " AND " & _
                                       "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                        ''/////////////////////////////////////// Informar que se ejecuto la operación
                        Nuevo = True

                        ''//////////////////Pantalla
                        dgvMolMaq.CurrentRow.Cells("ciclo").Value = 0
                        ' Only the two changed cells are refreshed, matching the two columns the
                        ' UPDATE set.
                        dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked

                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)


                    ''/////////////// FIN LUZ ENSAMBLE FIJO

                    ElseIf dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 1 Then

                        ' The same count over every record of this product and mold, including the
                        ' current one; any count above 1 blocks the move to ftrabajo 3.
                        Dim nTrabajo As Integer = 0
                        ''////////////////////////////////////////////////// DEVUELVE LOS REGISTROS QUE CORRESPONDAN AL MTTO DE LA MAQUINA A DIAR,AL MOLDE , NIVEL ///////////////////////////////////////////////////
                        nTrabajo = ICLSDevuelveDts.DevuelveValor("COUNT(idprodu01)", "moldes_maquina", "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value), "S")

                        ''//////////////////////////////////////////// Si no existe un registro de trabajo anterior, entonces puede pasar a trabajo y se ejecuta el ORDNIVMAQ en primer plano
                        If nTrabajo > 1 Then

                            ' On refusal nothing is written in this block and focus goes to
                            ' rdoCiclos.
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El cambio solicitado no se puede realizar ya que causaría un conflicto en los niveles óptimos", My.Resources.marca)
                            Me.rdoCiclos.Focus()

                        Else

                            Dim sldC As String = ""
                            Dim sldM As String = ""

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                                sldC = IIf(chkLEnsam.Checked, ".T.", ".F.")
                            Else
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                                sldC = IIf(chkLEnsam.Checked, "1", "0")
                            End If


                            ' Moves the row from ftrabajo 1 to 3 and zeroes both ciclo and p_hora.
                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = 0, " & _
                                           "p_hora" & " = 0, " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 3, " & _
                                           "pzas_fabri" & " = " & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                            ''//////////////////////////////////////////////////////// Se informa que se llevo a cabo la ejecución
                            Nuevo = True

                            ''//////////////////Pantalla
                            dgvMolMaq.CurrentRow.Cells("ciclo").Value = 0
                            ' The grid takes the zeroed values and the new ftrabajo before
                            ' ReordenarNivelMaq runs, so later saves match the stored record.
                            dgvMolMaq.CurrentRow.Cells("p_hora").Value = 0
                            dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                            dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 3

                            ''//////////////// Procesa el ordenamiento de la maquina cuando cambia a trabajo la actual
                            ReordenarNivelMaq(Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value), Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value))


                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)

                        End If

                    Else
                        ''//////////////////////////////////////////// Verifica primero que exista un registro en trabajo ya sea en moldes_maquina y molde activo
                        Dim nTrabajo As Integer = 0
                        ' The same single-record check, for a row whose ftrabajo is neither 1 nor
                        ' 3.
                        nTrabajo = ICLSDevuelveDts.DevuelveValor("COUNT(idprodu01)", "moldes_maquina", "WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND cve_molde = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value), "S")

                        If nTrabajo > 1 Then
                            ''////////////////////// si entra es porque ya hay un trabajo activo
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El cambio solicitado no se puede realizar ya que causaría un conflicto en los niveles óptimos", My.Resources.marca)
                            Me.rdoCiclos.Focus()
                        Else

                            Dim sldC As String = ""
                            Dim sldM As String = ""

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", ".T.", ".F.")
                                sldC = IIf(chkLEnsam.Checked, ".T.", ".F.")
                            Else
                                sldM = IIf(Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value) = "True", "1", "0")
                                sldC = IIf(chkLEnsam.Checked, "1", "0")
                            End If

                            ' The same move to ftrabajo 3 as the path from 1, without
                            ' ReordenarNivelMaq.
                            ICLSManttoTablas.operacion("UPDATE " & "moldes_maquina" & " SET " & _
                                           "ciclo" & " = 0, " & _
                                           "p_hora" & " = 0, " & _
                                           "l_ensamble" & " = " & sldC & ", " & _
                                           "ftrabajo" & " = 3, " & _
                                           "pzas_fabri" & " = " & ValorNumerico(txtPzaFab.Text) & _
                                           " WHERE idprodu01 = " & Trim(dgvMolMaq.CurrentRow.Cells("idprodu01").Value) & " AND " & _
                                           "cve_molde" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("cve_molde").Value) & " AND " & _
                                           "cve_maq" & " = '" & Trim(dgvMolMaq.CurrentRow.Cells("cve_maq").Value) & "' AND " & _
                                           "nivel_maq" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("nivel_maq").Value) & " AND " & _
                                           "ciclo" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value) & " AND " & _
                                           "p_hora" & " = " & Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value) & " AND " & _
                                           "l_ensamble" & " = " & sldM & " AND " & _
                                           "ftrabajo" & " = " & dgvMolMaq.CurrentRow.Cells("ftrabajo").Value)

                            ''//////////////////////////////////////////////////////// Se informa que se llevo a cabo la ejecución
                            Nuevo = True

                            ''//////////////////////////// Actualizar pantalla
                            dgvMolMaq.CurrentRow.Cells("ciclo").Value = 0
                            dgvMolMaq.CurrentRow.Cells("p_hora").Value = 0
                            dgvMolMaq.CurrentRow.Cells("l_ensamble").Value = chkLEnsam.Checked
                            dgvMolMaq.CurrentRow.Cells("ftrabajo").Value = 3

                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", My.Resources.palomita)

                        End If

                    End If

                End If

            Else
                ' Reached only when the grid is empty; no update runs and Nuevo stays False.
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existe ningún producto registrado actualmente", My.Resources.marca)

            End If

            ' Nuevo is True when any block sent an UPDATE, even one whose WHERE matched no stored
            ' record.
            If Nuevo = True Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", My.Resources.espera)
                ' The form is locked before the worker starts and is not unlocked in this method.
                ' If BackgroundWorker2 is still running, RunWorkerAsync throws and the Catch shows
                ' the message.
                ICLSLlenaControl.BloqueaControl(Me, True)

                ''/////////////////////////////////////////////// Ejecuta el BackgroudWorker para el XEngine solamente
                BackgroundWorker2.RunWorkerAsync()

            End If

        Catch ex As Exception
            ' A FormatException from ValorNumerico happens while the SQL text is being built, so
            ' the statement in progress is never sent.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Turns user text into an invariant decimal string for the SQL. Surrounding spaces are
    ''' trimmed, the point is the only decimal separator and exponents are accepted, so " 12.50 "
    ''' gives "12.50" and "1e3" gives "1000". Empty text or a comma, as in "1,5", throws
    ''' FormatException.
    ''' </summary>
    Private Function ValorNumerico(ByVal texto As String) As String
        Return Decimal.Parse(Trim(texto), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
End Namespace
