' Saves edits from the order form when BackgroundWorker4 completes. Header text fields are saved
' first, then the selected line's observation, customer date and delivery date. Each change is
' written to the database branch chosen by sTipoSistema and then mirrored into the grids and into
' dttTodosDatos, located by idMovimG. A change to the customer date needs AutorizaProceso to
' return 0. A change to the delivery date needs the typed password to match the user's stored key
' and a notification email to succeed before anything is updated. BackgroundWorker5's work step
' only pauses before its completion handler saves deliveries, and LiteralTexto quotes text for the
' AdminPAQ statements.
Imports System.Data.Odbc
Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

#Region "CONTROL DE THREADS"
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        'Esta funcion se ejecutara cuando BackgroundWorker4 termine.
        Try
            ' datCargados starts at 0. It becomes 1 only at the normal end or on an email failure,
            ' so the early Returns leave it at 0.
            datCargados = 0
            ' These two flags decide which closing message appears at the end.
            Dim cambiosEncabe As Byte = 0
            Dim cambiosDetalles As Byte = 0

            If dgvPedidos.Rows.Count > 0 Then
                'ya esta posicionado el datagridview de los pedidos, solo queda buscarlo en el datatable para modificarlo

                Dim intPedido As Short = dgvPedidos.CurrentRow.Index
                Dim msqfolio As String = Trim(dgvPedidos(dgvPedidos.Columns("CIDDOCUM01").Index, intPedido).Value)
                ' Compares the text boxes with the trimmed grid values and writes only if either
                ' field differs.
                If txtPPCliente.Text <> Trim(dgvPedidos(dgvPedidos.Columns("CTEXTOEX01").Index, intPedido).Value) Or txtPObserva.Text <> Trim(dgvPedidos(dgvPedidos.Columns("COBSERVA01").Index, intPedido).Value) Then

                    If sTipoSistema = "AdminPAQ" Then
                    ICLSManttoTablas.operacion("UPDATE MGW10008 SET " & _
                                                    "CTEXTOEX01 = " & LiteralTexto(txtPPCliente.Text) & ", " & _
                                                    "COBSERVA01 = " & LiteralTexto(txtPObserva.Text) & " " & _
                                                    "WHERE CIDDOCUM01 = " & msqfolio)
                    Else
                        ConsultaParametros.Ejecuta("UPDATE admDocumentos SET CTEXTOEXTRA1 = ?, COBSERVACIONES = ? WHERE CIDDOCUMENTO = ?", txtPPCliente.Text, txtPObserva.Text, msqfolio)
                    End If

                    ' The grid and the cached table are updated to the typed values, so a second
                    ' save finds no difference.
                    dgvPedidos(dgvPedidos.Columns("CTEXTOEX01").Index, intPedido).Value = txtPPCliente.Text
                    dgvPedidos(dgvPedidos.Columns("COBSERVA01").Index, intPedido).Value = txtPObserva.Text

                    Dim dtrBusquedaRps As DataRow()
                    ' Takes only the first row matching the movement id. If none matches, indexing
                    ' (0) throws and the Catch shows the error.
                    dtrBusquedaRps = dttTodosDatos.Select("CIDMOVIM01 = " & idMovimG)
                    dtrBusquedaRps(0)("CTEXTOEX01") = txtPPCliente.Text
                    dtrBusquedaRps(0)("COBSERVA01") = txtPObserva.Text

                    cambiosEncabe = 1

                End If

            End If

            ' The line section runs only when a delivery date is displayed, that is, when a line
            ' is selected.
            If txtDFechaEnt.Text <> "" Then
                Dim intDetalle As Short = dgvDetallesP.CurrentRow.Index
                Dim intPedido As Short = dgvPedidos.CurrentRow.Index

                If txtDObserva.Text <> Trim(dgvDetallesP(dgvDetallesP.Columns("OBSERVAPARTIDA").Index, intDetalle).Value) Then

                    If sTipoSistema = "AdminPAQ" Then
                    ICLSManttoTablas.operacion("UPDATE MGW10010 SET " & _
                                                     "COBSERVA01 = " & LiteralTexto(txtDObserva.Text) & " " & _
                                                     "WHERE CIDMOVIM01 = " & idMovimG)
                    Else
                        ConsultaParametros.Ejecuta("UPDATE admMovimientos SET COBSERVAMOV = ? WHERE CIDMOVIMIENTO = ?", txtDObserva.Text, idMovimG)
                    End If

                    dgvDetallesP(dgvDetallesP.Columns("OBSERVAPARTIDA").Index, intDetalle).Value = txtDObserva.Text

                    Dim dtrBusquedaRps As DataRow()
                    dtrBusquedaRps = dttTodosDatos.Select("CIDMOVIM01 = " & idMovimG)
                    dtrBusquedaRps(0)("OBSERVAPARTIDA") = txtDObserva.Text

                End If

                Dim numMovFc As String = ""
                ' NUMMOVFC is a change counter stored as text. A customer-date change writes it
                ' back plus one, for example "3" becomes 4. An empty value makes CInt throw.
                numMovFc = Trim(ICLSDevuelveDts.DevuelveValor("NUMMOVFC", "FECHA_CLIENTE", "WHERE CIDMOVIM01 = " & idMovimG, "S"))

                Dim fechacliente As Date = CDate(txtDFechaCli.Text)
                Dim fechacliente2 As Date = CDate(dtpDFechaCliN.Text) 'nueva

                ' The prompt appears only when the new customer date is earlier than the current
                ' one. Equal or later dates are not saved here.
                If fechacliente > fechacliente2 Then 'se esta retrasando

                    ' 64 + 4 combines the information icon with Yes/No buttons. Answering No skips
                    ' the change silently.
                    If MsgBox("¿Desea modificar la fecha del cliente?", 64 + 4) = vbYes Then

                        If mskAcceso.Text <> "" Then

                            ' Result 0 saves the change and 1 or 2 abort. Any other result falls
                            ' through without saving or showing a message.
                            Select Case ICLSLlenaControl.AutorizaProceso(mskAcceso.Text, 17)
                                Case 0
                                    ' The date is written as the company's database reads one: FoxPro's {^...} for AdminPAQ.
                                    ICLSManttoTablas.operacion("UPDATE FECHA_CLIENTE SET " & _
                                                               "CFECHAEX01 = " & If(sTipoSistema = "AdminPAQ", "{^" & fechacliente2.ToString("yyyy/MM/dd") & "}", "'" & fechacliente2.ToString("yyyyMMdd") & "'") & _
                                                               ", NUMMOVFC = " & CStr(CInt(numMovFc) + 1) & _
                                                               " WHERE CIDMOVIM01 = " & idMovimG)

                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se modificó correctamente la fecha del cliente", 4)
                                    cambiosDetalles = 1
                                    ' Updating the text box keeps a repeated save from prompting
                                    ' again for the same date.
                                    txtDFechaCli.Text = fechacliente2

                                Case 1
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El usuario no tiene privilegios para realizar esta acción", 6)
                                    ' Each abort resets the picker to the stored date, unlocks the
                                    ' form and returns with datCargados still 0.
                                    dtpDFechaCliN.Text = txtDFechaCli.Text
                                    ICLSLlenaControl.BloqueaControl(Me, False)
                                    mskAcceso.Focus()
                                    Return
                                Case 2
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Contraseña incorrecta", 7)
                                    dtpDFechaCliN.Text = txtDFechaCli.Text
                                    ICLSLlenaControl.BloqueaControl(Me, False)
                                    mskAcceso.Focus()
                                    Return
                            End Select

                        Else
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se necesita clave de acceso", 15)
                            dtpDFechaCliN.Text = txtDFechaCli.Text
                            ICLSLlenaControl.BloqueaControl(Me, False)
                            mskAcceso.Focus()
                            Return
                        End If

                    End If

                End If

                Dim fechaentrega As Date = CDate(txtDFechaEnt.Text)
                Dim fechaentrega2 As Date = CDate(dtpDFechaEN.Text) 'nueva

                ' Same rule as for the customer date: only an earlier new delivery date triggers
                ' the prompt.
                If fechaentrega > fechaentrega2 Then

                    If MsgBox("¿Desea modificar la fecha de entrega nueva?", 64 + 4) = vbYes Then

                        If mskAcceso.Text <> "" Then

                            ' The user's key is read through the rutatemp connection. Both
                            ' outcomes switch back to rutactual before any other query, and every
                            ' later statement depends on that order.
                            CreaConnection(rutatemp, sTipoSistema)

                            ' A plain text comparison of the typed password with the trimmed
                            ' stored key for FrmPrincipal.Susuario.
                            If mskAcceso.Text() = Trim(ICLSDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then

                                CreaConnection(rutactual, sTipoSistema)

                                Dim RpsEnviado As Byte = 0
                                ' The notification is sent before the update. The date change is
                                ' written only if sending does not return one of the two failure
                                ' codes.
                                RpsEnviado = IClsAutomatizacionOffice.EnvioCorreoElectronico(2, _
                                    "Modificación en la Fecha de Entrega:" & vbCr & _
                                    "Modificación del Pedido: " & Trim(dgvPedidos(dgvPedidos.Columns("folioP").Index, intPedido).Value) & vbCr & _
                                    "Código:           " & Trim(dgvDetallesP(dgvDetallesP.Columns("codigoD").Index, intDetalle).Value) & vbCr & _
                                    "Descripción:      " & Trim(dgvDetallesP(dgvDetallesP.Columns("nombreD").Index, intDetalle).Value) & vbCr & _
                                    "Cantidad:         " & Trim(dgvDetallesP(dgvDetallesP.Columns("unidD").Index, intDetalle).Value) & vbCr & _
                                    "Fecha anterior: " & txtDFechaEnt.Text & vbCr & _
                                    "Fecha nueva:    " & fechaentrega2, _
                                    "[Folio: " & Trim(dgvPedidos.CurrentRow.Cells("folioP").Value) & "]")

                                ' Only 133 and 135 abort here; any other return value continues to
                                ' the update.
                                If RpsEnviado = 133 Then
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error durante el envío del mensaje, la operación solicitada no se realizará, favor de intentarlo nuevamente", 53)
                                    ICLSLlenaControl.BloqueaControl(Me, False)
                                    datCargados = 1
                                    ' Exit Try jumps past End Try. It skips clearing mskAcceso and
                                    ' the closing messages but keeps datCargados at 1.
                                    Exit Try
                                ElseIf RpsEnviado = 135 Then
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La operación solicitada no se realizará, no tiene instalado MS Outlook", 51)
                                    ICLSLlenaControl.BloqueaControl(Me, False)
                                    datCargados = 1
                                    Exit Try
                                End If

                                ' The new delivery date is written to the movement, together with
                                ' its observation, and to the PLANEA_PRODUCCION row with the same
                                ' movement id.
                                If sTipoSistema = "AdminPAQ" Then
                                ICLSManttoTablas.operacion("UPDATE MGW10010 SET " & _
                                                            "CFECHAEX01 = {^" & fechaentrega2.ToString("yyyy/MM/dd") & _
                                                            "}, COBSERVA01 = " & LiteralTexto(Trim(txtDObserva.Text)) & _
                                                            " WHERE CIDMOVIM01 = " & idMovimG)

                                ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET " & _
                                                            "CFECHAEX01 = {^" & fechaentrega2.ToString("yyyy/MM/dd") & _
                                                            "} WHERE CIDMOVIM01 = " & idMovimG)
                                Else
                                    ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CFECHAEXTRA = ?, COBSERVAMOV = ? WHERE CIDMOVIMIENTO = ?", fechaentrega2, Trim(txtDObserva.Text), idMovimG)
                                    ConsultaParametros.Ejecuta("UPDATE PLANEA_PRODUCCION SET CFECHAEX01 = ? WHERE CIDMOVIM01 = ?", fechaentrega2, idMovimG)
                                End If

                                ' The grid, the text box and the cached row are aligned with what
                                ' was written. The cached date is stored as a string.
                                dgvDetallesP(dgvDetallesP.Columns("fechaD").Index, dgvDetallesP.CurrentRow.Index).Value = fechaentrega2
                                txtDFechaEnt.Text = fechaentrega2
                                dgvDetallesP(dgvDetallesP.Columns("OBSERVAPARTIDA").Index, dgvDetallesP.CurrentRow.Index).Value = txtDObserva.Text

                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se modificó correctamente la fecha de entrega de la partida", 46)
                                cambiosDetalles = 1

                                Dim dtrBusquedaRps As DataRow()
                                dtrBusquedaRps = dttTodosDatos.Select("CIDMOVIM01 = " & idMovimG)
                                dtrBusquedaRps(0)("CFECHAEX01") = fechaentrega2.ToString
                                dtrBusquedaRps(0)("OBSERVAPARTIDA") = txtDObserva.Text

                            Else 'contraseña incorrectas
                                CreaConnection(rutactual, sTipoSistema)
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Contraseña incorrecta", 19)
                                dtpDFechaEN.Text = txtDFechaEnt.Text
                                ICLSLlenaControl.BloqueaControl(Me, False)
                                mskAcceso.Focus()
                                Return
                            End If

                        Else
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se necesita clave de acceso", 40)
                            dtpDFechaEN.Text = txtDFechaEnt.Text
                            ICLSLlenaControl.BloqueaControl(Me, False)
                            mskAcceso.Focus()
                            Return
                        End If

                    End If

                End If

                ' Reached only when no Return fired, so the password is cleared after any save
                ' attempt that got this far.
                mskAcceso.Text = ""

                If cambiosDetalles = 1 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 27)
                    cambiosEncabe = 0
                End If

            End If

            ' When neither flag was set, Mensaje is called with an empty text.
            If cambiosEncabe = 0 And cambiosDetalles = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 58)
            End If

            ICLSLlenaControl.BloqueaControl(Me, False)

            datCargados = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only waits 1.5 seconds on the worker thread. All saving happens in RunWorkerCompleted on the
    ''' form's thread.
    ''' </summary>
    Private Sub BackgroundWorker5_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        Threading.Thread.Sleep(1500)
    End Sub

    'Arma una cadena literal de texto; las comillas simples se concatenan entre comillas dobles
    Private Function LiteralTexto(ByVal texto As String) As String
        ' Nothing is treated as an empty string, so the result is ''.
        If texto Is Nothing Then texto = ""
        ' Each single quote closes the literal, appends it in double quotes and reopens. For
        ' example, O'Neil becomes 'O' + "'" + 'Neil'.
        Return "'" & texto.Replace("'", "' + ""'"" + '") & "'"
    End Function
#End Region

End Class
End Namespace
