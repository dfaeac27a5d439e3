' Builds an Excel report of the documents whose CIDDOCUMENTODE (or CIDDOCUM02 in the AdminPAQ
' schema) is 17, with one row per movement. The user picks the orders in one of three ways: a
' start and end folio, a date range, or by moving folios between dgvFuente and dgvDestino. Every
' query goes through iclsDevuelveDts.DevuelveDTS, with table and column names chosen by
' OdbConnection.sTipoSistema. tsbAceptarMovEnl_Click turns the chosen mode into a WHERE clause,
' runs the joined query and binds the result to DgvReporte. exportarExcel then reads DgvReporte,
' not the DataTable, so the binding has to happen before the export. estadoControl is the one
' place that enables or disables the selection controls for each mode.
Namespace COMERCIAL
Public Class FrmRpCmp01
    Private iclsConfiguraControl As New CLSConfiguraControl
    ''' <summary>
    ''' Every lookup in the form goes through this helper. It is called with a select list, a
    ''' source, a where clause and 0, and the code reads only the first table of the result.
    ''' </summary>
    Private iclsDevuelveDts As New CLSdevuelveDts
    Private iClsFuncionesTK As New ClsFuncionesTK
    Private ICLSLlenacontrol As New CLSLlenaControl
    Private iClsManttoTablas As New ClsManttoTablas
    Private dttPedidosrep As New DataTable

    ''' <summary>
    ''' On load, only btnAgregaUno is enabled until a radio button picks a mode. llenarFiltros runs
    ''' last and loads both the folio combo and the source grid.
    ''' </summary>
    Private Sub FrmRpCmp01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Ordenes de compra")
        lblTitulo.Text = "Ordenes de compra"

        Me.BackColor = SystemColors.Control

        PnlRango.Visible = True


        Dim opckb01 = False
        Dim opckb02 = False
        Dim opckb03 = False
        Dim opckb04 = False
        Dim opckb05 = False
        Dim opckb06 = False
        Dim opckb07 = True
        Dim opckb08 = False
        Dim opckb09 = False
        Dim opckb10 = False

        estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
        llenarFiltros()
    End Sub

    ''' <summary>
    ''' Fills cmbFolioInicio and dgvFuente from the same query. Each entry pairs the display folio
    ''' with the document id, and only the id is used later to filter.
    ''' </summary>
    Private Sub llenarFiltros()
        Dim dttdocs As DataTable
        ' Both branches build the same result: the folio, plus "->" and the series when a series
        ' exists. For example, folio 125 with series OC becomes "125->OC". str pads the number on
        ' the left, so the VB Trim below removes the leading blanks. Results are sorted by
        ' document id, so list positions follow id order.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dttdocs = iclsDevuelveDts.DevuelveDTS("distinct IIF ((CSERIEDO01 = '' or CSERIEDO01 = NULL), str(cfolio), str(cfolio)+'->'+CSERIEDO01) as folio, CIDDOCUM01 as ident", "MGW10008", "WHERE CIDDOCUM02 = 17 order by CIDDOCUM01", 0).Tables(0)
        Else
            dttdocs = iclsDevuelveDts.DevuelveDTS("distinct CASE WHEN (CSERIEDOCUMENTO = '' or CSERIEDOCUMENTO = NULL) THEN str(cfolio) ELSE str(cfolio)+'->'+CSERIEDOCUMENTO end as folio, CIDDOCUMENTO as ident", "admDocumentos", "WHERE CIDDOCUMENTODE = 17 order by CIDDOCUMENTO", 0).Tables(0)
        End If
        ' Both grids are emptied before refilling, so the free-selection lists always start from
        ' the full set.
        dgvDestino.Rows.Clear()
        dgvFuente.Rows.Clear()
        If dttdocs.Rows.Count > 0 Then
            ' The items are anonymous objects with Text and Value properties. DisplayMember "Text"
            ' makes the combos show the folio, while later code reads .Value through late binding
            ' to get the id.
            cmbFolioInicio.DisplayMember = "Text"
            cmbFolioFin.DisplayMember = "Text"
            For index = 0 To dttdocs.Rows.Count - 1
                cmbFolioInicio.Items.Add(New With {.Text = dttdocs(index)(0).ToString.Trim, .Value = dttdocs(index)(1)})
                dgvFuente.Rows.Add(dttdocs(index)(0).ToString.Trim, dttdocs(index)(1))
            Next
            dgvFuente.PerformLayout()
            dgvFuente.Refresh()
            ' Selecting index 0 raises cmbFolioInicio_SelectedIndexChanged, which is the only code
            ' that fills cmbFolioFin. When the query returns no rows this step is skipped and the
            ' end combo stays empty.
            cmbFolioInicio.SelectedIndex = 0
        Else
            MsgBox("No existen ordenes de producción con movimientos de salidas")
        End If
    End Sub

    ''' <summary>
    ''' The ten flags are applied in a fixed order: start and end folio combos, start and end date
    ''' pickers, source and destination grids, then add-one, add-all, return-one and return-all.
    ''' Every mode passes all ten values, so no control keeps its setting from the previous mode.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean, ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, ByRef opc10 As Boolean)
        cmbFolioInicio.Enabled = opc1
        cmbFolioFin.Enabled = opc2
        dtpFechaI.Enabled = opc3
        dtpFechaF.Enabled = opc4
        dgvFuente.Enabled = opc5
        dgvDestino.Enabled = opc6
        btnAgregaUno.Enabled = opc7
        btnAgregaTodo.Enabled = opc8
        btnRegresaUno.Enabled = opc9
        btnRegresaTodo.Enabled = opc10
    End Sub

    Private Sub FrmRpCmp01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The branch is chosen by the caption of the clicked radio button, not by the handler it lands
    ''' in. Each branch enables the controls for one mode and clears the other two radio buttons by
    ''' hand. This matters because tsbAceptarMovEnl_Click checks folio, then date, then free
    ''' selection, and acts on the first one that is checked.
    ''' </summary>
    Private Sub rdbFolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.Click
        Try
            Dim b As RadioButton = CType(sender, RadioButton)

            ' Folio range mode: both folio combos are enabled and everything else is disabled.
            If b.Text = "Rango de folios" Then
                Dim opckb01 = True
                Dim opckb02 = True
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Rango por Fecha" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = True
                Dim opckb04 = True
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFolio.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Selección libre" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = True
                Dim opckb06 = True
                Dim opckb07 = True
                Dim opckb08 = True
                Dim opckb09 = True
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = False
                rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles rdbFecha with the same three caption tests. Here the folio case enables only
    ''' cmbFolioFin, and the free-selection case enables all four move buttons and sets rdbFecha
    ''' checked.
    ''' </summary>
    Private Sub rdbFecha2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.Click
        Try
            Dim b As RadioButton = CType(sender, RadioButton)

            If b.Text = "Rango de folios" Then
                Dim opckb01 = False
                Dim opckb02 = True
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Rango por Fecha" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = True
                Dim opckb04 = True
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFolio.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Selección libre" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = True
                Dim opckb06 = True
                Dim opckb07 = True
                Dim opckb08 = True
                Dim opckb09 = True
                Dim opckb10 = True
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = True
                rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles rdbLibre with the same three caption tests. Here the folio case enables only
    ''' cmbFolioInicio, and the free-selection case enables all four move buttons.
    ''' </summary>
    Private Sub rdbLibre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.Click
        Try
            Dim b As RadioButton = CType(sender, RadioButton)

            If b.Text = "Rango de folios" Then
                Dim opckb01 = True
                Dim opckb02 = False
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Rango por Fecha" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = True
                Dim opckb04 = True
                Dim opckb05 = False
                Dim opckb06 = False
                Dim opckb07 = False
                Dim opckb08 = False
                Dim opckb09 = False
                Dim opckb10 = False
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFolio.Checked = False
                rdbLibre.Checked = False
            ElseIf b.Text = "Selección libre" Then
                Dim opckb01 = False
                Dim opckb02 = False
                Dim opckb03 = False
                Dim opckb04 = False
                Dim opckb05 = True
                Dim opckb06 = True
                Dim opckb07 = True
                Dim opckb08 = True
                Dim opckb09 = True
                Dim opckb10 = True
                estadoControl(opckb01, opckb02, opckb03, opckb04, opckb05, opckb06, opckb07, opckb08, opckb09, opckb10)
                rdbFecha.Checked = False
                rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current source row to the destination grid. Both cells are copied, the display
    ''' folio and the document id, and the row is then removed from the source. The id in column 1
    ''' is what the free-selection filter reads later.
    ''' </summary>
    Private Sub btnAgregaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 0 Then
            dgvDestino.Rows.Add(dgvFuente(0, dgvFuente.CurrentRow.Index).Value, dgvFuente(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Copies every source row in its current order and then clears the source in one step.
    ''' Clearing after the loop keeps the indexes stable while copying.
    ''' </summary>
    Private Sub btnAgregaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For i = 0 To (dgvFuente.RowCount - 1)
            dgvDestino.Rows.Add(dgvFuente(0, i).Value, dgvFuente(1, i).Value)
        Next
        dgvFuente.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The reverse of btnAgregaUno_Click: the current destination row goes back to the end of the
    ''' source grid.
    ''' </summary>
    Private Sub btnRegresaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        If dgvDestino.RowCount > 0 Then
            dgvFuente.Rows.Add(dgvDestino(0, dgvDestino.CurrentRow.Index).Value, dgvDestino(1, dgvDestino.CurrentRow.Index).Value)
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Returns every destination row to the source, appended after the rows already there, and then
    ''' empties the destination.
    ''' </summary>
    Private Sub btnRegresaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For i = 0 To (dgvDestino.RowCount - 1)
            dgvFuente.Rows.Add(dgvDestino(0, i).Value, dgvDestino(1, i).Value)
        Next
        dgvDestino.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the end-folio list so that it holds only ids greater than or equal to the selected
    ''' start id. Because the list is sorted ascending, index 0 is the start document itself. For
    ''' example, picking the start id 40 lists 40, 41 and so on, and defaults the end to 40, which
    ''' gives a single-order report. The comparison is on the document id, not on the printed folio
    ''' number.
    ''' </summary>
    Private Sub cmbFolioInicio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedIndexChanged
        Try
            Dim idfolio As Integer = cmbFolioInicio.SelectedItem.Value
            Dim dtt As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtt = iclsDevuelveDts.DevuelveDTS("distinct IIF ((CSERIEDO01 = '' or CSERIEDO01 = NULL), RTRIM(LTRIM(str(cfolio))), RTRIM(LTRIM(str(cfolio)))+'->'+RTRIM(LTRIM(CSERIEDO01))) as folio, CIDDOCUM01 as ident", "MGW10008", "WHERE CIDDOCUM02 = 17 and CIDDOCUM01 >= " & idfolio & " order by CIDDOCUM01", 0).Tables(0)
            Else
                dtt = iclsDevuelveDts.DevuelveDTS("distinct CASE WHEN (CSERIEDOCUMENTO = '' or CSERIEDOCUMENTO = NULL) THEN str(cfolio) ELSE str(cfolio)+'->'+CSERIEDOCUMENTO end as folio, CIDDOCUMENTO as ident", "admDocumentos", "WHERE CIDDOCUMENTODE = 17 and CIDDOCUMENTO >= " & idfolio & " order by CIDDOCUMENTO", 0).Tables(0)
            End If
            cmbFolioFin.Items.Clear()
            For index = 0 To dtt.Rows.Count - 1
                cmbFolioFin.Items.Add(New With {.Text = dtt(index)(0).ToString.Trim, .Value = dtt(index)(1)})
            Next
            cmbFolioFin.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds sWhere for the checked mode, runs the report query and exports the result. If no mode
    ''' is checked, sWhere stays Nothing, which concatenates as an empty string, so the query runs
    ''' with only its order by.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            Dim sWhere As String = Nothing
            Dim dttDatos As DataTable
            If rdbFolio.Checked Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' When the start and end ids are equal, an equality test is used. Otherwise an
                    ' inclusive range is used: start 40 and end 45 gives CIDDOCUMENTO>=40 and
                    ' CIDDOCUMENTO<=45.
                    If cmbFolioInicio.SelectedItem.Value = cmbFolioFin.SelectedItem.Value Then
                        sWhere = "WHERE d.CIDDOCUM02 = 17 and d.CIDDOCUM01 =" & cmbFolioInicio.SelectedItem.Value
                    Else
                        sWhere = "WHERE d.CIDDOCUM02 = 17 AND (d.CIDDOCUM01>=" & cmbFolioInicio.SelectedItem.Value & " and d.CIDDOCUM01<=" & cmbFolioFin.SelectedItem.Value & ")"
                    End If
                Else
                    If cmbFolioInicio.SelectedItem.Value = cmbFolioFin.SelectedItem.Value Then
                        sWhere = "WHERE d.CIDDOCUMENTODE = 17 and d.CIDDOCUMENTO =" & cmbFolioInicio.SelectedItem.Value
                    Else
                        sWhere = "WHERE d.CIDDOCUMENTODE = 17 AND (d.CIDDOCUMENTO>=" & cmbFolioInicio.SelectedItem.Value & " and d.CIDDOCUMENTO<=" & cmbFolioFin.SelectedItem.Value & ")"
                    End If
                End If
            ElseIf rdbFecha.Checked Then
                ' FormatDateTime returns the short-date text, and assigning it back to a Date
                ' drops the time of day. This conversion follows the current culture's date
                ' format.
                Dim FChInic As Date = FormatDateTime(dtpFechaI.Value, DateFormat.ShortDate)
                Dim FChFin As Date = FormatDateTime(dtpFechaF.Value, DateFormat.ShortDate)
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The AdminPAQ branch builds the bounds with date(year, month, day). The other
                    ' branch converts cfecha and compares it with yyyyMMdd literals, which do not
                    ' depend on the server's date-format settings.
                    sWhere = "WHERE d.CIDDOCUM02 = 17 AND d.cfecha between date(" & FChInic.Year & ", " & FChInic.Month & ", " & FChInic.Day & ") and date(" & FChFin.Year & ", " & FChFin.Month & ", " & FChFin.Day & ")"
                Else
                    sWhere = "WHERE d.CIDDOCUMENTODE = 17 AND CONVERT(date,d.cfecha,103) between '" + FChInic.ToString("yyyyMMdd") + "' and '" + FChFin.ToString("yyyyMMdd") + "'"
                End If
            ElseIf rdbLibre.Checked Then
                ' Joins the destination ids with a trailing comma and then cuts at the last comma.
                ' For example, ids 12, 15 and 20 become "12,15,20," and then "12,15,20", giving in
                ' (12,15,20). An empty destination grid shows a message and stops before any query
                ' runs.
                If dgvDestino.RowCount > 0 Then
                    Dim Movimientos As String = ""
                    For i = 0 To (dgvDestino.RowCount - 1)
                        Movimientos &= dgvDestino(1, i).Value.ToString() & ","
                    Next

                    Movimientos = Movimientos.Substring(0, Movimientos.LastIndexOf(","))
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sWhere = "WHERE d.CIDDOCUM02 = 17 and d.CIDDOCUM01 in (" + Movimientos + ")"
                    Else
                        sWhere = "WHERE d.CIDDOCUMENTODE = 17 and d.CIDDOCUMENTO in (" + Movimientos + ")"
                    End If
                Else
                    MsgBox("No existe ningún elemento seleccionado", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            ' The query joins documents to their movements, client, product and the product's base
            ' unit, so the result has one row per movement and eight columns. Folio is the first
            ' column and combines folio, series, client code and name. For example, folio 125,
            ' series OC and client C1 named X give "125OC -> C1 - X", with no separator between
            ' folio and series. Ordering by document id keeps each order's movements next to each
            ' other, and exportarExcel depends on that to group them.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttDatos = iclsDevuelveDts.DevuelveDTS("IIF((d.CSERIEDO01 = '' or d.CSERIEDO01 = NULL), " & _
                                                       "RTRIM(LTRIM(str(d.cfolio))), RTRIM(LTRIM(str(d.cfolio))) +''+ RTRIM(LTRIM(d.CSERIEDO01))) +' -> '+ RTRIM(LTRIM(c.CCODIGOC01)) +' - '+ RTRIM(LTRIM(c.CRAZONSO01)) as Folio, " & _
                                                       "p.CCODIGOP01 as Código, " & _
                                                       "p.CNOMBREP01 as Nombre, " & _
                                                       "m.CUNIDADES as Cantidad, " & _
                                                       "um.CNOMBREU01 as Unidad, " & _
                                                       "m.CPRECIO as Precio, " & _
                                                       "m.CTOTAL as Total", _
                                                       "MGW10008 d inner join MGW10010 m on d.CIDDOCUM01 = m.CIDDOCUM01 inner join MGW10002 c on d.CIDCLIEN01 = c.CIDCLIEN01 inner join MGW10005 p on m.CIDPRODU01 = p.CIDPRODU01 inner join MGW10026 um on p.CIDUNIDA01 = um.CIDUNIDAD", _
                                                       sWhere & " order by d.CIDDOCUM01", 0).Tables(0)
            Else
                dttDatos = iclsDevuelveDts.DevuelveDTS("CASE WHEN (d.CSERIEDOCUMENTO = '' or d.CSERIEDOCUMENTO = NULL) THEN RTRIM(LTRIM(str(d.cfolio))) ELSE " & _
                                                       "RTRIM(LTRIM(str(d.cfolio))) +''+ d.CSERIEDOCUMENTO end +' -> '+ c.CCODIGOCLIENTE +' - '+ c.CRAZONSOCIAL as Folio, " & _
                                                       "p.CCODIGOPRODUCTO as Código, " & _
                                                       "p.CNOMBREPRODUCTO as Nombre, " & _
                                                       "m.CUNIDADES as Cantidad, " & _
                                                       "um.CNOMBREUNIDAD as Unidad, " & _
                                                       "m.CPRECIO as Precio, " & _
                                                       "m.CTOTAL as Total", _
                                                       "admDocumentos d inner join admMovimientos m on d.CIDDOCUMENTO = m.CIDDOCUMENTO inner join admClientes c on d.CIDCLIENTEPROVEEDOR = c.CIDCLIENTEPROVEEDOR inner join admProductos p on m.CIDPRODUCTO = p.CIDPRODUCTO inner join admUnidadesMedidaPeso um on p.CIDUNIDADBASE = um.CIDUNIDAD", _
                                                       sWhere & " order by d.CIDDOCUMENTO", 0).Tables(0)
            End If

            If dttDatos.Rows.Count > 0 Then
                ' DgvReporte is both the data source and the grid the export reads from, so the
                ' binding must come before exportarExcel.
                Me.DgvReporte.DataSource = dttDatos
                Dim Mexportar As New Microsoft.Office.Interop.Excel.Application
                Dim bk As Microsoft.Office.Interop.Excel.Workbook = Mexportar.Workbooks.Add()
                ' The worksheet created here is replaced inside exportarExcel, which receives it
                ' ByRef and assigns the sheet it adds to the workbook. The empty sNomHoja leaves
                ' that sheet with Excel's default name.
                Dim bs As New Microsoft.Office.Interop.Excel.Worksheet
                Dim sNomHoja As String = ""

                exportarExcel(bk, bs, sNomHoja)

                ' Excel is shown only after the sheet is fully written. Clearing the references
                ' afterwards leaves the Excel window open for the user.
                Mexportar.Application.Visible = True

                bs = Nothing
                bk = Nothing
                Mexportar = Nothing
            Else
                MsgBox("No hay información que mostrar", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the report into a new sheet. Row 2 holds the merged title, row 4 the print date, and
    ''' data starts at row 5. Each time the Folio column changes, the output gets a colored, merged
    ''' group row followed by a row of column headers. Every movement then becomes one detail row
    ''' with the Folio column left out.
    ''' </summary>
    Private Sub exportarExcel(ByRef libro As Microsoft.Office.Interop.Excel.Workbook, ByRef Hoja As Microsoft.Office.Interop.Excel.Worksheet, ByRef sNomHoja As String)
        Try
            Dim inumColumn As Integer = 1
            Hoja = libro.Worksheets.Add()
            If CStr(sNomHoja) <> "" Then
                Hoja.Name = sNomHoja
            End If

            Dim renglon As Integer = 3
            Hoja.Cells.Item(2, 1) = "Reporte Ordenes de Compra"
            ' A2:H2 spans eight columns, one more than the seven detail columns written below.
            With Hoja.Range("A2:H2")
                .MergeCells = True
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                .Font.Size = 14
                .Font.Bold = True
                .Font.ColorIndex = 2
                .Interior.Color = RGB(31, 78, 120)
            End With
            Dim inumrenglod As Integer = 5
            renglon = inumrenglod

            Hoja.Cells.Item(4, 1) = "Fecha de impresión de Reporte:" + New String(ControlChars.Tab, 3) + FormatDateTime(Now, DateFormat.ShortDate)
            Dim sCompara As String = ""
            ' sCompara holds the Folio of the last group written, so a new group starts only when
            ' the value changes between adjacent rows. Example with eight grid columns: the group
            ' row merges columns 1 to 7, and the headers Código through Total fill columns 1 to 7.
            ' Two movements of order A and one of order B, starting at row 5, give: group A at row
            ' 5, headers at row 6, details at rows 7 and 8, group B at row 9, headers at row 10
            ' and the detail at row 11.
            For i = 0 To DgvReporte.RowCount - 1
                inumColumn = 1
                If CStr(sCompara) <> DgvReporte.Item(0, i).Value Then
                    Hoja.Cells.Item(renglon, inumColumn) = DgvReporte.Item(0, i).Value
                    ' ToWin32 turns the .NET color into the integer form that Excel's
                    ' Interior.Color accepts.
                    Hoja.Range(Hoja.Cells(renglon, inumColumn + (DgvReporte.ColumnCount - 2)), Hoja.Cells(renglon, inumColumn)).Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.SteelBlue)
                    Hoja.Range(Hoja.Cells(renglon, inumColumn + (DgvReporte.ColumnCount - 2)), Hoja.Cells(renglon, inumColumn)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlHairline, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                    Hoja.Range(Hoja.Cells(renglon, inumColumn + (DgvReporte.ColumnCount - 2)), Hoja.Cells(renglon, inumColumn)).Merge()

                    renglon += 1
                    For z = 1 To DgvReporte.ColumnCount - 1
                        Hoja.Cells.Item(renglon, z) = DgvReporte.Columns(z).HeaderText
                    Next
                    sCompara = DgvReporte.Item(0, i).Value

                    renglon += 1
                End If
                ' y runs from 0 to ColumnCount - 2 and reads column y + 1, so grid columns 1 to 7
                ' land in sheet columns 1 to 7. A DBNull cell becomes an empty string through
                ' ToString.
                For y = 0 To DgvReporte.ColumnCount - 2
                    Hoja.Range(Hoja.Cells(renglon, inumColumn), Hoja.Cells(renglon, inumColumn)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                    Hoja.Cells.Item(renglon, inumColumn) = DgvReporte.Item(y + 1, i).Value.ToString.Trim

                    inumColumn += 1
                Next
                renglon += 1
            Next
            ' Autofit is applied to columns A to X after all rows are written, so widths fit the
            ' longest text in each column.
            Hoja.Range("A1:X1000").EntireColumn.AutoFit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
