' Keeps each end-date picker from going earlier than its start-date picker by raising the end
' picker's minimum whenever the start date changes.
Namespace COMERCIAL
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    Private Sub dtpFechaOPIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaOPIni.ValueChanged

        ' If the end date is earlier than the new minimum, the picker moves it up to that minimum.
        dtpFechaOpFin.MinDate = dtpFechaOPIni.Value

    End Sub

    Private Sub dtpFechaMovIni_ValueChanged(sender As Object, e As EventArgs) Handles dtpFechaMovIni.ValueChanged
        dtpFechaMovFin.MinDate = dtpFechaMovIni.Value

    End Sub


End Class
End Namespace
