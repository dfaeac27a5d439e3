Namespace COMERCIAL
''' <summary>
''' Menu M41006 "Subproductos": enters the secondary products an order gave, with an entry concept (document type 32) and the order in each line.
''' </summary>
Public Class FrmApt06
    Inherits FrmAptMovimientos

    Public Sub New()
        MyBase.New()
        sTitulo = "Subproductos"
        iDocumento = 32
        bTraspaso = False
    End Sub

End Class
End Namespace
