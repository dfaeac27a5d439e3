' About dialog: on load it queries RegistroAdminPaq, applies the shared form setup titled "Acerca
' de", and shows a random GUID and the running assembly's file version. Aceptar closes it.
Option Strict Off
Imports System.Windows.Forms

Namespace COMERCIAL
Public Class FrmGen12
    Dim ICLSConfiguraControl As CLSConfiguraControl = New CLSConfiguraControl
    Dim iRegistroAdminPaq As RegistroAdminPaq = New RegistroAdminPaq
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar.Click
        Me.Close()
    End Sub

    Private Sub FrmGen12_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim informacion As String = iRegistroAdminPaq.get_information_winpaq(12, "xl374dys")
        ICLSConfiguraControl.InicializaForm(Me, "Acerca de")
        ' A new GUID is generated on each load, so the label changes every time the dialog opens.
        Me.lblGuid.Text = Guid.NewGuid.ToString
        Dim ruta As String = System.Reflection.Assembly.GetExecutingAssembly().Location
        Dim infoVersion As String = Diagnostics.FileVersionInfo.GetVersionInfo(ruta).FileVersion

        lblVersion.Text = infoVersion
    End Sub

End Class
End Namespace
