Namespace COMERCIAL
Partial Public Class FrmAmp01

    Inherits System.Windows.Forms.Form

End Class
End Namespace
