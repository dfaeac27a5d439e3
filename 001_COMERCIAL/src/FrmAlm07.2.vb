#Region "Imports"

Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
#End Region

Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Handles clause, so this runs only if attached elsewhere with AddHandler. By the
    ''' time it runs, the window handle is already destroyed.
    ''' </summary>
    Private Sub FrmAlm07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close is called during teardown, after the handle is gone, not from a live window.
        Me.Close()
        ' Dispose releases the form and its child controls. A Component tolerates repeated Dispose
        ' calls, so a second call from the normal close path does no harm.
        Me.Dispose()
    End Sub

End Class
End Namespace
