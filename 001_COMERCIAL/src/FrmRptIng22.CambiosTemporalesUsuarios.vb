Namespace COMERCIAL
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called first by the Load, the range checkboxes and buttons and the closing of this form,
    ''' with no value handed in or read back, and no table of the program named after it: it
    ''' changes nothing the report reads, so the handlers go on as written.
    ''' </summary>
    Private Sub CAMBIOS_TEMPORALES_USUARIOS()
    End Sub

End Class
End Namespace
