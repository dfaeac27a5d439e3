Imports LORLEREL.Librerias

Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

#Region "Variables y objetis generales"
    Dim IClsConfiguraControl As New CLSConfiguraControl 'Objeto de la clase con propiedades para configuracion de cajas de texto
    Dim IClsFuncionesTK As New ClsFuncionesTK 'Objeto de la clase ClsfuncionesTK
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' The nodes of the product tree: obtenProducto sets it to 0 and counts every node it adds,
    ''' before actCostoRealMp reads it.
    ''' </summary>
    Public iTotalNodos As Integer
    Public listaProc1 As New List(Of ClsConceptosCos)
    ' Placement of the product search below the code box, with the search's own list (BuscaF3).
    Private Const Cons_tAlMac As Byte = 0
    Private Const Cons_tSERV As Byte = 0
    Dim dtcomponet As New DataTable
    Dim dtMatPrim As New DataTable
    Dim dtEmpaque As New DataTable
    Public maquinas As New List(Of String)
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Release components only on an explicit Dispose; the field stays Nothing when the
            ' designer adds none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still released if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms

End Class
End Namespace
