' Reads an update configuration file from a fixed subfolder of the data path into a table of
' strings. It passes that table and a flag to CLSVersion.VERIFICAARCHIVOVERSIONTEKNOPROD, and when
' that check returns 1 it shows the FrmCng03 dialog. Afterwards the subfolder is marked normal or
' read-only depending on the check. The function returns the shared FrmCng03.BAND value.
Imports System
Imports System.IO
Imports UpdateDBTP
Imports UpdateDBTP.Clases

Namespace COMERCIAL
Public Class CLSArchivo

    ''' <summary>
    ''' Rows are filled in file order. x lives on the instance but is reset to 0 on each call, so
    ''' rows past the new count keep values from earlier calls. A file with more records than the
    ''' first dimension allows raises IndexOutOfRangeException.
    ''' </summary>
    Dim TABLASARCHIVOCONFIGURACION(TablaVersion.V_NumeroDeTablas, TablaVersion.V_TablasDeRegistro - 1) As String
    Dim x As Integer = 0
    Public Function LeerArchivoActualizacion(ByVal StrRutaDatos As String) As Integer
        Dim Archivo As String = StrRutaDatos + "\" + "DEElroRex"
        Dim BANDERA_APLICAR_ACTUALIZACION As Integer = 0
        x = 0

        Dim dir As System.IO.DirectoryInfo
        dir = New System.IO.DirectoryInfo(Archivo)
        If dir.Exists = True Then
            Dim TK As System.IO.FileStream
            Dim BINARIO As System.IO.BinaryReader
            Dim Archivos() As String
            Archivos = System.IO.Directory.GetFiles(Archivo, "*.TKSPROD")
            If Archivos.Length > 0 Then
                ' The flag is 1 whenever a matching file exists, even if the file holds no
                ' records.
                BANDERA_APLICAR_ACTUALIZACION = 1
                TK = New System.IO.FileStream(Archivos(0), FileMode.Open)
                BINARIO = New System.IO.BinaryReader(TK)
                Try

                ' Each record is seven length-prefixed strings read with BinaryReader.ReadString.
                ' The loop stops once at most one byte remains.
                While BINARIO.BaseStream.Position < (BINARIO.BaseStream.Length - 1)

                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_NombreTabla) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_NumeroDeTablas) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_TablasDeRegistro) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_BaseDeDatosSistema) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_RutaSistema) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_VersionActual) = BINARIO.ReadString()
                    TABLASARCHIVOCONFIGURACION(x, TablaVersion.V_FechaActualizacion) = BINARIO.ReadString()

                    x = x + 1
                End While

                Finally
                ' Closing the reader also closes the FileStream under it.
                BINARIO.Close()
                End Try
            End If
        End If
        If CLSVersion.VERIFICAARCHIVOVERSIONTEKNOPROD(
            My.Settings.TIPOSISTEMA, StrRutaDatos, TABLASARCHIVOCONFIGURACION, BANDERA_APLICAR_ACTUALIZACION) = 1 Then
            Dim FORMA As New UpdateDBTP.FrmCng03
            FORMA.Ruta = StrRutaDatos
            FORMA.ShowDialog()
            If System.IO.Directory.Exists(Archivo) Then dir.Attributes = FileAttributes.Normal
        Else
            If System.IO.Directory.Exists(Archivo) Then dir.Attributes = FileAttributes.ReadOnly
        End If

        ' The value comes from FrmCng03's shared BAND whether or not the dialog was shown on this
        ' call.
        Return FrmCng03.BAND

    End Function

End Class
End Namespace
