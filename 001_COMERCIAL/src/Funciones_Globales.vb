Option Strict Off
Option Explicit On

Imports System.Data.SqlClient.SqlConnection
Imports Microsoft.VisualBasic.Compatibility
Imports COMERCIAL.OdbConnection

Namespace COMERCIAL
Module Funciones_Globales
    Public rushSK As New Librerias.semdesh
    Public rush As New Librerias.SL


    Public Const kUsa_Cliente As Short = 1 'Variable para enviar si se desea usar el grid de /Clientes/Proveedores
    Public Const kUsa_Proveedor As Short = 2 'Variable para enviar si se desea usar el grid de /Clientes/Proveedores
    Public Const kUsa_Ninguno As Short = 3 'Variable para enviar si se desea NO usar el grid de /Clientes/Proveedores

    Public Const kUsa_Detalle_Motvos As Short = 1 'constante si se utilizará el detalle con Motivos
    Public Const kNo_Usa_Detalle_Movtos As Short = 2 'constante si NO se utilizará el detalle con Motivos

    Public Const kUsa_Importe As Short = 1 'constante que indica que se usará el campo importe en el detalle de movimientos
    Public Const kNoUsa_Importe As Short = 2 'constante que indica que NO se usará el campo importe en el detalle de movimientos

    Public gUsaCteoProv As Short
    Public gPrimeraVuelta As Boolean
    Public gUsaMismoCteProv As Boolean
    Public gIdDocto As Integer
    Public gUsaImporte As Boolean
    Public gPrimerMovto As Boolean
    Public gEsTraspaso As Boolean
    Public gRuta As New VB6.FixedLengthString(256)
    Public gDocumentoDe As New VB6.FixedLengthString(23)

    ''' <summary>
    ''' The company is always closed; the SDK itself is ended only for AdminPAQ.
    ''' </summary>
    Sub CerrarEmpresa()

        SDK_ADMW.fCierraEmpresa()
        If sTipoSistema = "AdminPAQ" Then
            SDK_ADMW.fTerminaSDK()
        End If

    End Sub
    ''' <summary>
    ''' Closes the program's database connections (OdbConnection). The SDK is ended by the caller.
    ''' </summary>
    Sub CerrarBD()
        OdbConnection.ODBConnection?.Close()
        OdbConnection.SQLConnection.Close()
        OdbConnection.SQLConnection2.Close()
    End Sub
    Sub MuestraMensaje(ByRef aMensaje As String, ByRef aEstilo As Short, ByRef aTitulo As String)
        MsgBox(aMensaje, aEstilo, aTitulo)
    End Sub

    Sub MensajeError(ByRef aError As Integer)
        ' The SDK writes the message into this buffer. It is prefilled with 8192 spaces so the
        ' length passed matches its real size, and the text is shown with its padding.
        Dim mensaje As New VB6.FixedLengthString(8192)

        mensaje.Value = New String(ChrW(32), 8192)
        SDK_ADMW.fError(aError, mensaje.Value, 8192)
        MsgBox(mensaje.Value, MsgBoxStyle.Critical)
    End Sub
    ''' <summary>
    ''' Builds a fixed-width, null-terminated field: "abc" with size 6 gives "abc", two spaces and
    ''' Chr(0). The caller's variable is overwritten. The size must be greater than the trimmed
    ''' length, or Left receives a negative length and throws.
    ''' </summary>
    Function f_RellenaConBlancos(ByRef aCadena As String, ByRef aTamanio As Short) As String
        Dim rellenar As String
        rellenar = Space(aTamanio)
        Dim tamania As Integer = aTamanio - Len(Trim(aCadena)) - 1
        aCadena = Trim(aCadena) + Left(rellenar, tamania) + Chr(0)
        f_RellenaConBlancos = aCadena
    End Function
    ''' <summary>
    ''' Reverses the padding above: nulls become spaces and the result is trimmed.
    ''' </summary>
    Function f_QuitaCaracterNulo(ByRef aCadena As String) As String
        Dim temp As String
        temp = Replace(aCadena, Chr(0), " ")
        f_QuitaCaracterNulo = Trim(temp)
    End Function
    ''' <summary>
    ''' Values other than 0 to 3 call nothing and return 0. In case 2 only the delete result is
    ''' returned.
    ''' </summary>
    Function f_Termina(ByRef pTipo As Short)
        Dim lError As Integer

        Select Case pTipo
            Case 0
                lError = SDK_ADMW.fCancelarModificacionDocumento

            Case 1
                lError = SDK_ADMW.fBorraDocumento

            Case 2
                lError = SDK_ADMW.fCancelaCambiosMovimiento
                lError = SDK_ADMW.fBorraDocumento

            Case 3
                lError = SDK_ADMW.fCancelaCambiosMovimiento

        End Select

        f_Termina = lError
    End Function

    ''' <summary>
    ''' Quotes are doubled first, and the bracket is escaped before % and _ so the brackets added
    ''' for wildcards are not escaped again: "5%_a'b" becomes "5[%][_]a''b". Meant for LIKE
    ''' patterns.
    ''' </summary>
    Public Function ValidarSQL(ByVal s As String) As String
        s = s.Replace("'", "''")
        s = s.Replace("[", "[[]") 'Reemplace el primer corchete
        s = s.Replace("%", "[%]") 'Reemplacecon los caracteres comodín
        s = s.Replace("_", "[_]")  'Reemplacecon los caracteres comodín
        Return s
    End Function
    ''' <summary>
    ''' AdminPAQ (FoxPro) gets logical literals; any other system gets 1 or 0.
    ''' </summary>
    Public Function ValorFoxPro(ByVal b As Boolean) As String
        '
        'Para Adminpaq
        '1 = .T.
        '0 = .F.
        '
        'Para LORLEREL i
        '1 = 1
        '0 = 0
        '
        Select Case b
            Case True
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Return ".T."
                Else
                    Return "1"
                End If
            Case False
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Return ".F."
                Else
                    Return "0"
                End If
        End Select

    End Function

End Module
End Namespace
