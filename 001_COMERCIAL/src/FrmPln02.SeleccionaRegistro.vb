' Fills the planning controls on the form from the current row of grdPartidas, for both partially
' planned and never-planned items. SeleccionaReg reads the row and cboOrdenP, then works out how
' much is left to plan from the quantity, the reserved amount and the sum already saved in
' planea_produccion. It restores or defaults the dates, shifts, mold and machine, loading molds
' from MOLDES/MOLDES_MAQUINA and shift groups from TBLTURNOS/GRUPOS through ICLSDevuelveDts. Each
' SQL text branches on OdbConnection.sTipoSistema: "AdminPAQ" gets IIF and .T./.F. literals,
' anything else gets CASE and 1/0. Text spliced into SQL passes through LiteralSql. Several checks
' report through ICLSLlenaControl.Mensaje and return early, leaving the controls filled only up to
' that point.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything it reads comes from grdPartidas.CurrentRow and cboOrdenP, so a current row and a
    ''' selected order must exist when it is called; any exception ends in the message box at the
    ''' bottom.
    ''' </summary>
    Private Sub SeleccionaReg()

        Try

            LimpiaTiempos()
            'Verifica que el grid tenga algun dato, es totalmente seguro que al menos entra por aqui una vez.
            'Despues el control de estados y botones se manejara desde el planear o desplanear.

            If (Me.grdPartidas.Rows.Count < 0) = False Then
                'Carga los campos en las cajas de texto
                'Modificación realizada por MRP
                Dim iIDPRODUCTO As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value

                Dim sProceso As String = grdPartidas.CurrentRow.Cells("PROCESO").Value
                Dim sIdent As String = grdPartidas.CurrentRow.Cells("IDENT").Value
                ' ValueMember is switched so SelectedValue yields two columns of the same order
                ' item; it is left on FOLIO, which is what any later reader of
                ' cboOrdenP.SelectedValue will get.
                cboOrdenP.ValueMember = "ORDEN"
                Dim iOrden As String = Trim(cboOrdenP.SelectedValue)
                cboOrdenP.ValueMember = "FOLIO"
                Dim SFOLIO As String = Trim(cboOrdenP.SelectedValue)

                ' CANCEL_VIR is a logical field under AdminPAQ, so the literal is .F. there and 0
                ' for the SQL engine.
                Dim sCANCEL_VIR As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    sCANCEL_VIR = ".F."
                Else
                    sCANCEL_VIR = "0"
                End If

                Dim iTOTAL_P As Integer
                ' With no orders loaded the method stops before any query, after the grid cells
                ' above were already read.
                If cboOrdenP.Items.Count = 0 Then
                    cboOrdenP.Text = ""
                    Exit Sub
                End If
                Dim cSerie_Docto As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' Sums PRODUCIR already planned for this product and process in non-cancelled
                    ' rows, matched on a key built like the combo text: orden 15, folio "A",
                    ' tipodoc "PED" and no series give "15A->PED", and series "X" gives
                    ' "15A->PED_X".
                    cSerie_Docto = ICLSDevuelveDts.DevuelveValor("SUM(PRODUCIR)", "planea_produccion", "WHERE IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))='" & LiteralSql(cboOrdenP.Text.Trim) & "' AND IDPRODU01=" & iIDPRODUCTO & " AND CANCEL_VIR =" & sCANCEL_VIR & " AND proceso='" & LiteralSql(sProceso) & "'", "S")
                Else
                    ' Same key as the AdminPAQ branch, but a NULL seriedoc is also treated as
                    ' having no series.
                    cSerie_Docto = ICLSDevuelveDts.DevuelveValor("SUM(PRODUCIR)", "planea_produccion", "where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END " & "='" & LiteralSql(cboOrdenP.Text.Trim) & "' AND IDPRODU01=" & iIDPRODUCTO & " AND CANCEL_VIR =" & sCANCEL_VIR & " AND proceso='" & LiteralSql(sProceso) & "'", "S")

                End If
                ' No matching rows yield an empty or "NULL" result; it becomes 0 so CDbl below can
                ' convert it.
                If cSerie_Docto = "" Or cSerie_Docto = "NULL" Then
                    cSerie_Docto = 0
                End If

                ' MOVDESTINO is rounded to a whole number; 1 or more is taken as the grouping
                ' order that already contains this item.
                iTOTAL_P = FormatNumber(grdPartidas.CurrentRow.Cells("MOVDESTINO").Value, 0, TriState.False, TriState.True, TriState.False)

                If (iTOTAL_P < 1) = False Then


                    ' The start date is read from the grouping order's own planea_produccion row
                    ' for this product, then shown with the order number before leaving with mold
                    ' and machine cleared.
                    Dim dFecha As DateTime = ICLSDevuelveDts.DevuelveValor("Finicial", "Planea_produccion", "Where orden = " & iTOTAL_P & " and idprodu01 = " & iIDPRODUCTO, "D")
                    'Se modificó para mandar esta información al mensaje
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Este producto se encuentra agrupado en la orden agrupadora: " & Trim(Str(iTOTAL_P)) & " Fecha de Producción: " & dFecha, 6)
                    cboMolde.Text = ""
                    txtMolde.Text = ""
                    cboMaquina.Text = " "
                    txtMaquina.Text = ""


                    Exit Sub
                End If

                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, " ", 0)

                ' The quantity to produce on the next lines is CANTIDAD minus (RESERVADO plus the
                ' sum planned above), e.g. 100 − (20 + 30) = 50.
                TxtTotal.Text = FormatNumber(grdPartidas.CurrentRow.Cells("CANTIDAD").Value, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)

                'Modificacion realizada por MRP
                txtProducir.Text = FormatNumber(grdPartidas.CurrentRow.Cells("CANTIDAD").Value - (grdPartidas.CurrentRow.Cells("RESERVADO").Value + CDbl(cSerie_Docto)), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
                'Cambio hecho el dia 15 de Dic de 2010
                txtReservados.Text = FormatNumber(grdPartidas.CurrentRow.Cells("RESERVADO").Value, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                ' The same RECHUMANO value is copied into two text boxes.
                txtRH.Text = grdPartidas.CurrentRow.Cells("RECHUMANO").Value


                TxtRecursoHumano.Text = grdPartidas.CurrentRow.Cells("RECHUMANO").Value

                ' txtCantidadp_Ant keeps the quantity planned before this edit, taken from
                ' PRODUCIR for a partial plan or from the pending quantity otherwise.
                If tstSerie.Text = "Parc. Plan." Then 'Esto quiere decir que ya se planeo por los menos una vez
                    txtCantidadp_Ant.Text = FormatNumber(grdPartidas.CurrentRow.Cells("PRODUCIR").Value, OdbConnection.iDecimalesUnidades, False)
                Else
                    'Si es nulo es que nunca se ha planeado
                    txtCantidadp_Ant.Text = txtProducir.Text
                End If
                ' Dead time keeps the unit decimals, while days per week below is shown with no
                ' decimals.
                txtTMuerto.Text = FormatNumber(grdPartidas.CurrentRow.Cells("TMUERTO").Value, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                txtdSemana.Text = FormatNumber(grdPartidas.CurrentRow.Cells("DIAS").Value, 0, TriState.False, TriState.True, TriState.True)
                If tstSerie.Text = "Parc. Plan." Then
                    'Si la serie tiene informacion, quiere decir que si se ha planeado, por lo tanto, se recuperan los datos ya asignados
                    'Pero si solo tiene el nombre del centro de trabajo es que no se ha planeado
                    txtSerie.Text = grdPartidas.CurrentRow.Cells("SERIE").Value
                Else
                    txtSerie.Text = txtSerie.Text
                End If


                ' The Text-to-number comparison converts "0.00" to 0, and the next test compares
                ' formatted texts. With total 100 and pending 100, the second branch plans all
                ' 100; with total 100 and pending 50 on an unplanned row, the last branch plans
                ' 50.
                If txtProducir.Text = 0 Then  'si esta cantidad a producir esta en ceros quiere decir que debera planearse la cantidad total

                    txtCantidadP.Text = FormatNumber(grdPartidas.CurrentRow.Cells("PRODUCIR").Value, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.False, TriState.True)

                ElseIf TxtTotal.Text = txtProducir.Text Then 'Si ambos valores son iguales, tambien quiere decir que debera producirse toda la cantidad
                    txtCantidadP.Text = FormatNumber(txtProducir.Text, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                ElseIf tstSerie.Text = "Parc. Plan." Then 'Esto quiere decir que ya se planeo por los menos una vez
                    txtCantidadP.Text = FormatNumber(grdPartidas.CurrentRow.Cells("PRODUCIR").Value, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
                Else
                    txtCantidadP.Text = FormatNumber(txtProducir.Text, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.True, TriState.False)

                End If

                ' CODIGO of the current row is matched against PADRE of every row to find the
                ' members grouped under it.
                Dim Centro_Trabajo_ As String = Trim(grdPartidas.CurrentRow.Cells("CODIGO").Value)

                Dim Grp_Centro_Trabajo As String

                ' Each pass may exit early or overwrite the dates, so the last matching row
                ' decides dtpFechaI/dtpFechaF unless the planned branch further down replaces
                ' them.
                For Movtos = 0 To grdPartidas.Rows.Count - 1
                    Grp_Centro_Trabajo = Trim(grdPartidas.Rows(Movtos).Cells("PADRE").Value)
                    Dim Codigo_HIJO As String = Trim(grdPartidas.Rows(Movtos).Cells("CCODIGOP01").Value) 'Codigo del Producto

                    If Trim(Centro_Trabajo_) = Trim(Grp_Centro_Trabajo) Then

                        ' For members flagged ASIGNA_T and not sent to another order, an empty
                        ' FINICIAL means that member was never planned, and the whole selection
                        ' stops naming its product code.
                        If grdPartidas.Rows(Movtos).Cells("ASIGNA_T").Value = True Then

                            If grdPartidas.Rows(Movtos).Cells("Movdestino").Value = 0 Then

                                Dim sFecha_Ini_Aux As String = grdPartidas.Rows(Movtos).Cells("FINICIAL").Value
                                If sFecha_Ini_Aux = "" Then
                                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Falta planear el producto: " & Codigo_HIJO, 3)
                                    cboMolde.Text = ""
                                    txtMolde.Text = ""
                                    cboMaquina.Text = " "
                                    txtMaquina.Text = ""
                                    Exit Sub
                                End If
                            End If
                        Else
                            ' Members not flagged ASIGNA_T set both pickers to the server date
                            ' when Movdestino is zero or positive, and otherwise to their FFINAL
                            ' when one exists.
                            If grdPartidas.Rows(Movtos).Cells("Movdestino").Value >= 0 Then
                                dtpFechaI.Value = ICLSLlenaControl.FechaServer()
                                dtpFechaF.Value = ICLSLlenaControl.FechaServer()
                            Else
                                Dim sFecha As String = grdPartidas.Rows(Movtos).Cells("FFINAL").Value
                                If sFecha <> "" Then
                                    dtpFechaI.Value = grdPartidas.Rows(Movtos).Cells("FFINAL").Value
                                    dtpFechaF.Value = grdPartidas.Rows(Movtos).Cells("FFINAL").Value
                                End If
                            End If
                        End If

                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
                    Else
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 3)
                    End If
                Next

                ' Equal formatted texts for reserved and total mean nothing is left to plan, so
                ' the resources panel is locked and the method returns.
                If txtReservados.Text = TxtTotal.Text Then
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No se puede planear un producto reservado", 1)
                    pnlRecursos.Enabled = False
                    Exit Sub
                End If

                ' Any reservation overrides the choice made above: total 100 with 20 reserved sets
                ' the planned quantity to 80.
                If txtReservados.Text > 0 Then
                    txtCantidadP.Text = FormatNumber((Me.TxtTotal.Text - Me.txtReservados.Text), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)

                End If

                ' Clears whatever status the group loop left.
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)

                pnlRecursos.Enabled = False 'esta localizado abajo entra por aqui

                If grdPartidas.CurrentRow.Cells("BNOLABORAL").Value = False Then
                    chkNoLaboral.Checked = False
                Else
                    chkNoLaboral.Checked = False
                End If

                txtpxHora.Text = grdPartidas.CurrentRow.Cells("PXHORA").Value 'PXHORA
                txtHTotales.Text = grdPartidas.CurrentRow.Cells("DURHORAS").Value

                ' A positive MRP value is shown as a whole number; anything else shows 0.
                If grdPartidas.CurrentRow.Cells("MRP").Value > 0 Then
                    txtMRP.Text = FormatNumber(grdPartidas.CurrentRow.Cells("MRP").Value, 0, TriState.True, TriState.False, TriState.False)
                Else
                    txtMRP.Text = 0
                End If

                Dim sMolde As String = ""
                Dim sMaquina As String = ""
                chkTCambioM.Checked = False
                Dim iCod_Proceso As Integer = grdPartidas.CurrentRow.Cells("IDENT").Value
                txtSufijo.Text = grdPartidas.CurrentRow.Cells("SUFIJO").Value

                ' Only a partially planned row restores its mold, machine and change-time flag;
                ' empty values send control to the unplanned branch below.
                If tstSerie.Text = "Parc. Plan." Then 'Esto quiere decir que ya se planeo por los menos una vez
                    sMolde = Trim(grdPartidas.CurrentRow.Cells("MOLDE").Value)
                    sMaquina = Trim(grdPartidas.CurrentRow.Cells("MAQUINA").Value)
                    chkTCambioM.Checked = grdPartidas.CurrentRow.Cells("BTCAMBIOM").Value
                Else
                    sMolde = ""
                    sMaquina = ""
                    chkTCambioM.Checked = False
                End If
                ' Both combos are emptied before the mold list is reloaded, so no selection from
                ' the previous row survives.
                ICLSLlenaControl.LimpiaCombo(Me.cboMolde, dttMoldesNomb)
                cboMolde.Text = ""
                txtMolde.Text = ""
                ICLSLlenaControl.LimpiaCombo(Me.cboMaquina, dttMaquinasNomb)
                cboMaquina.Text = ""
                txtMaquina.Text = ""

                ' ValueMember is set before binding so SelectedValue returns the mold code.
                cboMolde.ValueMember = "CODIGO_MO"

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Lists active molds (ESTADO 1, active link) tied to this product through
                    ' MOLDES_MAQUINA, displayed as "name->Cavidades:n".
                    dttMoldesNomb = ICLSDevuelveDts.DevuelveDTS("DISTINC MO.CODIGO_M AS CODIGO_MO, ALLTRIM(MO.NOMBRE)+ '->Cavidades:' +ALLTRIM(STR(MO.N_CAV)) AS NOMBRE_MO, MO.ID_MOLDE, MO.N_CAV, MO.NOMBRE, MO.TCAMBIOM, INTEGRADOR", "MOLDES MO INNER JOIN MOLDES_MAQUINA MQ ON MO.ID_MOLDE=MQ.CVE_MOLDE AND MO.ESTADO=1 LEFT JOIN ESTRUC_PRODUCTO ET ON MQ.CVE_MOLDE=ET.ID_MOLDE", " WHERE MQ.ACTIVA = .T. AND MQ.IDPRODU01=" & iIDPRODUCTO & " ORDER BY CODIGO_M ASC", 1).Tables(0)
                Else
                    dttMoldesNomb = ICLSDevuelveDts.DevuelveDTS("distinct MO.CODIGO_M AS CODIGO_MO, RTRIM(LTRIM(MO.NOMBRE))+'->Cavidades:'+RTRIM(LTRIM(STR(MO.N_CAV))) AS NOMBRE_MO, MO.ID_MOLDE, MO.N_CAV, MO.NOMBRE, MO.TCAMBIOM, INTEGRADOR", "MOLDES MO INNER JOIN MOLDES_MAQUINA MQ ON MO.ID_MOLDE=MQ.CVE_MOLDE AND MO.ESTADO=1 LEFT JOIN ESTRUC_PRODUCTO ET ON MQ.CVE_MOLDE=ET.ID_MOLDE", " WHERE MQ.ACTIVA = 1 AND MQ.IDPRODU01=" & iIDPRODUCTO & " ORDER BY CODIGO_M ASC", 0).Tables(0)

                End If
                cboMolde.DataSource = dttMoldesNomb


                ' This reads as (Count > 0) = False, so it is true only when no mold row came
                ' back.
                If dttMoldesNomb.Rows.Count > 0 = False Then

                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No existen moldes disponibles para este producto, favor de revisar con Ingenieria", 8)
                    Exit Sub
                Else

                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 3)
                End If
                ' A missing mold or machine counts as unplanned: defaults of 1 day, zero shifts
                ' and zero pieces per hour, and shift 1 to 1. The check at the end then reports
                ' the cycle message unless a call below sets txtpxHora again.
                If sMolde = "" Or sMaquina = "" Then
                    'Esto quiere decir que no tiene molde (No se ha planeado)

                    txtdSemana.Text = CInt(1)
                    txtTurnoE.Text = CInt(0)
                    txtturnos.Text = CInt(0)
                    txtpxHora.Text = 0
                    chkNoLaboral.Checked = False

                    'Modificacion 01/07/09
                    'En caso que no este planeado poner por default el turno inicial y final

                    txtTurnoI.Text = CStr(1)
                    txtTurnoF.Text = CStr(1)

                    ' Swapping ValueMember to NOMBRE_MO reads the display name of whichever mold
                    ' the combo selected after binding, then restores the code column.
                    cboMolde.ValueMember = "NOMBRE_MO"
                    txtMolde.Text = Trim(cboMolde.SelectedValue)
                    cboMolde.ValueMember = "CODIGO_MO"
                    DatosMaquina()
                    Selecciona_Maquina()
                Else
                    ' The saved mold is selected by code before DatosMaquina runs, and the saved
                    ' machine is selected only after that call, on whatever cboMaquina holds then.
                    cboMolde.SelectedValue = sMolde
                    cboMolde.ValueMember = "NOMBRE_MO"
                    txtMolde.Text = Trim(cboMolde.SelectedValue)
                    cboMolde.ValueMember = "CODIGO_MO"
                    DatosMaquina()
                    ' Same ValueMember swap for the machine, ending on CLAVE_MAQ.
                    cboMaquina.SelectedValue = sMaquina
                    cboMaquina.ValueMember = "NOMBRE_MAQ"
                    txtMaquina.Text = Trim(cboMaquina.SelectedValue)
                    cboMaquina.ValueMember = "CLAVE_MAQ"

                    Dim dttGrupos As DataTable
                    ' Reads the shift groups attached to the saved machine through GRUPOS.
                    dttGrupos = ICLSDevuelveDts.DevuelveDTS("TT.NOMBREGRUP, TT.DIACOMPLET, TT.TURNODIARI, TT.DIAADI, TT.TURNOADI, TT.IDTURNO", "TBLTURNOS TT INNER JOIN GRUPOS GP ON TT.IDTURNO=GP.IDTURNO", " WHERE GP.MAQUINA='" & LiteralSql(sMaquina) & "'", 9).Tables(0)


                    ' A machine without a shift group clears the times again and stops.
                    If dttGrupos.Rows.Count < 1 Then
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El Centro de trabajo no tiene asociado un Ciclo en el catalogo de Grupos", 1)
                        LimpiaTiempos()
                        Exit Sub
                    Else

                        ' With several groups, the last row's values are the ones left in the text
                        ' boxes.
                        For Each Item In dttGrupos.Rows
                            'Habilita el campo de Dias Adicionales
                            txtDiaAdicional.Text = Item.Item("DIAADI")
                            txtGturnos.Text = Item.Item("NOMBREGRUP")
                            'Incluye el ID del Grupo de turnos seleccionados
                            txtIdGTurnos.Text = Item.Item("IDTURNO")

                        Next
                    End If

                    'Aquí obtengo los datos para desplegar
                    txtdSemana.Text = grdPartidas.CurrentRow.Cells("DIAS").Value
                    ' A planned row shows its saved days, shifts, extra shift, dates and start/end
                    ' shifts, replacing the dates set in the group loop.
                    txtturnos.Text = grdPartidas.CurrentRow.Cells("TURNOS").Value
                    txtTurnoE.Text = grdPartidas.CurrentRow.Cells("TURNO_EX").Value
                    dtpFechaI.Value = grdPartidas.CurrentRow.Cells("FINICIAL").Value
                    dtpFechaF.Value = grdPartidas.CurrentRow.Cells("FFINAL").Value
                    txtTurnoI.Text = grdPartidas.CurrentRow.Cells("TINICIAL").Value
                    txtTurnoF.Text = grdPartidas.CurrentRow.Cells("TFINAL").Value
                End If
                ' A virtually cancelled row keeps only the series panel usable; otherwise every
                ' panel except resources is enabled.
                If grdPartidas.CurrentRow.Cells("CANCEL_VIR").Value = True Then
                    pnlSerie.Enabled = True
                    pnlRecursos.Enabled = False
                    pnlSemana.Enabled = False
                    pnlpxh.Enabled = False
                    pnlfechas.Enabled = False
                    pnlproduccion.Enabled = False
                Else
                    pnlSerie.Enabled = True
                    pnlRecursos.Enabled = False
                    pnlSemana.Enabled = True
                    pnlpxh.Enabled = True
                    pnlfechas.Enabled = True
                    pnlproduccion.Enabled = True
                End If

                'OJO: Aqui debe checar el dato de MAQUINA_TIPO que esta en MOLDES_MAQINA, si es 3, deshabilita la
                'fecha y el turno finales
                Dim MOLDE1 As String = ICLSDevuelveDts.DevuelveValor("id_molde", "moldes", "WHERE codigo_m='" & LiteralSql(Me.cboMolde.Text.Trim) & "'", "S")
                ' The mold id is looked up from the mold code shown in the combo, and ftrabajo is
                ' read for this product, mold and machine.
                Dim MAQUINA3 As String = Me.cboMaquina.Text.Trim
                Dim Maq_Tip As String = ICLSDevuelveDts.DevuelveValor("ftrabajo", "moldes_maquina", "WHERE idprodu01=" & iIDPRODUCTO & " AND cve_molde=" & MOLDE1 & " AND cve_maq='" & LiteralSql(MAQUINA3) & "'", "S").Trim
                ' Work type "3" disables the end date and end shift; nothing in this method
                ' enables them again.
                If Maq_Tip = "3" Then
                    dtpFechaF.Enabled = False
                    txtTurnoF.Enabled = False
                End If
                ' Zero pieces per hour, including the zero set in the unplanned branch, ends with
                ' a warning to check the production cycles.
                If CDbl(txtpxHora.Text) = 0 Then
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Favor de revisar la asignación de ciclos de producción", 7)
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            ' Any failure, including a conversion of an empty or null cell, is shown to the user,
            ' and the controls stay as filled so far.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. MOLDE 3'
    ''' becomes MOLDE 3''; numeric values concatenated above do not pass through it.
    ''' </summary>
    Private Shared Function LiteralSql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

End Class
End Namespace
