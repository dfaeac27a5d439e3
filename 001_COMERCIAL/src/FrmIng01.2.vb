Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no Handles clause, so it runs only for a handle that attaches it with AddHandler. It
    ''' disposes the form and then closes it once the window handle is gone.
    ''' </summary>
    Private Sub FRMING01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        Me.Dispose()
        Me.Close()
    End Sub

End Class
End Namespace
