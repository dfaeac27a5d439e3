' Sets up a form whose constructor builds its controls and whose disposal releases the component
' container, holding empty per-instance lists of group boxes, labels, grids, flags and sizes.
Imports CONSTRUCCION.Procedimientos
Imports LORLEREL.Consultas

Namespace COMERCIAL
Partial Public Class FrmCos06
    Inherits Form

    Private components As System.ComponentModel.IContainer

    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim lstGrpAdm As New List(Of GroupBox)
    Dim lstLblAdm As New List(Of Label)
    Dim lstDgvAdm As New List(Of DataGridView)
    Dim lstGrpInd As New List(Of GroupBox)
    Dim lstlblInd As New List(Of Label)
    Dim lstDgvInd As New List(Of DataGridView)

    Dim expanded As New List(Of Boolean)
    Dim grSize As New List(Of Size)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form releases its own resources even if disposing the
        ' container throws.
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
