' Shows a floating panel over the selected component cell so layers can be assigned to that row:
' lots or pedimentos (product types "17" and "9") in pnlMovCapas, and series (type "4") in
' pnlSeries. While a panel is open, the detail group, the movement group and the toolbar are
' disabled. The panel's grid is filled from the row's cIdArticulo and cCantidad values.
Imports System.Math
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

#Region "EVENTOS CAPAS"

    ''' <summary>
    ''' Any sTipoProd other than "17", "9" or "4" leaves the form unchanged.
    ''' </summary>
    Private Sub capas(ByRef sTipoProd)

        If sTipoProd = "17" Or sTipoProd = "9" Then

            Dim CellRectangle As New Rectangle
            ' Passing True clips the rectangle to the visible part of the cell, so the panel
            ' follows the cell on screen even after scrolling.
            CellRectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
            'Devuelve el rectángulo circundante que encierra la celda seleccionada de esta System.Windows.Forms.Control, en coordenadas relativas al estelar del cliente de esta System.Windows.Forms.Control.
            Dim CellRectangle2 = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
            Dim X As Integer = CellRectangle.X - DgvComponente.RowHeadersWidth
            ' The position takes the cell's X, subtracts the row-header width and adds 318, then
            ' adds 33 to the cell's Y. For example, a cell at X=400 with headers 41 wide puts the
            ' panel at X=677.
            pnlMovCapas.Location = New System.Drawing.Point(X + 318, CellRectangle.Y + 33)
            Dim sMensaje As String
            ' Only "17" gets the lot captions; "9" gets the pedimento captions. sMensaje carries
            ' the matching word into llenarCapas.
            If sTipoProd = "17" Then
                C01.HeaderText = "Lote"
                C02.HeaderText = "F. Fabricación"
                C03.HeaderText = "F. Caducidad"
                C04.HeaderText = "Existencias"
                sMensaje = "LOTES"
                lblCapa.Text = "Asignación de Lotes"
            Else
                C01.HeaderText = "Pedimento"
                C02.HeaderText = "F. Pedimento"
                C03.HeaderText = "Aduana"
                C04.HeaderText = "Disponible"
                sMensaje = "PEDIMENTOS"
                lblCapa.Text = "Asignación de Pedimentos"
            End If
            C05.HeaderText = "Cantidad"
            pnlMovCapas.Visible = True
            grbDetalle.Enabled = False
            grbMovMp.Enabled = False
            tstMenu.Enabled = False

            ' Only a "Salida" movement preloads layers for the row's article and quantity. Every
            ' other movement starts with an empty grid.
            If sMovimiento = "Salida" Then
                llenarCapas(DgvComponente.Item("cIdArticulo", DgvComponente.CurrentRow.Index).Value, DgvComponente.Item("cCantidad", DgvComponente.CurrentRow.Index).Value, sMensaje)
            Else
                dgvCapas.Rows.Clear()
            End If
            dgvCapas.Focus()
        ElseIf sTipoProd = "4" Then
            Dim CellRectangle As New Rectangle
            CellRectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
            'Devuelve el rectángulo circundante que encierra la celda seleccionada de esta System.Windows.Forms.Control, en coordenadas relativas al estelar del cliente de esta System.Windows.Forms.Control.
            Dim CellRectangle2 = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
            Dim X As Integer = CellRectangle.X - DgvComponente.RowHeadersWidth
            ' Series use the same placement rule, but with an X offset of 130.
            pnlSeries.Location = New System.Drawing.Point(X + 130, CellRectangle.Y + 33)
            pnlSeries.Visible = True

            grbDetalle.Enabled = False
            grbMovMp.Enabled = False
            tstMenu.Enabled = False
            llenarSeries(DgvComponente.Item("cIdArticulo", DgvComponente.CurrentRow.Index).Value, DgvComponente.Item("cCantidad", DgvComponente.CurrentRow.Index).Value)
            dgvSeries.Focus()
        End If


    End Sub

#End Region

End Class
End Namespace
