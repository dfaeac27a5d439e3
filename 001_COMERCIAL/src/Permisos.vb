Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace COMERCIAL
''' <summary>
''' Permissions of the signed-in user on single controls (FrmRptDsj03).
''' </summary>
Public NotInheritable Class Permisos

    ''' <summary>
    ''' The state (edoitem) that tblaccesostks holds for the signed-in user and the access key,
    ''' e.g. "C3"; 0 when there is no row. 1 allows.
    ''' </summary>
    Public Shared Function IntegraPermiso(ByVal idAcceso As String) As Integer
        Dim conexion As IDbConnection
        Dim comando As IDbCommand
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            conexion = OdbConnection.getConnection
            comando = New OleDbCommand("SELECT edoitem FROM tblaccesostks WHERE iduser = ? AND idacceso = ?")
        Else
            conexion = OdbConnection.getConnectionSQL
            comando = New SqlCommand("SELECT edoitem FROM tblaccesostks WHERE iduser = @iduser AND idacceso = @idacceso")
        End If
        comando.Connection = conexion
        Dim usuario As IDbDataParameter = comando.CreateParameter()
        usuario.ParameterName = "@iduser"
        usuario.Value = FrmPrincipal.Usuario
        comando.Parameters.Add(usuario)
        Dim acceso As IDbDataParameter = comando.CreateParameter()
        acceso.ParameterName = "@idacceso"
        acceso.Value = idAcceso
        comando.Parameters.Add(acceso)
        Try
            If conexion.State = ConnectionState.Closed Then conexion.Open()
            Dim edoitem As Object = comando.ExecuteScalar()
            If edoitem Is Nothing OrElse IsDBNull(edoitem) Then Return 0
            Return CInt(edoitem)
        Finally
            conexion.Close()
        End Try
    End Function
End Class
End Namespace
