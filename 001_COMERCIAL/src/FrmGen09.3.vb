Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

End Class
End Namespace
