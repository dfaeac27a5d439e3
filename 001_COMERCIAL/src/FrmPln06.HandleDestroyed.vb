' Attaches an empty HandleDestroyed handler to the form, so nothing runs when its window handle is
' destroyed.
Namespace COMERCIAL
Partial Class FrmPln06
    Inherits System.Windows.Forms.Form

    Private Sub FrmPln06_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub
End Class
End Namespace
