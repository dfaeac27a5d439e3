' Maintains the grid of activities assigned to a product and operation. Delete removes an
' assignment from tblasignacion and rewrites the activity, sequence and cost of the remaining
' rows. F3 or the in-cell button opens the FrmGen002_Busquedas search and turns its
' "code,description,id" answer into a grid row filled from the activity catalogue. Clicks and
' arrow keys store the column in columna and, through ubicarCelda and ponerboton, place btnGrid
' over the code cell and save that cell's rectangle in r; catalogoF3 later positions the search
' dialog from r, so a lookup relies on those steps having run first. The up and down buttons swap
' rows and renumber column 11, the grid can be exported to or imported from Excel, and a clone
' panel picks another product and, through its mould, sets idOperacion before llenarGridClon fills
' the grid.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Collections.Generic

Namespace COMERCIAL
Partial Public Class FrmGen21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles Delete, the arrow keys and F3 on the grid. After a delete, every row but the last is
    ''' renumbered and written back, keyed by the idasig in column 4. Example: with four rows,
    ''' deleting row 1 leaves three, column 10 of row 2 becomes 3, and rows 0 and 1 get sequences 1
    ''' and 2.
    ''' </summary>
    Private Sub dgvAsignacion_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAsignacion.KeyUp

        Try
            If e.KeyValue = Keys.Delete Then

                ' A row whose code cell in column 0 is empty is neither confirmed nor deleted.
                If dgvAsignacion.Item(0, dgvAsignacion.CurrentRow.Index).Value <> "" Then

                    If MsgBox("Deseas eliminar el elemento seleccionado", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                        ' The delete is keyed on column 4; Val turns a blank or non-numeric cell
                        ' into 0.
                        iClsManttoTablas.operacion("DELETE FROM tblasignacion where idasig=" & Val(dgvAsignacion.Item(4, dgvAsignacion.CurrentRow.Index).Value))

                        dgvAsignacion.Rows.RemoveAt(dgvAsignacion.CurrentRow.Index)

                        'variable auxiliar para saber la ultima fila del grid y dejarla cosntante
                        dgvAsignacion.Item(10, dgvAsignacion.Rows.Count - 1).Value = dgvAsignacion.Rows.Count

                        ' The bound RowCount - 2 leaves the last row out of both the renumbering
                        ' and the UPDATE.
                        For i As Integer = 0 To dgvAsignacion.RowCount - 2

                            dgvAsignacion.Item(11, i).Value = i + 1

                            ' Val gives a Double, and formatting it with the invariant culture
                            ' keeps a period as the decimal separator whatever the machine's
                            ' locale, so a cost of 12.5 reaches the SQL as 12.5, not 12,5.
                            iClsManttoTablas.operacion("UPDATE tblasignacion SET idactivida=" & Val(dgvAsignacion.Item(1, i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",secuencia=" & Val(dgvAsignacion.Item(11, i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",costo=" & Val(dgvAsignacion.Item(2, i).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE idasig=" & Val(dgvAsignacion.Item(4, i).Value))

                        Next

                    End If


                End If
            ElseIf e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Or e.KeyValue = Keys.Right Or e.KeyValue = Keys.Left Then
                ' desplegarVentana acts only when columna is 0, so arrow keys must refresh it as
                ' clicks do.
                columna = dgvAsignacion.CurrentCell.ColumnIndex
                ubicarCelda(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentRow.Index)
            ElseIf e.KeyCode = Keys.F3 Then
                ' F3 opens the lookup only from the code column.
                If dgvAsignacion.CurrentCell.ColumnIndex = 0 Then
                    desplegarVentana()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Clicks on column headers arrive with RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvAsignacion_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAsignacion.CellClick
        Try
            If e.RowIndex >= 0 Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
                columna = e.ColumnIndex
                ubicarCelda(e.ColumnIndex, e.RowIndex)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows btnGrid only on the code column, and only while that column is read-only; any other
    ''' column hides it. On an editable code column the button keeps whatever visibility it had.
    ''' </summary>
    Private Sub ubicarCelda(ByVal col1 As Integer, ByVal ren1 As Integer)
        If col1 = cCodigo.Index Then
            If cCodigo.ReadOnly Then
                ponerboton()
            End If
        Else
            btnGrid.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the current cell's display rectangle in r for catalogoF3 and moves btnGrid onto the
    ''' cell. Example: cell X 100, width 80 and a button 20 wide give 100 + 30 + 80 - 20 - 7 = 183,
    ''' so the button spans 183 to 203 against a cell edge at 180, 2 pixels below the cell top.
    ''' </summary>
    Private Sub ponerboton()

        r = dgvAsignacion.GetCellDisplayRectangle(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex, True)

        Dim rectangle As Rectangle = dgvAsignacion.GetCellDisplayRectangle(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex, True)

        Dim desplazamientohoriz As Integer = r.X + 30 + r.Width - btnGrid.Width
        btnGrid.Location = New Point(desplazamientohoriz - 7, r.Y + 2)
        btnGrid.Visible = True

    End Sub
    ''' <summary>
    ''' Takes the same path as F3, through columna.
    ''' </summary>
    Private Sub btnGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrid.Click
        Try
            desplegarVentana()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when the stored column is 0. A non-empty answer from catalogoF3 is split on commas
    ''' into code, description and id; a code already reported by buscaCodigo only raises a message,
    ''' and otherwise the current row is filled and a new row is appended.
    ''' </summary>
    Sub desplegarVentana()
        Try
            If columna = 0 Then
                Dim txtValor As String
                txtValor = Nothing
                txtValor = catalogoF3("codactiv", "nomactiv", "idactivid", "tblactividades", "WHERE tipo_act = 1 and ", FrmGen002_Busquedas)
                If txtValor > "" Then
                    Dim array() As String
                    If dgvAsignacion.RowCount = 1 Then
                        ' While the grid holds only one row, this first pick enables the button
                        ' group.
                        grbBotones.Enabled = True
                    End If
                    array = txtValor.Split(","c)
                    If buscaCodigo(array(0)) Then
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La actividad que intentas agregar ya existe")
                        PicMsg.Focus()
                    Else
                        dgvAsignacion.Item(2, dgvAsignacion.CurrentRow.Index).Value = array(2)
                        dgvAsignacion.Item(3, dgvAsignacion.CurrentRow.Index).Value = array(1)
                        dgvAsignacion.Item(4, dgvAsignacion.CurrentRow.Index).Value = "0"
                        dgvAsignacion.Item(8, dgvAsignacion.CurrentRow.Index).Value = idOperacion
                        dgvAsignacion.Item(9, dgvAsignacion.CurrentRow.Index).Value = array(2)
                        dgvAsignacion.Item(7, dgvAsignacion.CurrentRow.Index).Value = "0"
                        dgvAsignacion.Item(6, dgvAsignacion.CurrentRow.Index).Value = idProduc

                        ' The inner join to procesos returns nothing for an activity without a
                        ' process. That case takes the else branch, where columns 6 and 7 keep
                        ' idProduc and "0".
                        Dim dt As DataTable = iCLSdevuelveDts.DevuelveDTS("MINACTIV,COSTACTIV,nombre", "tblActividades ACT inner join procesos PRO on ACT.IDPROCE=PRO.id_pross", "where idactivid=" & Val(array(2)), 4).Tables(0)
                        If dt.Rows.Count > 0 Then
                            dgvAsignacion.Item(7, dgvAsignacion.CurrentRow.Index).Value = dt(0)(2)
                            dgvAsignacion.Item(6, dgvAsignacion.CurrentRow.Index).Value = dt(0)(1)
                            dgvAsignacion.Item(1, dgvAsignacion.CurrentRow.Index).Value = dt(0)(0)
                        Else
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "A la actividad no tiene asignada procesos")
                            PicMsg.Focus()
                        End If

                        ' Column 10 of the row second from the end gets the new row count; growing
                        ' from 3 to 4 rows writes 4 into row 2.
                        dgvAsignacion.Rows.Add()
                        dgvAsignacion.Item(10, dgvAsignacion.Rows.Count - 2).Value = dgvAsignacion.Rows.Count

                    End If


                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes the search fields, table and condition to the search form through OdbConnection,
    ''' shows the form modally, and returns "code,description,id" from FrmGen002_Busquedas, or ""
    ''' when both code and description are empty. The answer is always read from
    ''' FrmGen002_Busquedas, whichever form was passed.
    ''' </summary>
    Function catalogoF3(ByRef cmp1 As String, ByRef cmp2 As String, ByRef cmp3 As String, ByRef tbl As String, ByRef cond As String, ByRef f As Form) As String
        Dim cadena As String = Nothing
        Dim desplazamientovert As Point
        Try
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg)
            desplazamientovert.X = r.X
            desplazamientovert.Y = r.Y
            ' r is in grid coordinates and must be converted to screen coordinates before it can
            ' be compared with form positions.
            desplazamientovert = dgvAsignacion.PointToScreen(desplazamientovert)
            cadena = ""
            f.StartPosition = FormStartPosition.CenterScreen
            If f.Name = "FrmGen002_Busquedas" Then
                OdbConnection.GCampo1 = cmp1
                OdbConnection.GCampo2 = cmp2
                OdbConnection.GCampo3 = cmp3
                OdbConnection.Gtabla = tbl
                OdbConnection.GCondicion = cond
                f.Left = desplazamientovert.X

                ' Example: a cell at screen Y 350 gives Top 350 + 200 - 13 = 537, while one at Y
                ' 150 gives 150 - 158 = -8.
                If desplazamientovert.Y > 200 Then
                    f.Top = desplazamientovert.Y + 200 - 13
                Else
                    f.Top = desplazamientovert.Y - 158
                End If
            Else
                f.Left = desplazamientovert.X + 30
                f.Top = desplazamientovert.Y - 21
                ' Any other form receives the trimmed code of the current row in GCampo1.
                OdbConnection.GCampo1 = dgvAsignacion.Item(cCodigo.Index, dgvAsignacion.CurrentRow.Index).Value.ToString.Trim
            End If
            f.ShowDialog()
            ' The dialog has closed, so the button over the cell is no longer needed.
            btnGrid.Visible = False
            If FrmGen002_Busquedas.GCodigo > "" Or FrmGen002_Busquedas.GDescripcion > "" Then
                cadena = FrmGen002_Busquedas.GCodigo & "," & FrmGen002_Busquedas.GDescripcion & "," & FrmGen002_Busquedas.Gidentificador
            Else
                cadena = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return cadena

    End Function
    Private Sub Valid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvAsignacion_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvAsignacion.EditingControlShowing
        ' Removing before adding keeps exactly one Valid handler on an editing control that the
        ' grid reuses across cells, instead of stacking one more on each edit.
        RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
        AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Close runs first so closing events fire before the form is disposed.
        Close()
        Dispose()
    End Sub
    ''' <summary>
    ''' Exports the activities assigned to the product and operation on screen, as FrmGen20 exports
    ''' its catalog.
    ''' </summary>
    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Dim excel As New ClsAutomatizacionOffice
        ' The header passes the title, product code and name, and operation code and name, with an
        ' empty last header.
        excel.ExportarGridAExcel(dgvAsignacion, "ACTIVIDADES ASIGNADAS", txtCodProd.Text.Trim & " " & txtNomProd.Text.Trim, txtCodOpe.Text.Trim & " " & txtNomOpe.Text.Trim, "")
    End Sub

    ''' <summary>
    ''' Imports the activities of a workbook that Exportar wrote (its rows from 20: code in column 2,
    ''' sequence in column 4) into the grid as new assignments of the product and mould on screen,
    ''' with their catalogue cost, as FrmGen20 imports its catalogue; Guardar saves them. A code
    ''' missing from the catalogue, or a code or sequence already listed, is left out.
    ''' </summary>
    Private Sub tsbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click
        Try
            Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog()
            With OpenFileDialog
                .Filter = "Excel Files |*.xlsx"
                .Title = "Open File"
                .ShowDialog()
            End With
            ' A cancelled dialog leaves FileName empty, and the import stops before Excel is
            ' started.
            If OpenFileDialog.FileName = "" Then Exit Sub

            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Obteniendo datos", CLSLlenaControl.Information)
            Dim app As New Microsoft.Office.Interop.Excel.Application()
            Dim book As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Open(OpenFileDialog.FileName)
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet = book.Worksheets(1)
            Dim filas As Integer = 20
            Dim agregadas As Integer = 0
            ' Reads downward from row 20 and stops at the first row with a blank column 2. Rows 20
            ' to 22 filled with row 23 empty means three candidates.
            While Trim(Convert.ToString(hoja.Cells(filas, 2).Value)) <> ""
                Dim sCodigo As String = Trim(Convert.ToString(hoja.Cells(filas, 2).Value))
                Dim sSecuencia As String = Trim(Convert.ToString(hoja.Cells(filas, 4).Value))
                ' The code goes in as a query parameter instead of being joined into the SQL text.
                Dim actividad As DataTable = Consulta("SELECT codactiv,nomactiv,idactivid,MINACTIV,COSTACTIV,nombre FROM tblactividades ACT inner join procesos PRO on ACT.IDPROCE=PRO.id_pross WHERE codactiv=?", sCodigo)
                ' The entry row's suggested sequence (no code) does not count as listed.
                Dim repetida As Boolean = dgvAsignacion.Rows.Cast(Of DataGridViewRow).Any(Function(r) Trim(Convert.ToString(r.Cells(0).Value)) <> "" AndAlso Trim(Convert.ToString(r.Cells(2).Value)) = sSecuencia)
                If actividad.Rows.Count > 0 AndAlso buscaCodigo(sCodigo) = 0 AndAlso Not repetida Then
                    With actividad.Rows(0)
                        ' Column order: code, name, sequence, cost to two decimals, idOperacion,
                        ' activity id, "0", idProduc, MINACTIV, COSTACTIV and the process name.
                        dgvAsignacion.Rows.Add(Trim(.Item(0)), Trim(.Item(1)), sSecuencia, FormatNumber(.Item(4), 2, TriState.False, TriState.False, TriState.False), idOperacion, .Item(2), "0", idProduc, .Item(3), .Item(4), .Item(5))
                    End With
                    agregadas += 1
                End If
                filas += 1
            End While
            ' Excel is shut down only after every row has been read.
            app.Quit()
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Actividades importadas: " & agregadas, CLSLlenaControl.Information)
            PicMsg.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmGen21_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub dgvAsignacion_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAsignacion.CellEndEdit

        ' An edited sequence cell (column 11) is checked against column 11 of the other data
        ' rows. On a duplicate the cell is cleared.
        Dim valor As String = dgvAsignacion.Item(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex).Value
        ' Every row but the last is compared, and the edited row is skipped so it is not matched
        ' against itself.
        For i As Integer = 0 To dgvAsignacion.RowCount - 2 Step 1
            If i = dgvAsignacion.CurrentCell.RowIndex Then
            Else
                If e.ColumnIndex = 11 AndAlso valor = dgvAsignacion.Item(11, i).Value Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El número de secuencia ya existe en la colección", 3)
                    PicMsg.Focus()
                    dgvAsignacion.Item(dgvAsignacion.CurrentCell.ColumnIndex, dgvAsignacion.CurrentCell.RowIndex).Value = ""
                    Exit Sub
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' subir moves the row and secuencia then renumbers it; only grid cells change here.
    ''' </summary>
    Private Sub btnArriba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArriba.Click
        subir()
        secuencia()
    End Sub
    ''' <summary>
    ''' Rewrites column 11 as 1, 2, 3… in display order for every row but the last. After two rows
    ''' swap, their numbers follow their new positions.
    ''' </summary>
    Private Sub secuencia()
        For i As Integer = 0 To dgvAsignacion.Rows.Count - 2

            dgvAsignacion.Item(11, i).Value = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Moves the row of the first selected cell up one place by taking the row above and
    ''' reinserting it at the selected index. Example: selected row 3; row 2 is removed, the
    ''' selected row shifts to 2, and the removed row goes back in at 3.
    ''' </summary>
    Private Sub subir()
        If dgvAsignacion.Rows.Count > 0 Then
            If dgvAsignacion.SelectedRows.Count > 0 Then


                Dim rowIndex As Integer = dgvAsignacion.SelectedCells(0).OwningRow.Index

                ' The top row has nowhere to go.
                If rowIndex = 0 Then
                    Exit Sub
                End If

                With dgvAsignacion.Rows
                    Dim rowToMove As DataGridViewRow = .Item(rowIndex - 1)
                    .Remove(rowToMove)
                    rowToMove.Frozen = False
                    .Insert(rowIndex, rowToMove)
                End With


                dgvAsignacion.ClearSelection()
                ' The moved row now sits at rowIndex - 1, so the selection follows it.
                dgvAsignacion.Rows(rowIndex - 1).Selected = True

            End If
        End If

    End Sub

    Private Sub btnAbajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbajo.Click
        Bajar()
        secuencia()
    End Sub
    ''' <summary>
    ''' Mirror of subir: the row below is removed and reinserted at the selected index. With row 1
    ''' of 4 selected, row 2 goes to index 1 and the selected row ends at 2.
    ''' </summary>
    Private Sub Bajar()
        If dgvAsignacion.Rows.Count > 0 Then
            If dgvAsignacion.SelectedRows.Count > 0 Then


                Dim rowIndex As Integer = dgvAsignacion.SelectedCells(0).OwningRow.Index

                ' The last row is not moved down.
                If rowIndex = dgvAsignacion.Rows.Count - 1 Then
                    Exit Sub
                End If

                With dgvAsignacion.Rows
                    Dim rowToMove As DataGridViewRow = .Item(rowIndex + 1)
                    .Remove(rowToMove)
                    rowToMove.Frozen = False
                    .Insert(rowIndex, rowToMove)
                End With


                dgvAsignacion.ClearSelection()
                dgvAsignacion.Rows(rowIndex + 1).Selected = True

            End If
        End If
    End Sub


    Private Sub dgvAsignacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAsignacion.KeyDown

    End Sub

    Private Sub grbEncabezado_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbEncabezado.Enter

    End Sub

    Private Sub btnClonar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClonar.Click
        catClon(txtclonprod)
    End Sub
    ''' <summary>
    ''' Lists only products that have assignments, joining admproductos with tblasignacion and
    ''' grouping so each product appears once. For a chosen product it shows "code-description", the
    ''' count of its assigned activities, and its id in lblID, which btnGuardarClon reads.
    ''' </summary>
    Private Sub catClon(ByVal txtCodigo As TextBox)
        Try

            Dim dt As DataTable = iCLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO as codigo,CNOMBREPRODUCTO as descripcion,CIDPRODUCTO as identificador", "admproductos p inner join tblasignacion a on p.CIDPRODUCTO = a.IDPRODU01", "group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,CIDPRODUCTO", 0).Tables(0)

            iclsConfiguraControl.BuscaF3(txtclonprod, 0, 0, dt)
            If FrmGen002_Busquedas.GCodigo > "" Then
                txtclonprod.Text = FrmGen002_Busquedas.GCodigo.Trim & "-" & FrmGen002_Busquedas.GDescripcion.Trim
                Dim valor As String = iCLSdevuelveDts.DevuelveValor("count(idactivida) as cuenta", "tblasignacion", "where idprodu01=" & Val(FrmGen002_Busquedas.Gidentificador.Trim), "S")
                txtnumAct.Text = valor
                lblID.Text = FrmGen002_Busquedas.Gidentificador.Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Opens the clone panel.
        pnlClonar.Visible = True
    End Sub

    Private Sub pnlClonar_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlClonar.Paint

    End Sub

    ''' <summary>
    ''' Hides the clone panel and clears its fields.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        pnlClonar.Visible = False
        txtclonprod.Text = ""
        txtnumAct.Text = ""
    End Sub

    ''' <summary>
    ''' Takes the product id from lblID and looks up its top-level moulds with padre '0' and
    ''' n_optimo 1. The first mould's id becomes idOperacion, the operation controls are enabled,
    ''' and llenarGridClon fills the grid. With no matching mould nothing changes and the panel
    ''' stays open.
    ''' </summary>
    Private Sub btnGuardarClon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarClon.Click
        Dim dt2 As DataTable
        dt2 = iCLSdevuelveDts.DevuelveDTS("cve_molde,moldes.nombre,moldes.id_molde", "estruc_producto inner join moldes on estruc_producto.id_molde=moldes.id_molde", "where idprodu01=" & Val(lblID.Text) & " and padre='0' and n_optimo=1", 7).Tables(0)
        If dt2.Rows.Count > 0 Then
            pnlClonar.Visible = False
            txtclonprod.Text = ""
            txtnumAct.Text = ""
            idOperacion = dt2(0)(2)
            txtCodOpe.Enabled = True
            btnOperacion.Enabled = True
            llenarGridClon()
        End If


    End Sub

End Class
End Namespace
