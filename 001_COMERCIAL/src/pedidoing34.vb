' Exposes eleven native functions from CyvaFenX.dll to managed code, each as a Shared method on
' its own class, and all taking two Integer arguments by value under the StdCall convention. Nine
' of them return Integer and two return Boolean. No managed logic sits between caller and library,
' so argument values go straight to the native side and the result comes straight back. The
' library is loaded on the first call to any of these methods, not when the classes load.
Imports System.Runtime.InteropServices

Public Class scehntzo
    ''' <summary>
    ''' With no EntryPoint given, the method name itself is looked up as the export in CyvaFenX.dll,
    ''' so renaming the method breaks the binding; the empty body never runs.
    ''' </summary>
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function jsptfjyw(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
Public Class bfeysqys
    ''' <summary>
    ''' Each Integer crosses as a 32-bit value, and in a 32-bit process StdCall has the native side
    ''' pop both arguments.
    ''' </summary>
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function kiufisbm(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
Public Class vvpfpouj
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function jqxhafdi(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
Public Class ixeldqsu
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function lrttbwbp(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
''' <summary>
''' A Boolean return is marshalled by default as a 4-byte Windows BOOL, so any nonzero native result
''' reads as True.
''' </summary>
Public Class fiopsagz
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function iceypbxv(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class
Public Class nbmcccii
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function qsfqonee(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
Public Class rnftnzpl
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function ozjhcfqp(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
''' <summary>
''' The Boolean marshalling is the same as for iceypbxv: zero gives False and any other value gives
''' True.
''' </summary>
Public Class cmtpqkfv
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function ccrmfnlw(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class
Public Class ozvgucjv
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function cyjxvdch(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
Public Class sftrezqa
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function pztjjyxp(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
''' <summary>
''' If the DLL or this export cannot be found, the call throws DllNotFoundException or
''' EntryPointNotFoundException at call time rather than at startup.
''' </summary>
Public Class fsgzswdo
    <Runtime.InteropServices.DllImport("CyvaFenX.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)> _
    Public Shared Function vwrwqgmo(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class
