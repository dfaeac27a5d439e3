' Connects the form's option controls to small helpers. A click on Panel30 checks the folio
' option, whose change event refills the filters. The free option enables the lists through
' estadoControl. The real-cost option empties the chosen orders and asks for confirmation, falling
' back to movement cost if declined.
Namespace COMERCIAL
Partial Public Class frmCos09
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.pnlAbrir.Visible = False : Me.pnlMenu.Enabled = True : Me.grbproceso.Enabled = True
    End Sub

    Private Sub Panel30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel30.Click
        ' This chain (check rdbFolio, then rdbFolio_CheckedChanged, then BUSCAVENTA, then
        ' llenarFiltros) only runs when the option was not already checked, since setting the same
        ' value raises no change event.
        Call Btnimpcp1_Click()
    End Sub

    Private Sub rdbFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.CheckedChanged
        Call BUSCAVENTA()
    End Sub

    Private Sub rdbLibre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.CheckedChanged
        Call HABILITALIBRE()
    End Sub

    ' Panel30 holds the folio option: a click on it picks that option.
    Private Sub Btnimpcp1_Click()
        Me.rdbFolio.Checked = True
    End Sub

    ' The folio range lists the open orders again.
    Private Sub BUSCAVENTA()
        If Me.rdbFolio.Checked = True Then llenarFiltros()
    End Sub

    ' Free selection enables the source and destination lists and their buttons.
    Private Sub HABILITALIBRE()
        If Me.rdbLibre.Checked = True Then estadoControl(True, True, False, False, True, True, True, True, True, True)
    End Sub

    ' Empties the orders chosen for the process.
    Private Sub limpiar()
        Me.lsbDestino.Items.Clear()
    End Sub

    Private Sub rdbReal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbReal.CheckedChanged
        ' This runs on every change, including unchecking, so the chosen orders are emptied either
        ' way.
        Call limpiar()
        If Me.rdbReal.Checked = True Then
            Dim nn As Integer
            nn = MsgBox("Si eliges esta opción el proceso de cierre de producción afectará los costos de tus movimientos..." & Chr(13) & "Dicha acción tomará el costo actual de tu materias primas y no el costo reflejado en tus movimientos" & Chr(13) & "Deseas realizar de todos modos la operación", MsgBoxStyle.YesNo)
            If nn = vbYes Then
                'SI costo Real
                Me.rdbReal.Checked = True
                Me.rdbMov.Checked = False
            Else
                ' Declining unchecks rdbReal, which fires this handler again; limpiar reruns, but
                ' no prompt appears because Checked is now False.
                Me.rdbReal.Checked = False
                Me.rdbMov.Checked = True
            End If
        End If
    End Sub


End Class
End Namespace
