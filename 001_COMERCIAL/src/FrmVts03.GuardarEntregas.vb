' Finishes saving the partial deliveries of the selected order line once BackgroundWorker5
' completes, running on the form's thread and working on dttDatosEntregasP. If the deliveries grid
' is empty, every deleted row that already had an ident is listed in an email, then deleted from
' LOG_ENTREGAS_PARCIALES, and the movement's flag is set back to 0. Otherwise the quantities are
' summed and checked against the requested quantity within a band of plus or minus porcentaje. A
' listing is emailed, and then deleted, added and embarque rows are written to the log table, with
' the flag set to 1 for each insert. Each early exit sets datCargados and the lock state itself.
' The SQL branches on sTipoSistema: AdminPAQ gets literal text built with LiteralTexto and {^...}
' dates, and the other system gets parameters through ConsultaParametros.
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

#Region "Variables Fomulario"
#End Region
    Private Sub BackgroundWorker5_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted
        Try
            ' An empty grid means the user removed every delivery, so this branch only processes
            ' rows in the Deleted state.
            If dgvEntregasP.Rows.Count = 0 Then
                Dim strMovimientos As String = ""
                Dim strIdEntregasP As String = ""

                For Each dtrfila As DataRow In dttDatosEntregasP.Rows
                    ' Reading a field of a Deleted row throws, so RejectChanges restores its
                    ' original values long enough to read "ident". The Delete below then marks the
                    ' row deleted again, so the DataTable keeps the pending deletion.
                    If dtrfila.RowState = DataRowState.Deleted Then
                        dtrfila.RejectChanges()
                        ' Rows with ident 0 are left out of both the email text and the list of
                        ' ids to delete.
                        If dtrfila("ident") <> 0 Then
                            ' Code and description come from dgvDetallesP.CurrentRow, so every
                            ' entry in the message shows the same line item; only quantity and
                            ' date vary per row.
                            strMovimientos = strMovimientos & vbCr & "Se eliminó la Entrega Parcial: " & vbCr & "Código:           " & Trim(dgvDetallesP.CurrentRow.Cells("codigoD").Value) & vbCr & "Descripción:      " & Trim(dgvDetallesP.CurrentRow.Cells("nombreD").Value) & vbCr & "Cantidad:         " & dtrfila("CANTIDAD") & Chr(9) & "Fecha de Entrega: " & dtrfila("FECHANUE") & Chr(13)
                            ' Ids are joined with a trailing comma, for example 12 and 15 give
                            ' "12,15,".
                            strIdEntregasP = strIdEntregasP & dtrfila("ident") & ","
                        End If
                        dtrfila.Delete()
                    End If
                Next

                ' Splitting "12,15," gives {"12", "15", ""}, which is why the delete loop below
                ' stops at Length - 2 and skips the empty last element.
                Dim arrIdEntregasP As Array = strIdEntregasP.Split(",")

                ' The email and the deletes happen only when at least one stored row was removed.
                ' The flag reset below runs either way.
                If strMovimientos <> "" Then
                    Dim intRsp As Byte = 0
                    intRsp = IClsAutomatizacionOffice.EnvioCorreoElectronico(1, strMovimientos,
                                    "[Folio: " & Trim(dgvPedidos.CurrentRow.Cells("folioP").Value) & "]")
                    ' Only return values 1 and 2 are treated as failures. Both abort before any
                    ' row is deleted from the database, leaving the DataTable's deletions pending.
                    Select Case intRsp
                        Case 1
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error durante el envío del mensaje, la operación solicitada no se realizará, favor de intentarlo nuevamente")
                        Case 2
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La operación solicitada no se realizará ya que no tiene instalado MS Outlook")
                    End Select
                    If intRsp = 1 OrElse intRsp = 2 Then
                        ICLSLlenaControl.BloqueaControl(Me, False)
                        datCargados = 5
                        Exit Sub
                    End If

                    For n = 0 To arrIdEntregasP.Length - 2
                        ICLSManttoTablas.operacion("DELETE FROM LOG_ENTREGAS_PARCIALES WHERE ident = " & arrIdEntregasP(n))
                    Next
                End If

                ' Sets the movement's extra amount field back to 0, the reverse of the 1 written
                ' when deliveries are inserted further down.
                If sTipoSistema = "AdminPAQ" Then
                    ICLSManttoTablas.operacion("UPDATE MGW10010 SET cimporte02 = 0 WHERE CIDMOVIM01 = " & idMovimG)
                Else
                    ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CIMPORTEEXTRA2 = 0 WHERE CIDMOVIMIENTO = ?", idMovimG)
                End If
            Else

                Dim cantidad As Decimal = 0
                Dim n As Integer = 0

                For Each dtrFila As DataRow In dttDatosEntregasP.Rows
                    If dtrFila.RowState <> DataRowState.Deleted Then
                        ' A zero quantity on any live row aborts the whole save. An empty cell
                        ' makes CDec throw, which the Catch reports.
                        If CDec(dtrFila("cantidad").ToString) <> 0 Then
                            cantidad = cantidad + dtrFila("cantidad")
                        Else
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad parcial no puede ser cero")
                            ICLSLlenaControl.BloqueaControl(Me, False)
                            dgvEntregasP.Focus()
                            datCargados = 5
                            Exit Sub
                        End If
                        n = n + 1
                    End If
                Next

                ' Accepted band for the sum of partial quantities. For example, txtDCantSur 1000
                ' with porcentaje 0.05 gives 950 to 1050. Both ends are allowed because the tests
                ' are strict, so 940 and 1060 are rejected.
                Dim inicial As Decimal = CDec(txtDCantSur.Text)
                Dim conPorcentajeINI As Decimal = inicial - (inicial * porcentaje)
                Dim conPorcentajeFIN As Decimal = inicial + (inicial * porcentaje)

                If cantidad < conPorcentajeINI Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El total de unidades parciales no puede ser menor que lo solicitado por el cliente", 0)
                    ICLSLlenaControl.BloqueaControl(Me, False)
                    datCargados = 4
                    Exit Sub
                ElseIf cantidad > conPorcentajeFIN Then
                    ' The percentage is shown as a whole number, for example 0.05 * 100 = 5. This
                    ' branch calls BloqueaControl with True and sets datCargados to 3, unlike the
                    ' other aborts.
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El total de unidades parciales no puede ser mayor que lo solicitado por el cliente más el " & Convert.ToInt32(porcentaje * (100)) & "%", 2)
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    datCargados = 3
                    Exit Sub
                Else
                    ' One server timestamp is taken here and used as LOGACT for every row inserted
                    ' in this save.
                    Dim fechaAuxiliar As Date = ICLSLlenaControl.FechaServer

                    Dim CIDDOCUM04 As String = ""
                    Dim CIDMOVIM04 As String = ""
                    Dim FPEDIDO As String = ""
                    Dim CODIGOC As String = ""
                    Dim nombre As String = ""
                    Dim FECHAANT As Date
                    Dim FECHANUE As Date
                    Dim strCantidad As String = ""
                    Dim PRECIOANT As String = ""
                    Dim PRECIONVO As String = ""
                    Dim OBSERVA As String = ""
                    Dim dteFechaR As Date
                    Dim cantidadr As String = ""
                    ' The listing starts with a header, so it is never empty and the check below
                    ' always passes. On this path an email is always attempted.
                    Dim strMovimientos As String = "Listado de Entregas Parciales:"

                    For Each dtrFila As DataRow In dttDatosEntregasP.Rows
                        ' A row that is Modified and also has embarque = 1 passes both tests and
                        ' appears twice in the listing.
                        If dtrFila.RowState = DataRowState.Modified Then
                            strMovimientos = strMovimientos & vbCr & "Código:           " &
                                Trim(dgvDetallesP.CurrentRow.Cells("codigoD").Value) &
                                vbCr & "Descripción:      " &
                                Trim(dgvDetallesP.CurrentRow.Cells("nombreD").Value) &
                                vbCr & "Cantidad:         " &
                                dtrFila("CANTIDAD") & Chr(9) & "Fecha de Entrega: " & dtrFila("FECHANUE") & Chr(13)
                        End If
                        ' Deleted rows are skipped here because reading their fields would throw.
                        If dtrFila.RowState <> DataRowState.Deleted Then
                            If dtrFila("embarque") = 1 Then
                                strMovimientos = strMovimientos & vbCr & "Código:           " &
                                Trim(dgvDetallesP.CurrentRow.Cells("codigoD").Value) &
                                vbCr & "Descripción:      " &
                                Trim(dgvDetallesP.CurrentRow.Cells("nombreD").Value) &
                                vbCr & "Cantidad:         " &
                                dtrFila("CANTIDAD") & Chr(9) & "Fecha de Entrega: " & dtrFila("FECHANUE") & Chr(13)
                            End If
                        End If
                    Next
                    ' Email comes before any write. If it fails, nothing below touches the
                    ' database.
                    If strMovimientos <> "" Then
                        Dim intRsp As Byte = 0
                        intRsp = IClsAutomatizacionOffice.EnvioCorreoElectronico(5, strMovimientos,
                            "[Folio: " & Trim(dgvPedidos.CurrentRow.Cells("folioP").Value) & "]")

                        Select Case intRsp
                            Case 1
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error durante el envío del mensaje, la operación solicitada no se realizará, favor de intentarlo nuevamente")
                            Case 2
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La operación solicitada no se realizará, no tiene instalado MS Outlook")
                        End Select
                        If intRsp = 1 OrElse intRsp = 2 Then
                            ICLSLlenaControl.BloqueaControl(Me, False)
                            datCargados = 5
                            Exit Sub
                        End If

                        ' Second pass over the same rows performs the writes once the email has
                        ' gone out.
                        For Each dtrFila As DataRow In dttDatosEntregasP.Rows
                            If dtrFila.RowState = DataRowState.Deleted Then
                                ' Same restore, read and re-delete sequence as in the empty-grid
                                ' branch, so the row stays pending deletion in the DataTable.
                                dtrFila.RejectChanges()
                                If dtrFila("ident") <> 0 Then
                                    ICLSManttoTablas.operacion("DELETE FROM LOG_ENTREGAS_PARCIALES WHERE ident = " & Trim(dtrFila("ident")))
                                End If
                                dtrFila.Delete()
                            Else
                                ' Fields are copied into locals that both the insert and the
                                ' embarque update read. Deleted rows leave the previous values
                                ' untouched but reach neither block.
                                CIDDOCUM04 = dtrFila("IDDOC")
                                CIDMOVIM04 = dtrFila("IDMOV")
                                FPEDIDO = dtrFila("FPEDIDO")
                                CODIGOC = dtrFila("CODIGOC")
                                nombre = dtrFila("NOMBREC")
                                FECHAANT = dtrFila("FECHAANT")
                                FECHANUE = dtrFila("FECHANUE")
                                strCantidad = dtrFila("CANTIDAD")
                                PRECIOANT = dtrFila("PRECIOANT")
                                PRECIONVO = dtrFila("PRECIONVO")
                                OBSERVA = dtrFila("OBSERVA")
                                dteFechaR = dtrFila("FECHAR")
                                cantidadr = dtrFila("CANTIDADR")
                            End If

                            ' Only Added rows are inserted, always with embarque 0. Modified rows
                            ' reach the database only through the embarque = 1 update below.
                            If dtrFila.RowState = DataRowState.Added Then
                                If sTipoSistema = "AdminPAQ" Then
                                    ' AdminPAQ text statement: dates in {^yyyy/MM/dd} form, LOGACT
                                    ' with the time, names and notes through LiteralTexto, numbers
                                    ' concatenated as they are.
                                    ICLSManttoTablas.operacion("INSERT INTO LOG_ENTREGAS_PARCIALES (IDDOC, IDMOV, FPEDIDO, CODIGOC, NOMBREC, FECHAANT, FECHANUE, CANTIDAD, LOGACT, PRECIOANT, PRECIONVO, OBSERVA, embarque, cantidadr, fechar) value(" & CIDDOCUM04 & "," & CIDMOVIM04 & "," & FPEDIDO & ",'" & CODIGOC & "'," & LiteralTexto(nombre) & ",{^" & FECHAANT.ToString("yyyy/MM/dd") & "},{^" & FECHANUE.ToString("yyyy/MM/dd") & "}," & strCantidad & ",{^" & fechaAuxiliar.ToString("yyyy/MM/dd HH:mm:ss") & "}," & PRECIOANT & "," & PRECIONVO & ", " & LiteralTexto(OBSERVA) & ", 0," & cantidadr & ",{^" & dteFechaR.ToString("yyyy/MM/dd") & "})")
                                Else
                                    ConsultaParametros.Ejecuta("INSERT INTO LOG_ENTREGAS_PARCIALES (IDDOC, IDMOV, FPEDIDO, CODIGOC, NOMBREC, FECHAANT, FECHANUE, CANTIDAD, LOGACT, PRECIOANT, PRECIONVO, OBSERVA, embarque, cantidadr, fechar) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, ?, ?)",
                                        CIDDOCUM04, CIDMOVIM04, FPEDIDO, CODIGOC, nombre, FECHAANT, FECHANUE, strCantidad, fechaAuxiliar, PRECIOANT, PRECIONVO, OBSERVA, cantidadr, dteFechaR)
                                End If

                                ' Writes a follow-up log entry for the order once per inserted
                                ' row.
                                ICLSManttoTablas.mtoSeguimientoLog(FPEDIDO, 46, eTipoBase.Comercial)
                                If sTipoSistema = "AdminPAQ" Then
                                    ' The movement's flag is set to 1 again for each added row;
                                    ' repeats are harmless since the value is the same.
                                    ICLSManttoTablas.operacion("UPDATE MGW10010 SET cimporte02 = 1 WHERE CIDMOVIM01 = " & idMovimG)
                                Else
                                    ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CIMPORTEEXTRA2 = 1 WHERE CIDMOVIMIENTO = ?", idMovimG)
                                End If
                            End If

                            If dtrFila.RowState <> DataRowState.Deleted Then
                                ' Rows marked embarque = 1 are rewritten by ident with the date,
                                ' quantity, notes and received values just copied from the row.
                                If dtrFila("embarque") = 1 Then
                                    If sTipoSistema = "AdminPAQ" Then
                                    ICLSManttoTablas.operacion("UPDATE LOG_ENTREGAS_PARCIALES SET FECHANUE = {^" & FECHANUE.ToString("yyyy/MM/dd") & "}, CANTIDAD = " & strCantidad & ", OBSERVA = " & LiteralTexto(OBSERVA) & ", cantidadr = " & cantidadr & ", fechar = {^" & dteFechaR.ToString("yyyy/MM/dd") & "} WHERE ident = " & Trim(dtrFila("ident")))
                                    Else
                                        ConsultaParametros.Ejecuta("UPDATE LOG_ENTREGAS_PARCIALES SET FECHANUE = ?, CANTIDAD = ?, OBSERVA = ?, cantidadr = ?, fechar = ? WHERE ident = ?", FECHANUE, strCantidad, OBSERVA, cantidadr, dteFechaR, Trim(dtrFila("ident")))
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            ' Reached only when no branch exited early, so the deliveries are reloaded after a
            ' completed save.
            CargarEntregasP()

            datCargados = 0
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar")

        Catch ex As Exception
            ' Any exception is only shown to the user. Control then continues to the unlock below.
            MessageBox.Show(ex.Message)
        End Try

        ' Runs after success or after an exception. It leaves datCargados at 5, which replaces the
        ' 0 set on success.
        ICLSLlenaControl.BloqueaControl(Me, False)
        datCargados = 5
    End Sub
End Class
End Namespace
