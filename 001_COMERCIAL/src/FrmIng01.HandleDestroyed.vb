' Hooks the form's HandleDestroyed event to an empty handler, so nothing runs when the handle is
' destroyed.
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    Private Sub FRMING01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

End Class
End Namespace
