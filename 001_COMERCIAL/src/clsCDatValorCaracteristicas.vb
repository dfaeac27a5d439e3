' Writes rows of tksvalorcaracteristicas, the values belonging to a characteristic, through
' ClsManttoTablas.operacion. Each method builds its SQL in the shared cadSql buffer, catches any
' exception, shows its message and returns a manConstantes status byte.
Imports System.Data.OleDb
Namespace COMERCIAL
Public Class ClsCDatValorCaracteristicas

    Dim IClsManttoTablas As New ClsManttoTablas

    Dim cadSql As String = Nothing

#Region "Metodos"

    Public Function agregarValor(ByRef valores As List(Of ClsEnt_ValorCaracteristicas), ByRef idCaracteristica As Integer) As Byte
        Try

            ' Each value is inserted as its own statement with no transaction, so a failure midway
            ' leaves the earlier rows in place and returns failure.
            For i As Integer = 0 To valores.Count - 1 Step 1
                ' The short description is trimmed and the long one is not; both have single
                ' quotes doubled.
                cadSql = "INSERT INTO tksvalorcaracteristicas(Idcaract,Descripcor,Descriplar)VALUES(" & CStr(idCaracteristica) & ",'" & CStr(valores(i).DescripCor_ValorCaracteristicas.ToString().Trim().Replace("'", "''")) & "','" &
                                Replace(CStr(valores(i).DescripLarg_ValorCaracteristicas), "'", "''") & "')"
                IClsManttoTablas.operacion(cadSql)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO
        Finally
        End Try
        Return manConstantes.OPERACION_EXITOSA

    End Function

    ''' <summary>
    ''' valor chooses the key: manConstantes.CARACTERISTICAS treats idValor as an Idcaract and
    ''' deletes all values of that characteristic, while any other code deletes the single row with
    ''' that Idvalor.
    ''' </summary>
    Public Function eliminaValor(ByRef idValor As Integer, ByRef valor As Byte) As Byte
        Try

            If valor = manConstantes.CARACTERISTICAS Then
                cadSql = "DELETE FROM tksvalorcaracteristicas WHERE Idcaract=" & CStr(idValor)
            Else
                cadSql = "DELETE FROM tksvalorcaracteristicas WHERE Idvalor =" & CStr(idValor)
            End If
            IClsManttoTablas.operacion(cadSql)
            Return manConstantes.OPERACION_EXITOSA
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO
        End Try

    End Function

    Public Function actualizaValor(ByRef ent_valor As ClsEnt_ValorCaracteristicas) As Byte

        Try
            ' The row is found by IdValor_ValorCaracteristicas, so the entity must carry an
            ' existing Idvalor.
            cadSql = "UPDATE tksvalorcaracteristicas SET Descripcor='" & Replace(CStr(ent_valor.DescripCor_ValorCaracteristicas), "'", "''") & "',Descriplar='" & Replace(CStr(ent_valor.DescripLarg_ValorCaracteristicas), "'", "''") & "' WHERE Idvalor=" & ent_valor.IdValor_ValorCaracteristicas

            IClsManttoTablas.operacion(cadSql)
            Return manConstantes.OPERACION_EXITOSA
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO

        End Try
    End Function


#End Region

End Class
End Namespace
