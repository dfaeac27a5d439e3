' Builds a report of production orders and their marbete records and exports it to a new Excel
' workbook. On load the form picks a document concept, then llenarFiltros fills the start-folio
' combo and the source grid with planning documents of types OP and P, merged and sorted by ident.
' The user picks one of three filter modes with the radio buttons, and each mode enables its own
' controls through estadoControl: a folio range from the two combos, a date range, or a free list
' built by moving rows between the two grids. tsbNuevo_Click turns the chosen mode into a WHERE
' clause on pp.ident, loads a detail table and a per-product total table into two grids, and
' exportarExcel copies both grids to a worksheet. Every query has two variants chosen by
' OdbConnection.sTipoSistema: one uses the MGW-numbered tables and short column names, the other
' the adm-prefixed tables.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Reflection
Namespace COMERCIAL
Public Class FrmRptIng21

    Private iclsConfiguraControl As New CLSConfiguraControl
    Private iCLSLlenaControl As New CLSLlenaControl
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iclsFuncionesTk As New ClsFuncionesTK
    ''' <summary>
    ''' Concept id that restricts the P documents in llenarFiltros and
    ''' cmbFolioInicio_SelectedIndexChanged. It is set here on load and again by btnConcep_Click,
    ''' and it is concatenated straight into those queries.
    ''' </summary>
    Dim sIdConcep As Integer

    ''' <summary>
    ''' Reads the concept whose id equals 2 and takes its first row. If no row comes back,
    ''' itTable(0) throws, the message box shows the error, and the filters stay empty.
    ''' </summary>
    Private Sub FrmRptIng21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Reporte de control de marbetes")
            Me.BackColor = SystemColors.Control

            Dim itTable As DataTable

            ' Both variants return code, name and id in that order, so the Item(0), Item(1) and
            ' Item(2) reads below apply to either schema.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                itTable = Me.iCLSdevuelveDts.DevuelveDTS("ccodigoc01, cnombrec01, cidconce01", "mgw10006", "WHERE cidconce01=2").Tables(0)
            Else
                itTable = Me.iCLSdevuelveDts.DevuelveDTS("CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2").Tables(0)
            End If

            Me.txtCodConcep.Text = itTable(0).Item(0).ToString.Trim
            Me.txtDesConcep.Text = itTable(0).Item(1).ToString.Trim
            Me.sIdConcep = CInt(itTable(0).Item(2).ToString.Trim)

            ' This call must follow the assignment of sIdConcep, because the P-document query
            ' inside llenarFiltros filters on it.
            Call llenarFiltros()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads two lists that share the conditions seccion=1, padre='0' and estado &gt;= 22 from the
    ''' seguimiento join. OP documents are not filtered by concept. P documents must reach a
    ''' document with concept sIdConcep through the movement and document joins. The lists are
    ''' merged and sorted by ident, every selection control is reset and disabled, and the start
    ''' combo and the source grid are refilled.
    ''' </summary>
    Private Sub llenarFiltros()
        Dim iTable As DataTable = New DataTable
        Dim iTable2 As DataTable = New DataTable
        Dim iTable3 As DataTable = New DataTable
        Dim idv As DataView

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' The folio label is STR(orden) joined to folio and trimmed, then "->" and tipodoc,
            ' then "_" and seriedoc when seriedoc is not ''. Example: orden 15, folio 'A', tipodoc
            ' 'OP', seriedoc 'X' gives STR padding plus 'A', which LTRIM cuts down to "15A", so
            ' the label is "15A->OP_X".
            iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio,pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join MGW10010 m on pp.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'P' and d.CIDCONCE01 = " & Me.sIdConcep & " AND s.estado >= 22 order by pp.ident").Tables(0)
            iTable = Me.iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio,pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'OP' AND s.estado >= 22 order by pp.ident").Tables(0)
        Else
            ' The CASE form treats a NULL seriedoc the same as an empty one, while the IIF form in
            ' the other branch tests only for ''.
            iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join admMovimientos m on pp.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE pp.seccion=1 AND pp.padre='0' and pp.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & Me.sIdConcep & " AND s.estado >= 22 order by pp.ident").Tables(0)
            iTable = Me.iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'OP' AND s.estado >= 22 order by pp.ident").Tables(0)
        End If

        ' Merge adds the P rows into the OP table, so both document types appear in one list with
        ' the same folio and ident columns.
        iTable.Merge(iTable2)

        idv = New DataView(iTable)
        ' Sorting by ident puts the combo and the grid in ident order. The folio range in
        ' tsbNuevo_Click compares idents, so the list order has to match that.
        idv.Sort = " ident ASC"
        iTable3 = idv.ToTable

        ' Any free selection already in dgvDestino is lost here, including when btnConcep_Click
        ' changes the concept.
        Me.dgvDestino.Rows.Clear()
        Me.dgvFuente.Rows.Clear()
        Me.cmbFolioInicio.Items.Clear()
        Me.cmbFolioFin.Items.Clear()
        Me.cmbFolioInicio.ResetText()
        Me.cmbFolioFin.ResetText()

        ' All modes are unchecked and every control is disabled, so the user has to pick a mode
        ' again. If tsbNuevo_Click runs with no mode checked, sqlText stays Nothing and its
        ' queries get only the order-by text as their condition.
        Me.rdbFolio.Checked = False
        Me.rdbFecha.Checked = False
        Me.rdbLibre.Checked = False

        Call estadoControl(False, False, False, False, False, False, False, False, False, False)

        ' Each combo item is an anonymous object: Text is shown through DisplayMember, and Value
        ' (the ident) is read late-bound through SelectedItem.Value elsewhere. Setting
        ' SelectedIndex to 0 raises cmbFolioInicio_SelectedIndexChanged, which fills the end
        ' combo.
        If iTable3.Rows.Count > 0 Then
            Me.cmbFolioInicio.DisplayMember = "Text"
            Me.cmbFolioFin.DisplayMember = "Text"
            For i As Integer = 0 To iTable3.Rows.Count - 1
                ' In dgvFuente, column 0 holds the label and column 1 holds the ident. The move
                ' buttons and the free-selection filter depend on this column layout.
                Me.cmbFolioInicio.Items.Add(New With {.Text = iTable3(i)(0).ToString.Trim, .Value = iTable3(i)(1)})
                Me.dgvFuente.Rows.Add(iTable3(i)(0).ToString.Trim, iTable3(i)(1))
            Next
            Me.dgvFuente.PerformLayout()
            Me.dgvFuente.Refresh()
            Me.cmbFolioInicio.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Reruns the two document queries with the extra condition pp.ident &gt;= the chosen start, so
    ''' the end combo offers only folios at or after the start. Example: if the start ident is 120,
    ''' the end list begins at 120. If nothing comes back, SelectedIndex = 0 throws and the message
    ''' box shows the error.
    ''' </summary>
    Private Sub cmbFolioInicio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedIndexChanged
        Try
            Dim iTable As DataTable = New DataTable
            Dim iTable2 As DataTable = New DataTable
            Dim iTable3 As DataTable = New DataTable
            Dim idv As DataView
            ' The value is read late-bound from the anonymous item's Value property and converted
            ' to Integer.
            Dim idInicio As Integer = Me.cmbFolioInicio.SelectedItem.Value

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio,pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join MGW10010 m on pp.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'P' and d.CIDCONCE01 = " & Me.sIdConcep & " AND s.estado >= 22 and pp.ident >= " & idInicio & " order by pp.ident").Tables(0)
                iTable = Me.iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio,pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'OP' AND s.estado >= 22 and pp.ident >= " & idInicio & " order by pp.ident").Tables(0)
            Else
                iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join admMovimientos m on pp.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE pp.seccion=1 AND pp.padre='0' and pp.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & Me.sIdConcep & " AND s.estado >= 22 and pp.ident >= " & idInicio & " order by pp.ident").Tables(0)
                iTable = Me.iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident", "WHERE pp.seccion=1 AND pp.padre='0' AND pp.tipodoc = 'OP' AND s.estado >= 22 and pp.ident >= " & idInicio & " order by pp.ident").Tables(0)
            End If

            iTable.Merge(iTable2)

            idv = New DataView(iTable)
            idv.Sort = " ident ASC"
            iTable3 = idv.ToTable

            Me.cmbFolioFin.Items.Clear()

            For i As Integer = 0 To iTable3.Rows.Count - 1
                Me.cmbFolioFin.Items.Add(New With {.Text = iTable3(i)(0).ToString.Trim, .Value = iTable3(i)(1)})
            Next
            ' The list is sorted ascending and includes the start itself, so the default end
            ' equals the start, which gives a one-folio range.
            Me.cmbFolioFin.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the label and ident of the current source row to the destination, then removes that
    ''' row. The guard checks only that the grid has rows, and it relies on a current row being set.
    ''' </summary>
    Private Sub btnAgregaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If Me.dgvFuente.RowCount > 0 Then
            Me.dgvDestino.Rows.Add(Me.dgvFuente(0, Me.dgvFuente.CurrentRow.Index).Value, Me.dgvFuente(1, Me.dgvFuente.CurrentRow.Index).Value)
            Me.dgvFuente.Rows.RemoveAt(Me.dgvFuente.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Copies every source row in grid order, then empties the source in one step instead of
    ''' removing rows inside the loop.
    ''' </summary>
    Private Sub btnAgregaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For i As Integer = 0 To Me.dgvFuente.RowCount - 1
            Me.dgvDestino.Rows.Add(Me.dgvFuente(0, i).Value, Me.dgvFuente(1, i).Value)
        Next
        Me.dgvFuente.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Mirror of btnAgregaUno_Click: returns the current destination row to the source grid,
    ''' keeping the label and ident columns.
    ''' </summary>
    Private Sub btnRegresaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        If Me.dgvDestino.RowCount > 0 Then
            Me.dgvFuente.Rows.Add(Me.dgvDestino(0, Me.dgvDestino.CurrentRow.Index).Value, Me.dgvDestino(1, Me.dgvDestino.CurrentRow.Index).Value)
            Me.dgvDestino.Rows.RemoveAt(Me.dgvDestino.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Returns every destination row to the source grid in order, then clears the destination.
    ''' </summary>
    Private Sub btnRegresaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For i As Integer = 0 To Me.dgvDestino.RowCount - 1
            Me.dgvFuente.Rows.Add(Me.dgvDestino(0, i).Value, Me.dgvDestino(1, i).Value)
        Next
        Me.dgvDestino.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Chooses the mode from the sender's Text, so the radio captions must match these literals
    ''' exactly. "Rango de folios" enables the two combos, "Rango por Fecha" the two date pickers,
    ''' and "Selección libre" both grids and all four move buttons. The other two radios are
    ''' unchecked here, so at most one mode flag is set when tsbNuevo_Click tests them in order.
    ''' </summary>
    Private Sub rdbFolio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbFolio.Click
        Try
            Dim rb As RadioButton = DirectCast(sender, RadioButton)

            If rb.Text = "Rango de folios" Then
                Call estadoControl(True, True, False, False, False, False, False, False, False, False)
                Me.rdbFecha.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Rango por Fecha" Then
                Call estadoControl(False, False, True, True, False, False, False, False, False, False)
                Me.rdbFolio.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Selección libre" Then
                Call estadoControl(False, False, False, False, True, True, True, True, True, True)
                Me.rdbFecha.Checked = False
                Me.rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same body as rdbFolio_Click, so the sender's caption alone decides which mode is applied.
    ''' </summary>
    Private Sub rdbFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.Click
        Try
            Dim rb As RadioButton = DirectCast(sender, RadioButton)

            If rb.Text = "Rango de folios" Then
                Call estadoControl(True, True, False, False, False, False, False, False, False, False)
                Me.rdbFecha.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Rango por Fecha" Then
                Call estadoControl(False, False, True, True, False, False, False, False, False, False)
                Me.rdbFolio.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Selección libre" Then
                Call estadoControl(False, False, False, False, True, True, True, True, True, True)
                Me.rdbFecha.Checked = False
                Me.rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same body as rdbFolio_Click, so the sender's caption alone decides which mode is applied.
    ''' </summary>
    Private Sub rdbLibre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.Click
        Try
            Dim rb As RadioButton = DirectCast(sender, RadioButton)

            If rb.Text = "Rango de folios" Then
                Call estadoControl(True, True, False, False, False, False, False, False, False, False)
                Me.rdbFecha.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Rango por Fecha" Then
                Call estadoControl(False, False, True, True, False, False, False, False, False, False)
                Me.rdbFolio.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rb.Text = "Selección libre" Then
                Call estadoControl(False, False, False, False, True, True, True, True, True, True)
                Me.rdbFecha.Checked = False
                Me.rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The ten flags are applied in order to: start combo, end combo, start date, end date, source
    ''' grid, destination grid, add-one, add-all, return-one, return-all. Callers pass literals, so
    ''' nothing is written back through ByRef.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean, ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, ByRef opc10 As Boolean)
        Try
            Me.cmbFolioInicio.Enabled = opc1
            Me.cmbFolioFin.Enabled = opc2

            Me.dtpFechaI.Enabled = opc3
            Me.dtpFechaF.Enabled = opc4

            Me.dgvFuente.Enabled = opc5
            Me.dgvDestino.Enabled = opc6

            Me.btnAgregaUno.Enabled = opc7
            Me.btnAgregaTodo.Enabled = opc8

            Me.btnRegresaUno.Enabled = opc9
            Me.btnRegresaTodo.Enabled = opc10
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the checked mode into sqlText, tested in the order folio, date, free. It then runs a
    ''' detail query and a per-product summary query on planea_produccion joined to products and
    ''' tblMarbetes, binds them to the two report grids, and exports them to a visible Excel
    ''' instance.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        Try
            Dim sqlText As String = Nothing
            Dim iTable, iTable2 As DataTable
            If Me.rdbFolio.Checked Then
                ' Equal idents give a single equality test; otherwise an inclusive range is used.
                ' Example: start 120 and end 135 give "WHERE (pp.ident>=120 and pp.ident<=135)".
                ' The report queries do not repeat the seccion, padre or estado conditions, so any
                ' ident in that span that has marbete rows is included.
                If Me.cmbFolioInicio.SelectedItem.Value = Me.cmbFolioFin.SelectedItem.Value Then
                    sqlText = "WHERE pp.ident=" & Me.cmbFolioInicio.SelectedItem.Value
                Else
                    sqlText = "WHERE (pp.ident>=" & Me.cmbFolioInicio.SelectedItem.Value & " and pp.ident<=" & Me.cmbFolioFin.SelectedItem.Value & ")"
                End If
            ElseIf Me.rdbFecha.Checked Then
                ' Formatting as a short date and converting back drops the time part, so both
                ' bounds are plain calendar days.
                Dim fechaI As Date = CDate(FormatDateTime(Me.dtpFechaI.Value, DateFormat.ShortDate))
                Dim fechaF As Date = CDate(FormatDateTime(Me.dtpFechaF.Value, DateFormat.ShortDate))
                Dim itTable, itTable2, itTable3 As New DataTable
                ' These hold the smallest and largest document ident whose transacciodocto date
                ' falls in the range. They start at "0" so that an empty result counts as no data.
                Dim sqlWhere As String = "0", sqlWhere2 As String = "0"
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' This variant compares td.fecha with dd/MM/yyyy text. The other variant
                    ' converts td.fecha with style 103 and compares the result with yyyyMMdd
                    ' literals.
                    itTable = Me.iCLSdevuelveDts.DevuelveDTS("min(pp.ident) as folmin, max(pp.ident) as folmax", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join transacciodocto td ON td.folio = pp.orden", "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and td.fecha between '" & (fechaI.ToString("dd/MM/yyyy")) & "' and '" & (fechaF.ToString("dd/MM/yyyy")) & "'").Tables(0)
                Else
                    itTable = Me.iCLSdevuelveDts.DevuelveDTS("min(pp.ident) as folmin, max(pp.ident) as folmax", "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident inner join transacciodocto td ON td.folio = pp.orden", "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 and CONVERT(date,td.fecha,103) between '" & (fechaI.ToString("yyyyMMdd")) & "' and '" & (fechaF.ToString("yyyyMMdd")) & "'").Tables(0)
                End If

                ' An aggregate query returns one row. Its min and max are NULL when no document
                ' matches, and those are mapped to 0.
                If itTable.Rows.Count > 0 Then
                    If itTable(0).Item(0) Is DBNull.Value Then
                        sqlWhere = 0
                    Else
                        sqlWhere = itTable(0).Item(0)
                    End If
                    If itTable(0).Item(1) Is DBNull.Value Then
                        sqlWhere2 = 0
                    Else
                        sqlWhere2 = itTable(0).Item(1)
                    End If
                End If
                ' Both values at 0 means no match, so the user is told and nothing is exported.
                ' Otherwise the whole ident span is used. Example: matches with idents 40, 47 and
                ' 52 give "WHERE pp.ident >= 40 and pp.ident <= 52", which covers every ident from
                ' 40 to 52 whatever its date.
                If CInt(sqlWhere) = 0 And CInt(sqlWhere2) = 0 Then
                    MsgBox("No exite información con este rango de fecha intentelo nuevamente... cambiando el rango de fechas")
                    Exit Sub
                Else
                    sqlText = "WHERE pp.ident >= " & sqlWhere & " and pp.ident <= " & sqlWhere2 & ""
                End If
            ElseIf Me.rdbLibre.Checked Then
                ' Joins the ident in column 1 of each destination row with commas, then cuts at
                ' the last comma. Example: idents 7 and 12 give "7,12," and then "WHERE pp.ident
                ' in (7,12)". An empty destination grid stops with a message.
                If Me.dgvDestino.RowCount > 0 Then
                    Dim cadena As String
                    cadena = ""
                    For i As Integer = 0 To Me.dgvDestino.RowCount - 1
                        cadena = cadena & Me.dgvDestino(1, i).Value.ToString() & ","
                    Next
                    cadena = cadena.Substring(0, cadena.LastIndexOf(","))
                    sqlText = "WHERE pp.ident in (" & cadena & ")"
                Else
                    MsgBox("No existe ningún elemento seleccionado")
                    Exit Sub
                End If
            End If

            ' The detail query returns one row per marbete record, ordered by document ident and
            ' then marbete id. Total to produce is producir, or cantidad when producir is 0.
            ' exportarExcel relies on this column order: index 1 is the document ident and indexes
            ' 2 onward are written as cells.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                'Data source for the DataGrid - Aqui se ejecuta la consulta
                iTable = Me.iCLSdevuelveDts.DevuelveDTS("m.id as Id_marbete, pp.ident as ciddocumento, " & _
                                                        "IIF(pp.seriedoc='', " & _
                                                        "RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)), " & _
                                                        "RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))" & _
                                                        ") as ccodigodocumento, " & _
                                                        "p.ccodigop01 as ccodigoproducto, p.cnombrep01 as cnombreproducto, " & _
                                                        "IIF(pp.producir = 0, pp.cantidad, pp.producir) as ctotalproducir, " & _
                                                        "m.marb_ini as cmarbeteinicio, m.marb_fin as cmarbetefin, m.marb_total as ctotalmarbete, m.observac as cobservaciones", "planea_produccion pp inner join MGW10005 p on pp.idprodu01 = p.cidprodu01 inner join tblMarbetes m on pp.ident = m.Id_docto", sqlText & " order by pp.ident, m.id").Tables(0)
                ' The summary adds up marb_total per product code and name and orders the rows by
                ' product code.
                iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("p.ccodigop01 as ccodigoproducto, p.cnombrep01 as cnombreproducto, IIF(pp.producir = 0, pp.cantidad, pp.producir) as ctotalproducir, sum(m.marb_total) as ctotalmarbete", "planea_produccion pp inner join MGW10005 p on pp.idprodu01 = p.cidprodu01 inner join tblMarbetes m on pp.ident = m.Id_docto", sqlText & " group by p.ccodigop01, p.cnombrep01 order by p.ccodigop01").Tables(0)
            Else
                'Data source for the DataGrid - Aqui se ejecuta la consulta
                iTable = Me.iCLSdevuelveDts.DevuelveDTS("m.id as Id_marbete, pp.ident as ciddocumento, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) " & _
                                                        "THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) " & _
                                                        "ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) " & _
                                                        "END as ccodigodocumento, " & _
                                                        "p.CCODIGOPRODUCTO as ccodigoproducto, p.CNOMBREPRODUCTO as cnombreproducto, " & _
                                                        "case when pp.producir = 0 then pp.cantidad else pp.producir end as ctotalproducir, " & _
                                                        "m.marb_ini as cmarbeteinicio, m.marb_fin as cmarbetefin, m.marb_total as ctotalmarbete, m.observac as cobservaciones", _
                                                        "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO inner join tblMarbetes m on pp.ident = m.Id_docto", sqlText & " order by pp.ident, m.id").Tables(0)
                ' This variant also groups by the total-to-produce expression, so one product with
                ' different totals gives separate summary rows.
                iTable2 = Me.iCLSdevuelveDts.DevuelveDTS("p.CCODIGOPRODUCTO as ccodigoproducto, p.CNOMBREPRODUCTO as cnombreproducto, case when pp.producir = 0 then pp.cantidad else pp.producir end as ctotalproducir, sum(m.marb_total) as ctotalmarbete", _
                                                            "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO inner join tblMarbetes m on pp.ident = m.Id_docto", sqlText & " group by p.CCODIGOPRODUCTO, p.CNOMBREPRODUCTO, case when pp.producir = 0 then pp.cantidad else pp.producir end order by p.CCODIGOPRODUCTO").Tables(0)
            End If

            ' Both grids are bound only when the detail query returned rows; the summary grid is
            ' bound whether or not it has rows of its own.
            If iTable.Rows.Count > 0 Then
                'Adding Data to DataGrid 
                Me.DgvReporte.DataSource = iTable
                ' The header renames below use column indexes taken from the SELECT order. Detail
                ' columns 0 and 1 (marbete id and document ident) keep their names and are not
                ' exported as cells.
                Me.dgvConsolidado.DataSource = iTable2

                'Changing names of the DataGrid columns  
                Me.DgvReporte.Columns(2).HeaderText = "Orden de Producción"
                Me.DgvReporte.Columns(3).HeaderText = "Código del Producto"
                Me.DgvReporte.Columns(4).HeaderText = "Descripción del Producto"
                Me.DgvReporte.Columns(5).HeaderText = "Total Producir"
                Me.DgvReporte.Columns(6).HeaderText = "Marbete desde"
                Me.DgvReporte.Columns(7).HeaderText = "Marbete hasta"
                Me.DgvReporte.Columns(8).HeaderText = "Total Marbetes"
                Me.DgvReporte.Columns(9).HeaderText = "Observaciones"
                Me.dgvConsolidado.Columns(0).HeaderText = "Código del Producto"
                Me.dgvConsolidado.Columns(1).HeaderText = "Descripción del Producto"
                Me.dgvConsolidado.Columns(2).HeaderText = "Total Producir"
                Me.dgvConsolidado.Columns(3).HeaderText = "Total Marbetes"

                'Variable excelApp gets Excel Appliction  
                Dim excelApp As New Excel.Application()
                'Creating Excel WorkBook  
                Dim excelBook As Excel.Workbook = excelApp.Workbooks.Add
                'Creating Excel Worksheet  
                Dim excelWorksheet As New Excel.Worksheet()
                ' An empty name makes exportarExcel keep the default name of the sheet it adds.
                Dim aux As String = ""
                'exporting Data to excel file  
                exportarExcel(excelBook, excelWorksheet, aux)

                'Making Excel visible  
                excelApp.Application.Visible = True 'false is default.  

                'Releasing the Memory  
                excelWorksheet = Nothing
                ' Excel stays open and visible for the user; these assignments only drop this
                ' method's references.
                excelBook = Nothing
                excelApp = Nothing

            Else
                MsgBox("No hay información que mostrar")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new sheet to libro at the default position. Because Hoja is ByRef, the caller's
    ''' variable ends up referring to that sheet. Layout: a merged title in row 2, then one block
    ''' per document, then a consolidated section, and finally the used columns are autofitted.
    ''' </summary>
    Private Sub exportarExcel(ByRef libro As Excel.Workbook, ByRef Hoja As Excel.Worksheet, ByRef sNomHoja As String)
        Try
            Hoja = libro.Worksheets.Add(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)

            If sNomHoja <> "" Then
                Hoja.Name = sNomHoja
            End If

            ' fila is the row cursor and columna is the column cursor; the layout below is built
            ' by advancing them.
            Dim fila As Integer, columna As Integer, k As Integer
            Dim rg As Excel.Range
            columna = 1
            fila = 4

            Hoja.Cells(2, 1) = "Reporte explosión de ordenes de producción y marbetes"
            rg = Hoja.Range("A2:J2")
            rg.MergeCells = True
            rg.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            rg.Font.Size = 12
            rg.Font.Bold = True
            rg.Font.ColorIndex = 2
            rg.Interior.Color = RGB(109, 109, 109)
            rg = Nothing

            k = 14
            fila = 5

            Dim iCantidad As Double = 0

            ' iCantidad holds the ident of the last document written. It starts at 0, so the first
            ' row opens a block unless its ident is 0. Each time the ident changes, the folio
            ' label goes in column 1 on a shaded bordered band, followed by a header row. Rows
            ' that share an ident are written under that one header.
            For i As Integer = 0 To Me.DgvReporte.RowCount - 1
                columna = 1
                If iCantidad <> Me.DgvReporte.Item(1, i).Value Then
                    Hoja.Cells(fila, columna) = Me.DgvReporte.Item(2, i).Value

                    ' The band spans ColumnCount-2 cells. Example: with 10 detail columns it runs
                    ' from column 1 to column 8 (1 + 10 - 3), matching the 8 exported values.
                    Hoja.Range(Hoja.Cells(fila, columna + (Me.DgvReporte.ColumnCount - 3)), Hoja.Cells(fila, columna)).Interior.Color = ColorTranslator.ToWin32(Color.SteelBlue)
                    Hoja.Range(Hoja.Cells(fila, columna + (Me.DgvReporte.ColumnCount - 3)), Hoja.Cells(fila, columna)).BorderAround(Missing.Value, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Missing.Value)

                    fila = fila + 1
                    ' Headers come from grid columns 2 onward, shifted one place left so they
                    ' start at sheet column 1.
                    For j As Integer = 1 To Me.DgvReporte.ColumnCount - 2
                        Hoja.Cells(fila, j) = Me.DgvReporte.Columns(j + 1).HeaderText
                    Next

                    iCantidad = Me.DgvReporte.Item(1, i).Value
                    fila = fila + 1
                End If

                ' Writes grid columns 2 to ColumnCount-1 into sheet columns 1 onward, giving each
                ' cell its own thin border.
                For j As Integer = 1 To Me.DgvReporte.ColumnCount - 2
                    Hoja.Range(Hoja.Cells(fila, columna), Hoja.Cells(fila, columna)).BorderAround(Missing.Value, Excel.XlBorderWeight.xlThin, 43, Missing.Value)
                    Hoja.Cells(fila, columna) = Me.DgvReporte.Item(j + 1, i).Value
                    columna = columna + 1
                Next

                ' The step of two leaves one empty row after every detail row.
                fila = fila + 2
            Next

            ' The consolidated title is merged across as many cells as the summary grid has
            ' columns. Example: 4 columns gives columns 1 to 4.
            fila = fila + 2
            columna = 1
            Hoja.Cells(fila, columna) = "Consolidado"

            rg = Hoja.Range(Hoja.Cells(fila, columna + (dgvConsolidado.ColumnCount - 1)), Hoja.Cells(fila, columna))
            rg.MergeCells = True
            rg.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            rg.Font.Size = 13
            rg.Font.Bold = True
            rg.Font.ColorIndex = 6
            rg.Interior.Color = RGB(160, 178, 227)
            rg = Nothing

            fila = fila + 2

            ' Summary headers go in one row, and data starts two rows below it. Unlike the detail
            ' rows, summary rows are written back to back.
            For i As Integer = 0 To Me.dgvConsolidado.ColumnCount - 1
                Hoja.Cells(fila, i + 1) = Me.dgvConsolidado.Columns(i).HeaderText
            Next

            fila = fila + 2

            For z As Integer = 0 To Me.dgvConsolidado.RowCount - 1
                columna = 1
                For i As Integer = 0 To Me.dgvConsolidado.ColumnCount - 1
                    Hoja.Range(Hoja.Cells(fila, columna), Hoja.Cells(fila, columna)).BorderAround(Missing.Value, Excel.XlBorderWeight.xlThin, 48, Missing.Value)
                    Hoja.Cells(fila, columna) = Me.dgvConsolidado.Item(i, z).Value
                    columna = columna + 1
                Next

                fila = fila + 1
            Next

            ' Autofits every column that meets A1:X1000, which covers the detail and summary
            ' widths written above.
            Hoja.Range("A1:X1000").EntireColumn.AutoFit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the search parameters in OdbConnection's shared fields: three column names, a table,
    ''' and a condition that ends in "and ". It then opens the search through BuscaF3 and reads the
    ''' chosen code, description and id from FrmGen002_Busquedas. An empty id becomes 0.
    ''' llenarFiltros then reloads the lists, so the P documents follow the new concept.
    ''' </summary>
    Private Sub btnConcep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcep.Click
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "ccodigoc01"
            OdbConnection.GCampo2 = "cnombrec01"
            OdbConnection.GCampo3 = "cidconce01"
            OdbConnection.Gtabla = "mgw10006"
            OdbConnection.GCondicion = "WHERE ciddocum01=2 and "
        Else
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCondicion = "where CIDDOCUMENTODE=2 and "
        End If

        Me.iclsConfiguraControl.BuscaF3(Me.txtCodConcep, 0, 0)
        Me.txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        Me.txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        Me.sIdConcep = IIf(FrmGen002_Busquedas.Gidentificador = "", 0, FrmGen002_Busquedas.Gidentificador)
        Call llenarFiltros()
    End Sub
End Class
End Namespace
