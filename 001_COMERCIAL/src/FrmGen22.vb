Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGen22
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iCLSLlenaControl As New CLSLlenaControl
    Private iClsManttoTablas As New ClsManttoTablas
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
    ''' Weekday names as FrmGen08 stores the day times (descrip of ctipodoc 661 and 663), indexed by
    ''' DayOfWeek, Sunday first.
    ''' </summary>
    Dim sDia As String() = {"DOMINGO", "LUNES", "MARTES", "MIERCOLES", "JUEVES", "VIERNES", "SABADO"}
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
    ''' <summary>
    ''' Day times shown until dtpFechaLab's weekday reads its own from tblconfiguraciontk: the
    ''' 480-minute shift that reading assumes when no row is stored, with no lunch.
    ''' </summary>
    Private Const OptMinJornada As Integer = 480
    Private Const OptMinComida As Integer = 0
    Private Const OptNumJornada As Integer = OptMinJornada - OptMinComida
    ''' <summary>
    ''' AutorizaProceso's answer for a user without the privilege: 2, as the other screens that
    ''' authorize with it read it (1 authorized, anything else a wrong password).
    ''' </summary>
    Private Const USUARIONOAUTORIZADO As Integer = 2
    ''' <summary>
    ''' The plain read DevuelveDTS takes by default, for the week list.
    ''' </summary>
    Private Const OEVARSISTEMA As Byte = 0
    ''' <summary>
    ''' How many rows of the grid are captures read from the folio; rows added after them are new.
    ''' </summary>
    Dim iFR_RegistrosNuevos As Integer

End Class
End Namespace
