' Manages two panels: one adds a raw-material line, the other assigns lot or pedimento layers
' (capas), inside a partial form whose other members supply the grids, flags and lookup helpers.
' When txtCodMp loses focus, the product name and id are looked up, and llenarCamposMp and
' existenciaMp then fill in the warehouse and stock; changing the warehouse combo repeats the
' stock lookup for that warehouse. Each lookup picks AdminPAQ table and column names or the adm*
' ones by OdbConnection.sTipoSistema. Accepting appends a row to DgvEntradas, while accepting
' capas pushes one record per used layer into the shared OdbConnection.lstCapas. The
' banderaInsumos flag decides whether capas belong to the add panel or the current DgvComponente
' row, and it is cleared after each assignment.
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the code box holds text, so leaving it empty does nothing. The typed code is
    ''' embedded in the WHERE clause with single quotes doubled, so a code such as AB'1 is searched
    ''' as 'AB''1'. The name and the id are read in two separate lookups against the same product
    ''' table.
    ''' </summary>
    Private Sub txtCodMp_LostFocus(sender As Object, e As EventArgs) Handles txtCodMp.LostFocus
        Try
            Dim sNombProd As String
            Dim sIdProd As String
            If txtCodMp.Text <> "" Then
                ' AdminPAQ keeps products in mgw10005 with abbreviated column names; any other
                ' system value uses admProductos with full column names.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    sNombProd = iclsDevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "WHERE ccodigop01='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                    sIdProd = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "WHERE ccodigop01='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                Else
                    sNombProd = iclsDevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                    sIdProd = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                End If
                ' The code treats the literal text "NULL" from DevuelveValor as "no such product";
                ' only a found product fills the description and then the warehouse and stock
                ' fields.
                If sNombProd <> "NULL" Then
                    Me.txtDesMp.Text = sNombProd
                    llenarCamposMp(sIdProd)
                Else
                    MsgBox("El código de Materia Prima introducido no existe!!!", 48)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the warehouse from the form-level idAlmacen, not from the product, so each newly typed
    ''' material starts in that same warehouse. The warehouse code is looked up first and the name
    ''' second, and both come from the same table. Stock is then read for the given product id,
    ''' filtered to that warehouse.
    ''' </summary>
    Private Sub llenarCamposMp(ByRef sIdProd As String)
        Try
            Dim sCodAlm As String
            Dim sFiltro As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sCodAlm = iclsDevuelveDts.DevuelveValor("Ccodigoa01", "MGW10003", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
                txtMpDescrip.Text = iclsDevuelveDts.DevuelveValor("cnombrea01", "MGW10003", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
            Else
                sCodAlm = iclsDevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
                txtMpDescrip.Text = iclsDevuelveDts.DevuelveValor("CNOMBREALMACEN", "admAlmacenes", "WHERE Cidalmacen =" & idAlmacen, "S").Trim
            End If

            ' The filter is a bare column condition with no WHERE keyword, unlike the lookups
            ' above; it is handed to ExistenciasAdmin through existenciaMp. For idAlmacen = 3 it
            ' reads cidalmacen=3.
            sFiltro = "cidalmacen=" & idAlmacen
            cmbAlmMp.Text = sCodAlm
            txtMpExis.Text = existenciaMp(sIdProd, sFiltro)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes stock when the user picks another warehouse. Because only the codes currently
    ''' shown are known here, the product id and the warehouse id are looked up again from txtCodMp
    ''' and the trimmed combo text before the filter is built.
    ''' </summary>
    Private Sub cmbAlmMp_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAlmMp.SelectedValueChanged
        Dim sIdAlm As String
        Dim sIdProd As String
        Dim sFiltro As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sIdProd = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "WHERE ccodigop01='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
            sIdAlm = iclsDevuelveDts.DevuelveValor("cidalmacen", "MGW10003", "WHERE ccodigoa01='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
            Me.txtMpDescrip.Text = iclsDevuelveDts.DevuelveValor("cnombrea01", "MGW10003", "WHERE ccodigoa01='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
        Else
            sIdProd = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
            sIdAlm = iclsDevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "WHERE CCODIGOALMACEN='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
            Me.txtMpDescrip.Text = iclsDevuelveDts.DevuelveValor("CNOMBREALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
        End If
        ' If the combo text matches no warehouse, sIdAlm holds whatever DevuelveValor returned,
        ' and that value goes straight into the filter.
        sFiltro = "cidalmacen=" & sIdAlm
        Me.txtMpExis.Text = existenciaMp(sIdProd, sFiltro)
    End Sub

    ''' <summary>
    ''' Returns 0 for any movement other than "Salida", so entries never query stock. For a Salida,
    ''' the ExistenciasAdmin result is rounded to iDecimal places by FormatNumber, with a leading
    ''' zero and grouping, and then converted back to Double; a result of 12.3456 with iDecimal = 2
    ''' becomes 12.35.
    ''' </summary>
    Private Function existenciaMp(ByRef sIdProd As String, ByRef sFiltro As String) As Double
        existenciaMp = 0
        If sMovimiento = "Salida" Then
            existenciaMp = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(sIdProd, sFiltro), iDecimal, TriState.True, TriState.False, TriState.True)
        End If
    End Function

    ''' <summary>
    ''' Validates in a fixed order: code present, then quantity not 0, then stock not 0, then the
    ''' code not already among the component's materials. The first failing check shows its message,
    ''' and nothing is added.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(sender As Object, e As EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            Dim iContCod As Byte
            Dim sUnidad As String
            Dim sIdAlmacen As String
            If txtCodMp.Text = "" Then
                MsgBox("Faltan datos por introducir")
            Else
                If txtMpCant.Text = 0 Then
                    MsgBox("La Cantidad debe ser mayor a 0")
                Else
                    ' txtMpExis is filled by existenciaMp, which yields 0 for any movement other
                    ' than Salida, so this check also blocks additions in that case.
                    If txtMpExis.Text = 0 Then
                        MsgBox("Debe de haber existencias para realizar la transacción")
                    Else
                        ' A code already listed in DgvComponente is refused, so a component's own
                        ' material cannot be added a second time as an extra line.
                        iContCod = bBuscaCodProd(Me.txtCodMp.Text)
                        If iContCod = 1 Then
                            MsgBox("El código de producto que intenta agregar es parte de la Materia prima del componente")
                        Else
                            ' The unit abbreviation comes from joining the product to its unit
                            ' table on the base unit id; the warehouse id is read by its code.
                            ' sIdAlmacen is filled in both branches, but it is not placed in the
                            ' row below.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                sUnidad = iclsDevuelveDts.DevuelveValor("cabrevia01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE ccodigop01='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                                sIdAlmacen = iclsDevuelveDts.DevuelveValor("cidalmacen", "MGW10003", "WHERE ccodigoa01='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
                            Else
                                sUnidad = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.cidunidad", "WHERE CCODIGOPRODUCTO='" & txtCodMp.Text.Replace("'", "''") & "'", "S").Trim
                                sIdAlmacen = iclsDevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "WHERE CCODIGOALMACEN='" & cmbAlmMp.Text.Trim.Replace("'", "''") & "'", "S").Trim
                            End If

                            ' Column order in DgvEntradas must match this argument list. The
                            ' quantity is formatted with iDecimalesUnidades places, a leading zero
                            ' and grouping, so 1234.5 with 2 decimals shows as 1,234.50 under a
                            ' comma-grouping culture.
                            DgvEntradas.Rows.Add(Me.txtCodMp.Text, _
                                                 Me.txtDesMp.Text, _
                                                 FormatNumber(Me.txtMpCant.Text, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True), _
                                                 "", _
                                                 Me.CmbOrdPro.Text, _
                                                 Me.TxtCodigo.Text, _
                                                 sUnidad, _
                                                 Me.cmbAlmMp.Text.Trim(), _
                                                 "*", _
                                                 "N/A", _
                                                 sSerMov)
                            ' After a successful add, the panel is hidden and limpiaMp(True) is
                            ' called, ready for the next material.
                            Me.PnlAgregaMp.Visible = False
                            limpiaMp(True)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Linear scan over column 0 of DgvComponente that returns 1 on the first match and 0
    ''' otherwise, including when the grid has no rows. Matching compares the typed code with the
    ''' cell value as it stands, so spacing or case differences make the codes not match.
    ''' </summary>
    Private Function bBuscaCodProd(ByRef sCodProd As String) As Byte
        bBuscaCodProd = 0
        For i As Integer = 0 To Me.DgvComponente.RowCount - 1

            If sCodProd = Me.DgvComponente.Item(0, i).Value Then
                bBuscaCodProd = 1
                Exit For
            End If

        Next
    End Function

    Private Sub txtMpCant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMpCant.KeyPress
        ' Keystroke filtering for the quantity box is delegated to ICLSLlenacontrol.numeros with
        ' this box and these flags.
        ICLSLlenacontrol.numeros(e, Me.txtMpCant, True, TriState.True)
    End Sub

    Private Sub DgvComponente_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvComponente.CellContentClick

    End Sub

    ''' <summary>
    ''' Reopens the capas panel and re-enables the detail, material and menu areas, the reverse of
    ''' what llenarListaCapas does when it finishes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.pnlMovCapas.Visible = True
        Me.grbDetalle.Enabled = True
        Me.grbMovMp.Enabled = True
        Me.tstMenu.Enabled = True
    End Sub

    ''' <summary>
    ''' Accepts the capas selection. An empty dgvCapas is refused. Otherwise cunidades is summed
    ''' over rows whose Unidades is above 0; for rows with Unidades 3 and 0 and cunidades 3 and 4,
    ''' the sum is 3.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim sSuma As Double = 0
            If Me.dgvCapas.RowCount = 0 Then
                MsgBox("No hay elemento que agregar", MsgBoxStyle.OkOnly)
            Else
                For row As Integer = 0 To Me.dgvCapas.Rows.Count - 1
                    If CDbl(Me.dgvCapas("Unidades", row).Value) > 0 Then
                        sSuma = sSuma + CDbl(Me.dgvCapas("cunidades", row).Value)
                    End If
                Next
                ' A sum above the planned quantity of the current component row is accepted only
                ' when bautor for that plan row, looked up by the id in column 1, converts to
                ' True. A sum of 0 is refused only on the within-plan branch. With a plan of 10, a
                ' sum of 12 needs bautor; a sum of 8 is taken directly.
                If sSuma > CDbl(Me.DgvComponente("dptoCantPlan", Me.DgvComponente.CurrentRow.Index).Value) Then
                    If iclsDevuelveDts.DevuelveValor("bautor", "planea_produccion", "WHERE ident=" & CInt(Me.DgvComponente.Item(1, Me.DgvComponente.CurrentRow.Index).Value), "S").Trim Then
                        llenarListaCapas(sSuma)
                    Else
                        MsgBox("La cantidad es mayor a lo requerido", MsgBoxStyle.OkOnly)
                    End If
                Else
                    If sSuma = 0 Then
                        MsgBox("La cantidad no debe ser 0", MsgBoxStyle.OkOnly)
                    Else
                        llenarListaCapas(sSuma)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one clsCapas per layer row with Unidades above 0 to the shared lstCapas and never
    ''' removes earlier entries. Entries of lots or pedimentos read from dgvDevCapas; every other
    ''' case reads from dgvCapas.
    ''' </summary>
    Private Sub llenarListaCapas(ByRef dsuma As Double)
        If (sTipoCapa = "LOTES" And sMovimiento = "Entrada") Or (sTipoCapa = "PEDIMENTOS" And sMovimiento = "Entrada") Then
            For iCap As Integer = 0 To Me.dgvDevCapas.RowCount - 1
                If (CDbl(dgvDevCapas.Item("Unidades", iCap).Value) > 0) Then
                    ' The panel label decides the layer kind: the lots text copies lot number and
                    ' dates, and any other text copies pedimento, its date and customs number,
                    ' with kIdPedimento as the layer id.
                    If lblDevCapas.Text = "Asignación de Lotes" Then
                        ' With banderaInsumos set, product and warehouse come from the
                        ' add-material panel; otherwise they come from the current DgvComponente
                        ' row. In this returns branch, only the component-row variants also copy
                        ' layer cost and document folio.
                        If banderaInsumos Then
                            OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                                   .sNumeroLote = Me.dgvDevCapas.Item("cnumerolote", iCap).Value,
                                                                                   .sFechaFabricacion = Me.dgvDevCapas.Item("cfechaFabricacion", iCap).Value,
                                                                                   .sFechaCaducidad = Me.dgvDevCapas.Item("cfechaCaducidad", iCap).Value,
                                                                                   .dUnidades = Me.dgvDevCapas.Item("cunidades", iCap).Value,
                                                                                   .sCodigoP = txtCodMp.Text,
                                                                                   .sCodigoA = cmbAlmMp.Text,
                                                                                   .iIdCapas = Me.dgvDevCapas.Item("kidcapa", iCap).Value,
                                                                                   .sOrdProd = CmbOrdPro.Text.Trim
                                                                                               })
                        Else
                            OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                        .sNumeroLote = Me.dgvDevCapas.Item("cnumerolote", iCap).Value,
                                                                        .sFechaFabricacion = Me.dgvDevCapas.Item("cfechaFabricacion", iCap).Value,
                                                                        .sFechaCaducidad = Me.dgvDevCapas.Item("cfechaCaducidad", iCap).Value,
                                                                        .dUnidades = Me.dgvDevCapas.Item("cunidades", iCap).Value,
                                                                        .sCodigoP = DgvComponente.Item("cCodigoP01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                        .sCodigoA = Me.DgvComponente.Item("CCODIGOA01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                        .iIdCapas = Me.dgvDevCapas.Item("kidcapa", iCap).Value,
                                                                        .sOrdProd = CmbOrdPro.Text.Trim,
                                                                        .sCostoCapa = Me.dgvDevCapas.Item("cCostoCapa", iCap).Value,
                                                                        .sFolioDoc = Me.dgvDevCapas.Item("cFolioDoc", iCap).Value
                                                                        })
                        End If
                    Else
                        OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                                  .sPedimento = Me.dgvDevCapas.Item("cpedimento", iCap).Value,
                                                                                  .sFechaPedimento = Me.dgvDevCapas.Item("cfechaPedimento", iCap).Value,
                                                                                  .sAduana = Me.dgvDevCapas.Item("cnumeroaduana", iCap).Value,
                                                                                  .dUnidades = Me.dgvDevCapas.Item("cunidades", iCap).Value,
                                                                                  .sCodigoP = Me.DgvComponente.Item("ccodigoP01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                  .sCodigoA = Me.DgvComponente.Item("CCODIGOA01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                  .iIdCapas = Me.dgvDevCapas.Item("kIdPedimento", iCap).Value,
                                                                                  .sOrdProd = CmbOrdPro.Text.Trim,
                                                                                   .sCostoCapa = Me.dgvDevCapas.Item("cCostoCapa", iCap).Value,
                                                                                   .sFolioDoc = Me.dgvDevCapas.Item("cFolioDoc", iCap).Value
                                                                                       })
                    End If
                End If
            Next
        Else
            For iCap As Integer = 0 To Me.dgvCapas.RowCount - 1
                If (CDbl(dgvCapas.Item("Unidades", iCap).Value) > 0) Then
                    If lblCapa.Text = "Asignación de Lotes" Then
                        ' In the dgvCapas branch, none of the three variants copies cost or folio,
                        ' unlike the dgvDevCapas branch above.
                        If banderaInsumos Then
                            OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                                   .sNumeroLote = Me.dgvCapas.Item("cnumerolote", iCap).Value,
                                                                                   .sFechaFabricacion = Me.dgvCapas.Item("cfechaFabricacion", iCap).Value,
                                                                                    .sFechaCaducidad = Me.dgvCapas.Item("cfechaCaducidad", iCap).Value,
                                                                                    .dUnidades = Me.dgvCapas.Item("cunidades", iCap).Value,
                                                                                    .sCodigoP = txtCodMp.Text,
                                                                                    .sCodigoA = cmbAlmMp.Text,
                                                                                   .iIdCapas = Me.dgvCapas.Item("kidcapa", iCap).Value,
                                                                                   .sOrdProd = CmbOrdPro.Text.Trim
                                                                                       })
                        Else
                            OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                                    .sNumeroLote = Me.dgvCapas.Item("cnumerolote", iCap).Value,
                                                                                    .sFechaFabricacion = Me.dgvCapas.Item("cfechaFabricacion", iCap).Value,
                                                                                    .sFechaCaducidad = Me.dgvCapas.Item("cfechaCaducidad", iCap).Value,
                                                                                    .dUnidades = Me.dgvCapas.Item("cunidades", iCap).Value,
                                                                                    .sCodigoP = DgvComponente.Item("ccodigoP01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                    .sCodigoA = Me.DgvComponente.Item("CCODIGOA01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                    .iIdCapas = Me.dgvCapas.Item("kIdCapa", iCap).Value,
                                                                                    .sOrdProd = CmbOrdPro.Text.Trim
                                                                                })
                        End If
                    Else
                        OdbConnection.lstCapas.Add(New OdbConnection.clsCapas() With {
                                                                                    .sPedimento = Me.dgvCapas.Item("cpedimento", iCap).Value,
                                                                                    .sFechaPedimento = Me.dgvCapas.Item("cfechaPedimento", iCap).Value,
                                                                                    .sAduana = Me.dgvCapas.Item("cnumeroaduana", iCap).Value,
                                                                                    .dUnidades = Me.dgvCapas.Item("cunidades", iCap).Value,
                                                                                    .sCodigoP = DgvComponente.Item("ccodigoP01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                    .sCodigoA = DgvComponente.Item("CCODIGOA01", Me.DgvComponente.CurrentRow.Index).Value,
                                                                                    .iIdCapas = Me.dgvCapas.Item("kIdPedimento", iCap).Value,
                                                                                    .sOrdProd = CmbOrdPro.Text.Trim
                                                                                })
                    End If
                End If
            Next
        End If
        ' The total goes to the add panel's quantity box or to the component's cantidad cell.
        ' Formats differ: with iDecimal = 2, a sum of 0.5 shows as 0.50 in txtMpCant and as .50 in
        ' the grid, which has no leading zero and no grouping.
        If banderaInsumos Then
            txtMpCant.Text = FormatNumber(dsuma, iDecimal, TriState.True, TriState.False, TriState.False)
        Else
            DgvComponente.Item("cantidad", Me.DgvComponente.CurrentRow.Index).Value = FormatNumber(dsuma, iDecimal, TriState.False, TriState.False, TriState.False)
        End If
        ' Clearing the flag here means the next capas assignment defaults to the component row
        ' unless the add-material path sets it again.
        banderaInsumos = False
        Me.pnlMovCapas.Visible = False
        pnlDevLotes.Visible = True
        Me.grbDetalle.Enabled = True
        Me.grbMovMp.Enabled = True
        Me.tstMenu.Enabled = True
        Me.DgvComponente.Focus()
        ' Moving the current cell to NumRow on the same row keeps that component selected after
        ' the panel closes.
        Me.DgvComponente.CurrentCell = Me.DgvComponente.Rows(Me.DgvComponente.CurrentRow.Index).Cells("NumRow")
    End Sub


    ''' <summary>
    ''' Closes the series panel and re-enables the detail, material and menu areas, mirroring how
    ''' the capas panel is closed.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.pnlSeries.Visible = False
        Me.grbDetalle.Enabled = True
        Me.grbMovMp.Enabled = True
        Me.tstMenu.Enabled = True
        Me.DgvComponente.Focus()
        ' Resets the series count for the current component: the quantity to move (Column14, where
        ' llenaMp starts it and ACEPTAR puts the serials' count). With iDecimal = 2 this writes ".00",
        ' since the leading zero is suppressed.
        Me.DgvComponente.Item("Column14", Me.DgvComponente.CurrentRow.Index).Value = FormatNumber("0", Me.iDecimal, TriState.False, TriState.True, TriState.False)
    End Sub
End Class
End Namespace
