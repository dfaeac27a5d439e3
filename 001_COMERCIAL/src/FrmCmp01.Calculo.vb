' Recalculates the purchase grid's line amounts and the form's subtotal, discount, tax and total
' boxes when a cell edit ends, and filters keystrokes typed into the numeric columns.
' DgvCompras_CellEndEdit branches on the form field columna to price, quantity, warehouse, tax or
' discount handling, and most branches end in calculo for the edited row. Grid values are stored
' as formatted text, so calculo strips the discount's percent sign and later arithmetic converts
' the text back to numbers. Valid shares the textGrid buffer with CellEndEdit, which clears it
' after each edit.
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    'Información de base de datos

    Private Sub calculo(ByVal r1 As Integer)

        ' Net is quantity times price, e.g. 2 × 50 = 100; the discount, tax and total below all
        ' read it back from this cell.
        DgvCompras(Cneto.Index, r1).Value = FormatNumber((DgvCompras("Ccantidad", r1).Value * DgvCompras("Cprecio", r1).Value), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
        ' The discount cell holds text like "10%" (the suffix is added when that column is
        ' edited), so dropping the last character leaves 10; an empty cell gives Mid a negative
        ' length and lands in the caller's Catch.
        Dim porcentaje As Double = Mid(DgvCompras(Cdescuento1.Index, r1).Value, 1, Len(DgvCompras(Cdescuento1.Index, r1).Value) - 1)
        ' With 10% and a net of 100 this stores 10.
        DgvCompras(Cdescuento2.Index, r1).Value = FormatNumber((porcentaje / 100) * DgvCompras("Cneto", r1).Value, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
        ' Tax applies to the discounted amount: with iva at 16, (100 − 10) × 0.16 = 14.4.
        DgvCompras(CIva.Index, r1).Value = FormatNumber(((DgvCompras("Cneto", r1).Value - DgvCompras(Cdescuento2.Index, r1).Value) * (iva / 100)), OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
        ' Row total is net minus discount plus tax, 100 − 10 + 14.4 = 104.4 in the running
        ' example.
        DgvCompras(Ctotal.Index, r1).Value = FormatNumber((DgvCompras("Cneto", r1).Value - DgvCompras(Cdescuento2.Index, r1).Value + DgvCompras("CIva", r1).Value), OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)

        ' The summary boxes restart at zero so the loop rebuilds them from every row, not only the
        ' edited one.
        txtSub.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, False, , True)
        txtIva.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, , , TriState.True)
        txtDesc.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, , , True)

        ' RowCount − 2 leaves the grid's last row out of the sums.
        For i As Integer = 0 To DgvCompras.RowCount - 2
            ' Each box is read back with CDbl and re-formatted, so the running sum is kept in the
            ' text itself.
            txtSub.Text = FormatNumber(CDbl(txtSub.Text) + CDbl(DgvCompras(Cneto.Index, i).Value), OdbConnection.iDecimalesUnidades, , True)
            txtIva.Text = FormatNumber(CDbl(txtIva.Text) + CDbl(DgvCompras(CIva.Index, i).Value), OdbConnection.iDecimalesUnidades, , , TriState.True)
            txtDesc.Text = FormatNumber(CDbl(txtDesc.Text) + CDbl(DgvCompras(Cdescuento2.Index, i).Value), OdbConnection.iDecimalesUnidades, , , True)
        Next

        txtTotal.Text = FormatNumber(CDbl(txtSub.Text) - CDbl(txtDesc.Text) + CDbl(txtIva.Text), OdbConnection.iDecimalesUnidades, , True)

    End Sub


    ''' <summary>
    ''' Branches on the field columna rather than e.ColumnIndex, so columna must already name the
    ''' edited column.
    ''' </summary>
    Private Sub DgvCompras_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvCompras.CellEndEdit
        Dim precio As Double
        Try
            If columna = 4 Then
                obtenerPrd()
            ElseIf columna = Cprecio.Index Then
                ' listaPre is compared as text; when it is "False" the typed price is kept and
                ' only normalised.
                If listaPre = "False" Then
                    ' Val yields 0 for unparseable text, which is then written back as a formatted
                    ' zero.
                    precio = Val(Convert.ToString(DgvCompras(e.ColumnIndex, e.RowIndex).Value))
                    If precio = 0 Then
                        DgvCompras(e.ColumnIndex, e.RowIndex).Value = FormatNumber(precio, decPrecio, False, , True)
                    End If
                    DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Value = FormatNumber(DgvCompras(Cprecio.Index, DgvCompras.CurrentRow.Index).Value, decPrecio, True, , True)
                    calculo(DgvCompras.CurrentRow.Index)
                    btnGrid.Visible = False
                Else
                    ' Otherwise a minimum price applies when this parameter equals "1"; table and
                    ' field names depend on whether the system type is AdminPAQ.
                    Dim margenAutorizado As String = Nothing
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        margenAutorizado = ICLSdevuelveDts.DevuelveValor("CBANMARG01", "mgw10000", "", "S")
                    Else
                        margenAutorizado = ICLSdevuelveDts.DevuelveValor("CBANMARGENUTILIDAD", "admParametros", "", "S")
                    End If


                    If margenAutorizado = "1" Then
                        Dim copaCostos As New ClsFuncionesAdminPAQ
                        Dim costo As Double = 0
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Quotes in the product code are doubled before it goes into the WHERE
                            ' text; the product id found feeds CalculaCosto.
                            costo = copaCostos.CalculaCosto(ICLSdevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & Replace(Convert.ToString(DgvCompras(Ccodigo.Index, e.RowIndex).Value), "'", "''") & "'", "S"))
                        Else
                            costo = copaCostos.CalculaCosto(ICLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & Replace(Convert.ToString(DgvCompras(Ccodigo.Index, e.RowIndex).Value), "'", "''") & "'", "S"))
                        End If

                        ' A price below cost is raised to it, e.g. typing 40 against a cost of 45
                        ' stores 45; a zero cost leaves the price alone.
                        If costo > 0 Then
                            If DgvCompras(e.ColumnIndex, e.RowIndex).Value < costo Then
                                DgvCompras(e.ColumnIndex, e.RowIndex).Value = FormatNumber(costo, decPrecio, , , True)
                            End If
                        End If
                    End If

                    ' Runs after the adjustment so the row and totals use the raised price.
                    calculo(DgvCompras.CurrentRow.Index)
                End If

                If DgvCompras(e.ColumnIndex, e.RowIndex).Value = Nothing Then
                    DgvCompras(e.ColumnIndex, e.RowIndex).Value = 0.0
                End If
                ' Final display form in both branches: no digit grouping, negatives in
                ' parentheses.
                DgvCompras(e.ColumnIndex, e.RowIndex).Value = FormatNumber(DgvCompras(e.ColumnIndex, e.RowIndex).Value, decPrecio, False, True, False)
            ElseIf columna = Ccantidad.Index Then
                ' Quantity keeps iDecimalesUnidades decimals without grouping before calculo
                ' multiplies it.
                DgvCompras(Ccantidad.Index, DgvCompras.CurrentRow.Index).Value = FormatNumber(DgvCompras(Ccantidad.Index, DgvCompras.CurrentRow.Index).Value, OdbConnection.iDecimalesUnidades, , 0, False)


                calculo(DgvCompras.CurrentRow.Index)
                totalProd()
            ElseIf columna = Calmacen.Index Then
                Dim codigo As String = Nothing
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    codigo = ICLSdevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10003", "WHERE Ccodigoa01='" & Replace(Convert.ToString(DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value), "'", "''") & "'", "S")
                Else
                    codigo = ICLSdevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & Replace(Convert.ToString(DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value), "'", "''") & "'", "S")
                End If

                ' The lookup's result is compared with the text "NULL" to detect an unknown
                ' warehouse, and the cell is then cleared.
                If codigo = "NULL" Then
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de almacén no existe!!!", 3)
                    DgvCompras(Calmacen.Index, DgvCompras.CurrentRow.Index).Value = ""
                End If

            ElseIf columna = CIva.Index Then
                ' A hand-edited tax is kept rather than recomputed: net is rebuilt, the tax only
                ' reformatted, and the row total is net plus tax with no discount term.
                Dim row As Integer = DgvCompras.CurrentRow.Index
                DgvCompras(Cneto.Index, row).Value = FormatNumber(DgvCompras("Ccantidad", row).Value * DgvCompras("Cprecio", row).Value, decPrecio, TriState.True, TriState.False, TriState.True)
                DgvCompras(CIva.Index, row).Value = FormatNumber(DgvCompras("CIva", row).Value, decPrecio, True, , True)
                DgvCompras(Ctotal.Index, row).Value = FormatNumber(DgvCompras("Cneto", row).Value + DgvCompras("CIva", row).Value, decPrecio, False, False, True)
                ' Only subtotal and tax are rebuilt here; txtDesc keeps its value and the total
                ' leaves it out, using two fixed decimals.
                txtSub.Text = 0
                txtIva.Text = 0
                For r As Integer = 0 To DgvCompras.RowCount - 2
                    txtSub.Text = FormatNumber(CDbl(txtSub.Text) + CDbl(DgvCompras(Cneto.Index, r).Value), decPrecio, TriState.True, , False)
                    txtIva.Text = FormatNumber(CDbl(txtIva.Text) + CDbl(DgvCompras(CIva.Index, r).Value), decPrecio, , , False)
                Next
                txtTotal.Text = FormatNumber(CDbl(txtSub.Text) + CDbl(txtIva.Text), 2, , , TriState.True)
            ElseIf columna = Cdescuento1.Index Then
                ' Appends the "%" suffix that calculo strips off.
                DgvCompras(columna, e.RowIndex).Value = FormatNumber(DgvCompras(e.ColumnIndex, e.RowIndex).Value, decPrecio, True, , TriState.True) & "%"


                calculo(e.RowIndex)
            End If
            ' Clears the buffer Valid uses so the next cell starts empty.
            textGrid = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub DgvCompras_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvCompras.EditingControlShowing
        ' The editing control is reused between cells, so removing first keeps Valid attached
        ' once.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    ''' <summary>
    ''' KeyPress filter for the quantity, price and first-discount columns; other columns are not
    ''' filtered, and setting Handled to True drops the key.
    ''' </summary>
    Private Sub Valid(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim caracter As Char = e.KeyChar
            Dim tamañoEntero As Integer
            Dim decimalP As Integer
            tamañoEntero = 12
            If Ccantidad.Index = columna Then
                decimalP = decCantidad
            ElseIf columna = Cprecio.Index Or columna = Cdescuento1.Index Then
                decimalP = decPrecio
            End If


            If (columna = Ccantidad.Index Or columna = Cprecio.Index Or columna = Cdescuento1.Index) Then

                ' Any other character is dropped by the Else below.
                If Char.IsDigit(caracter) Or caracter = vbBack Or caracter = "." Then

                    If caracter = "." Then

                        If textGrid.Contains(".") Then
                            If (textGrid.Split(".")(textGrid.Split(".").GetValue(0)).ToString.Length < decimalP) And (textGrid.Length <= (tamañoEntero + decimalP) - textGrid.Split(".")(textGrid.Split(".").GetValue(0)).ToString.Length) Then
                                textGrid = textGrid & caracter
                                e.Handled = True
                            Else
                                e.Handled = False
                            End If
                        Else
                            ' With no dot yet the limit reduces to decimalP + 1: for 2 decimals
                            ' the buffer may hold up to 3 characters when the dot arrives.
                            If textGrid.Length <= ((tamañoEntero + decimalP + 1) - tamañoEntero) Then
                                textGrid = textGrid & caracter
                                e.Handled = True
                            Else
                                e.Handled = False
                            End If
                        End If
                    Else
                        ' Digits reach the editor without touching textGrid; backspace trims its
                        ' last character when there is one.
                        If textGrid.Length > 0 Then
                            textGrid = textGrid.Substring(0, textGrid.Length - 1)
                        End If
                    End If
                Else
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user instead of leaving the key handler.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
