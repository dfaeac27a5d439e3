' Plain stand-in for the host program's engine SDK object SDK_XEngine.clsMain (not the real library).
' SDK_PRO only creates one; no member of it is called.
Namespace SDK_XEngine

    Public Class clsMain
    End Class

End Namespace
