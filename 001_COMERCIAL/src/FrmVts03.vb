' Declares fields for a designer-generated Windows Form: two shared data tables and two path
' strings.
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVts03
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Private to the class; both tables stay Nothing until assigned.
    ''' </summary>
    Dim dttTodosDatos, dttDatosEntregasP As DataTable
    ''' <summary>
    ''' Both strings start as Nothing, not empty.
    ''' </summary>
    Dim rutactual, rutatemp As String
End Class
End Namespace
