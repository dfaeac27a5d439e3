Namespace COMERCIAL
Partial Class FrmCmp01
    Inherits System.Windows.Forms.Form

End Class
End Namespace
