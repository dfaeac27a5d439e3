' Part of the FrmVts01 form: handlers show a message in LblInfo and picMensajes depending on the
' form's bandera value, or open FrmGen11 with product and quantity taken from the selected order
' row; two structures are also declared.
Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    Private Sub CmbMotivo_Click(sender As Object, e As EventArgs) Handles CmbMotivo.Click
        ' The message call runs only while bandera equals 1.
        If bandera = 1 Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", 1)
        End If
    End Sub
    Private Sub txtPwd_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.GotFocus
        If bandera = 8 Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", 3)
        End If
    End Sub

    Private Sub TxtNoPedido_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoPedido.TextChanged

    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click


        ' With no rows, CurrentRow is not read and a message is shown instead.
        If Me.DgvPedidos.RowCount > 0 Then

            FrmGen11.TxtProd.Text = Me.DgvPedidos.Item(8, Me.DgvPedidos.CurrentRow.Index).Value ' combo de existencias
            ' Column 19 is formatted with zero decimal places before FrmGen11 is shown modally.
            FrmGen11.txtCant.Text = FormatNumber(Me.DgvPedidos.Item(19, Me.DgvPedidos.CurrentRow.Index).Value, 0) 'deberia de ser el total de piezas
            FrmGen11.ShowDialog()

        Else
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "No hay pedido cargado", 1)

        End If
    End Sub

    Public Structure estructura1
        Dim codigo As String
        Dim descrip As String
    End Structure

    Structure existencias
        Dim idProd As Integer
        Dim idAlmacen As Integer
        Dim cantida As Double
        Dim producto As String
    End Structure

End Class
End Namespace
