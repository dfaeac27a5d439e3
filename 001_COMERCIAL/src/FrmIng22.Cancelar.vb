' Cancels a production order's coupons and filters the coupon grid. Cancelling needs a loaded
' document id, at least one grid row, and a password equal to claveUser. It then checks tblCupones
' for active coupons that were already printed. Only if there are none and the user confirms does
' it set all of the document's coupons to estatus 0, log grid rows through Generar_Bitacora and
' reset the form with nuevo(). Filtering applies a prefix LIKE RowFilter to the grid's DataTable
' on the column picked in cmbColumnas.
Imports CRIP
Imports System.Security.Cryptography
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports CompartirClases.clsIng2
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

#Region "EVENTOS"

    Private Sub tsbCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCancelar.Click
        Try
            If Not TxtIdDocto.Text = "" Then
                If DgvCupones.Rows.Count > 0 Then
                    If txtPwd.Text = claveUser Then

                        ' Looks for active (estatus = 1) coupons of this document with impreso
                        ' above zero. An empty or "NULL" result is read as nothing printed yet.
                        Dim datImpreso As String = iClsDevuelveDts.DevuelveValor("distinct id_docto", "tblCupones", "where id_docto = " & CInt(TxtIdDocto.Text.Trim) & " and estatus = 1" & " and impreso > 0", "S")

                        If datImpreso = "" Or datImpreso = "NULL" Then
                            Dim resultado As Boolean = MsgBox("Deseas cancelar la Orden de Produccion", MsgBoxStyle.YesNo) = vbYes

                            If resultado Then
                                ' The status update runs before any logging, so it stays in effect
                                ' even if a later Generar_Bitacora call throws and the Catch only
                                ' shows the message.
                                IClsManttoTablas.operacion("update tblCupones set estatus = 0 where Id_docto = " & CInt(TxtIdDocto.Text.Trim))

                                Dim cActua As Integer, iIniciaCupon As Integer

                                ' The loop covers indices 0 to Count - 2, so the last grid row is
                                ' not logged. For example, 5 rows give cActua = 3 and log 4 rows,
                                ' and 1 row gives -1 and logs none.
                                cActua = DgvCupones.Rows.Count - 2

                                For iIniciaCupon = 0 To cActua
                                    Generar_Bitacora(CInt(TxtIdDocto.Text.Trim), TxtFolio.Text.Trim, IdUser, DgvCupones("id_act", iIniciaCupon).Value, DgvCupones("cod_barra", iIniciaCupon).Value, DgvCupones("id_cupon", iIniciaCupon).Value, "CANCELACIÓN DE CUPÓN", DgvCupones("id_proceso", iIniciaCupon).Value, DgvCupones("id_conimp", iIniciaCupon).Value)
                                Next

                                nuevo()
                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Cancelada correctamente", MENSAJES.INFORMATIVO)
                            End If
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "La Orden de Producción ya fue impresa, no es posible cancelarla", MENSAJES.AVISO)
                        End If
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", MENSAJES.ERRORES)
                        ' The password box is cleared and focused so the user can retry at once.
                        txtPwd.Text = ""
                        txtPwd.Focus()
                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", MENSAJES.AVISO)
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción", MENSAJES.AVISO)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub txtFiltro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltro.TextChanged
        Try
            Dim dt As System.Data.DataTable = DgvCupones.DataSource
            ' Single quotes are doubled so typed apostrophes stay inside the literal. Typing AB
            ' yields "[column] Like 'AB%'", which keeps rows whose value starts with AB.
            dt.DefaultView.RowFilter = String.Format("[" & cmbColumnas.SelectedItem.Value.ToString & "] Like '{0}%'",
                txtFiltro.Text.Trim.Replace("'", "''"))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbColumnas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbColumnas.SelectedIndexChanged
        ' Clearing the text raises txtFiltro_TextChanged, which reapplies the filter with an empty
        ' prefix on the newly chosen column.
        txtFiltro.Clear()
        txtFiltro.Focus()
    End Sub

#End Region

End Class
End Namespace
