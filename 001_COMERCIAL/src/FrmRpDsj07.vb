Namespace COMERCIAL
''' <summary>
''' Menu M50234 "Eficiencias y pagos": for each operator with captured work between the two dates
''' (tblcapturaoper, with its coupons and operators), the minutes produced (the activity's minutes
''' times the coupon's pieces), the minutes of the working days (shift less meal, once a day), the
''' efficiency as produced over worked minutes, and the pay (the captures' cost).
''' Its layout (two dates, Generar, the grid) also serves FrmRptDsj05, which gives only its title
''' and its report.
''' </summary>
Public Class FrmRpDsj07
    Dim iclsConfiguraControl As New CLSConfiguraControl

    Protected Overridable ReadOnly Property Titulo() As String
        Get
            Return "Eficiencias y pagos"
        End Get
    End Property

    Private Sub FrmRpDsj07_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, Titulo)
        Me.BackColor = SystemColors.Control
    End Sub

    ''' <summary>The query over the dates: @desde the first day, @hasta the day after the last.</summary>
    Protected Function Consulta(ByVal sSQL As String) As DataTable
        Dim dtResultado As New DataTable
        Using SQLComm As New SqlClient.SqlCommand(sSQL, OdbConnection.getConnectionSQL2)
            SQLComm.Parameters.AddWithValue("@desde", dtpFechaI.Value.Date)
            SQLComm.Parameters.AddWithValue("@hasta", dtpFechaF.Value.Date.AddDays(1))
            Using SQLAdapter As New SqlClient.SqlDataAdapter(SQLComm)
                SQLAdapter.Fill(dtResultado)
            End Using
        End Using
        Return dtResultado
    End Function

    Protected Overridable Function Reporte() As DataTable
        Dim dtReporte As DataTable = Consulta("SELECT OP.idoperario, OP.codoper Codigo, OP.nomoper Operario, SUM(CA.minu_act*CU.Num_piezas) MinProducidos, SUM(CA.cost_act) Pago " &
                                              "FROM tblcapturaoper CA INNER JOIN tblCupones CU ON CU.id=CA.cupones INNER JOIN tbloperarios OP ON CA.idoperador=OP.idoperario " &
                                              "WHERE CA.fechatra>=@desde AND CA.fechatra<@hasta GROUP BY OP.idoperario, OP.codoper, OP.nomoper ORDER BY OP.codoper")
        Dim dtJornadas As DataTable = Consulta("SELECT idoperador, fechatra, MAX(jornamin-comidmin) jornada FROM tblcapturaoper " &
                                               "WHERE fechatra>=@desde AND fechatra<@hasta GROUP BY idoperador, fechatra")
        dtReporte.Columns.Add("MinJornada", GetType(Double))
        dtReporte.Columns.Add("Eficiencia", GetType(Double))
        For Each oFila As DataRow In dtReporte.Rows
            Dim dJornada As Double = 0
            For Each oDia As DataRow In dtJornadas.Select("idoperador=" & CInt(oFila("idoperario")))
                If Not IsDBNull(oDia("jornada")) Then dJornada += CDbl(oDia("jornada"))
            Next
            oFila("MinJornada") = dJornada
            ' A day without shift minutes leaves the efficiency at zero.
            If dJornada > 0 Then
                oFila("Eficiencia") = Math.Round(CDbl(oFila("MinProducidos")) / dJornada * 100, OdbConnection.iDecimalesUnidades)
            Else
                oFila("Eficiencia") = 0
            End If
        Next
        dtReporte.Columns.Remove("idoperario")
        Return dtReporte
    End Function

    Private Sub tsbGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGenerar.Click
        Try
            Dim dtReporte As DataTable = Reporte()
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
