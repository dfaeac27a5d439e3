' Lists the downtime rows that fall between two chosen dates, binds them to the grid and adds up
' their hours. The load handler sets the range to the current month up to today. Each query
' refreshes the grid, the total and the message together.
Namespace COMERCIAL
''' <summary>
''' Tiempos muertos (menus M50009 and M80001): the downtime that Planeación (FrmPln02) records in
''' tiempome with tipo 1 against a concept of tblconceptostk (ctipodoc 70), listed by date range
''' with the production order it belongs to and the total of hours.
''' </summary>
Public Class FRMGEN14
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl

    Private Sub FRMGEN14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Tiempos muertos")
        ' Going back Day - 1 days gives the first of the month; on the 17th, AddDays(-16) lands on
        ' the 1st.
        dtpDel.Value = Date.Today.AddDays(1 - Date.Today.Day)
        dtpAl.Value = Date.Today
        txtTotal.Text = FormatNumber(0, 2)
    End Sub

    Private Sub tstConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsultar.Click
        Try
            ' The two dates fill the ? markers in order, start first and end second.
            Dim dt As DataTable = Consulta("SELECT tm.Fecha, pp.orden, pp.folio, pp.codigo, tc.descrip, tm.Horas " & _
                                           "FROM tiempome tm INNER JOIN tblconceptostk tc ON tm.identtc = tc.ident " & _
                                           "INNER JOIN planea_produccion pp ON tm.identpp = pp.ident " & _
                                           "WHERE tm.tipo = 1 AND tc.ctipodoc = 70 AND tm.Fecha >= ? AND tm.Fecha <= ? ORDER BY tm.Fecha", _
                                           dtpDel.Value.Date, dtpAl.Value.Date)
            dgvTiempos.DataSource = dt
            Dim total As Double = 0
            For Each dr As DataRow In dt.Rows
                ' Rows with null hours are skipped, so they add nothing to the total.
                If Not IsDBNull(dr("Horas")) Then total += CDbl(dr("Horas"))
            Next
            txtTotal.Text = FormatNumber(total, 2)
            If dt.Rows.Count = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No hay tiempos muertos en el periodo", 1)
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
            End If
        Catch ex As Exception
            ' If CDbl fails part way, the grid already shows the new rows, but the total keeps its
            ' earlier value.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, ex.Message, 2)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
