' Drives the serial-number picker of the production movement form, where serials are chosen for
' the current row of DgvComponente. llenarSeries loads the candidate serials for a product and
' warehouse into dgvSeries with each one unmarked. Clicks on column 3 or the select-all button set
' the "1"/"0" flag in column 1 and update txtCantidadSerie. ToolStripButton4 then copies the
' marked rows into the shared OdbConnection.lstCapas list through llenarListaSerie, which closes
' the panel. sMovimiento decides the query and the shape of the entries: "Salida" or any other
' value.
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    Private Sub dgvSeries_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeries.CellContentClick
        ' Column 3 shows the image and column 1 holds the flag that llenarListaSerie reads, so
        ' both are switched together. A value other than "0" counts as marked, and the next click
        ' unmarks it.
        If e.ColumnIndex = 3 Then
            If dgvSeries.CurrentRow.Cells(1).Value = "0" Then
                dgvSeries.CurrentRow.Cells(3).Value = My.Resources.si
                dgvSeries.CurrentRow.Cells(1).Value = "1"
            Else
                dgvSeries.CurrentRow.Cells(3).Value = My.Resources.nada
                dgvSeries.CurrentRow.Cells(1).Value = "0"
            End If
            totalSel()
        End If
    End Sub

    Private Sub DgvComponente_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles DgvComponente.Layout
    End Sub

    Private Sub DgvComponente_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvComponente.CurrentCellDirtyStateChanged
        Dim sAlmacen As String
        Dim sExistencias As Double
        Dim sFiltro As String
        ' Committing at once makes Value return the newly chosen item while the cell is still
        ' being edited, not only after the user leaves the cell.
        If DgvComponente.IsCurrentCellDirty Then
            DgvComponente.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

        iColum = DgvComponente.CurrentCell.ColumnIndex
        sFiltro = ""

        ' This runs only for column 2 under that system type. The chosen value is copied into
        ' column 6 of every row, not just the current one. Stock is then read again per row.
        If iColum = 2 And OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL PRO" Then
            sAlmacen = Convert.ToString(DgvComponente.Item(DgvComponente.CurrentCell.ColumnIndex, DgvComponente.CurrentCell.RowIndex).Value)

            For i As Integer = 0 To DgvComponente.Rows.Count - 1
                DgvComponente.Rows(i).Cells(6).Value = sAlmacen
                sFiltro = "DepotID=" & DgvComponente.Item(4, i).Value
                ' The product id is looked up by the key in column 0, with single quotes doubled.
                ' The depot filter takes column 4 of the same row. The existence result is rounded
                ' to iDecimal places here and formatted again on the next line.
                sExistencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(iclsDevuelveDts.DevuelveValor("ProductID", "orgProduct", "WHERE ProductKey='" & Replace(Convert.ToString(DgvComponente.Item(0, i).Value), "'", "''") & "'", "S").Trim, sFiltro), iDecimal)
                DgvComponente.Rows(i).Cells(9).Value = FormatNumber(sExistencias, iDecimal)
            Next
        End If

    End Sub

    Private Sub dtpfechaMov_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpfechaMov.ValueChanged
        TxtFecha.Text = FormatDateTime(Me.dtpfechaMov.Value, DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' The two codes are only read, never reassigned. Both are turned into internal ids before the
    ''' serial query runs, using mgw tables for AdminPAQ and adm tables otherwise.
    ''' </summary>
    Private Sub llenarSeries(ByRef sCodProd As String, ByRef sCodAlm As String)
        Dim dtsSeries As New Data.DataTable
        Dim sIdProd As String
        Dim sIdAlmacen As String
        ' For a "Salida", the serials offered are those with state 1 in the product and warehouse.
        ' The literal 0 takes the place of the folio column, so every query returns four columns.
        If sMovimiento = "Salida" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sIdProd = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "where ccodigop01='" & Replace(sCodProd, "'", "''") & "'", "S").Trim
                sIdAlmacen = iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "where ccodigoa01='" & Replace(sCodAlm, "'", "''") & "'", "S").Trim

                dtsSeries = iclsDevuelveDts.DevuelveDTS("cnumeros01,cidserie,CCOSTO,0", "mgw10032", "where cidprodu01=" & sIdProd & "and cidalmacen=" & sIdAlmacen & " and CESTADO=1", 0).Tables(0)

            Else
                sIdProd = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO='" & Replace(sCodProd, "'", "''") & "'", "S").Trim
                sIdAlmacen = iclsDevuelveDts.DevuelveValor("CIDALMACEN", "admAlmacenes", "where CCODIGOALMACEN='" & Replace(sCodAlm, "'", "''") & "'", "S").Trim

                dtsSeries = iclsDevuelveDts.DevuelveDTS("CNUMEROSERIE,CIDSERIE,CCOSTO,0", "admNumerosSerie", "where CIDPRODUCTO=" & sIdProd & "and CIDALMACEN=" & sIdAlmacen & " and CESTADO=1", 0).Tables(0)
            End If
        Else
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sIdProd = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "where ccodigop01='" & Replace(sCodProd, "'", "''") & "'", "S").Trim
                sIdAlmacen = iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "where ccodigoa01='" & Replace(sCodAlm, "'", "''") & "'", "S").Trim

                ' For any other movement, serials come through movements of document type 33 whose
                ' extra text equals the order in CmbOrdPro, with state 3. Serials already recorded
                ' in tblcapamov for that order are left out. Rows are sorted by movement and then
                ' by serial id.
                dtsSeries = iclsDevuelveDts.DevuelveDTS("ns.CNUMEROS01 as CNUMEROSERIE, ns.CIDSERIE as CIDSERIE, ns.CCOSTO as CCOSTO, d.CFOLIO as CFOLIO", "MGW10010 m inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01 inner join MGW10036 ms on m.CIDMOVIM01 = ms.CIDMOVIM01 inner join MGW10032 ns on ms.CIDSERIE = ns.CIDSERIE", "where m.CIDDOCUM02 = 33 and m.CTEXTOEX01 = '" + CmbOrdPro.Text.Trim.Replace("'", "''") + "' and m.CIDPRODU01 = " & sIdProd & " and ns.CIDALMACEN = " & sIdAlmacen & " and ns.CESTADO = 3 and ns.CIDSERIE NOT IN (select cidcapa from tblcapamov where ctipodoc = 32 and ctipocapa = 1 and ordprod = '" + CmbOrdPro.Text.Trim.Replace("'", "''") + "') order by m.CIDMOVIM01, ns.CIDSERIE asc", 0).Tables(0)
            Else
                sIdProd = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO='" & Replace(sCodProd, "'", "''") & "'", "S").Trim
                sIdAlmacen = iclsDevuelveDts.DevuelveValor("CIDALMACEN", "admAlmacenes", "where CCODIGOALMACEN='" & Replace(sCodAlm, "'", "''") & "'", "S").Trim

                dtsSeries = iclsDevuelveDts.DevuelveDTS("ns.CNUMEROSERIE as CNUMEROSERIE, ns.CIDSERIE as CIDSERIE, ns.CCOSTO as CCOSTO, d.CFOLIO as CFOLIO", "admMovimientos m inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO inner join admMovimientosSerie ms on m.CIDMOVIMIENTO = ms.CIDMOVIMIENTO inner join admNumerosSerie ns on ms.CIDSERIE = ns.CIDSERIE", "where m.CIDDOCUMENTODE = 33 and m.CTEXTOEXTRA1 = '" + CmbOrdPro.Text.Trim.Replace("'", "''") + "' and m.CIDPRODUCTO = " & sIdProd & " and ns.CIDALMACEN = " & sIdAlmacen & " and ns.CESTADO = 3 and ns.CIDSERIE NOT IN (select cidcapa from tblcapamov where ctipodoc = 32 and ctipocapa = 1 and ordprod = '" + CmbOrdPro.Text.Trim.Replace("'", "''") + "') order by m.CIDMOVIMIENTO, ns.CIDSERIE asc", 0).Tables(0)
            End If

        End If

        ' The grid and the counter are reset, so each load replaces the earlier list rather than
        ' adding to it.
        dgvSeries.Rows.Clear()
        txtCantidadSerie.Text = "0"

        For Each registro In dtsSeries.Rows
            ' Grid layout: 0 serial number, 1 flag, 2 trimmed cost, 3 image, 4 serial id, 5 folio
            ' (0 for "Salida").
            dgvSeries.Rows.Add(New Object() {registro(0), "0", (registro(2)).ToString.Trim, My.Resources.nada, registro(1), registro(3)})
        Next
    End Sub

    Private Sub dgvSeries_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeries.CellEnter
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If dgvSeries.RowCount = 0 Then
            MsgBox("No hay elementos para agregar")
            Exit Sub
        End If
        Dim sValor As Boolean
        ' The text returned for the ident in column 7 is converted implicitly to Boolean. Text
        ' that cannot be read as a Boolean or a number throws here.
        sValor = iclsDevuelveDts.DevuelveValor("bautor", "planea_produccion", "WHERE ident=" & CInt(DgvComponente.Item(7, DgvComponente.CurrentRow.Index).Value), "S").Trim

        ' When bautor is true, the count goes into column 1 with no limit. Otherwise the count
        ' must not exceed column 4 and is written into column 6.
        If sValor Then
            llenarListaSerie()
            DgvComponente.Item(1, DgvComponente.CurrentRow.Index).Value = FormatNumber(txtCantidadSerie.Text, OdbConnection.iDecimalesUnidades)
            DgvComponente.Focus()
        Else
            If CDbl(txtCantidadSerie.Text) <= CDbl(DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value) Then
                llenarListaSerie()
                ' The current cell moves to column 2 before column 6 is written and then returns
                ' to column 1 after focus. Moving CurrentCell ends any edit that is open on the
                ' old cell.
                DgvComponente.CurrentCell = DgvComponente.Rows(DgvComponente.CurrentRow.Index).Cells(2)
                DgvComponente.Item(6, DgvComponente.CurrentRow.Index).Value = FormatNumber(txtCantidadSerie.Text, OdbConnection.iDecimalesUnidades)
                DgvComponente.Focus()
                DgvComponente.CurrentCell = DgvComponente.Rows(DgvComponente.CurrentRow.Index).Cells(1)
            Else
                MsgBox("El total de las series seleccionadas... es mayor a lo requerido", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only rows flagged "1" are added. Each becomes one unit of the current component row. Entries
    ''' are appended, and nothing here removes earlier entries for the same component.
    ''' </summary>
    Private Sub llenarListaSerie()
        For i As Integer = 0 To dgvSeries.RowCount - 1
            If dgvSeries.Item(1, i).Value = "1" Then
                If sMovimiento = "Salida" Then
                    OdbConnection.lstCapas.Add(New OdbConnection.clsCapas With _
                                               {
                                                   .sPedimento = dgvSeries.Item(0, i).Value,
                                                   .sCodigoP = DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value,
                                                   .sCodigoA = DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value,
                                                   .sOrdProd = CmbOrdPro.Text.Trim,
                                                   .iIdCapas = dgvSeries.Item(4, i).Value,
                                                   .sCostoCapa = dgvSeries.Item(2, i).Value,
                                                   .dUnidades = 1
                                               })
                Else
                    ' Serials that are not outgoing get "-D" after the trimmed number and carry
                    ' the document folio from column 5.
                    OdbConnection.lstCapas.Add(New OdbConnection.clsCapas With _
                                               {
                                                   .sPedimento = dgvSeries.Item(0, i).Value.ToString.Trim & "-D",
                                                   .sCodigoP = DgvComponente.Item(0, DgvComponente.CurrentRow.Index).Value,
                                                   .sCodigoA = DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value,
                                                   .sOrdProd = CmbOrdPro.Text.Trim,
                                                   .iIdCapas = dgvSeries.Item(4, i).Value,
                                                   .sCostoCapa = dgvSeries.Item(2, i).Value,
                                                   .dUnidades = 1,
                                                   .sFolioDoc = dgvSeries.Item(5, i).Value
                                               })
                End If

            End If
        Next


        ' Hiding the panel and turning the detail, movement and menu controls back on returns the
        ' form to normal editing. This also happens when no row was marked.
        pnlSeries.Visible = False
        grbDetalle.Enabled = True
        grbMovMp.Enabled = True
        tstMenu.Enabled = True
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecTodo.Click
        Try

            Dim INumAsignado As Integer = 0
            ' Both values are converted implicitly to Integer, so fractional quantities are
            ' rounded. The smaller of the two sets how many rows are marked. For example, needed 5
            ' and planned 3 marks rows 0 to 2.
            Dim ITotalNecesitado As Integer = Me.DgvComponente.Item(1, Me.DgvComponente.CurrentRow.Index).Value
            Dim ITotalPlaneado As Integer = Me.DgvComponente.Item(3, Me.DgvComponente.CurrentRow.Index).Value


            If (ITotalNecesitado > ITotalPlaneado) Then
                ITotalNecesitado = ITotalPlaneado
            End If

            ' Rows are marked from the top, and rows beyond the count keep their flags. If the
            ' grid has fewer rows than the count, Item throws. The catch then shows the message,
            ' leaving the rows already marked and the counter unchanged.
            For i As Integer = 0 To ITotalNecesitado - 1
                dgvSeries.Item(3, i).Value = My.Resources.si
                dgvSeries.Item(1, i).Value = "1"
                ' The total adds the column 2 value of each marked row, which is the cost column
                ' that llenarSeries fills, not a count of rows.
                INumAsignado = INumAsignado + dgvSeries.Item(2, i).Value
            Next

            Me.txtCantidadSerie.Text = INumAsignado

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
