Imports System.Drawing.Printing

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace
