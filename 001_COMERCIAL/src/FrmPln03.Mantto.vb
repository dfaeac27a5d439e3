' Declares a structure nested in the form that groups a DateTime with two integers, columna and
' turno.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports ExpandableGridView
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a Structure, each assignment copies all three fields.
    ''' </summary>
    Public Structure mantto
        Public fecha As DateTime
        Public columna As Integer
        Public turno As Integer
    End Structure

End Class
End Namespace
