' Releases or rejects the credit of the loaded order from the toolbar and records each line's
' tracking state. TstEmbarque_Click checks the password, asks Yes/No and then takes one of three
' paths. If the document's release flag is 1, lines get state 90 and the document is marked
' printed. Otherwise the line list is mailed, fechacli runs and lines get state 109. On No, the
' flag and the printed mark are zeroed, a rejection mail is sent and lines get state 126.
' seguimientos writes one line's state into Seguimiento and Seguimientolog, and it needs
' TxtNoPedido and Txtserie to hold the loaded order.
Namespace COMERCIAL
Partial Public Class FrmTes01
    Inherits System.Windows.Forms.Form

    Dim IClsManttoTablas As New ClsManttoTablas
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice

    Private Sub TstEmbarque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEmbarque.Click
        Try


            ' An empty order number only shows a message and clears the password, then falls
            ' through to disabling the password box. An empty reason exits at once and leaves the
            ' box enabled.
            If TxtNoPedido.Text = "" Then
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "No se puede liberar el pedido, debido a que no se ha cargado ningún documento", 2)
                LblInfo.Focus()
                txtPwd.Text = ""
            ElseIf CmbTipoDoc.Text = "" Then
                MsgBox("Debe seleccionar, un motivo de rechazo", MsgBoxStyle.Exclamation)
                Exit Sub

            Else

                Dim sRutaEmpresa As String = FrmPrincipal.PRutaEmpresa
                Dim sRutaSeg As String
                Dim sPassword As String
                Dim iOpcion As Integer

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' For AdminPAQ the security path is the company path's parent folder: Mid
                    ' keeps the characters before the last backslash, so "A\B\C" gives "A\B".
                    sRutaSeg = Mid(sRutaEmpresa, 1, sRutaEmpresa.LastIndexOf("\"))
                Else
                    sRutaSeg = "CompacWAdmin"
                End If
                ' The connection points at the security data only for the password read. It must
                ' be restored on the next call, because every document and tracking query below
                ' uses the company connection.
                OdbConnection.CreaConnection(sRutaSeg, OdbConnection.sTipoSistema)
                sPassword = IClsDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Usuario, "S")
                OdbConnection.CreaConnection(sRutaEmpresa, OdbConnection.sTipoSistema)

                ' Only the stored password is trimmed, not the typed one. A mismatch exits before
                ' anything is written.
                If txtPwd.Text <> sPassword.Trim Then
                    IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Proporcione la contraseña correcta", 2)
                    txtPwd.Text = ""
                    LblInfo.Focus()
                    Exit Sub
                End If


                ' MsgBox returns MsgBoxResult, whose Yes and No values (6 and 7) equal
                ' DialogResult.Yes and DialogResult.No, so these comparisons pick the branches.
                iOpcion = MsgBox("¿Desea autorizar el crédito?", MsgBoxStyle.YesNo)

                If iOpcion = DialogResult.Yes Then

                    Dim sLiberado As String


                    ' The flag is read from the extra amount field of the document idDetalle.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sLiberado = IClsDevuelveDts.DevuelveValor("Cimporte01", "Mgw10008", "WHERE Ciddocum01=" & idDetalle, "S")
                    Else
                        sLiberado = IClsDevuelveDts.DevuelveValor("CIMPORTEEXTRA1", "admDocumentos", "WHERE CIDDOCUMENTO=" & idDetalle, "S")
                    End If


                    If sLiberado = 1 Then

                        Dim iElementos As Integer = DgvPedidos.RowCount
                        Dim iP As Integer = 0

                        Do While iP < iElementos
                            If DgvPedidos.Item(3, iP).Value = "" Then
                            Else
                                ' Line numbers are the row index plus one, the same numbering
                                ' DgvPedidos_CellClick uses to read a line's state.
                                seguimientos(90, "0", iP + 1)
                            End If
                            iP += 1
                        Loop

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDetalle)
                        Else
                            IClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=1 WHERE CIDDOCUMENTO=" & idDetalle)
                        End If

                        limpia()
                    Else

                        Dim Msg As Byte
                        Dim sMensaje As String

                        sMensaje = String.Concat("El pedido: ", TxtNoPedido.Text, " Se envió al área de explosión de materiales" & vbCr, "Código", Space(12), "Descripción", Space(35), "Cantidad" & vbCr)
                        ' The mail body leaves out the last three grid rows. The code is trimmed,
                        ' padded with 10 spaces and cut to 15 characters, so "A1" becomes 12
                        ' characters and a 20-character code is cut to 15. The description is cut
                        ' to 49 the same way.
                        Dim iElementos As Integer = (DgvPedidos.RowCount - 3)
                        Dim iP As Integer = 0

                        Do While iP < iElementos
                            sMensaje = String.Concat(sMensaje, Mid(Trim(DgvPedidos.Item(0, iP).Value) & Space(10), 1, 15), Mid(Trim(DgvPedidos.Item(1, iP).Value) & Space(10), 1, 49), Space(10), DgvPedidos.Item(2, iP).Value, Chr(10))
                            iP += 1
                        Loop
                        Msg = IClsAutomatizacionOffice.EnvioCorreoElectronico(6, sMensaje, TxtNoPedido.Text)

                        ' In this branch a result of 3 shows nothing, 4 shows the no-Outlook
                        ' message and any other value shows a send error. The tracking below runs
                        ' whatever the mail result was.
                        If Msg <> 3 Then
                            If Msg = 4 Then
                                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "La operación solicitada, no se realizará ya que esta computadora no tiene instalado MS Outlook", 1)
                            Else
                                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Error al enviar el correo eléctronico", 2)

                            End If
                        End If

                        ' A result of 0 means the date check is off or every line passed. In that
                        ' case state 109 goes to rows with column 4 filled, leaving out the last
                        ' two rows, and the sub exits without limpia, so the order stays on the
                        ' form.
                        If fechacli() = 0 Then

                            iElementos = (DgvPedidos.RowCount - 2)
                            iP = 0

                            Do While iP < iElementos
                                If DgvPedidos.Item(4, iP).Value = "" Then
                                Else
                                    ' Str gives a leading space for positive values, for example "
                                    ' 5". seguimientos splices this text unquoted into the
                                    ' Observacio value.
                                    seguimientos(109, Str(CmbTipoDoc.SelectedValue), iP + 1)
                                End If
                                iP += 1
                            Loop
                            Exit Sub
                        Else

                            ' A result of 1 or 2 marks rows with column 5 filled, leaving out only
                            ' the last row, and then clears the form.
                            iElementos = (DgvPedidos.RowCount - 1)
                            iP = 0

                            Do While iP < iElementos

                                If DgvPedidos.Item(5, iP).Value = "" Then
                                Else
                                    seguimientos(109, Str(CmbTipoDoc.SelectedValue), iP + 1)
                                End If

                                iP += 1
                            Loop

                        End If

                        limpia()
                    End If


                ElseIf iOpcion = DialogResult.No Then
                    Dim Msg1 As Byte
                    Dim sMensaje As String
                    sMensaje = "El pedido: " & TxtNoPedido.Text & " ha sido rechazado "


                    ' The release flag and the printed mark are both reset before the rejection
                    ' mail, so they are cleared even if the mail fails.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimporte01=0 WHERE Ciddocum01=" & idDetalle)
                        IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=0 WHERE Ciddocum01=" & idDetalle)

                    Else
                        IClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPORTEEXTRA1=0 WHERE CIDDOCUMENTO=" & idDetalle)
                        IClsManttoTablas.operacion("UPDATE admDocumentos SET CIMPRESO=0 WHERE CIDDOCUMENTO=" & idDetalle)

                    End If


                    Msg1 = IClsAutomatizacionOffice.EnvioCorreoElectronico(123, sMensaje, TxtNoPedido.Text)


                    ' Here the codes are read differently from the release branch: 4 shows
                    ' nothing, 2 shows the no-Outlook message and any other value shows a send
                    ' error.
                    If Msg1 <> 4 Then
                        If Msg1 = 2 Then
                            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 3)
                        Else
                            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Error al enviar el correo eléctronico", 2)

                        End If
                    End If

                    Dim iElementos As Integer = DgvPedidos.RowCount
                    Dim iP As Integer = 0

                    ' para el row rechazado
                    Do While iP < iElementos

                        ' Every row with column 6 filled, none left out, gets rejection state 126.
                        If DgvPedidos.Item(6, iP).Value = "" Then
                        Else
                            seguimientos(126, Str(CmbTipoDoc.SelectedValue), iP + 1) 'rechazo general producto
                        End If

                        iP += 1
                    Loop


                    MsgBox("El crédito del pedido: " & TxtNoPedido.Text & " ha sido rechazado", MsgBoxStyle.Information)
                    limpia()

                End If

            End If


            ' This is reached after the release-with-flag path, the path where fechacli is not 0,
            ' the rejection path and the empty-order message. The fechacli 0 path, an empty reason
            ' and a wrong password exit earlier, which leaves the box enabled.
            txtPwd.Enabled = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub seguimientos(ByVal idEdo As Integer, ByVal observ As String, ByVal partida As Integer)
        Dim fecha As Date
        Dim sdepto As String
        ' The server date goes through its text form, keeping the first 19 characters, and is then
        ' converted back into fecha.
        fecha = Mid(IClsLlenaControl.FechaServer, 1, 19)
        Dim serie As String

        serie = Txtserie.Text

        ' The department stored with the state comes from the tblconceptostk row whose Ident is
        ' the state id.
        sdepto = Trim(IClsDevuelveDts.DevuelveValor("Depto", "tblconceptostk", "WHERE Ident=" & idEdo, "S"))

        ' An existing row is matched on order number, serie, line and tipodoc 'P'. The order
        ' number and serie are passed as parameters, while the line, state, department and
        ' observation are spliced into the text.
        If ConsultaParametros.Consulta("SELECT cfolio FROM seguimiento WHERE cfolio = ? and tipodoc='P' and serie=? and partida=" & partida, Val(TxtNoPedido.Text), serie).Rows.Count = 0 Then

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The AdminPAQ insert puts the raw FechaServer text inside {^...} and uses the
                ' keyword "value". Seguimiento rows start with explo 0, and the log row keeps the
                ' same values without explo.
                ConsultaParametros.Ejecuta("INSERT INTO Seguimiento (cFolio,Estado,Depto,Observacio,Fecha,tipodoc,serie,partida,explo)value(?," & idEdo & ",'" & sdepto & "'," & observ & ",{^" & IClsLlenaControl.FechaServer() & "},'P',?," & partida & ",0)", Val(TxtNoPedido.Text), serie)

                ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog (cFolio,Estado,Depto,Observacio,Fecha,tipodoc,serie,partida)value(?," & idEdo & ",'" & sdepto & "'," & observ & ",{^" & IClsLlenaControl.FechaServer() & "},'P',?," & partida & ")", Val(TxtNoPedido.Text), serie)

            Else

                ConsultaParametros.Ejecuta("INSERT INTO Seguimiento (cFolio,Estado,Depto,Observacio,Fecha,tipodoc,serie,partida,explo)values(?," & idEdo & ",'" & sdepto & "'," & observ & ",'" & fecha.ToString("yyyyMMdd HH:mm:ss") & "','P',?," & partida & ",0)", Val(TxtNoPedido.Text), serie)
                ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog (cFolio,Estado,Depto,Observacio,Fecha,tipodoc,serie,partida)values(?," & idEdo & ",'" & sdepto & "'," & observ & ",'" & fecha.ToString("yyyyMMdd HH:mm:ss") & "','P',?," & partida & ")", Val(TxtNoPedido.Text), serie)
            End If
        Else
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Updates store only the date part in Seguimiento: {^yyyy/MM/dd} for AdminPAQ and
                ' 'yyyyMMdd' otherwise. Any time of day already stored there is replaced.
                ConsultaParametros.Ejecuta("UPDATE Seguimiento SET Estado=" & idEdo & ",depto='" & sdepto & "',Observacio=" & observ & ",Fecha={^" & fecha.ToString("yyyy/MM/dd") & "}" & " WHERE cfolio = ? and tipodoc='P' and serie=? and partida=" & partida, Val(TxtNoPedido.Text), serie)


                ' Log rows written on update also set etiquetas and agrupa_lot to false, as .F.
                ' for AdminPAQ and 0 otherwise. Log rows written on the insert path leave both
                ' columns out.
                ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog (cFolio,Estado,Depto,etiquetas,agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)value(?," & idEdo & ",'" & sdepto & "',.F.,.F.," & observ & ",{^" & fecha.ToString("yyyy/MM/dd") & "}" & ",'P',?," & partida & ")", Val(TxtNoPedido.Text), serie)

            Else

                ConsultaParametros.Ejecuta("UPDATE Seguimiento SET Estado=" & idEdo & ",depto='" & sdepto & "',Observacio=" & observ & ",Fecha='" & fecha.ToString("yyyyMMdd") & "' WHERE cfolio = ? and tipodoc='P' and serie=? and partida=" & partida, Val(TxtNoPedido.Text), serie)
                ' On the non-AdminPAQ system the log row keeps the time to the second, while the
                ' Seguimiento update above keeps only the date.
                ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog (cFolio,Estado,Depto,etiquetas,agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)values(?," & idEdo & ",'" & sdepto & "',0,0," & observ & ",'" & fecha.ToString("yyyyMMdd HH:mm:ss") & "','P',?," & partida & ")", Val(TxtNoPedido.Text), serie)

            End If




        End If


    End Sub


    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub TxtNoPedido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub
End Class
End Namespace
