Imports LORLEREL.Conexion.Comun

Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits Form

    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas

    ' Declarar una varible de tipo byte o integer
    Dim bandera As Byte = 0
    Dim banderaAgregar As Integer = 0 ' VARIABLE PARA SABER SI SE VA USAR EL BOTON AGREGAR , EDITAR

    Dim totalReg = 0
    Dim ContMov = 0
    Dim partida As Byte = 0

    Dim renAnt As Integer = 0  ' la primera ves siempre es blanco 

    ''' <summary>
    ''' The upper bound of 4 gives five elements, indexes 0 through 4.
    ''' </summary>
    Dim parciales(4) As String

    ' The access password that passes a released sheet (status 1), read when the form loads.
    Dim claveAcceso As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
