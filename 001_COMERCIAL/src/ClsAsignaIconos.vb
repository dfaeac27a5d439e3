' Loads a resource image by its name with trailing spaces trimmed, or the "liberar1" resource when
' the name is empty, storing it in the ByRef argument and returning it.
Namespace COMERCIAL
Public Class ClsAsignaIconos
    Public Function AsignarIconos(ByVal nomimage As String, ByRef image As System.Drawing.Image)

        Dim liberar As String
        liberar = "liberar1"

        If nomimage <> "" Then
            image = My.Resources.ResourceManager.GetObject(nomimage.TrimEnd)
        Else
            image = My.Resources.ResourceManager.GetObject(liberar)
        End If
        Return image
    End Function

End Class
End Namespace
