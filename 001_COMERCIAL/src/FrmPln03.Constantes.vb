Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    ' The span the map's click and scroll handlers store in largo, as iniciaProceso sets it.
    Private Const OrdProd As Integer = 674316002
    ' BuscaF3's arguments for the folio search: the window's default place, and the folios'
    ' own table (dtsF3Folios) loaded into it.
    Private Const F3CVEGRUPOF As Byte = 0
    Private Const F3FOLIOS As Byte = 1

End Class
End Namespace
