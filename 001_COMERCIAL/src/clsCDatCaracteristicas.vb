' Builds INSERT, UPDATE and DELETE statements for the tkscaracteristicas table and hands each to
' ClsManttoTablas.operacion. Deleting a characteristic first deletes its values through
' ClsCDatValorCaracteristicas, so the value rows go before their parent. Every method catches
' exceptions, shows the message and returns a manConstantes status byte.
Imports System
Imports System.Data.OleDb
Namespace COMERCIAL
Public Class clsCDatCaracteristicas

    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' One statement buffer shared by all methods of the instance; each method overwrites it before
    ''' use.
    ''' </summary>
    Dim cadSql As String = Nothing

#Region "Metodes"

    Public Function agregar(ByRef entCaracteristica As ClsEnt_Caracteristicas) As Byte
        Try
            ' Codigo and Descrip are trimmed and have single quotes doubled; Orden is written
            ' unquoted, so it must hold numeric text. Idcaract is not supplied here.
            cadSql = "INSERT INTO tkscaracteristicas(Codigo,Descrip,Orden)VALUES('" & CStr(entCaracteristica.Codigo_caracteristicas.ToString.Trim().Replace("'", "''")) & "','" &
                     CStr(entCaracteristica.Descrip_Caracteristica.ToString().Trim().Replace("'", "''")) & "'," & CStr(entCaracteristica.Orden_Caracteristicas.ToString.Trim()) & ")"
            IClsManttoTablas.operacion(cadSql)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO

        Finally

        End Try
        Return manConstantes.OPERACION_EXITOSA

    End Function

    Public Function elimina(ByRef idCaract As Integer) As Byte

        Try

            Dim ClsCDatValorCaracteristicas As New ClsCDatValorCaracteristicas
            ' Values are removed by Idcaract first; when that fails, the characteristic row is
            ' kept and failure is returned.
            If ClsCDatValorCaracteristicas.eliminaValor(idCaract, manConstantes.CARACTERISTICAS) = manConstantes.OPERACION_EXITOSA Then
                cadSql = "DELETE FROM tkscaracteristicas WHERE Idcaract=" & CStr(idCaract)
                IClsManttoTablas.operacion(cadSql)
            Else
                Return manConstantes.OPERACION_FALLO
            End If
            Return manConstantes.OPERACION_EXITOSA
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return manConstantes.OPERACION_FALLO
        End Try

    End Function

    Public Function actualiza(ByRef idCaract As Integer, ByRef entCaracteristica As ClsEnt_Caracteristicas) As Byte

        Try
            ' Unlike agregar, the texts are not trimmed here, and Orden is left unchanged.
            cadSql = "UPDATE tkscaracteristicas SET Codigo='" & Replace(CStr(entCaracteristica.Codigo_caracteristicas), "'", "''") &
                                  "',Descrip='" & Replace(CStr(entCaracteristica.Descrip_Caracteristica), "'", "''") & "' WHERE Idcaract=" & CStr(idCaract)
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
