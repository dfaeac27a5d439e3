' Signs a user into the system against table tbl00001tk and then hands control to FrmPrincipal. On
' load, the form reads the system type and connection settings from the registry and opens the
' connection. Pressing Enter or Button1 runs aceptar, which looks up the user's name, id and
' stored password, then calls MinMay to compare them. MinMay sets salir before closing, and the
' HandleDestroyed handler reads salir to decide between opening FrmPrincipal and tearing down
' rushSK. If the lookup raises an OleDbException other than the exclusive-lock message, the form
' installs an embedded OLE DB setup package and closes.
Imports System.Data.OleDb
Imports LANTERO_DB
Imports System.Windows.Forms
Namespace COMERCIAL
Public Class FrmGen06
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iClsGeneraTablas As New ClsGeneraTablas
    Private iRegistroAdminPaq As New RegistroAdminPaq()
    Private iClsellenaControl As New CLSLlenaControl
    Private iClsManttoTablas As New ClsManttoTablas()
    Private iClsFuncionesSDK As New ClsFuncionesSDK()
    ''' <summary>
    ''' Set to 1 only by a successful login in MinMay; any other way of closing leaves it 0.
    ''' </summary>
    Private salir As Byte = 0
    ''' <summary>
    ''' Counts wrong passwords; aceptar stops checking once it passes 3.
    ''' </summary>
    Private contador As Integer = 0
    Private sIdUser As String

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf FrmGen06_Load
    End Sub

    ''' <summary>
    ''' Reads the system type and the connection settings from the registry (the first run asks
    ''' for the system type in FrmGen18) and connects to the database that holds tbl00001tk.
    ''' </summary>
    Private Sub FrmGen06_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This assignment must come before the branch below, which tests sTipoSistema to pick the
        ' connection source.
        OdbConnection.sTipoSistema = iRegistroAdminPaq.set_TipoSystem()
        If iRegistroAdminPaq.get_TipoSistema() = 1 Then
            FrmGen18.ShowDialog()
        End If
        iRegistroAdminPaq.get_informacion_Produccion()
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.CreaConnection(iRegistroAdminPaq.get_information_winpaq(2, "AdminPAQ"), OdbConnection.sTipoSistema)
        Else
            OdbConnection.CreaConnection(OdbConnection.sBaseDatos, OdbConnection.sTipoSistema)
        End If
    End Sub

    ''' <summary>
    ''' Shows FrmGen16 owned by this form and pumps messages so it paints. It then blocks the UI
    ''' thread for 30 seconds before closing and disposing it.
    ''' </summary>
    Private Sub ShowSplash()
        Dim splash As New FrmGen16
        splash.Owner = Me
        splash.Show()
        Application.DoEvents()
        System.Threading.Thread.Sleep(30000)
        splash.Close()
        splash.Dispose()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        aceptar()
    End Sub
    ''' <summary>
    ''' Password stored for the typed user name, filled by aceptar before MinMay compares it with
    ''' txtClave.
    ''' </summary>
    Private acceso As String
    Private OleDbConexion As OleDbConnection

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a '...' SQL literal, for example O'Neil
    ''' becomes O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    Private Sub txtClave_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClave.KeyPress
        Dim tecla As String
        tecla = e.KeyChar
        If (tecla = Chr(13)) Then
            aceptar()
        End If
    End Sub
    Public Sub MinMay()
        Try
            If acceso = txtClave.Text Then
                sIdUser = iCLSdevuelveDts.DevuelveValor("idUser", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                ' The code takes the text "NULL" to mean that no row matched; in that case the
                ' form stays open with no message.
                If sIdUser <> "NULL" Then
                    ' A true Acceso value denies entry: the form closes with salir still 0, so
                    ' HandleDestroyed does not open FrmPrincipal.
                    If iCLSdevuelveDts.DevuelveValor("Acceso", "tbl00001tk", "WHERE" _
                    & " Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S") = True Then
                        MsgBox("Lo sentimos no tiene acceso al sistema" + Chr(13) + "pongase en contacto con el administrador de sistemas")
                        Me.Close()
                    Else
                        ' Must be set before Close, because closing destroys the handle and
                        ' HandleDestroyed reads this flag.
                        salir = 1
                        Me.Close()
                    End If
                End If
            Else
                MsgBox("Contraseña incorrecta", MsgBoxStyle.Exclamation)
                txtClave.Text = ""
                contador += 1
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Dim StrCadRuta As String
    Dim StrCadPrograma As String
    Private Sub aceptar()
        Try
            ' With contador starting at 0, calls at 0, 1, 2 and 3 are checked, which allows four
            ' tries; the next call just closes the form.
            If contador <= 3 Then

                Dim nombrec As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    nombrec = iCLSdevuelveDts.DevuelveValor("paterno", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    nombrec = nombrec.Trim & " " & iCLSdevuelveDts.DevuelveValor("materno", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    nombrec = nombrec.Trim & " " & iCLSdevuelveDts.DevuelveValor("nombre", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    FrmPrincipal.SNomusuario = nombrec
                    FrmPrincipal.Susuario = iCLSdevuelveDts.DevuelveValor("iduser", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S")
                    ' Fetched by user name alone, so MinMay can tell a wrong password (mismatch)
                    ' apart from a match.
                    acceso = iCLSdevuelveDts.DevuelveValor("clave", "tbl00001tk", "WHERE nombre='" & TextoSql(txtUser.Text) & "'", "S")
                Else
                    ' This branch wraps each name part in ISNULL, so a missing surname comes back
                    ' as an empty string.
                    nombrec = iCLSdevuelveDts.DevuelveValor("ISNULL(paterno, '') ", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    nombrec = nombrec.Trim & " " & iCLSdevuelveDts.DevuelveValor("ISNULL(materno, '')", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    nombrec = nombrec.Trim & " " & iCLSdevuelveDts.DevuelveValor("ISNULL(nombre, '')", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S").Trim
                    FrmPrincipal.SNomusuario = nombrec
                    FrmPrincipal.Susuario = iCLSdevuelveDts.DevuelveValor("iduser", "tbl00001tk", "WHERE Clave='" & TextoSql(txtClave.Text) & "' and nombre='" & TextoSql(txtUser.Text) & "'", "S")
                    acceso = iCLSdevuelveDts.DevuelveValor("clave", "tbl00001tk", "WHERE nombre='" & TextoSql(txtUser.Text) & "'", "S")
                End If
                MinMay()
            Else
                Me.Close()
            End If
        Catch ex As OleDbException

            ' This exact message is treated as the table being held open exclusively; the user is
            ' told so and nothing is installed.
            If ex.Message = "Cannot open file c:\compacw\empresas\tbl00001tk.dbf." Then
                MessageBox.Show("La tabla esta abierta de forma exclusiva", "Atención")
                Exit Sub
            Else
                MessageBox.Show("Se instalara el conector a la BDD, al terminar reinicie su Sistema por favor", "Atención")
                StrCadRuta = "C:\TemporalPRINOVIO"

                If IO.Directory.Exists(StrCadRuta) = False Then
                    IO.Directory.CreateDirectory(StrCadRuta)
                End If
                ' The embedded setup package is written out only if it is not already in the
                ' folder.
                If IO.File.Exists(StrCadRuta & "\VFPOLEDBSetup.msi") = False Then
                    Dim Buffer() As Byte = My.Resources.VFPOLEDBSetup
                    Dim stream As New IO.FileStream(StrCadRuta & "\VFPOLEDBSetup.msi", IO.FileMode.Create, IO.FileAccess.Write)
                    stream.Write(Buffer, 0, Buffer.Length)
                    stream.Flush()
                    stream.Close()
                End If
                Dim aFileStream As System.IO.FileStream
                aFileStream = IO.File.Create("C:/TemporalPRINOVIO/OLEDB.bat")
                aFileStream.Close()
                Dim smArchivo As IO.StreamWriter
                smArchivo = System.IO.File.CreateText("C:/TemporalPRINOVIO/OLEDB.bat")
                ' The batch file starts the package with /quiet. Shell runs it hidden and does not
                ' wait, and the form then closes.
                smArchivo.WriteLine("start C:/TemporalPRINOVIO/VFPOLEDBSetup.msi /quiet")
                smArchivo.Close()
                Shell("C:/TemporalPRINOVIO/OLEDB.bat", vbHide, False)
                Me.Close()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' fTerminaSDK is called only when the SDK was started; salir stays 0, so HandleDestroyed
        ' calls Destruir.
        If OdbConnection.bIniciaSDK = True Then
            SDK_ADMW.fTerminaSDK()
        End If
        Me.Close()
    End Sub

    Private Sub btnConcep_Click(sender As Object, e As EventArgs) Handles btnConcep.Click

    End Sub

    Private Sub FrmGen06_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        Try
            If salir = 1 Then
                FrmPrincipal.Usuario = sIdUser
                ' Opens the main form modally with the id captured in MinMay, after this form's
                ' handle is gone.
                FrmPrincipal.ShowDialog()

            Else
                Funciones_Globales.rushSK.Destruir()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnConcep_MouseDown(sender As Object, e As MouseEventArgs) Handles btnConcep.MouseDown
        ' The password is shown while the button is held: the copy appears on mouse down and is
        ' hidden on mouse up.
        txtClave2.Visible = True
        txtClave2.Text = txtClave.Text
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub txtClave2_TextChanged(sender As Object, e As EventArgs) Handles txtClave2.TextChanged
        ' Keeps the copy equal to txtClave, so any edit typed into txtClave2 is overwritten at
        ' once.
        txtClave2.Text = txtClave.Text
    End Sub

    Private Sub btnConcep_MouseUp(sender As Object, e As MouseEventArgs) Handles btnConcep.MouseUp
        txtClave2.Visible = False
    End Sub
End Class
End Namespace
