Namespace COMERCIAL
''' <summary>
''' Runs the SQL of the forms written for the menus that had no screen (FRMGEN14, FrmGen11,
''' FrmEti01, FrmIng03, FrmIng10, FrmRpOp01, FrmRpEst01, FrmRptPnl01) with its values as parameters, on the company connection that
''' OdbConnection.CreaConnection opened. The SQL marks each value with ?: OLE DB (AdminPAQ) takes
''' them in order, SQL Server gets them renamed @p0, @p1 ...
''' </summary>
Module ConsultaParametros

    Public Function Consulta(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
        Dim dt As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim da As New OleDb.OleDbDataAdapter(Comando(sql, valores))
            da.Fill(dt)
        Else
            Dim da As New SqlClient.SqlDataAdapter(Comando(sql, valores))
            da.Fill(dt)
        End If
        Return dt
    End Function

    ''' <summary>
    ''' The first value the SQL returns, trimmed, as iclsDevuelveDts.DevuelveValor gives it: sinValor
    ''' ("NULL" for its opcion "S", "0" for "I") when there is no row or the value is empty.
    ''' </summary>
    Public Function Valor(ByVal sql As String, ByVal sinValor As String, ByVal ParamArray valores() As Object) As String
        Dim dt As DataTable = Consulta(sql, valores)
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0).ToString = "" Then Return sinValor
        Return Trim(dt.Rows(0)(0).ToString)
    End Function

    Public Function Ejecuta(ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
        Dim cmd As Data.Common.DbCommand = Comando(sql, valores)
        Dim abierta As Boolean = cmd.Connection.State = ConnectionState.Open
        If Not abierta Then cmd.Connection.Open()
        Try
            Return cmd.ExecuteNonQuery()
        Finally
            If Not abierta Then cmd.Connection.Close()
        End Try
    End Function

    Private Function Comando(ByVal sql As String, ByVal valores() As Object) As Data.Common.DbCommand
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand(sql, OdbConnection.ODBConnection)
            For Each v As Object In valores
                cmd.Parameters.AddWithValue("?", If(v, DBNull.Value))
            Next
            Return cmd
        End If
        Dim partes() As String = sql.Split("?"c)
        Dim texto As String = partes(0)
        For i As Integer = 1 To partes.Length - 1
            texto &= "@p" & (i - 1) & partes(i)
        Next
        Dim cmdSql As New SqlClient.SqlCommand(texto, OdbConnection.SQLConnection)
        For i As Integer = 0 To valores.Length - 1
            cmdSql.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
        Next
        Return cmdSql
    End Function

End Module
End Namespace
