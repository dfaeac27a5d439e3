' Manages an options panel on the form and runs single-value queries against the administrative
' connection. The toolbar button opens the configuration panel, and Accept closes it; both copy
' the sixteen checkboxes into bOpcChk. Cancel hides the panel without copying. Each panel handler
' leaves the menu and product-search panels enabled.
Imports System.Windows.Forms
Namespace COMERCIAL
Partial Public Class FrmUti02
    Inherits System.Windows.Forms.Form

    Public WithEvents pnlMenu As System.Windows.Forms.Panel

    ''' <summary>
    ''' Runs the query through ODBConnectionAdm and returns the first column of the first row as
    ''' text; a database null becomes an empty string.
    ''' </summary>
    Private Function devuelveValor(ByRef sCadSQL As String) As String
        Dim dt As New DataTable
        Dim oDatAdap As New OleDb.OleDbDataAdapter(sCadSQL, ODBConnectionAdm)
        oDatAdap.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)(0).ToString()
        Else
            ' A query with no rows returns "0", so callers cannot tell it apart from a stored
            ' zero.
            Return "0"
        End If
    End Function

#Region "Menu"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        pnlMenu.Enabled = True
        pnlBuscaProd.Enabled = True
        pnlConfig.Visible = True
        ' The current checkbox states are saved when the panel opens, so Cancel keeps them.
        vaciarOpc()
    End Sub

    Private Sub tsbCancelarObserv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarObserv.Click
        '1. ocultar panel de captura
        pnlMenu.Enabled = True
        pnlBuscaProd.Enabled = True
        pnlConfig.Visible = False
    End Sub

    ''' <summary>
    ''' Closes the connection to the source company's files left open by an earlier analysis, so
    ''' the next one opens them anew.
    ''' </summary>
    Private Sub CierraArchivos()
        If ODBConnectionAdm IsNot Nothing AndAlso ODBConnectionAdm.State <> ConnectionState.Closed Then
            ODBConnectionAdm.Close()
        End If
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub FrmUti02_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
#End Region

    Private Sub tsbAceptarObserv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarObserv.Click
        vaciarOpc()
        pnlMenu.Enabled = True
        pnlBuscaProd.Enabled = True
        pnlConfig.Visible = False
    End Sub

    Private Sub vaciarOpc()
        ' CByte(True) is 255 and CByte(False) is 0, so each slot holds 0 or 255. Index n stores
        ' checkbox n+1.
        bOpcChk(0) = CByte(chk01.Checked)
        bOpcChk(1) = CByte(chk02.Checked)
        bOpcChk(2) = CByte(chk03.Checked)
        bOpcChk(3) = CByte(chk04.Checked)
        bOpcChk(4) = CByte(chk05.Checked)
        bOpcChk(5) = CByte(chk06.Checked)
        bOpcChk(6) = CByte(chk07.Checked)
        bOpcChk(7) = CByte(chk08.Checked)
        bOpcChk(8) = CByte(chk09.Checked)
        bOpcChk(9) = CByte(chk10.Checked)
        bOpcChk(10) = CByte(chk11.Checked)
        bOpcChk(11) = CByte(chk12.Checked)
        bOpcChk(12) = CByte(chk13.Checked)
        bOpcChk(13) = CByte(chk14.Checked)
        bOpcChk(14) = CByte(chk15.Checked)
        bOpcChk(15) = CByte(chk16.Checked)
    End Sub

End Class
End Namespace
