Namespace COMERCIAL
''' <summary>
''' This window has no report viewer and only sets its designer layout.
''' </summary>
Public Class FrmReportes

   
    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
End Class
End Namespace
