Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MSScriptControl
Imports Microsoft.Office
Imports Microsoft.Office.Interop.Outlook
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

#Region "Declaraci¢n de Variables y Objetos"

    'Requerido por el Diseñador de Windows Forms

    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim iClsFuncionesSDK As New ClsFuncionesSDK
    Dim dIdPedido As Double = 0
    ''' <summary>
    ''' Read once at construction, before InitializeComponent runs.
    ''' </summary>
    Dim columna As Integer = COMERCIAL.cte.CTE0(COMERCIAL.cte.ACTUALIZAPRECIOS.columna)
    Dim LlaveDocto As New SDK_ADMW.tLlaveDocto
    Dim varClienteStock As Byte = COMERCIAL.cte.CTE0(Cte.ChkCliStk)
    ''' <summary>
    ''' Step between the consecutive numbers of a document's movements, as gravar numbers them.
    ''' </summary>
    Const iValCuenta As Integer = 100
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still released if disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
