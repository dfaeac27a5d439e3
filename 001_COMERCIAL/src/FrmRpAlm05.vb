Namespace COMERCIAL
''' <summary>
''' Menu M50013 Materia prima en proceso: the raw materials and components issued to the
''' floor on each order (planea_produccion rows of sections 3 to 6 with salida_act), against
''' what the order requires.
''' </summary>
Public Class FrmRpAlm05

    Private ICLSConfiguraControl As New CLSConfiguraControl

    ''' <summary>
    ''' The report's query; @orden takes the order filter as a parameter (any order when empty).
    ''' </summary>
    Private Const sConsulta As String = "SELECT RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) AS orden, pp.padre, pp.codigo, pp.cantidad AS requerido, pp.salida_act AS entregado, pp.cantidad - pp.salida_act AS pendiente FROM planea_produccion pp WHERE pp.seccion BETWEEN 3 AND 6 AND pp.salida_act <> 0 AND RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) LIKE @orden ORDER BY pp.orden, pp.folio"

    Private Sub FrmRpAlm05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Materia prima en proceso")
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        Try
            dgvReporte.DataSource = consulta("%" & txtOrden.Text.Trim & "%")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report's query on the company's connection, the order filter as a parameter.
    ''' </summary>
    Public Function consulta(ByVal sOrden As String) As DataTable
        Dim dtReporte As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand(sConsulta.Replace("@orden", "?"), OdbConnection.getConnection)
            cmd.Parameters.AddWithValue("orden", sOrden)
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            da.Fill(dtReporte)
        Else
            Dim cmd As New SqlClient.SqlCommand(sConsulta, OdbConnection.getConnectionSQL)
            cmd.Parameters.AddWithValue("@orden", sOrden)
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dtReporte)
        End If
        Return dtReporte
    End Function

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
