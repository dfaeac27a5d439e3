' Validates and tracks edits on the delivery grid dgvEntregasP and the form's related inputs while
' data is loaded. Cell validation checks that an entered quantity is a whole multiple of the
' selected detail row's CIMPORTE01 value when a configuration flag allows it, and sets the row's
' embarque column to 1 or 2 to mark its state. The date picker dtpFechaCam shares fechaOriginal
' with the grid: its ValueChanged stores the picker text, and scrolling, losing focus or clicking
' the tool strip writes that text into the current cell and hides the picker. Other handlers show
' message codes through ICLSLlenaControl.Mensaje depending on the datCargados state.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Net.Mail

Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validadciones de las fechas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvEntregasP_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvEntregasP.CellValidating

        ' All checks run only in the datCargados = 1 state; in any other state the edit passes
        ' without checks.
        If datCargados = 1 Then
            '******************************************************************************************
            '                   VALIDACION DE CANTIDADES QUE CUADREN A CANTIDAD DE CAJA
            '*****************************************************************************************
            If e.ColumnIndex = dgvEntregasP.Columns.Item("cantidad").Index Then
                Dim condicion As String

                Dim cantidadEntrega As Double
                Dim cantidadEntregaAct As Double
                Dim cantidadDetalle As Double

                condicion = CStr(e.FormattedValue)
                ' An empty or lone "." entry would fail CDbl, so the edit is cancelled and the
                ' cell keeps its previous value.
                If condicion = "" Or condicion = "." Then
                    dgvEntregasP.CancelEdit()
                    Exit Sub
                End If
                cantidadEntrega = CDbl(condicion)
                If cantidadEntrega = 0 Then
                    dgvEntregasP.CancelEdit()
                    Exit Sub
                End If
                cantidadEntregaAct = CDbl(Trim(dgvEntregasP.Item(e.ColumnIndex, e.RowIndex).Value))

                ' The box checks below run only when the typed amount equals the value already
                ' stored in the cell.
                If cantidadEntregaAct = cantidadEntrega Then
                    cantidadDetalle = CDbl(Trim(CStr(dgvDetallesP.CurrentRow.Cells("CIMPORTE01").Value)))
                    Dim validar As Boolean

                    ' The "S" argument is passed along with the lookup, and the result is
                    ' converted to Boolean to decide whether amounts must fit whole boxes.
                    validar = CBool(ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident = 15 AND ctipodoc = 101", "S"))

                    If validar = True Then
                        ' A zero box size is skipped, which keeps Mod and the division from using
                        ' zero.
                        If cantidadDetalle <> 0 Then
                            ' Worked example: an amount of 25 with a box size of 12 gives 25 Mod
                            ' 12 = 1, so the suggestion is (Truncate(25/12) + 1) * 12 = 36.
                            ' Setting e.Cancel keeps the user in the cell until a valid amount is
                            ' entered.
                            If (cantidadEntrega Mod cantidadDetalle) <> 0 Then
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad no cuadra a cajas, cantidad sugerida: " & (Truncate(cantidadEntrega / cantidadDetalle) + 1) * cantidadDetalle, 1)
                                e.Cancel = True
                            ElseIf CDbl(Trim(dgvEntregasP.Item("ident", e.RowIndex).Value)) = 0 Then
                                If cantidadEntrega = cantidadEntregaAct Then
                                    dgvEntregasP.Item("embarque", e.RowIndex).Value = 2
                                End If
                            End If
                        End If
                    Else
                        If CDbl(Trim(dgvEntregasP.Item("ident", e.RowIndex).Value)) = 0 Then
                            If cantidadEntrega = cantidadEntregaAct Then
                                dgvEntregasP.Item("embarque", e.RowIndex).Value = 1
                            End If
                        End If
                    End If

                End If
            End If
            '******************************************************************************************
            ' ********************** VALIDAR FECHAS *******************************

            If e.ColumnIndex = dgvEntregasP.Columns.Item("fechar").Index Then

                ' Date changes are only tracked on rows still marked embarque 1. A different
                ' trimmed date moves the row to embarque 2.
                If CDbl(Trim(dgvEntregasP.Item("embarque", e.RowIndex).Value)) = 1 Then

                    Dim cantidadCaptura As String
                    Dim cantidad As String = ""
                    ' A DBNull cell is treated as an empty string so that it can be compared with
                    ' the typed text.
                    Dim registro As Boolean = IsDBNull(dgvEntregasP.Item(e.ColumnIndex, e.RowIndex).Value)

                    cantidadCaptura = Trim(CStr(e.FormattedValue))
                    If registro = True Then
                        cantidad = ""
                    Else
                        cantidad = Trim(CStr(dgvEntregasP.Item(e.ColumnIndex, e.RowIndex).Value))
                    End If
                    If cantidadCaptura <> cantidad Then
                        dgvEntregasP.Item("embarque", e.RowIndex).Value = 2
                    End If
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' cargar los clics en la tabla
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvEntregasP_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvEntregasP.EditingControlShowing
        ' The grid can reuse the same editing control across edits, so removing the handler before
        ' adding it keeps ValidarKeypress from being attached more than once.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarKeypress
        AddHandler e.Control.KeyPress, AddressOf ValidarKeypress
    End Sub
    Private Sub ValidarKeypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' A period only clears the message with code 2 and returns early, so it never goes through
        ' the numeric filter below.
        If e.KeyChar = "." Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
            Exit Sub
        Else
            Dim celda As DataGridViewCell = dgvEntregasP.CurrentCell
            Dim txtEdit As TextBox = CType(sender, TextBox)
            If celda.ColumnIndex = dgvEntregasP.Columns.Item("cantidad").Index Then
                ' Only the cantidad column gets the numeric key filter; keys in other columns pass
                ' unfiltered.
                ICLSLlenaControl.numeros(e, txtEdit, 6, 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scrolled de caps
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvEntregasP_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvEntregasP.Scroll
        ' The picker is open, so any value that differs from fechaOriginal is written into the
        ' current cell before the picker is hidden. The second write to fechar hits the same cell
        ' when that column is current.
        If dtpFechaCam.Visible = True Then
            Dim columnIndex As Integer = Me.dgvEntregasP.CurrentCell.ColumnIndex
            Dim rowIndex As Integer = Me.dgvEntregasP.CurrentCell.RowIndex
            If Trim(CStr(dgvEntregasP.Item(columnIndex, rowIndex).Value)) <> fechaOriginal Then
                dgvEntregasP.Item(columnIndex, rowIndex).Value = fechaOriginal
                If columnIndex = dgvEntregasP.Columns.Item("fechar").Index Then
                    dgvEntregasP.Item("fechar", rowIndex).Value = fechaOriginal
                End If
                If CDbl(Trim(dgvEntregasP.Item("ident", rowIndex).Value)) = 0 Then
                    dgvEntregasP.Item("embarque", rowIndex).Value = 2
                End If
            End If
        End If
        ' The picker is hidden on every scroll, whether or not a value was written.
        dtpFechaCam.Visible = False
    End Sub
    ''' <summary>
    ''' Lostfocus
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dtpFechaCam_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaCam.LostFocus
        ' Does the same write-back as the Scroll handler, but runs every time the picker loses
        ' focus, with no check that it is visible.
        Dim columnIndex As Integer = Me.dgvEntregasP.CurrentCell.ColumnIndex
        Dim rowIndex As Integer = Me.dgvEntregasP.CurrentCell.RowIndex
        If Trim(CStr(dgvEntregasP.Item(columnIndex, rowIndex).Value)) <> fechaOriginal Then
            dgvEntregasP.Item(columnIndex, rowIndex).Value = fechaOriginal
            If columnIndex = dgvEntregasP.Columns.Item("fechar").Index Then
                dgvEntregasP.Item("fechar", rowIndex).Value = fechaOriginal
            End If
            If CDbl(Trim(dgvEntregasP.Item("ident", rowIndex).Value)) = 0 Then
                dgvEntregasP.Item("embarque", rowIndex).Value = 2
            End If
        End If
        dtpFechaCam.Visible = False
    End Sub
    ''' <summary>
    ''' Clic en toolstrip
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tstMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tstMenu.ItemClicked
        ' Clears the message area with code 0 before any tool strip action runs.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
        If dtpFechaCam.Visible = True Then
            Dim columnIndex As Integer = Me.dgvEntregasP.CurrentCell.ColumnIndex
            Dim rowIndex As Integer = Me.dgvEntregasP.CurrentCell.RowIndex
            If Trim(CStr(dgvEntregasP.Item(columnIndex, rowIndex).Value)) <> fechaOriginal Then
                dgvEntregasP.Item(columnIndex, rowIndex).Value = fechaOriginal
                If columnIndex = dgvEntregasP.Columns.Item("fechar").Index Then
                    dgvEntregasP.Item("fechar", rowIndex).Value = fechaOriginal
                End If
                If CDbl(Trim(dgvEntregasP.Item("ident", rowIndex).Value)) = 0 Then
                    ' Unlike the Scroll and LostFocus paths, this path marks a new row (ident 0)
                    ' with embarque 1.
                    dgvEntregasP.Item("embarque", rowIndex).Value = 1
                End If
            End If
            dtpFechaCam.Visible = False
        End If
        ' Commits any pending grid edit so the tool strip action works on committed cell values.
        dgvEntregasP.EndEdit()
    End Sub
    Private Sub txtPPCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPCliente.TextChanged
        ' Each text or date handler shows its own message code, and only in its own datCargados
        ' state (1, 7 or 6).
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 11)
        End If

    End Sub

    Private Sub txtPObserva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPObserva.TextChanged
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
        End If
    End Sub
    Private Sub dtpDFechaCliN_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDFechaCliN.ValueChanged
        If datCargados = 7 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 26)
        End If
    End Sub

    Private Sub txtDObserva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDObserva.TextChanged
        If datCargados = 6 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 27)
        End If
    End Sub
    Private Sub dtpFechaCam_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaCam.ValueChanged
        ' The picker's text is copied into fechaOriginal only while visibleDTPFecha is 1; this is
        ' the value the write-back handlers put into the grid.
        If visibleDTPFecha = 1 Then
            fechaOriginal = dtpFechaCam.Text
        End If
    End Sub
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' Blocks the worker thread for 1.5 seconds, leaving the UI thread free.
        System.Threading.Thread.Sleep(1500)
    End Sub
End Class
End Namespace
