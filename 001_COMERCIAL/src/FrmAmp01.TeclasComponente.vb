' Handles F4 on the components grid and positions date pickers over the layer grids, for a form
' that records material outputs and returns. F4 looks up the current row's stock-control type and
' then opens a lot/customs-entry panel, a serial-number panel, or runs quantity checks on the row.
' sMovimiento picks which: "Salida" uses the output layout, and any other value uses the return
' layout, reading the issued amount from Planea_Produccion. The sTipoCapa value set here ("LOTES"
' or "PEDIMENTOS") is the same field ponerdtpicker later reads to choose its picker and grid.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid's columns are addressed only by index, and the meaning of each index differs
    ''' between the output and return branches, so any column reorder in the grid must be matched
    ''' here.
    ''' </summary>
    Private Sub DgvComponente_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvComponente.KeyDown
        Try
            ' Every other key is ignored. Paths that open a panel or stop on a rule exit early and
            ' leave F4 suppressed, so the grid never sees it.
            If e.KeyCode = Keys.F4 Then

                e.SuppressKeyPress = True
                ' Comparison is exact and case-sensitive here, since this file does not set Option
                ' Compare Text.
                If sMovimiento = "Salida" Then
                    tsbAgregaCapa.Visible = False
                    C01.ReadOnly = False
                    C02.ReadOnly = True
                    C03.ReadOnly = True

                    Dim sTipoProductos As String

                    ' The product code in column 0 has its single quotes doubled so it stays
                    ' inside the SQL string literal.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sTipoProductos = iclsDevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where CCODIGOP01='" & Replace(CStr(DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value), "'", "''") & "'", "S").Trim


                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        sTipoProductos = iclsDevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CCODIGOPRODUCTO='" & Replace(CStr(DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value), "'", "''") & "'", "S").Trim

                    Else
                        ' The Integer 0 becomes the string "0", which matches none of the control
                        ' types below, so the third system always takes the plain quantity checks.
                        sTipoProductos = 0
                    End If

                    ' Control type 17 gets lot columns and 9 gets customs-entry (pedimento)
                    ' columns. Both share one panel and one llenarCapas call, and only the
                    ' headings, label and sTipoCapa differ.
                    If sTipoProductos = "17" Or sTipoProductos = "9" Then
                        Dim r As New Rectangle
                        r = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
                        Dim rectCurrentCell As Rectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
                        ' The net offset puts the panel 3 pixels left of the cell and 22 below its
                        ' top. For example, a cell at (120, 40) places the panel at (117, 62).
                        Dim X As Int32 = r.X - 6
                        pnlMovCapas.Location = New Point(X + 3, r.Y + 22)

                        If sTipoProductos = "17" Then
                            C01.HeaderText = "Lote"
                            C02.HeaderText = "F. Fabricación"
                            C03.HeaderText = "F. Caducidad"
                            C04.HeaderText = "Existencias"
                            sTipoCapa = "LOTES"
                            lblCapa.Text = "Asignación de Lotes"

                        Else
                            C01.HeaderText = "Pedimento"
                            C02.HeaderText = "F. Pedimento"
                            C03.HeaderText = "Aduana"
                            C04.HeaderText = "Disponible"
                            sTipoCapa = "PEDIMENTOS"
                            lblCapa.Text = "Asignación de Pedimentos"

                        End If

                        C05.HeaderText = "Cantidad"

                        pnlMovCapas.Visible = True
                        ' The rest of the form is disabled while the layer panel is open, so the
                        ' user must finish there first.
                        grbDetalle.Enabled = False
                        grbMovMp.Enabled = False
                        tstMenu.Enabled = False

                        ' Product code comes from column 0 and the required quantity from column
                        ' 5.
                        Dim sProducto As String = DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value
                        Dim sCantidad As String = DgvComponente.Item(5, DgvComponente.CurrentRow.Index).Value

                        llenarCapas(sProducto, sCantidad, sTipoCapa)
                        ' After llenarCapas the cells are given whatever the two variables then
                        ' hold.
                        DgvComponente.Item(5, DgvComponente.CurrentRow.Index).Value = sCantidad
                        DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value = sProducto
                        dgvCapas.Focus()
                        Exit Sub
                    ElseIf sTipoProductos = "4" Then
                        Dim r As New Rectangle
                        ' In the output layout, new serials cannot be added, and the series column
                        ' is made editable for picking existing ones.
                        tsbAgregarSerie.Visible = False
                        cSerie.ReadOnly = False
                        r = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
                        Dim rectCurrentCell As Rectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
                        Dim X As Int32 = r.X - 7
                        pnlSeries.Location = New Point(X + 7, r.Y + 22)

                        pnlSeries.Visible = True
                        grbDetalle.Enabled = False
                        ' Unlike the layer panel, the materials group stays enabled while the
                        ' series panel is open.
                        grbMovMp.Enabled = True
                        tstMenu.Enabled = False

                        ' llenarSeries takes the material's code (column 0, as llenaMp lists it) and its warehouse.
                        Dim sCantidad As String = DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value
                        Dim sProducto As String = DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value

                        llenarSeries(sCantidad, sProducto)
                        DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value = sProducto
                        DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value = sCantidad
                        dgvSeries.Focus()
                        Exit Sub
                    Else
                        ' A negative value in column 6 zeroes column 5 and stops. With iDecimal 2
                        ' the text is "0.00", with a leading zero and no parentheses.
                        If DgvComponente.Item(6, DgvComponente.CurrentRow.Index).Value < 0 Then
                            DgvComponente.Item(5, DgvComponente.CurrentRow.Index).Value = FormatNumber(0, iDecimal, TriState.True, TriState.False)
                            Exit Sub
                        Else

                            ' The trimmed configuration text is compared with the number 2 through
                            ' late binding. A non-numeric value throws, and the Catch shows the
                            ' error.
                            If iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 AND ctipodoc=102", "S").Trim = 2 Then
                                ' A row marked "SP" in column 2 cannot take a quantity directly.
                                ' Its column 10 is reset and the user is told to spread it over
                                ' substitutes.
                                If DgvComponente.Item(2, DgvComponente.CurrentRow.Index).Value = "SP" Then
                                    MsgBox("Se debe de distribuir la cantidad requerida en sus materias sustitutas", MsgBoxStyle.Exclamation)
                                    DgvComponente.Item(10, DgvComponente.CurrentRow.Index).Value = "0.00"
                                    Exit Sub
                                End If

                                ' Column 9 must be filled before the checks below run.
                                If DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value = "" Then
                                    MsgBox("Debes de introducir una cantidad", MsgBoxStyle.Information)
                                    Exit Sub

                                End If
                            End If

                            ' VB's Or evaluates both comparisons. If neither holds, the user is
                            ' told there is no stock in the default warehouse.
                            If DgvComponente.Item(7, DgvComponente.CurrentRow.Index).Value <= DgvComponente.Item(5, DgvComponente.CurrentRow.Index).Value Or DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value >= DgvComponente.Item(8, DgvComponente.CurrentRow.Index).Value Then
                                ' When the second test passes, column 11's value is copied as text
                                ' into column 15 and processing stops.
                                If DgvComponente.Item(11, DgvComponente.CurrentRow.Index).Value <= DgvComponente.Item(14, DgvComponente.CurrentRow.Index).Value Or DgvComponente.Item(12, DgvComponente.CurrentRow.Index).Value >= DgvComponente.Item(13, DgvComponente.CurrentRow.Index).Value Then
                                    DgvComponente.Item(15, DgvComponente.CurrentRow.Index).Value = CStr(DgvComponente.Item(11, DgvComponente.CurrentRow.Index).Value)
                                    Exit Sub
                                Else
                                    ' Only a row whose column 3 contains "P-Mz" propagates to the
                                    ' rows below it.
                                    If DgvComponente.Item(10, DgvComponente.CurrentRow.Index).Value <> "" Then
                                        If DgvComponente.Item(3, DgvComponente.CurrentRow.Index).Value.ToString().Contains("P-Mz") Then
                                            ' The scan starts at the next row and ends one before
                                            ' the grid's last row, so that row is never visited.
                                            For i As Integer = DgvComponente.CurrentRow.Index + 1 To DgvComponente.RowCount - 2
                                                If DgvComponente.Item(1, i).Value.ToString().Contains("P-Mz") Then
                                                    ' Following rows whose column 1 contains "P-Mz" are
                                                    ' updated. Those with a positive column 10 copy
                                                    ' column 6 into column 16, and the rest get a zero
                                                    ' in column 9 formatted with iDecimalesUnidades. The
                                                    ' scan stops at the first row without "P-Mz".
                                                    If DgvComponente.Item(10, i).Value > 0 Then
                                                        DgvComponente.Item(16, i).Value = DgvComponente.Item(6, i).Value
                                                    Else
                                                        DgvComponente.Item(9, i).Value = FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.UseDefault)
                                                    End If
                                                Else
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End If

                                End If
                            Else
                                MsgBox("No hay existencias en el almacén predeterminado", MsgBoxStyle.Exclamation)
                            End If
                        End If
                    End If
                Else
                    ' Return path: the amount already issued is read from Planea_Produccion by the
                    ' ident in column 2. An empty or non-numeric result makes CDbl throw into the
                    ' Catch.
                    Dim cCantidadSalida As Double = CDbl(iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE Ident=" & DgvComponente.Item(2, DgvComponente.CurrentCell.RowIndex).Value, "S").Trim())
                    ' Nothing can be returned when nothing was issued, so column 13 is reset to
                    ' "0.00".
                    If cCantidadSalida = 0 Then
                        MsgBox("Lo sentimos no se puede ingresar materia prima ya que no hay salidas de este material de esta orden ", MsgBoxStyle.Exclamation)
                        DgvComponente.Item(13, DgvComponente.CurrentCell.RowIndex).Value = "0.00"
                        Exit Sub
                    Else
                        Dim sTipoProductos As String

                        ' Here every system other than AdminPAQ reads admProductos.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            sTipoProductos = iclsDevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where CCODIGOP01='" & Replace(CStr(DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value), "'", "''") & "'", "S").Trim
                        Else
                            sTipoProductos = iclsDevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CCODIGOPRODUCTO='" & Replace(CStr(DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value), "'", "''") & "'", "S").Trim
                        End If

                        ' Returns allow adding new layers and editing both the first and second
                        ' layer columns.
                        tsbAgregaCapa.Visible = True
                        C01.ReadOnly = False
                        C02.ReadOnly = False
                        C03.ReadOnly = True

                        If sTipoProductos = "17" Or sTipoProductos = "9" Then
                            Dim r As New Rectangle
                            r = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
                            Dim rectCurrentCell As Rectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
                            ' Net offsets are 59 left and 58 down for lots, and 43 right and 59
                            ' down for customs entries. A cell at (200, 40) gives (141, 98) and
                            ' (243, 99).
                            Dim X As Int32 = r.X - 67
                            If sTipoProductos = "17" Then
                                pnlDevLotes.Location = New Point(X + 8, r.Y + 58)
                                sTipoCapa = "LOTES"
                                lblDevCapas.Text = "Asignación de Lotes"
                                pnlDevLotes.Visible = True
                            Else
                                pnlDevLotes.Location = New Point(X + 110, r.Y + 59)
                                sTipoCapa = "PEDIMENTOS"
                                lblDevCapas.Text = "Asignación de Pedimentos"
                                pnlDevLotes.Visible = True
                            End If
                            ' Both groups stay enabled during a return layer entry, and only the
                            ' toolbar is locked.
                            grbDetalle.Enabled = True
                            grbMovMp.Enabled = True
                            tstMenu.Enabled = False

                            Dim sProducto As String = DgvComponente.Item(3, DgvComponente.CurrentRow.Index).Value
                            Dim sCantidad As String = DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value

                            ' In the return layout the product code is in column 3 and the
                            ' quantity in column 9.
                            llenarCapas(sProducto, sCantidad, sTipoCapa)
                            DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value = sCantidad
                            DgvComponente.Item(3, DgvComponente.CurrentRow.Index).Value = sProducto
                            dgvCapas.Focus()
                            Exit Sub
                        ElseIf sTipoProductos = "4" Then
                            Dim r As New Rectangle
                            tsbAgregarSerie.Visible = True
                            cSerie.ReadOnly = False
                            r = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, True)
                            Dim rectCurrentCell As Rectangle = DgvComponente.GetCellDisplayRectangle(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex, False)
                            ' The net offset puts the series panel 112 pixels right of the cell
                            ' and 23 below its top. The toolbar stays enabled and both groups are
                            ' locked.
                            Dim X As Int32 = r.X - 39
                            pnlSeries.Location = New Point(X + 151, r.Y + 23)

                            pnlSeries.Visible = True
                            grbDetalle.Enabled = False
                            grbMovMp.Enabled = False
                            tstMenu.Enabled = True

                            Dim sCantidad As String = DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value
                            Dim sProducto As String = DgvComponente.Item(8, DgvComponente.CurrentRow.Index).Value

                            llenarSeries(sCantidad, sProducto)
                            DgvComponente.Item(8, DgvComponente.CurrentRow.Index).Value = sProducto
                            DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value = sCantidad
                            dgvSeries.Focus()
                            Exit Sub

                        Else

                            ' The issued amount is read again, this time through CurrentRow rather
                            ' than CurrentCell.
                            cCantidadSalida = CDbl(iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", "WHERE ident=" & DgvComponente.Item(2, DgvComponente.CurrentRow.Index).Value, "S").Trim())
                            ' A column 7 value above the issued amount puts column 10 minus the
                            ' issued amount into column 14. For example, 10 against 6 issued with
                            ' column 10 at 8 gives 2. Otherwise column 11 is copied to column 15.
                            If cCantidadSalida < DgvComponente.Item(7, DgvComponente.CurrentRow.Index).Value Then
                                DgvComponente.Item(14, DgvComponente.CurrentRow.Index).Value = DgvComponente.Item(10, DgvComponente.CurrentRow.Index).Value - cCantidadSalida
                            Else
                                DgvComponente.Item(15, DgvComponente.CurrentRow.Index).Value = DgvComponente.Item(11, DgvComponente.CurrentRow.Index).Value
                            End If

                        End If
                    End If
                End If
                ' Only paths that did not exit early reach this, and F4 then goes on to the grid's
                ' own handling.
                e.SuppressKeyPress = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Positions a date picker over the current cell of a layer grid, sets it to the current date
    ''' and time and focuses it. Any cell-lookup failure, such as no current cell, is only shown in
    ''' a message box.
    ''' </summary>
    Private Sub ponerdtpicker()
        Try
            ' Lots on a non-output movement use the return grid and its picker. Customs entries,
            ' and any output movement, use dgvCapas and dtpFechaProd.
            If sTipoCapa = "LOTES" And sMovimiento = "Entrada" Then
                r = dgvDevCapas.GetCellDisplayRectangle(dgvDevCapas.CurrentCell.ColumnIndex, dgvDevCapas.CurrentCell.RowIndex, True)
                Dim rectCurrentCell As Rectangle = dgvDevCapas.GetCellDisplayRectangle(dgvDevCapas.CurrentCell.ColumnIndex, dgvDevCapas.CurrentCell.RowIndex, False)
                ' Because the width equals the cell width, X works out to the cell's left edge.
                ' The picker lands 5 pixels left of it and 1 below its top.
                dtpFechaDev.Width = r.Width
                Dim X As Int32 = r.X + r.Width - dtpFechaDev.Width
                dtpFechaDev.Location = New Point(X - 5, r.Y + 1)
                dtpFechaDev.Visible = True
                dtpFechaDev.Value = Now
                dtpFechaDev.Focus()
            Else
                r = dgvCapas.GetCellDisplayRectangle(dgvCapas.CurrentCell.ColumnIndex, dgvCapas.CurrentCell.RowIndex, True)
                Dim rectCurrentCell As Rectangle = dgvCapas.GetCellDisplayRectangle(dgvCapas.CurrentCell.ColumnIndex, dgvCapas.CurrentCell.RowIndex, False)
                dtpFechaProd.Width = r.Width
                Dim X As Int32 = r.X + r.Width - dtpFechaProd.Width
                ' The same arithmetic puts this picker 4 pixels left of the cell and 16 below its
                ' top.
                dtpFechaProd.Location = New Point(X - 4, r.Y + 16)
                dtpFechaProd.Visible = True
                dtpFechaProd.Value = Now
                dtpFechaProd.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
