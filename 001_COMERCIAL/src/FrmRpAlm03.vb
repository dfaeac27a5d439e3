Namespace COMERCIAL
''' <summary>
''' Menu M50008 Producción requerida contra real: for each finished product of an order
''' (planea_produccion rows with padre '0'), the quantity required against the quantity
''' delivered (ent_prod) and their difference.
''' </summary>
Public Class FrmRpAlm03

    Private ICLSConfiguraControl As New CLSConfiguraControl

    ''' <summary>
    ''' Set by each report that takes this layout (FrmRpAlm04, FrmRpAlm05): its title and its
    ''' query; @orden takes the order filter as a parameter (any order when empty).
    ''' </summary>
    Protected sTitulo As String = "Producción requerida contra real"
    Protected sConsulta As String = "SELECT RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) AS orden, pp.codigo, pp.cantidad AS requerido, pp.ent_prod AS producido, pp.cantidad - pp.ent_prod AS diferencia FROM planea_produccion pp WHERE pp.padre = '0' AND RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) LIKE @orden ORDER BY pp.orden, pp.folio"

    Private Sub FrmRpAlm03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, sTitulo)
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
