' Declares the FrmAmp01 form's per-instance state (helper objects, lists and a color palette), its
' constructor and its disposal, so each form instance creates its own set of these fields.
Imports System.Data.SqlClient


Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private iclsDevuelveDts As New CLSdevuelveDts
    Private IClsConfiguraControl As New CLSConfiguraControl
    Private ICLSLlenacontrol As New CLSLlenaControl
    Private iclsFuncionesSDK As New ClsFuncionesSDK
    Private iclsManttoTablas As New ClsManttoTablas
    Private iclsFuncionesTk As New ClsFuncionesTK
    Private sdk_pro As New SDK_PRO
    Private iclsCapas As New OdbConnection.clsCapas

    Public r As New Rectangle
    Private banderaInsumos As Boolean = True
    Private nodoP As New AdvancedDataGridView.TreeGridNode
    ''' <summary>
    ''' Eleven entries; PaleTurquoise sits at both index 3 and index 10.
    ''' </summary>
    Public arregloColor() As Color = {Color.YellowGreen, Color.LightSteelBlue, Color.PaleGoldenrod, Color.PaleTurquoise, Color.SpringGreen, _
                                      Color.Moccasin, Color.Khaki, Color.DarkKhaki, Color.DarkSeaGreen, Color.PaleGreen, Color.PaleTurquoise}
    ''' <summary>
    ''' These lists start empty for each new form instance.
    ''' </summary>
    Dim lSustitutos As New List(Of cSustitutos)
    Dim clsSustituto As New cSustitutos
    Dim lAcumulado As New List(Of acumulado)
    Dim lIdentMov As New List(Of Integer)

    ''' <summary>
    ''' InitializeComponent must run here so the designer-created controls exist before any other
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' This is skipped when disposing is False or when no components container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
