' Declares the main form's constructor, its disposal and the helper objects and arrays that every
' part of this partial class shares, each created along with the form.
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Timers
Imports System.Security.Cryptography

Namespace COMERCIAL
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    'Crea Objeto para Llenar Ddl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iCLSManttoTablas As New ClsManttoTablas
    Dim iconos As New ClsAsignaIconos
    Dim ICLSConfiguracontrol As New CLSConfiguraControl
    Dim iclsFuncionesSDK As New ClsFuncionesSDK
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim aem As New ClsAEM
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 151 rows of 3 strings.
    ''' </summary>
    Dim bole(150, 2) As String

    Dim expanded As New List(Of Boolean)()
    Dim grSize As New List(Of Size)()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and only if any were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
