' Declares a Windows Forms window's controls and per-form helper objects, builds its layout
' through InitializeComponent on construction, and releases its component container when disposed.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.ComponentModel


Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCos09
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rdbMov As System.Windows.Forms.RadioButton
    Friend WithEvents rdbReal As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnTerminar As System.Windows.Forms.Button
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
    Friend WithEvents btnActivar As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

#Region " DECLARACION "
    ''' <summary>
    ''' Each form instance gets its own helper objects; VB runs these initializers after the base
    ''' constructor and before InitializeComponent, so they already exist while the controls are
    ''' built.
    ''' </summary>
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iClsFuncionesTK As New ClsFuncionesTK
    Dim iClsManttoTablas As New ClsManttoTablas
    Dim iclsFuncionesSDK As New ClsFuncionesSDK

    Dim sdk_pro As New SDK_PRO
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' Only an explicit Dispose call (disposing True) releases the container, and
            ' components stays Nothing unless something was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
