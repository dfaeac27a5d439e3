Namespace COMERCIAL
''' <summary>
''' Menu M50236 "Seguimiento de Producción por Destajo": for each production order and activity
''' whose piecework coupons (tblCupones) were made between the two dates, the coupons and pieces
''' issued, those already captured by an operator (tblcapturaoper) and the pieces still pending.
''' </summary>
Public Class FrmRptDsj05
    Dim iclsConfiguraControl As New CLSConfiguraControl

    Private Sub FrmRptDsj05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Seguimiento de Producción por Destajo")
        Me.BackColor = SystemColors.Control
    End Sub

    Private Sub tsbGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGenerar.Click
        Try
            Dim dtReporte As New DataTable
            Using SQLComm As New SqlClient.SqlCommand("SELECT PP.orden Orden, PP.folio Folio, PP.tipodoc Tipo, ACT.codactiv Actividad, ACT.nomactiv Descripcion, " &
                                                      "COUNT(CU.id) Cupones, SUM(CU.Num_piezas) Piezas, " &
                                                      "SUM(CASE WHEN EXISTS(SELECT 1 FROM tblcapturaoper CA WHERE CA.cupones=CU.id) THEN 1 ELSE 0 END) CuponesCapturados, " &
                                                      "SUM(CASE WHEN EXISTS(SELECT 1 FROM tblcapturaoper CA WHERE CA.cupones=CU.id) THEN CU.Num_piezas ELSE 0 END) PiezasCapturadas " &
                                                      "FROM tblCupones CU INNER JOIN planea_produccion PP ON CU.Id_docto=PP.ident INNER JOIN tblActividades ACT ON CU.Id_act=ACT.idactivid " &
                                                      "WHERE CU.Fecha_crea>=@desde AND CU.Fecha_crea<@hasta " &
                                                      "GROUP BY PP.orden, PP.folio, PP.tipodoc, ACT.codactiv, ACT.nomactiv ORDER BY PP.orden, ACT.codactiv", OdbConnection.getConnectionSQL2)
                SQLComm.Parameters.AddWithValue("@desde", dtpFechaI.Value.Date)
                SQLComm.Parameters.AddWithValue("@hasta", dtpFechaF.Value.Date.AddDays(1))
                Using SQLAdapter As New SqlClient.SqlDataAdapter(SQLComm)
                    SQLAdapter.Fill(dtReporte)
                End Using
            End Using
            dtReporte.Columns.Add("PiezasPendientes", GetType(Double))
            For Each oFila As DataRow In dtReporte.Rows
                oFila("PiezasPendientes") = CDbl(oFila("Piezas")) - CDbl(oFila("PiezasCapturadas"))
            Next
            dgvReporte.DataSource = dtReporte
            If dtReporte.Rows.Count = 0 Then
                MsgBox("No hay información que mostrar", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            OdbConnection.getConnectionSQL2.Close()
        End Try
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
