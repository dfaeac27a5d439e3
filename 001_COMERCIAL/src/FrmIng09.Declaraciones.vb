' Declares the form's helper-class instances, a binding source, cavity and injection totals and
' two byte flags, together with the constructor and the disposal override.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility.VB6

Namespace COMERCIAL
Partial Public Class FrmIng09 : Inherits System.Windows.Forms.Form
#Region "Declaraciones"

    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Private bsDatosMolMaq As New BindingSource

    Dim n_cav As Decimal = 0 ''numero de cavidades
    Dim v_inef As Decimal = 0 ''total de inyeccion
    Dim datosCargados As Byte = 0
    Dim frmCargado As Byte = 0
#End Region

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so it must run before any code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and the container is Nothing when
            ' the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
