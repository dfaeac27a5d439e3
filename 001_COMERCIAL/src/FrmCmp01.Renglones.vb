' Handles row-level editing of the purchase grid: moving between cells, adding rows, deleting
' rows, picking a production date, entering observations, and saving. Key presses in DgvCompras go
' through one handler, which updates the shared field columna, then calls ubicarCelda,
' agregarRenglon or the delete routine. A new row is added only when the current row has both a
' product code and a warehouse code. Deleting a row that already has a movement id zeroes that
' movement through SDK_ADMW, re-affects the document, and removes the movement row from the
' database table for the active system type. Saving opens the SDK around gravar or gravarMov, then
' clears the form and reloads it.
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Because this runs on KeyUp, the grid has already moved its current cell. On entry, columna
    ''' still holds the column recorded at the previous key event, so the checks before it is
    ''' reassigned refer to the cell the user just left.
    ''' </summary>
    Private Sub DgvCompras_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvCompras.KeyUp

        Try
            If (e.KeyValue = Keys.Enter) Or (e.KeyValue = 39) Or (e.KeyValue = 40) Or (e.KeyValue = Keys.Right) Then
                If columna = Cprecio.Index Then
                    ' Leaving the price column by one of these keys right-aligns the price cell of
                    ' the row that is now current.
                    DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf columna = Calmacen.Index Then
                    ' A blank warehouse cell sends the cursor back to the code cell of the same
                    ' row, so a row cannot advance past the warehouse without it.
                    If DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value = "" Then
                        DgvCompras.CurrentCell = DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index)
                    End If
                End If
                columna = DgvCompras.CurrentCell.ColumnIndex
                ubicarCelda(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentRow.Index)
                ' Down pressed in the price column moves the right alignment from this row's price
                ' cell to the next one. This only happens when the row is neither the first nor
                ' the last, so Index + 1 stays inside the grid.
                If e.KeyValue = Keys.Down And columna = Cprecio.Index Then
                    If DgvCompras.CurrentRow.Index > 0 AndAlso DgvCompras.CurrentRow.Index + 1 < DgvCompras.RowCount Then
                        DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.NotSet
                        DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index + 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                End If
            ElseIf e.KeyValue = Keys.Tab Then
                columna = DgvCompras.CurrentCell.ColumnIndex
                ubicarCelda(DgvCompras.CurrentCell.ColumnIndex, DgvCompras.CurrentRow.Index)

                ' Tab on the last column of the last row appends a row only when code and
                ' warehouse are filled; otherwise a message is shown and focus goes to the message
                ' box.
                If DgvCompras.CurrentCell.ColumnIndex = ultimaCol And DgvCompras.CurrentRow.Index + 1 = DgvCompras.RowCount Then
                    If DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value <> "" And DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value <> "" Then
                        agregarRenglon()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos por introducir", Keys.Left)
                        picMensajes.Focus()
                    End If
                ElseIf columna >= Ccantidad.Index And DgvCompras.CurrentRow.Index + 1 = DgvCompras.RowCount Then
                    If DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value <> "" And DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value <> "" Then
                        DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        agregarRenglon()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos por introducir", Keys.Left)
                        picMensajes.Focus()
                    End If
                End If
                If columna = Calmacen.Index Then
                    ' The right alignment of the price cell moves from the previous row, when one
                    ' exists, to the current one.
                    If DgvCompras.CurrentRow.Index > 0 Then
                        DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index - 1).Style.Alignment = DataGridViewContentAlignment.NotSet
                    End If
                    DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            ElseIf (e.KeyCode = Keys.F1) Then
                desplegarVentana()
            ElseIf (e.KeyCode = Keys.Enter) Then
                If (columna = ultimaCol) Then
                    If DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value <> "" And DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value <> "" Then
                        agregarRenglon()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos por introducir", Keys.CapsLock)
                        picMensajes.Focus()
                    End If
                End If
            ElseIf (e.KeyCode = Keys.Delete) Then
                ' The deletion runs only when MsgBox returns 6 for the prompt built with style 36.
                If MsgBox("Deseas eliminar el registro seleccionado", 36) = 6 Then
                    If DgvCompras.RowCount > 0 Then
                        ' A row with a blank movement id has never been saved, so only the grid
                        ' row is removed; saved rows are also undone in the SDK and the database.
                        If DgvCompras(CidMov.Index, DgvCompras.CurrentRow.Index).Value <> "" Then
                            Dim idMov As Integer = DgvCompras(CidMov.Index, DgvCompras.CurrentRow.Index).Value.ToString.Trim
                            ' The SDK edits the movement only when fBuscarIdMovimiento returns 0.
                            ' It sets units and price to zero and saves before the document is
                            ' re-affected.
                            If SDK_ADMW.fBuscarIdMovimiento(DgvCompras(CidMov.Index, DgvCompras.CurrentRow.Index).Value.ToString.Trim) = 0 Then
                                SDK_ADMW.fEditarMovimiento()
                                SDK_ADMW.fSetDatoMovimiento("Cunidades", "0")
                                SDK_ADMW.fSetDatoMovimiento("Cprecio", "0")
                                SDK_ADMW.fGuardaMovimiento()

                                Dim codificador As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
                                Dim ConceptoDoc As String = "2"
                                Dim Serie As String = Txtserie.Text
                                ' Each key array is sized to the byte count of its string before
                                ' GetBytes fills it from index 0.
                                ReDim LlaveDocto.aCodConcepto(System.Text.Encoding.ASCII.GetBytes(ConceptoDoc).Length - 1)
                                ReDim LlaveDocto.aSerie(System.Text.Encoding.ASCII.GetBytes(Serie).Length - 1)
                                codificador.GetBytes(ConceptoDoc, 0, ConceptoDoc.Length, LlaveDocto.aCodConcepto, 0)
                                codificador.GetBytes(Serie, 0, Serie.Length, LlaveDocto.aSerie, 0)
                                ' A non-numeric folio makes CDbl throw here, and the outer Catch
                                ' shows the message; the movement has already been zeroed and
                                ' saved at that point.
                                LlaveDocto.aFolio = CDbl(txtFolio.Text)
                                Afecta(LlaveDocto)
                                ' The movement table and its id column depend on sTipoSistema, so
                                ' the same id is deleted from whichever schema is active.
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    IClsManttoTablas.operacion("DELETE FROM Mgw10010 WHERE Cidmovim01=" & idMov)
                                Else
                                    IClsManttoTablas.operacion("DELETE FROM admMovimientos WHERE CIDMOVIMIENTO=" & idMov)
                                End If
                            End If
                        End If
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No hay registros por eliminar", Keys.F11)
                        picMensajes.Focus()
                    End If
                    ' Quantity is set to 0 and the line is recalculated before removal, so totals
                    ' drop this row's amount.
                    DgvCompras(Ccantidad.Index, DgvCompras.CurrentRow.Index).Value = 0
                    If DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value <> "" Then
                        calculo(DgvCompras.CurrentRow.Index)
                    End If
                    ' Removal happens only when more than one row exists. If one row is left
                    ' afterwards, a blank row is appended, so the grid keeps an editable row at
                    ' the end.
                    If DgvCompras.RowCount > 1 Then
                        DgvCompras.Rows.Remove(DgvCompras.CurrentRow)
                        btnGrid.Visible = True
                    End If
                    If DgvCompras.RowCount = 1 Then
                        DgvCompras.Rows.Add()
                        ubicarCelda(Ccodigo.Index, DgvCompras.CurrentRow.Index)
                        fechaProd()
                    End If
                    totalProd()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the current row, reporting the product code before the warehouse, then appends a
    ''' row and moves the cursor into it.
    ''' </summary>
    Private Sub agregarRenglon()
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Keys.NumPad1)
        If DgvCompras(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value = "" Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No ha introducido el código de producto", Keys.F8)
            picMensajes.Focus()
        ElseIf DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value = "" Then
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No ha introducido el código de almacén", Keys.F12)
            picMensajes.Focus()
        Else
            DgvCompras.Rows.Add()
            ' fechaProd must follow Rows.Add, because it writes the newly added last row and reads
            ' the row just above it.
            fechaProd()
            DgvCompras.CurrentCell = DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index + 1)
            columna = DgvCompras.CurrentCell.ColumnIndex
            ubicarCelda(Ccodigo.Index, DgvCompras.CurrentRow.Index + 1)
        End If
    End Sub


    ''' <summary>
    ''' fAfectaDocto returns nonzero on failure, which is reported through MensajeError;
    ''' fDocumentoImpreso is called only on success.
    ''' </summary>
    Private Sub Afecta(ByVal LlaveDocto As SDK_ADMW.tLlaveDocto)
        Dim Res As Integer = SDK_ADMW.fAfectaDocto(LlaveDocto, True)
        If Res <> 0 Then
            MensajeError(Res)
        Else
            Res = SDK_ADMW.fDocumentoImpreso(0)
        End If
    End Sub

    ''' <summary>
    ''' Only when varClienteStock is 1, the new last row gets a default production date equal to the
    ''' order date plus the day count stored in configuration ident 14. For example, an order on day
    ''' D with a value of 3 gives D + 3, written in short date form.
    ''' </summary>
    Private Sub fechaProd()
        If varClienteStock = 1 Then
            Dim fecha As Integer = ICLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident = 14", "S")
            DgvCompras(Cfechaext.Index, DgvCompras.RowCount - 1).Value = FormatDateTime(DateAdd(DateInterval.Day, fecha, dtpFechaPed.Value), DateFormat.ShortDate)
            ' The date picker is preset from the row above the new one, so it needs at least two
            ' rows.
            dtpFechaProd.Value = DgvCompras(Cfechaext.Index, DgvCompras.RowCount - 2).Value
        End If

    End Sub

    ''' <summary>
    ''' Any scroll hides the date picker and btnGrid if they are shown.
    ''' </summary>
    Private Sub DgvCompras_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DgvCompras.Scroll
        If dtpFechaProd.Visible = True Then
            dtpFechaProd.Visible = False
        End If
        If btnGrid.Visible = True Then
            btnGrid.Visible = False
        End If
    End Sub


    Private Sub dtpFechaProd_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaProd.CloseUp
        ponerFecha()
    End Sub


    ''' <summary>
    ''' Writes the picked production date into the current row. If configuration ident 14 has
    ''' Validar set and a nonzero Valor, the date must be at least that many days after the order
    ''' date.
    ''' </summary>
    Private Sub ponerFecha()
        If ICLSdevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 14", "S") = True Then
            Dim fecha As String = ICLSdevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", "WHERE ident = 14", "S")
            If fecha <> "NULL" AndAlso CDbl(fecha) <> 0 Then
                Dim diferencia As Integer = DateDiff(DateInterval.Day, dtpFechaPed.Value, dtpFechaProd.Value)
                ' For example, with an order on day D, a production date of D + 4 and a required 7
                ' days, the difference is 4 < 7. The warning is shown and the date is stored in
                ' short form; dates that pass are stored in long form.
                If diferencia < fecha Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No cuenta con los " & CInt(fecha) & " días de producción", Keys.F7)
                    picMensajes.Focus()
                    DgvCompras(Cfechaext.Index, DgvCompras.CurrentRow.Index).Value = FormatDateTime(dtpFechaProd.Value, DateFormat.ShortDate)
                Else
                    DgvCompras(Cfechaext.Index, DgvCompras.CurrentRow.Index).Value = FormatDateTime(dtpFechaProd.Value, DateFormat.LongDate)
                End If
            Else
                DgvCompras(Cfechaext.Index, DgvCompras.CurrentRow.Index).Value = FormatDateTime(dtpFechaProd.Value, DateFormat.LongDate)
            End If
        Else
            DgvCompras(Cfechaext.Index, DgvCompras.CurrentRow.Index).Value = FormatDateTime(dtpFechaProd.Value, DateFormat.LongDate)
        End If
        ' The picker is hidden and focus returns to the grid whichever branch ran.
        dtpFechaProd.Visible = False
        DgvCompras.Focus()
    End Sub


    Private Sub tsbAceptarObserv_Click(sender As Object, e As EventArgs) Handles tsbAceptarObserv.Click
        ' Accepting copies the observation text into the current row's observation cell;
        ' cancelling closes the panel without changing it.
        DgvCompras(Cobserv.Index, DgvCompras.CurrentRow.Index).Value = txtObservDet.Text
        pnlObserv.Visible = False
        DgvCompras.Focus()
    End Sub

    Private Sub tsbCancelarObserv_Click(sender As Object, e As EventArgs) Handles tsbCancelarObserv.Click
        pnlObserv.Visible = False
        DgvCompras.Focus()
    End Sub

    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        Try
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Keys.F9)
            ' The folio is checked before the supplier code; each failure shows a message and
            ' exits before the SDK is started.
            If txtFolio.Text <> "" Then
                If TxtCodigo.Text = "" Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha introducido el código de Proveedor", Keys.F10)
                    picMensajes.Focus()
                    Exit Sub
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha introducido el Folio", Keys.F5)
                picMensajes.Focus()
                Exit Sub
            End If
            ' idPedido 0 saves through gravar. When varClienteStock is 1 and configuration ident
            ' 12 has Validar set, the purchase-order reference in txtExt1 must be filled first.
            If idPedido = 0 Then
                If varClienteStock = 1 Then
                    If ICLSdevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 12 ", "S") = True Then
                        If txtExt1.Text <> "" Then
                            iClsFuncionesSDK.iniciaSDK()
                            gravar()
                            iClsFuncionesSDK.terminaSDK()
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No ha introducido la orden de compra... en el apartado referencias, observaciones y campos extras", Keys.F4)
                            picMensajes.Focus()
                            Exit Sub
                        End If
                    Else
                        iClsFuncionesSDK.iniciaSDK()
                        gravar()
                        iClsFuncionesSDK.terminaSDK()
                    End If

                Else
                    iClsFuncionesSDK.iniciaSDK()
                    gravar()
                    iClsFuncionesSDK.terminaSDK()
                End If
            Else
                ' An existing idPedido saves through gravarMov with the current folio instead.
                iClsFuncionesSDK.iniciaSDK()
                gravarMov(txtFolio.Text)
                iClsFuncionesSDK.terminaSDK()
            End If
            ' Only a completed save reaches this reset; the early Exit Sub paths leave the user's
            ' entries on screen.
            limpiar()
            txtPwd.Text = ""
            llenarPedido()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
