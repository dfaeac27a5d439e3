' Holds the form's helper objects, series table, filter text and position constants; the
' constructor builds the designer controls and Dispose releases them.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Resources
Imports CtrlEncabezado3
Imports Interfases.SDK


Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    'Codigo del formulario 

    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
    Dim dtseries As New DataTable

    Dim filtro As String = ""

    Dim datCargados As Byte = UTILIDADES.CONTSTANTES._POSCARGADOS
    Dim datExportados As Byte = UTILIDADES.CONTSTANTES._POSEXPORTADOS

    Dim fichaDatos As Int16 = UTILIDADES.CONTSTANTES._POSFRMGEN09FICHADATOS

    ''' <summary>
    ''' Runs as a field initializer before InitializeComponent, so OdbConnection.iDecimalesUnidades
    ''' must already be set when the form is created; the text keeps a leading zero and shows
    ''' negatives without parentheses.
    ''' </summary>
    Dim sFormato As String = FormatNumber(UTILIDADES.CONTSTANTES._POSEXPORTADOS, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.UseDefault)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
