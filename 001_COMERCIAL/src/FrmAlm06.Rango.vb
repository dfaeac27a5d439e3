' Builds a grid of products for production plans, filtered in one of three modes: a folio range, a
' date range, or a hand-picked list of folios. The radio buttons choose the mode, and four buttons
' move folios between a source grid and a destination grid for the hand-picked mode. The toolbar
' button then runs llenarGrid. Every query branches on OdbConnection.sTipoSistema: "AdminPAQ" uses
' the mgw100xx tables and column names, and any other value uses the adm* tables.
Namespace COMERCIAL
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears dgvMateriaPrima and fills dtsmateriaPrima according to the checked radio button. It
    ''' then adds one grid row per product, with its stock in the first warehouse. Any exception
    ''' stops the fill and is shown as a message, so rows already added stay in the grid.
    ''' </summary>
    Private Sub llenarGrid()
        Try
            ' The combo texts hold the numeric folio followed by this key, so its position marks
            ' where the number ends; if the key is not found, IndexOf returns -1 and Substring
            ' throws, which the Catch reports.
            Dim trans As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            Dim foliodesde As String = cmbFolioInicio.Text
            Dim foliohasta As String = cmbFolioFin.Text

            Dim dtsmateriaPrima As DataTable = Nothing
            dgvMateriaPrima.Rows.Clear()
            If rdbFolio.Checked = True Then 'Obtener los productos en base a los rangos folios 
                foliodesde = foliodesde.Substring(0, foliodesde.IndexOf(trans))
                foliohasta = foliohasta.Substring(0, foliohasta.IndexOf(trans))
                ' Parsing and re-printing with the invariant culture turns text such as "0125"
                ' into "125", so a plain dot-decimal number goes into the SQL. Text that is not
                ' numeric throws before any query runs.
                foliodesde = Decimal.Parse(foliodesde.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                foliohasta = Decimal.Parse(foliohasta.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' Both branches group by code, name and id, so each product appears once however
                ' many plan rows match.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("ccodigop01,M5.cnombrep01,cidprodu01", "planea_produccion PP INNER JOIN mgw10005 M5 on PP.idprodu01=M5.cidprodu01", "WHERE BETWEEN(orden," & foliodesde & "," & foliohasta & ") and  BETWEEN(seccion,3,6) group by CCODIGOP01,M5.CNOMBREP01,cidprodu01", 0).Tables(0)

                Else
                    dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", "where orden between " & foliodesde & " and " & foliohasta & " and seccion between 3 and 6 group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", 0).Tables(0)
                End If
            ElseIf rdbFecha.Checked = True Then
                ' Date mode runs two queries and combines them: one matches plans to documents by
                ' folio and document date, the other matches them to transacciodocto, whose fecha
                ' is converted with style 103 (dd/mm/yyyy) before comparing.
                Dim fechaini As Date = dtpFechaI.Value
                Dim fechafin As Date = dtpFechaF.Value
                Dim dtsmateriaPrima2 As DataTable
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,cidprodu01", "planea_produccion PP inner join mgw10008 M8 on PP.orden=M8.CFOLIO inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01", "where seccion between 3 and 6 and M8.cfecha between '" & fechaini.ToString("yyyy/MM/dd") & "' and '" & fechafin.ToString("yyyy/MM/dd") & "' and M8.CIDDOCUM02=2 and PP.tipodoc='P' group by CCODIGOP01,CNOMBREP01,cidprodu01", 2).Tables(0)
                    dtsmateriaPrima2 = iclsDevuelveDts.DevuelveDTS("ccodigop01,cnombrep01,cidprodu01", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join mgw10005 M5 on PP.idprodu01=M5.CIDPRODU01", "where seccion between 3 and 6 and CONVERT(date,fecha,103) between '" & fechaini.ToString("yyyy/MM/dd") & "' and '" & fechafin.ToString("yyyy/MM/dd") & "' and PP.tipodoc='OP' and concep='OP' group by ccodigop01,cnombrep01,cidprodu01", 0).Tables(0)
                Else
                    ' The adm* columns are aliased to the AdminPAQ names so both tables share
                    ' column names, which the Merge and the grouping by "ccodigop01" below rely
                    ' on.
                    dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,cidproducto cidprodu01", "planea_produccion PP inner join admDocumentos M8 on PP.orden=M8.CFOLIO inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", "where seccion between 3 and 6 and M8.cfecha between '" & fechaini.ToString("yyyy/MM/dd") & "' and '" & fechafin.ToString("yyyy/MM/dd") & "' and M8.CIDDOCUMENTODE=2 and PP.tipodoc='P' group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", 0).Tables(0)
                    dtsmateriaPrima2 = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO ccodigop01,CNOMBREPRODUCTO cnombrep01,cidproducto cidprodu01", "transacciodocto TD inner join planea_produccion PP on TD.folio=PP.orden inner join admproductos M5 on PP.idprodu01=M5.CIDPRODUCTO", "where seccion between 3 and 6 and CONVERT(date,fecha,103) between '" & fechaini.ToString("yyyy/MM/dd") & "' and '" & fechafin.ToString("yyyy/MM/dd") & "' and PP.tipodoc='OP' and concep='OP' group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", 0).Tables(0)
                End If
                ' Merge appends the second result to the first, so a product found by both queries
                ' can appear twice until the grouping below collapses it; for example, two rows
                ' for the same code, name and id become one group.
                dtsmateriaPrima.Merge(dtsmateriaPrima2)
                Dim prdsConsol = From MP In dtsmateriaPrima
                                 Group By cCodigoP = MP.Item("ccodigop01"), cNombreP = MP.Item("cnombrep01"), cIdP = MP.Item("cidprodu01") Into gcCodigoP = Group
                                 Select ccodigop01 = cCodigoP, cnombrep01 = cNombreP, cidp01 = cIdP

                ' dtsmateriaPrima2 is reused as a buffer and written by column position (code,
                ' name, id). The LINQ query is deferred and reads dtsmateriaPrima during the loop,
                ' so dtsmateriaPrima must not be cleared until after the loop.
                dtsmateriaPrima2.Rows.Clear()
                Dim ifila As Integer = 0
                For Each itm In prdsConsol
                    dtsmateriaPrima2.Rows.Add()
                    dtsmateriaPrima2(ifila)(0) = itm.ccodigop01
                    dtsmateriaPrima2(ifila)(1) = itm.cnombrep01
                    dtsmateriaPrima2(ifila)(2) = itm.cidp01
                    ifila += 1
                Next

                ' Replaces the merged rows with the distinct ones just built.
                dtsmateriaPrima.Rows.Clear()
                dtsmateriaPrima.Merge(dtsmateriaPrima2)

            ElseIf rdbLibre.Checked = True Then
                ' Builds a quoted, comma-separated list with quotes doubled. The loop stops one
                ' short of RowCount, so the grid's last row (the new-entry row when adding rows is
                ' allowed) is skipped. With no folio rows the string stays Nothing, and the
                ' Substring below throws.
                Dim foliosMP As String = Nothing
                For i As Integer = 0 To dgvDestino.RowCount - 2
                    foliosMP &= "'" & dgvDestino.Item(0, i).Value.ToString.Trim.Replace("'", "''") & "',"
                Next
                ' Drops the trailing comma, so two folios give 'A','B'.
                foliosMP = foliosMP.Substring(0, foliosMP.Length - 1)
                ' Lists of 8000 characters or more are refused with a message, and the grid stays
                ' empty.
                If foliosMP.Length < 8000 Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The SQL rebuilds the same key shown in dgvDestino: orden and folio
                        ' joined and trimmed, then "->", then tipodoc, plus "_" and seriedoc when
                        ' seriedoc is not blank; the other branch also treats a NULL seriedoc as
                        ' blank.
                        dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("ccodigop01,M5.cnombrep01,cidprodu01", "planea_produccion PP INNER JOIN mgw10005 M5 on PP.idprodu01=M5.cidprodu01", "WHERE IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) in(" & foliosMP & ") and  BETWEEN(seccion,3,6) group by CCODIGOP01,M5.CNOMBREP01,cidprodu01", 8).Tables(0)
                    Else
                        dtsmateriaPrima = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", "planea_produccion PP inner join admProductos M5 on PP.idprodu01=M5.CIDPRODUCTO", "where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END in(" & foliosMP & ") and seccion between 3 and 6 group by CCODIGOPRODUCTO,CNOMBREPRODUCTO,cidproducto", 7).Tables(0)
                    End If
                Else
                    MsgBox("Son demasiados folios para el filtro")
                    Exit Sub
                End If
            End If
            ' Only filled outside AdminPAQ, so in AdminPAQ the warehouse column is left empty.
            Dim idalma As String = Nothing
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Else
                idalma = iclsDevuelveDts.DevuelveValor("top 1 CCODIGOALMACEN", "admAlmacenes", "where CIDALMACEN>0", "S").Trim
            End If

            Dim existencias As Double = 0
            Dim filtroalma As String = Nothing
            ' The stock filter text is "cidalmacen=" plus the id of the first warehouse row
            ' returned with an id above zero.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                filtroalma = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("top 1 cidalmacen", "mgw10003", "where CIDALMACEN>0", "S").Trim
            Else
                filtroalma = "cidalmacen=" & iclsDevuelveDts.DevuelveValor("top 1 cidalmacen", "admAlmacenes", "where CIDALMACEN>0", "S").Trim
            End If
            ' For each product, the id is looked up again by its code. The stock is rounded
            ' through FormatNumber to iDecimalesUnidades, for example 12.3456 with 2 decimals
            ' becomes 12.35.
            For i As Integer = 0 To dtsmateriaPrima.Rows.Count - 1
                Dim idprod As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    idprod = iclsDevuelveDts.DevuelveValor("CIDPRODU01", "mgw10005", "where CCODIGOP01='" & dtsmateriaPrima(i)(0).ToString.Trim.Replace("'", "''") & "'", "S")
                    existencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(idprod, filtroalma), OdbConnection.iDecimalesUnidades)
                Else
                    idprod = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "where CCODIGOPRODUCTO='" & dtsmateriaPrima(i)(0).ToString.Trim.Replace("'", "''") & "'", "S")
                    existencias = FormatNumber(iclsFuncionesTk.ExistenciasAdmin(idprod, filtroalma), OdbConnection.iDecimalesUnidades)
                End If
                ' Column order: code, name, warehouse code, stock, a zero quantity, product id.
                dgvMateriaPrima.Rows.Add(dtsmateriaPrima(i)(0).ToString.Trim, dtsmateriaPrima(i)(1).ToString.Trim, idalma, FormatNumber(existencias, OdbConnection.iDecimalesUnidades), FormatNumber(0, OdbConnection.iDecimalesUnidades), dtsmateriaPrima(i)(2).ToString.Trim)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbFolioFin_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioFin.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Shows the end date in a message box whenever the control's region changes.
    ''' </summary>
    Private Sub dtpFechaF_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaF.RegionChanged
        MsgBox(dtpFechaF.Value)
    End Sub

    ''' <summary>
    ''' One handler for all three mode radio buttons, chosen by the sender's Name. It enables the
    ''' matching group box, disables the other two and unchecks the other two buttons. Clearing the
    ''' result grid first keeps results from one mode from showing under another.
    ''' </summary>
    Private Sub rdbLibre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLibre.Click, rdbFecha.Click, rdbFolio.Click
        Dim rdb As RadioButton = sender
        dgvMateriaPrima.Rows.Clear()
        If rdb.Name = "rdbFolio" Then
            grb01.Enabled = True
            rdbFecha.Checked = False
            grb02.Enabled = False
            rdbLibre.Checked = False
            grb03.Enabled = False
        ElseIf rdb.Name = "rdbFecha" Then
            grb02.Enabled = True
            rdbFolio.Checked = False
            grb01.Enabled = False
            rdbLibre.Checked = False
            grb03.Enabled = False
        ElseIf rdb.Name = "rdbLibre" Then
            grb03.Enabled = True
            rdbFolio.Checked = False
            grb01.Enabled = False
            rdbFecha.Checked = False
            grb02.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the current source row's first two cells into the destination grid, then removes that
    ''' row from the source.
    ''' </summary>
    Private Sub btnAgregaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 0 Then
            dgvDestino.Rows.Add(dgvFuente(0, dgvFuente.CurrentRow.Index).Value, dgvFuente(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If

    End Sub

    ''' <summary>
    ''' Copies every source row to the destination, then empties the source in one step instead of
    ''' removing rows inside the loop.
    ''' </summary>
    Private Sub btnAgregaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For i As Integer = 0 To dgvFuente.RowCount - 1
            dgvDestino.Rows.Add(dgvFuente(0, i).Value, dgvFuente(1, i).Value)
        Next
        dgvFuente.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Mirror of btnAgregaUno_Click: returns the current destination row to the source.
    ''' </summary>
    Private Sub btnRegresaUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        If dgvDestino.RowCount > 0 Then
            dgvFuente.Rows.Add(dgvDestino(0, dgvDestino.CurrentRow.Index).Value, dgvDestino(1, dgvDestino.CurrentRow.Index).Value)
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnAgregaTodo_Click: returns every destination row to the source, then clears the
    ''' destination.
    ''' </summary>
    Private Sub btnRegresaTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For i As Integer = 0 To dgvDestino.RowCount - 1
            dgvFuente.Rows.Add(dgvDestino(0, i).Value, dgvDestino(1, i).Value)
        Next
        dgvDestino.Rows.Clear()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        llenarGrid()
    End Sub

    Private Sub dgvMateriaPrima_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMateriaPrima.CellContentClick

    End Sub
End Class
End Namespace
