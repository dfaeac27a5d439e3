' Turns the quantity the user typed and the rows selected on the form into one new line in
' dgvEmbarques. The click handler first checks the quantity against pending order units, lot stock
' and, when required, an access password. It then checks that the quantity divides evenly into
' packs before it writes any cell. On the order path it also lowers the in-process amount of the
' chosen lot and sets partida. On the manual path it clears the entry fields and dgvLote2, so the
' next line starts from a fresh lookup. It reads form-level state (banderaAgregar, claveAcceso,
' iDecimal, dirEnv, idCliente, idProducto), and these must hold current values before the click.
Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one line to dgvEmbarques. When banderaAgregar is 0 (the tab "Embarques con pedido"), the
    ''' line comes from the current order detail and lot rows. Any other value takes it from the
    ''' typed customer, the product and dgvLote2. Every check exits before a row is added, so a
    ''' refused line leaves the grid as it was.
    ''' </summary>
    Private Sub tstAgregar_Click(sender As System.Object, e As System.EventArgs) Handles tstAgregar.Click
        ' This call sits outside the Try, so anything it throws is not handled by the Catch at the
        ' end of the handler.
        TrueobqlLibras.PruebaDeLicencia()

        Try
            ' This passes only when both quantity boxes are empty; one filled box is enough to go
            ' on, whichever mode is active.
            If txtCantidad.Text = "" And txtCantidad2.Text = "" Then
                Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "Se debe de introducir alguna cantidad", 2)
                picMsg.Focus()
                Exit Sub
            ElseIf (DgvDetalle.RowCount = 0 Or dgvLote.RowCount = 0) And banderaAgregar = 0 Then
                Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "No hay partidas por agregar", 3)
                picMsg.Focus()
                Exit Sub

                'Buscando que un cliente no pudiese pedir mas cantidad de lo que tiene pendiente de entregar en pedido
            Else
                If txtCantidad.Text <> "" Then
                    Dim unidades = buscaCodigo()
                    ' The typed quantity is added to the value returned by buscaCodigo, and the
                    ' sum is compared with column 21 of the current detail row. Only when that
                    ' limit is exceeded does the scan over other rows of the same product (column
                    ' 3) run, and it compares the sum with column 22.
                    If (unidades + CDbl(txtCantidad.Text)) > DgvDetalle.Item(21, DgvDetalle.CurrentRow.Index).Value Then
                        ' The loop stops one short of the last grid row.
                        For i As Integer = 0 To DgvDetalle.RowCount - 2
                            If DgvDetalle.Item(3, i).Value = DgvDetalle.Item(3, DgvDetalle.CurrentRow.Index).Value Then
                                If (unidades + CDbl(txtCantidad.Text)) < DgvDetalle.Item(22, i).Value Then
                                    Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede agregar mas partidas de este producto ya que tiene el tope de unidades pendientes", 1)
                                    picMsg.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            If banderaAgregar = 0 Then
                ' A lot whose column 0 holds zero is refused before any stock or box arithmetic
                ' runs.
                If dgvLote.Item(0, dgvLote.CurrentRow.Index).Value = 0 Then
                    Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede agregar existencias en cero", 1)
                    picMsg.Focus()
                    Exit Sub
                ElseIf dgvLote.Item(1, dgvLote.CurrentRow.Index).Value <> DgvDetalle.Item(17, DgvDetalle.CurrentRow.Index).Value Then
                    If dgvLote.Item(0, dgvLote.CurrentRow.Index).Value = 0 Then
                        Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "El lote seleccionado no está disponible", 3)
                        picMsg.Focus()
                        Exit Sub
                    End If
                End If

                If txtEstatus.Text = "1" Then
                    ' An empty password is refused even if claveAcceso is itself empty, so status
                    ' "1" always needs a typed password.
                    If txtPwd.Text <> claveAcceso Or txtPwd.Text = "" Then
                        MsgBox("Proporcione la contraseña correcta")
                        Label22.Visible = False
                        Exit Sub
                    End If
                End If
            End If
            ' The checkbox is read once here. The manual branch uses this copy and clears the
            ' checkbox itself only after the row is written.
            Dim AgregaMaquila As Boolean = chkMaquila.Checked

            If banderaAgregar = 0 Then
                If txtCantidad.Text <> "" And CDbl(txtCantidad.Text) > 0 Then
                    ' Column 7 of the selected lot is the stock limit. For example, 120 typed
                    ' against 100 is refused.
                    If CDbl(dgvLote.Item(7, dgvLote.CurrentRow.Index).Value) < CDbl(txtCantidad.Text) Then
                        Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "La cantidad es mayor a las existencias", 2)
                        picMsg.Focus()
                        Exit Sub
                    Else
                        Dim CantidadVueltas As Double
                        Dim Vueltas As Double
                        Dim AuxVuelta As Double
                        Dim residuo As Double
                        Dim cantAux As Double

                        ' The pieces-per-pack text is compared numerically. A value of zero or
                        ' less skips the pack check and goes to the Else branch.
                        If txtPiezaEmp.Text > 0 Then
                            'cantidad de vueltas para sacar las cajas de la presentacion
                            CantidadVueltas = FormatNumber(txtCantidad.Text / txtPiezaEmp.Text, iDecimal, vbFalse, vbFalse, vbFalse)
                            'Convierto la cantidad de vueltas a numero entero
                            Vueltas = CInt(CantidadVueltas)
                            'resto la cantidad de vueltas con la cantidad de vueltas que me dio cuando
                            '                   divido el peso entre la pieza por empaque
                            'para así ver si es entero o si hay una resta
                            AuxVuelta = CantidadVueltas - Vueltas
                            ' Vueltas is raised to 1 after AuxVuelta has already been computed, so
                            ' this does not change the remainder test.
                            If Vueltas = 0 Then
                                Vueltas = 1
                            End If

                            residuo = AuxVuelta
                            ' The typed amount is kept in cantAux before the text box is zeroed,
                            ' because the row and the stock update must use the original figure.
                            cantAux = CDbl(txtCantidad.Text)
                            txtCantidad.Text = "0"
                        Else
                            cantAux = CDbl(txtCantidad.Text)
                            ' With no pieces-per-pack value, residuo keeps its default of 0, so
                            ' the line is accepted unless an earlier check refused it.
                            txtCantidad.Text = FormatNumber("0", iDecimal, vbFalse, vbFalse, vbFalse)
                        End If

                        Dim Cuadrar As String
                        ' The configuration row with ident 15 decides whether quantities must
                        ' match whole packs. When its value evaluates to True, residuo is forced
                        ' to 0 and the pack check is skipped.
                        Cuadrar = IClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", " WHERE ident=15", "S").Trim
                        If Cuadrar = True Then
                            residuo = 0
                        End If
                        If residuo = 0 Then 'Si la división fue mágicamente exacta
                            dgvEmbarques.Rows.Add()
                            ' The index of the row just added is taken as the last row, and every
                            ' cell below is written through it.
                            Dim bandera As Integer = dgvEmbarques.RowCount - 1
                            dgvEmbarques.Rows(bandera).Cells(0).Value = txtFolio.Text
                            ' Columns 0 to 2 of dgvDocumento and the lot code fill the header
                            ' cells. Column 3 of the new row takes the trimmed column 2 of the
                            ' document.
                            dgvEmbarques.Rows(bandera).Cells(1).Value = dgvDocumento.Item(1, dgvDocumento.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(2).Value = dgvLote.Item(1, dgvLote.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(3).Value = Trim(dgvDocumento.Item(2, dgvDocumento.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(4).Value = dgvDocumento.Item(0, dgvDocumento.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(5).Value = DgvDetalle.Item(4, DgvDetalle.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(6).Value = DgvDetalle.Item(5, DgvDetalle.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(7).Value = Trim(txtFormaEmp.Text)
                            dgvEmbarques.Rows(bandera).Cells(8).Value = Trim(txtPiezaEmp.Text)
                            ' The saved quantity is formatted with iDecimal places and digit
                            ' grouping, for example 1250 gives "1,250.00" when iDecimal is 2.
                            dgvEmbarques.Rows(bandera).Cells(9).Value = FormatNumber(cantAux, iDecimal, vbFalse, vbFalse, vbTrue)
                            dgvEmbarques.Rows(bandera).Cells(10).Value = "S/M"
                            ' The observations and the delivery address are joined with a carriage
                            ' return into a single cell.
                            dgvEmbarques.Rows(bandera).Cells(11).Value = txtObserv.Text & Chr(13) & dirEnv
                            dgvEmbarques.Rows(bandera).Cells(12).Value = Trim(dgvDocumento.Item(6, dgvDocumento.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(13).Value = Trim(DgvDetalle.Item(0, DgvDetalle.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(14).Value = Trim(DgvDetalle.Item(15, DgvDetalle.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(15).Value = "0"
                            dgvEmbarques.Rows(bandera).Cells(16).Value = Trim(DgvDetalle.Item(16, DgvDetalle.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(17).Value = "0"
                            dgvEmbarques.Rows(bandera).Cells(18).Value = Trim(DgvDetalle.Item(17, DgvDetalle.CurrentRow.Index).Value)
                            dgvEmbarques.Rows(bandera).Cells(19).Value = "0"
                            ' The test reads column 24, but the value copied is column 25. When
                            ' column 24 is blank, the fixed marker "@@@@@@" is stored instead.
                            If Trim(DgvDetalle.Item(24, DgvDetalle.CurrentRow.Index).Value) <> "" Then
                                dgvEmbarques.Rows(bandera).Cells(20).Value = Trim(DgvDetalle.Item(25, DgvDetalle.CurrentRow.Index).Value)
                            Else
                                dgvEmbarques.Rows(bandera).Cells(20).Value = "@@@@@@"
                            End If

                            ' Column 31 keeps the lot's column 0 value with the line.
                            dgvEmbarques.Rows(bandera).Cells(31).Value = Trim(dgvLote.Item(0, dgvLote.CurrentRow.Index).Value)

                            'CantProcesoEmb se debe de restar
                            dgvLote.Item(6, dgvLote.CurrentRow.Index).Value = dgvLote.Item(6, dgvLote.CurrentRow.Index).Value - dgvEmbarques.Rows(bandera).Cells(9).Value

                            'Coloca QueryEliminar=1 cuando se agregue una etiqueta a la lista de embarque
                            'Porque puede quedar una etiqueta DG0 con existencia. Como se eliminan los DG0 colocandoles cantidad cero, no puedes 
                            'Seleccionarlos y amarrarle una partida de embarque a un lote fantasma
                            If dgvLote.Item(2, dgvLote.CurrentRow.Index).Value = 0 Then
                                dgvLote.Item(14, dgvLote.CurrentRow.Index).Value = "1"
                            End If

                            ' txtCantidad was set to zero earlier on both paths, so on this route
                            ' the test reads zero and partida takes 0.
                            If (CDbl(txtCantidad.Text) = 0) Then
                                partida = 0
                            Else
                                partida = 30
                            End If

                            ' The observations box is cleared only after a line has been added, so
                            ' a refused line keeps the text the user typed.
                            txtObserv.Text = ""
                        Else
                            Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "La cantidad no cuadra a caja", 3)
                            picMsg.Focus()
                            Exit Sub
                        End If
                    End If
                Else
                    ' This message covers an empty first quantity box or a value of zero or less,
                    ' on the order path.
                    Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "Debes de asignar cantidad o la cantidad debe de ser mayor a 0", 2)
                    picMsg.Focus()
                    Exit Sub
                End If

            Else
                If txtCliente.Text = "" Then
                    MsgBox("No se ha ingresado el cliente")
                    Exit Sub
                ElseIf txtProducto.Text = "" Then
                    MsgBox("No se ha introducido el producto")
                    Exit Sub
                ElseIf txtCantidad2.Text = "" Then
                    MsgBox("Introduzca cantidad")
                    Exit Sub
                ElseIf dgvLote2.RowCount > 0 Then
                    ' The typed quantity is compared with column 7 of the selected lot in
                    ' dgvLote2, which is that lot's stock.
                    If txtCantidad2.Text > dgvLote2.Item(7, dgvLote2.CurrentRow.Index).Value Then
                        MsgBox("La cantidad es mayor a la existencia")
                        Exit Sub
                    End If
                Else
                    ' Reaching this branch means dgvLote2 has no rows. Because a successful add
                    ' empties that grid, a product lookup must fill it again before the next line.
                    MsgBox("El producto seleccionado no tiene existencia con lote")
                    Exit Sub
                End If

                ' Any quantity equal to zero, including the "0.00" left by the reset below, is caught here.
                If CDbl(txtCantidad2.Text) = 0 Then
                    MsgBox("La cantidad debe de ser mayor a 0")
                    Exit Sub

                ElseIf dgvLote2.Item(1, dgvLote2.CurrentRow.Index).Value = "ETIQUETA NO DISPONIBLE" Then
                    MsgBox("El lote seleccionado no esta disponible")
                    Exit Sub
                Else
                    If txtCantidad2.Text <> "" Then
                        Dim residuo As Double
                        ' The quantity is scaled by 1000 before Mod with pieces per pack. For
                        ' example, 2.5 with 500 gives 2500 Mod 500 = 0 and is accepted, while 2.3
                        ' gives 300 and is refused. A blank pack value fails to convert and ends
                        ' in the Catch.
                        residuo = ((txtCantidad2.Text * 1000) Mod txtPzaEmp2.Text)

                        If residuo = 0 Then
                            dgvEmbarques.Rows.Add()
                            Dim bandera As Integer = dgvEmbarques.RowCount - 1
                            dgvEmbarques.Rows(bandera).Cells(12).Value = txtFolio.Text
                            ' Cell 13 is written again a few lines below with the pieces per pack,
                            ' and that later value is the one kept.
                            dgvEmbarques.Rows(bandera).Cells(13).Value = "0"
                            dgvEmbarques.Rows(bandera).Cells(14).Value = dgvLote2.Item(0, dgvLote2.CurrentRow.Index).Value
                            ' Manual lines carry "S/PC" in cell 17, where order lines carry a
                            ' value from the detail row.
                            dgvEmbarques.Rows(bandera).Cells(17).Value = "S/PC"
                            dgvEmbarques.Rows(bandera).Cells(18).Value = Trim(txtDesCli.Text)
                            dgvEmbarques.Rows(bandera).Cells(20).Value = Trim(txtProducto.Text)
                            dgvEmbarques.Rows(bandera).Cells(21).Value = Trim(txtDesProd.Text)
                            dgvEmbarques.Rows(bandera).Cells(5).Value = Trim(txtFormEmp2.Text)
                            dgvEmbarques.Rows(bandera).Cells(13).Value = Trim(txtPzaEmp2.Text)
                            dgvEmbarques.Rows(bandera).Cells(9).Value = txtCantidad2.Text
                            ' The maquila choice captured at the start is written as "C/M" or
                            ' "S/M" in cell 8.
                            If AgregaMaquila = True Then
                                dgvEmbarques.Rows(bandera).Cells(8).Value = "C/M"
                            Else
                                dgvEmbarques.Rows(bandera).Cells(8).Value = "S/M"
                            End If

                            dgvEmbarques.Rows(bandera).Cells(10).Value = txtObserv2.Text
                            ' idCliente and idProducto are form-level values, so they must still
                            ' match the customer and product shown in the text boxes.
                            dgvEmbarques.Rows(bandera).Cells(34).Value = idCliente 'aCustIDDest
                            dgvEmbarques.Rows(bandera).Cells(35).Value = idProducto

                            ' Cell 36 defaults to "0" and becomes 1 only for maquila. Without
                            ' maquila, cell 6 is set to 0 instead.
                            dgvEmbarques.Rows(bandera).Cells(36).Value = "0"
                            dgvEmbarques.Rows(bandera).Cells(37).Value = "1"
                            dgvEmbarques.Rows(bandera).Cells(38).Value = ""
                            If AgregaMaquila Then
                                dgvEmbarques.Rows(bandera).Cells(36).Value = 1
                            Else
                                dgvEmbarques.Rows(bandera).Cells(6).Value = 0
                            End If
                            dgvEmbarques.Rows(bandera).Cells(39).Value = ""
                            dgvEmbarques.Rows(bandera).Cells(41).Value = "0"
                            ' Column 2 of the selected lot in dgvLote2 is copied to cell 40, and
                            ' cells 39, 41 and 42 take fixed defaults.
                            dgvEmbarques.Rows(bandera).Cells(40).Value = dgvLote2.Item(2, dgvLote2.CurrentRow.Index).Value
                            dgvEmbarques.Rows(bandera).Cells(42).Value = "0" 'intermediación activación S.PC*

                            ' The entry fields are reset only after a successful add. A later
                            ' click with this "0.00" stops at the zero-quantity check.
                            txtCantidad2.Text = "0.00"
                            txtCliente.Text = ""
                            txtDesCli.Text = ""
                            txtProducto.Text = ""
                            txtDesProd.Text = ""
                            txtFormEmp2.Text = ""
                            txtPzaEmp2.Text = ""
                            chkMaquila.Checked = False
                            txtObserv2.Text = ""
                            ' Emptying dgvLote2 together with dtLote2 means the next manual line
                            ' cannot reuse the lot selected here.
                            Call IClsLlenaControl.LimpiaGrid(dgvLote2, dtLote2)
                        Else
                            Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "La cantidad no cuadra a caja", 2)
                            picMsg.Focus()
                            Exit Sub
                        End If
                    Else
                        Call IClsLlenaControl.Mensaje(LblInfo, picMsg, "Debes asignar cantidad", 3)
                        picMsg.Focus()
                        Exit Sub
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any conversion or grid error inside the Try is shown as a plain message box, and the
            ' click ends there.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
