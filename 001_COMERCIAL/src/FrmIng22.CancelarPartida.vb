' Handles the coupon grid on this form. Cancelling coupons checks the password against claveUser,
' asks for confirmation, then goes row by row through the selected cells. Each coupon is looked up
' in the database, and only those that are unassigned and unprinted are cancelled and logged. The
' summary message and the grid refresh come afterwards. Other handlers limit key input in the
' quantity column, show a printer dialog, and record the clicked cell in iNumBulto and iPosAct for
' other code.
Imports Core.Utiles

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

#Region "Procedimientos y funciones"

#End Region


#Region "Eventos"
    Private Sub btnCancelarPartida_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelarPartida.Click

        ' band starts at 16 and ends at 0 only when every processed row was cancelled. Any row
        ' that could not be cancelled leaves it at 18.
        Dim band As Integer = 16

        Dim id_act As Integer
        Dim cod_barra As Integer
        Try
            If DgvCupones.SelectedCells.Count > 0 Then
                If txtPwd.Text = claveUser Then
                    If MsgBox("Deseas cancelar los cupones seleccionados", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim CONTADOR As Integer
                        ' A row can have several selected cells, so processed row indexes are kept
                        ' here and each row is cancelled and logged only once.
                        Dim filasProcesadas As New System.Collections.Generic.List(Of Integer)
                        For CONTADOR = 0 To DgvCupones.SelectedCells.Count - 1
                            Dim FILA As Integer = CType(DgvCupones.SelectedCells.Item(CONTADOR).RowIndex, Integer)
                            If filasProcesadas.Contains(FILA) Then Continue For
                            filasProcesadas.Add(FILA)
                            id_act = FILA.ToString
                            cod_barra = DgvCupones.Rows(id_act).Cells("cod_barra").Value

                            ' An empty or "NULL" capture ident means no operation record points at
                            ' this coupon yet.
                            Dim id_capt As String = iClsDevuelveDts.DevuelveValor("ident", "tblcapturaoper", "where cupones = (select id from tblCupones where Cod_barra = " & cod_barra & ")", "S")
                            ' impreso is read only for active coupons (Estatus = 1).
                            Dim impreso As String = iClsDevuelveDts.DevuelveValor("impreso", "tblCupones", "where Cod_barra = " & cod_barra & " and Estatus = 1", "S")


                            ' Cancels only when the coupon has no capture record and impreso is
                            ' "0". Every other case marks the batch as partly rejected.
                            If (id_capt = "NULL" Or id_capt = "") And impreso = "0" Then
                                IClsManttoTablas.operacion("UPDATE tblCupones set estatus=0 WHERE cod_barra= " & cod_barra & "")
                                ' Writes the log entry from the row's own grid values. An empty or
                                ' non-numeric cell makes CInt throw, and the Catch shows the
                                ' error. That stops the loop and skips the summary and refresh.
                                Generar_Bitacora(CInt(TxtIdDocto.Text.Trim), TxtFolio.Text.Trim, IdUser, CInt(DgvCupones("id_act", id_act).Value), CInt(DgvCupones("cod_barra", id_act).Value), CInt(DgvCupones("id_cupon", id_act).Value), "CANCELACIÓN DE CUPÓN", CInt(DgvCupones("id_proceso", id_act).Value), CInt(DgvCupones("id_conimp", id_act).Value))
                                ' Once set, 18 is never cleared, whatever order the rows come in.
                                ' For example, cancellable row A then rejected row B gives 0 then
                                ' 18. B then A gives 18 and it stays 18, so both orders show the
                                ' partial message.
                                If band <> 18 Then band = 0
                            Else
                                band = 18
                            End If

                        Next

                        If band = 0 Then
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Cupones cancelados correctamente", MsgSuccess)
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Algunos cupones no se pueden cancelar, debido a que ya fueron asignados a un operario o ya fueron impresos", MsgInfo)
                        End If
                        ' Reloads the grid so the cancelled coupons show their new status.
                        llenar_grid()

                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", MsgWarning)
                    ' Clears the wrong password and puts the cursor back for a retry.
                    txtPwd.Text = ""
                    txtPwd.Focus()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", MsgError)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeyPress filter for grid editing, driven by the current column index held in columna.
    ''' </summary>
    Private Sub Valid(sender As Object, e As KeyPressEventArgs)
        Try

            Dim key As Char = e.KeyChar

            Dim max As Integer = 0
            If num_piezas.Index = columna Then
                max = decCantidad
            End If

            ' Only the num_piezas column accepts typing, and there only digits and Backspace.
            ' Setting e.Handled suppresses the character.
            If columna = num_piezas.Index Then 'VALIDAR COLUMNA CANTIDAD
                If Char.IsDigit(key) Or key = Chr(Keys.Back) Then
                    If key = Chr(Keys.Enter) Then
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            Else
                ' Every key is suppressed in all other columns.
                e.Handled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DgvCupones_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvCupones.CellContentClick

    End Sub

    ''' <summary>
    ''' Returns True when the user confirms the dialog and False on Cancel. If an exception is
    ''' shown, the function ends without Return and gives the Boolean default, False.
    ''' </summary>
    Private Function seleccionarImpresora() As Boolean

        Dim ventana As New PrintDialog
        Dim settings As Object = Nothing

        Try
            If IsNothing(settings) Then
                settings = New Drawing.Printing.PrinterSettings
            End If

            With ventana
                .AllowPrintToFile = False
                .AllowSelection = True
                .AllowSomePages = True

                .PrintToFile = False
                .ShowHelp = True
                .ShowNetwork = True

                .PrinterSettings = settings

                If .ShowDialog = DialogResult.OK Then
                    settings = .PrinterSettings
                Else
                    Return False
                End If
            End With

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    Private Sub DgvCupones_CellBeginEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvCupones.CellBeginEdit

    End Sub
    Private Sub DgvCupones_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvCupones.CellValueChanged


    End Sub

    Private Sub DgvCupones_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvCupones.CellClick
        ' RowIndex >= 0 excludes the header row. Only column index 15 updates the stored values.
        If e.ColumnIndex = 15 AndAlso e.RowIndex >= 0 Then
            iNumBulto = DgvCupones.Item(e.ColumnIndex, e.RowIndex).Value
            iPosAct = e.RowIndex
        End If
    End Sub

    Private Sub DgvCupones_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles DgvCupones.CancelRowEdit

    End Sub
#End Region



End Class
End Namespace
