' Hides the current date and time in a file and reads it back. encripta turns Date.Now's text into
' UTF-8 bytes and XORs them with the same number of random bytes. It writes the XORed bytes, then
' the random bytes each shifted up by 100 modulo 256, so the file is twice the data length.
' desencripta splits the file into halves, shifts the second half back down by 100 and XORs it
' with the first half to rebuild the text.
Imports System.IO

Namespace COMERCIAL
Public Class CLSEncripta
    Dim nombre As String
    Dim datos As Byte()
    Dim length_buffer As Integer
    Private encoding As New System.Text.UTF8Encoding
    ''' <summary>
    ''' The path is kept as given; encripta creates or overwrites that file, and desencripta expects
    ''' one laid out by encripta.
    ''' </summary>
    Public Sub New(ByRef nom As Object)
        nombre = nom
    End Sub

    Public Sub encripta()
        datos = encoding.GetBytes(Date.Now.ToString)
        length_buffer = datos.Length
        Dim stream_buffer As FileStream = File.Create(nombre)
        Dim bytesaleatorios As Byte() = getAleatorios(length_buffer)
        ' The XOR must use the random bytes before sumaAleatorios shifts them, because
        ' sumaAleatorios rewrites the array it receives rather than working on a copy.
        Dim cadena As Byte() = suma(datos, bytesaleatorios)
        stream_buffer.Write(getMerge(cadena, sumaAleatorios(bytesaleatorios)), 0, length_buffer * 2)
        stream_buffer.Close()
    End Sub

    Public Function desencripta() As String
        Dim str As String = ""
        Dim stream_buffer As FileStream = File.OpenRead(nombre)
        Dim dat As Byte() = New Byte(stream_buffer.Length - 1) {}
        Dim cad As Byte() = New Byte((stream_buffer.Length / 2) - 1) {}
        Dim bale As Byte() = New Byte((stream_buffer.Length / 2) - 1) {}
        Try
            Dim x As Integer = stream_buffer.Read(dat, 0, stream_buffer.Length)
            cad = getbytescadena(dat)
            bale = getbytesAleatorios(dat)
            ' restaAleatorios undoes the shift: a stored 44 becomes (44 - 100 + 256) Mod 256 =
            ' 200. XORing with that same byte then restores the original, since (a Xor k) Xor k =
            ' a.
            Dim datos As Byte() = resta(cad, restaAleatorios(bale))
            str = encoding.GetString(datos)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        stream_buffer.Close()
        Return str
    End Function

    Private Function suma(ByVal cadena As Byte(), ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        ' conver is the same array as cadena, so the input is overwritten and returned. suma and
        ' resta are identical because XOR is its own inverse.
        Dim conver As Byte() = cadena
        For i As Integer = 0 To cadena.Length - 1
            conver(i) = cadena(i) Xor valores(i)
        Next
        retval = conver
        Return retval
    End Function

    Private Function resta(ByVal cadena As Byte(), ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        Dim conver As Byte() = cadena
        For i As Integer = 0 To cadena.Length - 1
            conver(i) = cadena(i) Xor valores(i)
        Next
        retval = conver
        Return retval
    End Function

    Private Function getAleatorios(ByVal numerobytes As Integer) As Byte()
        Dim retval As Byte()
        Dim r As New Random()
        Dim bytes As Byte() = New Byte(numerobytes - 1) {}
        For i As Integer = 0 To bytes.Length - 1
            ' Next's upper bound is exclusive, so each byte falls in 0 to 254.
            bytes(i) = r.Next(0, 255)
        Next
        retval = bytes
        Return retval
    End Function

    Private Function getMerge(ByVal bytes1 As Byte(), ByVal bytes2 As Byte()) As Byte()
        Dim retval As Byte()
        Dim bytes As Byte() = New Byte(bytes1.Length * 2 - 1) {}
        For i As Integer = 0 To bytes1.Length - 1
            bytes(i) = bytes1(i)
        Next
        For i As Integer = 0 To bytes2.Length - 1
            bytes(i + bytes1.Length) = bytes2(i)
        Next
        retval = bytes
        Return retval
    End Function


    Private Function getbytescadena(ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        Dim bytes As Byte() = New Byte(valores.Length / 2 - 1) {}
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = valores(i)
        Next
        retval = bytes
        Return retval
    End Function

    Private Function getbytesAleatorios(ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        Dim bytes As Byte() = New Byte(valores.Length / 2 - 1) {}
        For i As Integer = 0 To bytes.Length - 1
            bytes(i) = valores(i + bytes.Length)
        Next
        retval = bytes
        Return retval
    End Function

    Private Function sumaAleatorios(ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        Dim bytes As Byte() = valores
        For i As Integer = 0 To valores.Length - 1
            ' The sum is computed as Integer, so 200 + 100 = 300 wraps to 44 through Mod 256
            ' instead of overflowing the Byte.
            bytes(i) = CByte((valores(i) + 100) Mod 256)
        Next
        retval = bytes
        Return retval
    End Function

    Private Function restaAleatorios(ByVal valores As Byte()) As Byte()
        Dim retval As Byte()
        Dim bytes As Byte() = valores
        For i As Integer = 0 To valores.Length - 1
            bytes(i) = CByte((valores(i) - 100 + 256) Mod 256)
        Next
        retval = bytes
        Return retval
    End Function
End Class
End Namespace
