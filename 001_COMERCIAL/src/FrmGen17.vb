' On load, the form shows the version and date, reads a license serial from a shell API object,
' sets up its own appearance, and points the embedded browser at an about page with that serial in
' the query string; any exception is only shown in a message box.
Imports System.Windows.Forms
Imports System.Drawing


Namespace COMERCIAL
Public Class FrmGen17

    Private iclsConfiguraControl As New CLSConfiguraControl

    Private Sub FrmGen17_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oShell As New com.cyvafen.api.CShellApi

            Dim sCyvafen As String = ""


            lblVersion.Text = OdbConnection.sVersion
            lblFecha.Text = OdbConnection.sFecha

            ' The serial is read before navigating because the URL appends it as the License
            ' value.
            oShell.querySerial(sCyvafen)
            iclsConfiguraControl.InicializaForm(Me, "Acerca de LORLERELi® Producción...")
            ' This runs after InicializaForm, so it overrides any background color that call set.
            Me.BackColor = System.Drawing.SystemColors.Control
            Dim stbAcerca As New System.Text.StringBuilder

            wbAcercaDe.Navigate("https://servicios.example/App/About/About.aspx?License=" & sCyvafen)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub wbAcercaDe_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbAcercaDe.DocumentCompleted

    End Sub
End Class
End Namespace
