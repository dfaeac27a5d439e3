Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reference fields start as Nothing. Any member call before the instance is assigned raises
    ''' NullReferenceException, so assignment has to happen before first use.
    ''' </summary>
    Private iclsConfiguraControl As CLSConfiguraControl
    Private iCLSdevuelveDts As CLSdevuelveDts
    Private iCLSLlenaControl As CLSLlenaControl
    Private iClsManttoTablas As ClsManttoTablas
    ''' <summary>
    ''' Integer fields default to 0 until assigned. A read before assignment gets 0, not an error.
    ''' </summary>
    Private iIdOper As Integer
    Private idOperacion As Integer
    ''' <summary>
    ''' Dim at class level is Private, the same as the fields above. The Double starts at 0.0, and a
    ''' division by it gives Infinity or NaN rather than an exception.
    ''' </summary>
    Dim dTotalMinCup As Double
    ''' <summary>
    ''' The array starts as Nothing, so Length or an index read before it is assigned throws. An
    ''' array assigned with zero elements has Length 0, and reading index 0 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim sDia As String()
    ''' <summary>
    ''' This list starts as Nothing and must be created with New before Add or For Each is used.
    ''' Otherwise a NullReferenceException is thrown at run time.
    ''' </summary>
    Dim lblDst1 As List(Of Label)
    ''' <summary>
    ''' Same rule as the list above: create it with New before adding or iterating.
    ''' </summary>
    Dim lblDst2 As List(Of Label)
    ''' <summary>
    ''' Same rule as the list above: create it with New before adding or iterating.
    ''' </summary>
    Dim lblDst3 As List(Of Label)
    ''' <summary>
    ''' Same rule as the list above: create it with New before adding or iterating.
    ''' </summary>
    Dim lblFte1 As List(Of Label)
    ''' <summary>
    ''' The string starts as Nothing, not "". String.IsNullOrEmpty covers both cases, while a method
    ''' call on it before assignment throws.
    ''' </summary>
    Dim sFechaLab As String

End Class
End Namespace
