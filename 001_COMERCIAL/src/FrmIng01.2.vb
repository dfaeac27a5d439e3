Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposes the form and then closes it once the window handle is gone.
    ''' </summary>
    Private Sub FRMING01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        ' Disposing destroys the handle too, and so does a handle recreated (ControlBox changed): disposing
        ' from here then recurses, or ends the shown form.
        If Disposing OrElse RecreatingHandle Then Return
        Me.Dispose()
        Me.Close()
    End Sub

End Class
End Namespace
