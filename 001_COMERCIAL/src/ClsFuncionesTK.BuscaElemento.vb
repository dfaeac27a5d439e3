' Looks up a code in a table's first column and, at the first matching row, adds that row's third
' column to a caller's running total and reports the row index.
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Math
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.ReportingServices
Imports System.Net.Mail
Imports DevExpress.Web
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.Charts.Native
Imports System.Type
Imports DevExpress.PivotGrid
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports DevExpress.XtraPivotGrid
Imports System.Web.HttpUtility

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' Returns 1 on a match and 0 otherwise; valor and pos change only on a match.
    ''' </summary>
    Public Function buscaelementodt(ByRef dtMp As DataTable, ByVal codigo$, ByRef valor#, ByRef pos As Integer) As Double
        Dim resultado As Double = 0
        For i = 0 To dtMp.Rows.Count - 1
            If dtMp(i)(0) = codigo Then
                valor += dtMp(i)(2)
                resultado = 1
                pos = i
                ' Later rows with the same code are never added.
                Exit For
            End If
        Next
        Return resultado
    End Function

End Class
End Namespace
