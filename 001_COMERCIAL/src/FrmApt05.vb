Namespace COMERCIAL
''' <summary>
''' Menu M34005 "Entradas Administrativas": enters finished goods with an entry concept (document type 32), without an order.
''' </summary>
Public Class FrmApt05
    Inherits FrmAptMovimientos

    Public Sub New()
        MyBase.New()
        sTitulo = "Entradas Administrativas"
        iDocumento = 32
        bTraspaso = False
    End Sub

End Class
End Namespace
