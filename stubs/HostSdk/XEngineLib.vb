' Plain stand-in for the host program's engine library XEngineLib (not the real library).
' SDK_PRO.ConnectToDatabase uses clsMain.DataLayer: it names an INI file and a section, reads keys
' with GetIni and asks CreateConnectionByIniFile for a connection. The stand-in reads the INI file
' for real and hands back a SqlConnection to the section's DataSource (Nothing when there is none).
Imports System.IO

Namespace XEngineLib

    Public Class clsMain
        Public ReadOnly Property DataLayer As New DataLayer
    End Class

    Public Class DataLayer
        Public Property IniFile As String
        Public Property DBSection As String

        ''' <summary>The value of key in the current section of IniFile; "" when the file, section or key is missing.</summary>
        Public Function GetIni(ByVal key As String) As String
            If String.IsNullOrEmpty(IniFile) OrElse Not File.Exists(IniFile) Then Return ""
            Dim seccion As String = ""
            For Each linea As String In File.ReadAllLines(IniFile)
                Dim l As String = linea.Trim()
                If l.StartsWith("[") AndAlso l.EndsWith("]") Then
                    seccion = l.Substring(1, l.Length - 2).Trim()
                ElseIf String.Equals(seccion, DBSection, StringComparison.OrdinalIgnoreCase) AndAlso l.Contains("=") Then
                    Dim i As Integer = l.IndexOf("="c)
                    If String.Equals(l.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                        Return l.Substring(i + 1).Trim()
                    End If
                End If
            Next
            Return ""
        End Function

        Public Function CreateConnectionByIniFile() As SqlConnection
            Dim origen As String = GetIni("DataSource")
            If origen = "" Then Return Nothing
            Dim cadena As New SqlConnectionStringBuilder()
            cadena.DataSource = origen
            Return New SqlConnection(cadena.ConnectionString)
        End Function
    End Class

End Namespace
