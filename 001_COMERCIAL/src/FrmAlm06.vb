' Part of a Windows Forms form class that keeps private helper object references for its own
' members and a public string that outside code can set.
Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    '********************************************************************************************
    'Variables de uso general
    '********************************************************************************************
    Dim iclsDevuelveDts As CLSdevuelveDts
    Dim IClsConfiguraControl As CLSConfiguraControl
    Dim ICLSLlenacontrol As CLSLlenaControl
    Dim iclsFuncionesSDK As ClsFuncionesSDK
    Dim iclsManttoTablas As ClsManttoTablas
    Dim iclsFuncionesTk As ClsFuncionesTK
    ''' <summary>
    ''' Public, unlike the Dim helper fields above, so callers can read or assign it directly; it
    ''' holds Nothing until some code assigns it.
    ''' </summary>
    Public sIdAlmacen As String

End Class
End Namespace
