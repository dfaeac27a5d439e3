Namespace COMERCIAL
''' <summary>
''' Menu M44010 "Cálculo del costo mensual por clasificación": the cost lines of the production
''' orders (tblmovcostos) of one month, summed by the value that their products hold in the chosen
''' product classification (admProductos.CIDVALORCLASIFICACION1..6, admClasificacionesValores).
''' </summary>
Public Class FrmCos12
    Dim iclsConfiguraControl As New CLSConfiguraControl

    Private Sub FrmCos12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Cálculo del costo mensual por clasificación")
        Me.BackColor = SystemColors.Control
        cmbClasificacion.SelectedIndex = 0
    End Sub

    Private Sub tsbCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCalcular.Click
        Try
            Dim dDesde As New Date(dtpMes.Value.Year, dtpMes.Value.Month, 1)
            ' The column is one of six fixed names, picked by the list's position.
            Dim sColumna As String = "CIDVALORCLASIFICACION" & (cmbClasificacion.SelectedIndex + 1)
            Dim dtCostos As New DataTable
            OdbConnection.SQLConnection2 = OdbConnection.getConnectionSQL2
            Using SQLComm As New SqlClient.SqlCommand("SELECT CV.CCODIGOVALORCLASIFICACION Codigo, CV.CVALORCLASIFICACION Clasificacion, SUM(MC.cantidad) Unidades, SUM(MC.costo*MC.cantidad) Costo " &
                                            "FROM tblmovcostos MC INNER JOIN admProductos P ON MC.idprodu01=P.CIDPRODUCTO INNER JOIN admClasificacionesValores CV ON P." & sColumna & "=CV.CIDVALORCLASIFICACION " &
                                            "WHERE MC.fecha>=@desde AND MC.fecha<@hasta GROUP BY CV.CCODIGOVALORCLASIFICACION, CV.CVALORCLASIFICACION ORDER BY CV.CCODIGOVALORCLASIFICACION", OdbConnection.SQLConnection2)
                SQLComm.Parameters.AddWithValue("@desde", dDesde)
                SQLComm.Parameters.AddWithValue("@hasta", dDesde.AddMonths(1))
                Using SQLAdapter As New SqlClient.SqlDataAdapter(SQLComm)
                    SQLAdapter.Fill(dtCostos)
                End Using
            End Using
            ' Unit cost of each classification: its cost over its units.
            dtCostos.Columns.Add("CostoUnitario", GetType(Double))
            For Each oFila As DataRow In dtCostos.Rows
                If CDbl(oFila("Unidades")) <> 0 Then
                    oFila("CostoUnitario") = Math.Round(CDbl(oFila("Costo")) / CDbl(oFila("Unidades")), OdbConnection.iDecimalesCostos)
                Else
                    oFila("CostoUnitario") = 0
                End If
            Next
            dgvCostos.DataSource = dtCostos
            If dtCostos.Rows.Count = 0 Then
                MsgBox("No hay costos en el mes elegido", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            OdbConnection.SQLConnection2.Close()
        End Try
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
