Namespace COMERCIAL
''' <summary>
''' Configuración de etiqueta (menu M60007): the coupon label layouts of tblEtiqueta, one row per
''' coupon type, as the coupon prints read them (FrmIng22, FrmGen22: size in Ancho and Alto, and
''' the field name each label column shows). Every column but Id can be edited; Guardar writes the
''' changed rows back by Id.
''' </summary>
Public Class FrmEti01
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim dtEtiquetas As DataTable

    Private Sub FrmEti01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Configuración de etiqueta")
        Try
            dtEtiquetas = Consulta("SELECT * FROM tblEtiqueta ORDER BY Tipo")
            dgvEtiquetas.DataSource = dtEtiquetas
            dgvEtiquetas.Columns("Id").ReadOnly = True
            dtEtiquetas.AcceptChanges()
        Catch ex As Exception
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, ex.Message, 2)
        End Try
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        If dtEtiquetas Is Nothing Then Exit Sub
        dgvEtiquetas.EndEdit()
        Try
            For Each dr As DataRow In dtEtiquetas.Rows
                If dr.RowState = DataRowState.Modified Then
                    For Each col As DataColumn In dtEtiquetas.Columns
                        If col.ColumnName <> "Id" AndAlso Not Object.Equals(dr(col, DataRowVersion.Original), dr(col)) Then
                            Ejecuta("UPDATE tblEtiqueta SET " & col.ColumnName & " = ? WHERE Id = ?", dr(col), dr("Id"))
                        End If
                    Next
                End If
            Next
            dtEtiquetas.AcceptChanges()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Configuración guardada", 0)
        Catch ex As Exception
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, ex.Message, 2)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
