' Keeps a client price-list grid and its detail boxes in step. Deleting marks the bound row, then
' walks dttClienteLista for rows in the Deleted state, removes each from LISTA_v2 and deletes it
' again locally. Selection changes fill the product, price and discount boxes only while
' datCargados equals 3. The delete handler sets datCargados to 0 while it works and 1 when done.
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic

Namespace COMERCIAL
Partial Public Class FrmVts05
    Inherits System.Windows.Forms.Form

    Private Sub tstEliminar_Click(sender As System.Object, e As System.EventArgs) Handles tstEliminar.Click

        ' An empty grid skips the confirmation and does nothing.
        If dgvListaClien.Rows.Count > 0 Then
            If MessageBox.Show("¿Desea eliminar este registro?", "Atención", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' SelectionChanged acts only at 3, so it stays idle while the current row moves
                ' during the delete; the later value 1 also keeps it idle.
                datCargados = 0
                ' The bound row is deleted from the table (Mono's grid would only drop its own row).
                CType(dgvListaClien.CurrentRow.DataBoundItem, DataRowView).Delete()
                ' Every row is checked, so a row left in the Deleted state earlier is also removed
                ' from the database here.
                For Each dRows As DataRow In dttClienteLista.Rows
                    ' Rows in the Deleted state are deleted from LISTA_v2; the others stay.
                    If dRows.RowState = DataRowState.Deleted Then
                        ' Restores the deleted row's values, so the DELETE keys on the stored
                        ' client and product ids.
                        dRows.RejectChanges()
                        ' Each deleted row's client and product id pair removes its LISTA_v2
                        ' record through ICLSManttoTablas.operacion.
                        ICLSManttoTablas.operacion("DELETE FROM LISTA_v2 WHERE CIDCLIEN01 = " & Trim(dRows("CIDCLIEN01")) & " AND CIDPRODU01 = " & Trim(dRows("CIDPRODU01")))
                        ' RejectChanges had restored the row, so it is marked deleted again to
                        ' keep it out of the grid.
                        dRows.Delete()
                    End If
                Next
                ' The boxes are zeroed with decim decimals; the TriState arguments set leading
                ' zero, parentheses for negatives and digit grouping for each box.
                txtPrecioProd.Text = FormatNumber(0, decim, TriState.True, TriState.False, TriState.False)
                txtDescuento.Text = FormatNumber(0, decim, TriState.False, TriState.True, TriState.UseDefault)
                txtPrecioL.Text = FormatNumber(0, decim, TriState.True, TriState.True, TriState.True)

                txtCodCliente.Text = ""
                txtCProducto.Text = ""
                txtCProducto.Focus()
                idProd = "0"

                datCargados = 1
                Call ICLSLlenaControl.Mensaje(Me.lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 2)
            End If
        End If

    End Sub

    Private Sub dgvListaClien_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvListaClien.SelectionChanged

        If datCargados = 3 Then
            txtCProducto.Text = ""
            txtNomProducto.Text = ""
            txtPrecioL.Text = FormatNumber(0, decim, TriState.False, TriState.True, TriState.True)
            ' The product id and code come from the selected row, ready for later edits.
            idProd = dgvListaClien.CurrentRow.Cells("CIDPRODU01").Value
            codigoProd = dgvListaClien.CurrentRow.Cells("CCODIGOP01").Value
            txtNomProducto.Text = dgvListaClien.CurrentRow.Cells("CNOMBREP01").Value
            txtPrecioL.Text = dgvListaClien.CurrentRow.Cells("CPRECIO1").Value
            txtPrecioL.Text = FormatNumber(txtPrecioL.Text, decim, TriState.True, TriState.False, TriState.True)
            txtDescuento.Text = dgvListaClien.CurrentRow.Cells("descuento").Value
            txtDescuento.Text = FormatNumber(txtDescuento.Text, decim, TriState.True, TriState.True, TriState.True)

            descuentoAnterior = dgvListaClien.CurrentRow.Cells("descuento").Value
            txtCodCliente.Text = dgvListaClien.CurrentRow.Cells("CLIENTEPRO").Value
            ' A stored positive discount locks the box; zero or negative leaves it editable.
            If txtDescuento.Text = "" Or CType(txtDescuento.Text, Double) <= 0 Then
                txtDescuento.Enabled = True
            Else
                txtDescuento.Enabled = False
            End If

            valor = txtDescuento.Text
            ajuste = CType(valor, Double) / 100
            ' The product price is discount/100 times list price, so 15 and 200 give 0.15 × 200 =
            ' 30.
            txtPrecioProd.Text = CType(ajuste * txtPrecioL.Text, String)
            txtPrecioProd.Text = FormatNumber(txtPrecioProd.Text, decim, TriState.True, TriState.False, TriState.True)

        End If

    End Sub

    Private Sub txtNomCliente_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomCliente.TextChanged

        ' Mensaje is called with empty text and mode 3.
        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, picMensajes, "", 3)

    End Sub

    Private Sub txtNomProducto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomProducto.TextChanged

        Call ICLSLlenaControl.Mensaje(Me.lblMensajes, picMensajes, "", 3)

    End Sub

    Private Sub txtDescuento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescuento.Click

        ' Clicking the discount clears it and zeroes the price for fresh entry.
        txtDescuento.Text = ""
        txtPrecioProd.Text = FormatNumber(0, decim, TriState.False, TriState.False, TriState.True)

    End Sub

    Private Sub txtPrecioProd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrecioProd.TextChanged

        ' Any change to the price text sets its colour back to black.
        txtPrecioProd.ForeColor = System.Drawing.Color.Black

    End Sub

End Class
End Namespace
