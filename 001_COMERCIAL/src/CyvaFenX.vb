' Declares 26 thin managed entry points into the native library CyvaFenX.dll, one class per
' export, each with a single shared method named Llamar. No managed logic runs here. Each call
' goes straight into native code, with its arguments passed by value as 32-bit Integers, and
' returns an Integer, a Boolean or nothing. All classes name the same library, so the module
' loaded by the first call to any of them serves the rest for the life of the process. Nothing in
' this file imposes an order of calls.
Imports System.Runtime.InteropServices

Public Class CyvaFenNativo01
    ''' <summary>
    ''' The empty body is only there because VB syntax requires one and it never runs. Calls go to
    ''' the export named by EntryPoint in CyvaFenX.dll, which is loaded on the first call. A missing
    ''' DLL surfaces there as DllNotFoundException, and a missing export as
    ''' EntryPointNotFoundException.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="qnzhzckp", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

''' <summary>
''' Each export gets its own class because several exports share one signature, such as two Integers
''' in and a Boolean out here and in CyvaFenNativo05. VB cannot hold two methods named Llamar with
''' identical parameters in one class.
''' </summary>
Public Class CyvaFenNativo02
    ''' <summary>
    ''' The Boolean return is marshaled by default as a 4-byte Win32 BOOL, so any nonzero native
    ''' result reads as True and only zero reads as False; a native 2, for example, comes back True.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="omvjktxx", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo03
    ''' <summary>
    ''' StdCall means the native function clears its own arguments from the stack. If the export was
    ''' built with another convention the stack is left unbalanced after the call, so this attribute
    ''' must match the native build.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="cragtonn", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo04
    ''' <summary>
    ''' Both Integers are passed ByVal, so the native side receives copies and cannot change the
    ''' caller's variables.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="nuhfbkqe", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo05
    <DllImport("CyvaFenX.dll", EntryPoint:="aihuwuhh", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo06
    <DllImport("CyvaFenX.dll", EntryPoint:="cuyylmkr", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo07
    <DllImport("CyvaFenX.dll", EntryPoint:="kpgvvcot", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo08
    <DllImport("CyvaFenX.dll", EntryPoint:="yscfhxcc", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo09
    <DllImport("CyvaFenX.dll", EntryPoint:="qgtaztec", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo10
    ''' <summary>
    ''' SetLastError keeps its default of False, so Marshal.GetLastWin32Error after this call does
    ''' not reliably report an error code set by the native code.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="ndjenyla", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo11
    <DllImport("CyvaFenX.dll", EntryPoint:="rctjqboc", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo12
    <DllImport("CyvaFenX.dll", EntryPoint:="nusuyqcd", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo13
    ''' <summary>
    ''' A parameterless Sub returns nothing, so any native failure that does not raise an exception
    ''' goes unseen by the caller.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="qogkiewf", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo14
    <DllImport("CyvaFenX.dll", EntryPoint:="hshynuhk", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo15
    <DllImport("CyvaFenX.dll", EntryPoint:="uiyikdvh", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo16
    <DllImport("CyvaFenX.dll", EntryPoint:="nerlqrbb", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo17
    <DllImport("CyvaFenX.dll", EntryPoint:="tmvsmavd", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo18
    <DllImport("CyvaFenX.dll", EntryPoint:="lpeqqamd", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo19
    <DllImport("CyvaFenX.dll", EntryPoint:="vtkneqno", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo20
    ''' <summary>
    ''' The runtime checks only that the export name exists, not its parameters. A signature that
    ''' drifts from the native one shows up as wrong values or stack trouble rather than a clear
    ''' error.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="nejjrplk", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo21
    <DllImport("CyvaFenX.dll", EntryPoint:="eczmeema", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Sub Llamar()
    End Sub
End Class

Public Class CyvaFenNativo22
    <DllImport("CyvaFenX.dll", EntryPoint:="xhtktbnl", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer) As Integer
    End Function
End Class

Public Class CyvaFenNativo23
    <DllImport("CyvaFenX.dll", EntryPoint:="mhtupfmm", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo24
    <DllImport("CyvaFenX.dll", EntryPoint:="trqmkfye", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo25
    <DllImport("CyvaFenX.dll", EntryPoint:="suesappw", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer, ByVal y As Integer) As Boolean
    End Function
End Class

Public Class CyvaFenNativo26
    ''' <summary>
    ''' This method shares its shape with CyvaFenNativo10, 14, 15 and 22, but each binds to its own
    ''' export through EntryPoint. Renaming the class or method leaves the native target unchanged,
    ''' while editing EntryPoint retargets it.
    ''' </summary>
    <DllImport("CyvaFenX.dll", EntryPoint:="lzeqnqbp", CallingConvention:=CallingConvention.StdCall)>
    Public Shared Function Llamar(ByVal x As Integer) As Integer
    End Function
End Class
