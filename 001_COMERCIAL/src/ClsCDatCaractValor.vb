' Writes and removes rows of prinovioCaract_valor, which ties a model id and a product id to a
' characteristic value text. Each method gets a connection from COMERCIAL.OdbConnection, opens it,
' runs its SQL and closes it in Finally. Failures show a message box and return a manConstantes
' status byte instead of throwing.
Imports System.Data.OleDb
Namespace COMERCIAL
Public Class ClsCDatCaractValor

#Region "Atributos"
    ''' <summary>
    ''' Holds the connection of the current call only; each method replaces it, then opens and
    ''' closes it.
    ''' </summary>
    Private OdbConnection As OleDbConnection

#End Region

#Region "Metodos"

    Public Function agregarValor(ByRef valores As List(Of ClsEnt_CaractValor)) As Byte
        Try
            Dim cadSql As String = Nothing
            OdbConnection = COMERCIAL.OdbConnection.getConnection
            OdbConnection.Open()
            Dim tx As OleDbTransaction = OdbConnection.BeginTransaction()
            Dim cmmd As OleDbCommand
            ' Every insert runs in one transaction, so Commit is reached only after all rows in
            ' the list have been inserted.
            For i As Integer = 0 To valores.Count - 1 Step 1
                cadSql = "INSERT INTO prinovioCaract_valor(Cidmodel01,Cidprodu01,valorcarac)" &
                        "VALUES(" & valores(i).cidmodel01_caractvalor & "," & valores(i).cidprodu_caractvalor & ",'" & Replace(CStr(valores(i).valorcarac_caractvalor), "'", "''") & "')"
                cmmd = New OleDbCommand(cadSql, OdbConnection, tx)
                cmmd.ExecuteNonQuery()
            Next
            tx.Commit()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO
        Finally
            OdbConnection.Close()
        End Try
        Return manConstantes.OPERACION_EXITOSA
    End Function
    Public Function eliminaRegistro(ByRef val1 As ClsEnt_CaractValor) As Byte
        Try
            Dim cadSql As String = Nothing
            OdbConnection = COMERCIAL.OdbConnection.getConnection
            OdbConnection.Open()
            ' Removes every value row for the model and product pair, not one value.
            cadSql = "DELETE FROM prinovioCaract_valor WHERE Cidmodel01=" & val1.cidmodel01_caractvalor & " AND Cidprodu01=" & val1.cidprodu_caractvalor
            Dim cmmd As New OleDbCommand(cadSql, OdbConnection)
            cmmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO
        Finally
            OdbConnection.Close()
        End Try
        Return manConstantes.OPERACION_EXITOSA
    End Function
#End Region

End Class
End Namespace
