' Reads the product installation data, the connection settings, the evaluation state and the
' version marker from the Windows registry. Each lookup tries the 64-bit redirect node first and
' then the plain SOFTWARE path. get_informacion_Produccion fills the shared OdbConnection settings
' and uses Desencriptar, which depends on the des, hashmd5 and myKey fields. checaVersion reads
' OdbConnection.sTipoSistema to choose its key, so the connection type must be set before it is
' called. getRevisaDemo checks an encrypted date from a file against a date stored in the
' registry.
Imports Microsoft.Win32
Imports System.Text
Imports System.Security.Cryptography

Namespace COMERCIAL
Public Class RegistroAdminPaq
    ''' <summary>
    ''' Read only by Desencriptar, which derives the TripleDES key from the MD5 hash of this text.
    ''' </summary>
    Private myKey As String = "YOUR_ENCRYPTION_KEY"
    Private des As New TripleDESCryptoServiceProvider
    Private hashmd5 As New MD5CryptoServiceProvider

    ' The opcion values of get_information_winpaq.
    Public Enum TipoInformacion As Byte
        DirectorioBase = 1
        RutaDatos = 2
        DirectorioReportes = 3
    End Enum
    Public Enum TipoAplicacion As Byte
        AplicacionAdminPAQ = 4
    End Enum

    ''' <summary>
    ''' Returns "" when the product key is absent in both views or opcion is not 1 to 4. Option 4
    ''' returns only the text before the first dot of VERSION, so "12.3.1" gives "12". It expects a
    ''' dot to be present.
    ''' </summary>
    Public Function get_information_winpaq(ByVal opcion As Byte, ByVal ProductoS As String) As String 'Informacion en el registro de Windows
        Dim VarBySwitch As String = ""
        ''Buscamos en sistema de 64 bits
        Dim regeditkey1 As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Computación en Acción, SA CV\" & ProductoS, False)
        If regeditkey1 Is Nothing Then
            'Buscamos en un sistema de 32 bits
            regeditkey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Computación en Acción, SA CV\" & ProductoS, False)
        End If

        If Not regeditkey1 Is Nothing Then
            If opcion = 1 Then
                VarBySwitch = CStr(regeditkey1.GetValue("DIRECTORIOBASE")).ToString()
            End If
            If opcion = 2 Then
                VarBySwitch = CStr(regeditkey1.GetValue("DIRECTORIODATOS")).ToString()
            End If
            If opcion = 3 Then
                VarBySwitch = CStr(regeditkey1.GetValue("DIRECTORIOREPORTES")).ToString()
            End If
            If opcion = 4 Then
                Dim VStr As String = CStr(regeditkey1.GetValue("VERSION")).ToString()
                VarBySwitch = VStr.Substring(0, VStr.IndexOf("."))
            End If

            regeditkey1.Close()
        End If

        regeditkey1 = Nothing

        Return VarBySwitch
    End Function
    ''' <summary>
    ''' Compares the major number in the executing assembly's Comments attribute with the installed
    ''' product's major version. It returns 1 when they match and 3 when the assembly is exactly one
    ''' major ahead, for example 13 against 12. Otherwise it shows a warning and returns 0.
    ''' </summary>
    Public Function ClsValidaVersion()
        Dim VerPaq As String = get_information_winpaq(4, "AdminPAQ")
        Dim sStrCarpLib As String = System.Reflection.Assembly.GetExecutingAssembly.Location()
        Dim currentVersion As String = FileVersionInfo.GetVersionInfo(sStrCarpLib).Comments.ToString()
        currentVersion = currentVersion.Substring(0, currentVersion.IndexOf("."))

        If currentVersion = VerPaq Then
            Return 1
        End If
        If VerPaq <> "" AndAlso CInt(currentVersion) = CInt(VerPaq) + 1 Then
            Return 3
        End If

        Dim msg As String = "No se puede ejecutar el sistema, Esta versión de AdminPaq no es Compatible con LORLEREL i® Producción." & vbCr & vbCr
        msg = msg & "Versión Actual de AdminPaq: " & VerPaq
        MessageBox.Show(msg, "Versión Requerida de AdminPaq: " & currentVersion, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Return 0
    End Function
    'Valida Información del registro
    Public Function get_information_TeknoProd(ByVal opcion As Byte) As Date 'Informacion en el registro de Windows
        Dim VarBySwitch As Date
        Dim regeditkey1 As RegistryKey = Registry.ClassesRoot.OpenSubKey(".xln\xl374dys", False)
        If opcion = 1 Then
            If Not regeditkey1 Is Nothing Then
                VarBySwitch = CDate(regeditkey1.GetValue("IcfVFCfFb4gSlnnhuBrTOw=="))

                regeditkey1.Close()
            End If
        End If


        regeditkey1 = Nothing

        Return VarBySwitch
    End Function
    ''' <summary>
    ''' Decrypts a date from the "stumb" file under StrCadRuta through CLSEncripta. It then counts
    ''' 30 minus the days elapsed since that date, so a date 10 days ago gives 20. The checks run in
    ''' a fixed order: positive count, fixed calendar cutoff, missing registry date, date mismatch,
    ''' count above 15, and finally a message with the remaining days. True comes with the error and
    ''' expiry messages.
    ''' </summary>
    Public Function getRevisaDemo(ByVal StrCadRuta As String) As Boolean
        Dim dtLibre As DateTime
        Dim intCont As Integer
        Dim lObjEncriptar As New CLSEncripta(StrCadRuta & "\stumb")
        Dim ldateFecVen As Date = CDate(lObjEncriptar.desencripta)
        Dim dtAhora As DateTime
        dtAhora = DateAndTime.Now()
        ' The Double result is rounded when it is stored in the Integer.
        intCont = 30 - (dtAhora - ldateFecVen).TotalDays
        Dim sFechAlt As Date = get_information_TeknoProd(1)

        If intCont > 0 Then
            MessageBox.Show("Se realizo una instalación erronea, favor de enviar el error a info@proveedor.example", "Error -11", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If

        dtLibre = Now.Date()
        If DateTime.Now >= New DateTime(2020, 1, 1) Then
            MessageBox.Show("Se termino el tiempo de vigencia para la evaluación de este demo" & vbCr & "Solicite un nuevo sistema a info@proveedor.example, o a traves de la pagina wwww.proveedor.example", "Error -15", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If
        If sFechAlt.Date = Date.MinValue Then
            MessageBox.Show("Baje el nivel del UAC (Configuración de Control de Cuentas de Usuario) o desactive su antivirus para la instalación del sistema", "Atención...")
            Return False
        End If

        ' Only the date parts are compared, so the time of day stored in either source does not
        ' matter.
        If ldateFecVen.Date <> sFechAlt.Date Then
            MessageBox.Show("El sistema no tiene licencia de uso", "Error -10", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        If intCont > 15 Then
            MessageBox.Show("¡Su tiempo de Evaluación se ha vencido", "Atención", MessageBoxButtons.OK)
            Return True
        End If
        MessageBox.Show("¡Le quedan " & intCont.ToString & " dias de evaluación", "Atención", MessageBoxButtons.OKCancel)

        Return False
    End Function
    ''' <summary>
    ''' Copies the server, user, password and database name into the shared OdbConnection fields.
    ''' The stored password is Base64 TripleDES text that is decrypted before use. It returns 1 when
    ''' the key exists. Otherwise it falls through and returns the Byte default, 0.
    ''' </summary>
    Public Function get_informacion_Produccion() As Byte
        Dim regeditkey1 As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
        If regeditkey1 Is Nothing Then
            regeditkey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
        End If
        If Not regeditkey1 Is Nothing Then

            OdbConnection.sInstancia = CStr(regeditkey1.GetValue("Dirección IP."))
            OdbConnection.sInstancia = CStr(regeditkey1.GetValue("Instancia"))
            OdbConnection.sUsuario = CStr(regeditkey1.GetValue("Usuario"))
            OdbConnection.sPassword = CStr(regeditkey1.GetValue("Contraseña"))
            OdbConnection.sPassword = Desencriptar(OdbConnection.sPassword)
            OdbConnection.sBaseDatos = CStr(regeditkey1.GetValue("BASE DE DATOS"))
            ' In Visual Basic, comparing a String with Nothing using = is also true for "", so a
            ' blank value also gets the default name.
            If OdbConnection.sBaseDatos = Nothing Then
                OdbConnection.sBaseDatos = "CompacWAdmin"
            End If

            regeditkey1.Close()
            Return 1
        End If

    End Function
    'Tipo de sistema que se quiere utilizar
    Public Function get_TipoSistema() As Byte 'Informacion en el registro de Windows
        Dim VarBySwitch As Byte
        Dim regeditkey1 As RegistryKey = Registry.ClassesRoot.OpenSubKey(".xlns\xl360sys", False)
        VarBySwitch = 0
        If regeditkey1 Is Nothing Then
            VarBySwitch = 1
        Else
            regeditkey1.Close()
        End If
        Return VarBySwitch
    End Function
    ''' <summary>
    ''' Only reads; nothing is written. A TIPOSISTEMA value under the product key takes priority,
    ''' and the result is "" when neither source has a value.
    ''' </summary>
    Public Function set_TipoSystem() As String
        Dim regeditkey1 As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
        If regeditkey1 Is Nothing Then
            regeditkey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Computación en Acción, SA CV\LORLEREL I PRODUCCION", False)
        End If
        Dim sVar As String = ""
        If Not regeditkey1 Is Nothing Then
            sVar = CStr(regeditkey1.GetValue("TIPOSISTEMA"))
            regeditkey1.Close()
        End If
        ' The system chosen at the first start (FrmGen18 keeps it as tipoSys) where the key holds none.
        Dim sistema As RegistryKey = Registry.ClassesRoot.OpenSubKey(".xlns\xl360sys", False)
        If sVar = "" AndAlso sistema IsNot Nothing Then sVar = CStr(sistema.GetValue("tipoSys"))
        If sistema IsNot Nothing Then sistema.Close()

        Return sVar

    End Function
    ''' <summary>
    ''' Whitespace-only input returns "" before any decoding. Otherwise the 16-byte MD5 digest of
    ''' myKey serves as a two-key TripleDES key in ECB mode. The input must be valid Base64, and the
    ''' plaintext is read as ASCII.
    ''' </summary>
    Private Function Desencriptar(ByVal texto As String) As String
        If Trim(texto) = "" Then Return ""

        des.Key = hashmd5.ComputeHash((New UTF8Encoding).GetBytes(myKey))
        des.Mode = CipherMode.ECB
        Dim desencrypta As ICryptoTransform = des.CreateDecryptor()
        Dim buffer() As Byte = Convert.FromBase64String(texto)
        Return Encoding.ASCII.GetString(desencrypta.TransformFinalBlock(buffer, 0, buffer.Length))

    End Function
    Public Function checaVersion(ByRef sNuevaVersion As String) As Byte
        Dim regeditkey1 As RegistryKey
        Dim sStrCarpLib As String = System.Reflection.Assembly.GetExecutingAssembly.Location()
        Dim miFileVer As String = FileVersionInfo.GetVersionInfo(sStrCarpLib).FileVersion
        ' The class-root key is used when OdbConnection.sTipoSistema equals this literal; any
        ' other type uses the vendor key under HKLM.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            regeditkey1 = Registry.ClassesRoot.OpenSubKey(".xln\xl374dys", False)
        Else
            regeditkey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Gartetra Tech\ConexioDB", False)
        End If


        If Not regeditkey1 Is Nothing Then
            Dim lstValueNames As String() = regeditkey1.GetValueNames()
            Dim iExisteVer As Byte = 0
            For Each sName As String In lstValueNames
                If sName = "Version" Then
                    iExisteVer = 1
                    Exit For
                End If
            Next
            If iExisteVer = 0 Then
                ' The read-only handle is closed and the key reopened writable, because SetValue
                ' fails on a key opened with writable False.
                regeditkey1.Close()
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    regeditkey1 = Registry.ClassesRoot.OpenSubKey(".xln\xl374dys", True)
                Else
                    regeditkey1 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Gartetra Tech\ConexioDB", True)
                End If
                regeditkey1.SetValue("Version", miFileVer)
                checaVersion = 5
            Else
                Dim miFileVerReg As String = CStr(regeditkey1.GetValue("Version"))
                ' Only the text before the first dot is compared, so minor or build changes still
                ' return 2.
                If miFileVerReg.Split("."c)(0) <> miFileVer.Split("."c)(0) Then
                    checaVersion = 3
                Else
                    checaVersion = 2
                End If
            End If
        End If

        sNuevaVersion = miFileVer
        If Not regeditkey1 Is Nothing Then
            regeditkey1.Close()
        End If

    End Function
End Class
End Namespace
