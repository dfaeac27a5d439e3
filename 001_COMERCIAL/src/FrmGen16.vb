' When the form loads, it fills its labels with the version and date held on OdbConnection.
Imports System.Windows.Forms

Namespace COMERCIAL
Public Class FrmGen16
    Private Sub FrmGen16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = OdbConnection.sVersion
        lblFecha.Text = OdbConnection.sFecha
    End Sub

End Class
End Namespace
