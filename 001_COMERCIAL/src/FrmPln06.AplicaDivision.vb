' Supports a production-order form: it splits the first order line into several lines, filters
' keys in the split box by mode, deletes an order and its linked records, and centers or locks
' panels. To split, the division panel's grid (dgvDivPart) holds one quantity per row in its
' second column. The split handler writes these into DgvPedidos, then hides the panel and
' re-enables the form's groups through EstadoGrp(True). Deletion reads folio and serie from the
' header boxes and checks the order's tracking state before removing its movements, document and
' tracking rows in that order.
Imports System.Data.SqlClient


Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "

#End Region

#Region " Subnuevo "

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            ' A trailing row with an empty first cell is dropped before any split rows are
            ' appended.
            If DgvPedidos.Item(0, (DgvPedidos.RowCount() - 1)).Value = "" Then
                DgvPedidos.Rows.RemoveAt(DgvPedidos.Rows.Count() - 1)
            End If
            ' Row 0's quantity replaces the first order row's quantity, and each later row adds a
            ' copy of that first row with its own quantity; with quantities 3 and 2, the first row
            ' becomes 3 and one copy gets 2.
            For i As Integer = 0 To (dgvDivPart.RowCount() - 1)
                If (i = 0) Then
                    DgvPedidos.Item(Ccantidad.Index, i).Value = dgvDivPart.Item(1, i).Value
                    totalProd()
                Else
                    ' All values come from row 0 except the quantity and the eighth column, which
                    ' is left as an empty string.
                    DgvPedidos.Rows.Add(DgvPedidos.Item(Ccodigo.Index, 0).Value, DgvPedidos.Item(Cnombre.Index, 0).Value, _
                                    DgvPedidos.Item(Calmacen.Index, 0).Value, dgvDivPart.Item(1, i).Value, DgvPedidos.Item(Cunidad.Index, 0).Value, DgvPedidos.Item(Csegcont.Index, 0).Value, _
                                    DgvPedidos.Item(Cobserv.Index, 0).Value, _
                                    "", DgvPedidos.Item(cObserv1.Index, 0).Value)
                    totalProd()
                End If
            Next

            ' The panel is hidden and the form's groups are re-enabled only after every split row
            ' is written.
            pnlDivCap.Visible = False
            EstadoGrp(True)
            DgvPedidos.PerformLayout()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region
 
#Region " Radio Button "

    ''' <summary>
    ''' Switching mode relabels the field and resets it to "1.0" for a quantity or "1" for a line
    ''' count.
    ''' </summary>
    Private Sub rdbPzaOrd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbPzaOrd.CheckedChanged
        Label40.Text = "Cantidad"
        txtDivPart.Clear()
        txtDivPart.Text = "1.0"
    End Sub

    Private Sub rdbDivOrd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbDivOrd.CheckedChanged
        Label40.Text = "Partidas"
        txtDivPart.Clear()
        txtDivPart.Text = "1"
    End Sub

#End Region

#Region " Divicion de Cantidad de Producto "

    Private Sub txtDivPart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtDivPart.KeyPress
        ' In quantity mode, the decimal point and Backspace always pass. Any other non-digit key
        ' is rejected.
        If (rdbPzaOrd.Checked = True) Then
            If (Asc(e.KeyChar) = 46) = False Then
                If Asc(e.KeyChar) = 8 Then
                    ' Backspace passes.
                ElseIf (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                    e.Handled = True
                End If
            End If
        ElseIf (rdbDivOrd.Checked = True) Then
            ' In line-count mode, a comma and Backspace always pass. Other keys are rejected once
            ' the text reaches 5 characters, and non-digits are always rejected.
            If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) = False Then
                ' The length check runs before the digit check, so with "12345" typed a digit is
                ' rejected while a comma is still accepted.
                If (txtDivPart.Text.Length < 5) = False Then
                    e.Handled = True
                End If
                If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub txtDivPart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDivPart.TextChanged
    End Sub

#End Region

#Region " Codigo Fuente Pendiente "

    Private Sub TsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbSalir.Click
        ' The form is closed and then disposed, so it cannot be shown again.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub DgvPedidos_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DgvPedidos.CellBeginEdit
        If e.ColumnIndex = 0 Then


        End If
    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            If MsgBox("¿Deseas eliminar la orden de producción seleccionada?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Dim folio As Long
                ' A folio that is not a whole number ends the deletion without any message.
                If Not Long.TryParse(txtFolio.Text.Trim, folio) Then
                    Me.picMensajes.Focus()
                    Exit Sub
                End If
                ' Single quotes are doubled so the series can sit inside the quoted SQL literals
                ' below.
                Dim serie As String = Txtserie.Text.Replace("'", "''")

                Dim cadena As String = iClsDevuelveDts.DevuelveValor("estado", "seguimiento", "WHERE cfolio=" & folio & " and tipodoc='OP' and serie='" & serie & "'", "S").Trim
                ' A result of "NULL" means no tracking row was found; it is reported as success
                ' and the form is reset.
                If cadena <> "NULL" Then
                    ' Only states 0 to 3 allow deletion; state 3 deletes, while 4 or higher shows
                    ' the production-phase message.
                    If CInt(cadena) < 4 Then 'si el estado es menor 4 puede eliminar
                        Dim idDoc As String = iClsDevuelveDts.DevuelveValor("iddocto", "transacciodocto", "WHERE concep='OP' and folio=" & folio & " and serie='" & serie & "'", "S").Trim

                        ' Movement rows for the document are deleted first, then the document
                        ' header, then its tracking row.
                        iClsManttoTablas.operacion("DELETE FROM transacciomovi WHERE iddocto=" & idDoc)
                        iClsManttoTablas.operacion("DELETE FROM transacciodocto WHERE iddocto=" & idDoc)
                        iClsManttoTablas.operacion("DELETE FROM seguimiento WHERE cfolio=" & folio & " AND tipodoc='OP' and serie='" & serie & "'")
                        MsgBox("Transacción realizada con éxito", MsgBoxStyle.OkOnly)
                        txtFolio.Text = ""
                        Me.nuevo()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Lo sentimos no se puede eliminar este documento... Ya entro a la fase de producción!!!", 4)

                        Me.picMensajes.Focus()
                    End If
                Else ' no se encontro iddoc, por lo tanto ya se elimino algun anexo
                    MsgBox("Transacción realizada con éxito", MsgBoxStyle.OkOnly)
                    txtFolio.Text = ""
                    Me.nuevo()
                End If

            Else
                Me.picMensajes.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region " Instancias "

    Private Sub ubicaPanel(ByRef pnlDatos As System.Windows.Forms.Panel)
        ' Centers the panel on the form; with a form width of 800 and a panel width of 400, x is
        ' 200.
        Dim x As Double = (Me.Width - pnlDatos.Width) / 2
        Dim y As Double = (Me.Height - pnlDatos.Height) / 2
        pnlDatos.Location = New System.Drawing.Point(CInt(x), CInt(y))
    End Sub

    ''' <summary>
    ''' Enables or disables all five input containers together, for example while the division panel
    ''' is in use.
    ''' </summary>
    Private Sub EstadoGrp(ByVal estado As Boolean)
        pnlOpciones.Enabled = estado
        pnlMsg.Enabled = estado
        grbEncabezado.Enabled = estado
        grbDetalle.Enabled = estado
        pnlTotales.Enabled = estado
    End Sub

#End Region

End Class
End Namespace
