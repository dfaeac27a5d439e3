' Holds this form's helper-class instances and a property over the cadena field, and creates and
' releases its background workers.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Math
Imports Comercial.Funciones

Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets and sets cadena directly, without checks.
    ''' </summary>
    Property _cadena As String
        Get
            Return cadena
        End Get
        Set(ByVal value As String)
            cadena = value
        End Set
    End Property
    ''' <summary>
    ''' Each helper is created once per form instance, when the form is constructed.
    ''' </summary>
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private IClsDevuelveDts As New CLSdevuelveDts
    Private IClsLlenaControl As New CLSLlenaControl
    Private IClsManttoTablas As New ClsManttoTablas
    Private IClsFuncionesSDK As New ClsFuncionesSDK
    Private iClsFuncionesTK As New ClsFuncionesTK
#Region "/claseEnsamble/"
    Private Sub FrmVts07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Runs when the window handle is destroyed, releasing both designer workers.
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
        If OdbConnection.sTipoSistema <> "AdminPAQ" Then
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        bg = New System.ComponentModel.BackgroundWorker
    End Sub
#End Region
End Class
End Namespace
