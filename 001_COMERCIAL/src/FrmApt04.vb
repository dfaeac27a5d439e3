Namespace COMERCIAL
''' <summary>
''' Menu M34003 "Traspasos": moves finished goods from one warehouse to another (a host transfer document, type 34).
''' </summary>
Public Class FrmApt04
    Inherits FrmAptMovimientos

    Public Sub New()
        MyBase.New()
        sTitulo = "Traspasos"
        iDocumento = 34
        bTraspaso = True
    End Sub

End Class
End Namespace
