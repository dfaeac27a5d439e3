' Reads the install paths of registered products from the registry and writes a date into it.
' infcw returns one directory value from a product's key under HKEY_LOCAL_MACHINE. CompSistema
' uses infcw to store the AdminPAQ base and data paths in the class fields and closes
' FrmGen001_Empresas when either one is missing. ponerFechaReg stores a date string in a fixed key
' when that key can be opened for writing.
Imports CODECABcw
Imports SICONT.CLS_GLOBALES

Imports System.Data.OleDb
Imports Microsoft.Win32

Namespace COMERCIAL
Public Class ClsInfoCW

    'Información de CONTPAQ i

    'DECLARACIÓN DE VARIABLES GLOBALES
    Dim strcadprog As String 'Nombre de la carpeta en donde se localiza el Comercial visual DataSQL Server
    Dim strcarruta As String 'Ruta donde se localiza la carpeta donde se genera el archivo *.ini para la conexion con el SQL

    'Para buscar el directorio base y el de datos del CW si no se encuentra la ruta
    Dim IClsdevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Tries the WOW6432Node key first and falls back to the native key only when the first is
    ''' absent. opcion 1, 2 or 3 returns DIRECTORIOBASE, DIRECTORIODATOS or DIRECTORIOREPORTES. Any
    ''' other opcion, or a missing key, returns an empty string.
    ''' </summary>
    Public Function infcw(ByVal opcion As Byte, ByRef productos As String)
        Dim ruta_registro As String = String.Empty
        Dim regkey As Microsoft.Win32.RegistryKey

        regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Computación en Acción, SA CV\" & productos)

        If regkey Is Nothing Then
            regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Computación en Acción, SA CV\" & productos)
        End If

        If regkey IsNot Nothing Then

            If opcion = 1 Then
                ruta_registro = regkey.GetValue("DIRECTORIOBASE").ToString()
            End If

            If opcion = 2 Then
                ruta_registro = regkey.GetValue("DIRECTORIODATOS").ToString()
            End If

            If opcion = 3 Then
                ruta_registro = regkey.GetValue("DIRECTORIOREPORTES").ToString()
            End If

            regkey.Close()
        End If

        regkey = Nothing

        infcw = ruta_registro

    End Function

    ''' <summary>
    ''' The data path is read only after the base path is found. Exceptions are shown in a message
    ''' box and do not propagate.
    ''' </summary>
    Sub CompSistema()

        Try
            strcadprog = infcw(1, "AdminPAQ")
            If strcadprog = "" Then
                MessageBox.Show("No se encuentra instalado el AdminPAQ", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
                FrmGen001_Empresas.Close()
            Else
                strcarruta = infcw(2, "AdminPAQ")
                If strcarruta = "" Then
                    MessageBox.Show("No se encuentra la ruta de datos del AdminPAQ, consulte a su administrador", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    FrmGen001_Empresas.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the key for writing under HKEY_LOCAL_MACHINE and stores fecha as the string value
    ''' FechaValue. If OpenSubKey returns Nothing, nothing is written.
    ''' </summary>
    Public Sub ponerFechaReg(ByVal fecha As String)

        Dim user As String = Environment.UserDomainName + "\" + Environment.UserName
        Dim sec As System.Security.AccessControl.RegistrySecurity = New System.Security.AccessControl.RegistrySecurity()
        Dim rp As System.Security.Permissions.RegistryPermission = New System.Security.Permissions.RegistryPermission _
            (System.Security.Permissions.RegistryPermissionAccess.Write, _
             "SOFTWARE\Wow6432Node\ElroRex\RenvoRo V. 2.0.0")

        sec.AddAccessRule(New System.Security.AccessControl.RegistryAccessRule _
            (user, System.Security.AccessControl.RegistryRights.FullControl, _
             System.Security.AccessControl.InheritanceFlags.ContainerInherit, _
             System.Security.AccessControl.PropagationFlags.None, _
             System.Security.AccessControl.AccessControlType.Allow))

        rp.AddPathList(System.Security.Permissions.RegistryPermissionAccess.Read, _
                       "SOFTWARE\Wow6432Node\ElroRex\RenvoRo V. 2.0.0")

        Dim regKey As Microsoft.Win32.RegistryKey

        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ElroRex\RenvoRo V. 2.0.0", True)

        If regKey IsNot Nothing Then
            regKey.SetValue("FechaValue", fecha, Microsoft.Win32.RegistryValueKind.String)
            regKey.Close()

        End If
    End Sub

End Class
End Namespace
