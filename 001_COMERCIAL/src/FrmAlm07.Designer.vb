Namespace COMERCIAL
Partial Class FrmAlm07
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Private iclsDevuelveDts As New CLSdevuelveDts
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenacontrol As New CLSLlenaControl
    Private iclsFuncionesSDK As New ClsFuncionesSDK
    Private iclsManttoTablas As New ClsManttoTablas
    Private iClsFuncionesTK As New ClsFuncionesTK
    Private dtOrdProd As New DataTable
    Private dtAlm As New DataTable
    Private idents As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
