' Declares Form1 as a class with no members in this code.
Namespace COMERCIAL
Public Class Form1

End Class
End Namespace
