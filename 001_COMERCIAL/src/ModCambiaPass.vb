''' <summary>
''' The module FrmAlm07.Concepto.vb imports (COMPARATIVA.ModCambiaPass), which the folder does not hold.
''' Its two callers, the concept search and Nuevo of FrmAlm07, call MFac002 and cCadena with no
''' argument and use no result, so nothing they do can be read from them: both return without
''' effect.
''' </summary>
Namespace COMPARATIVA
Module ModCambiaPass

    Public Sub MFac002()
    End Sub

    Public Sub cCadena()
    End Sub

End Module
End Namespace
