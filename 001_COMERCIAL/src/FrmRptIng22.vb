' Designer-generated part of a Windows Forms form that holds its component container and instance
' fields shared by the form's other members.
Imports System.Data.SqlClient
Imports Microsoft.Office
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These helper references have no initializers, so each is Nothing until it is assigned.
    ''' </summary>
    Private ICLSConfiguraControl As CLSConfiguraControl
    Private iCLSdevuelveDts As CLSdevuelveDts
    Private iclsFuncionesTK As ClsFuncionesTK
    Private iCLSLlenaControl As CLSLlenaControl

    ''' <summary>
    ''' Both integer fields start at zero.
    ''' </summary>
    Private incidencia As Integer
    Private sIdConcep As Integer

End Class
End Namespace
