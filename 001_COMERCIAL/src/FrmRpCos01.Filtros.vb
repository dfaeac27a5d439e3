' Lets the user choose which production entries to keep, moving them between a source grid and a
' destination grid. llenarFiltros loads them from planea_produccion into dtOrdProd, which feeds
' both dgvFuente and cmbFolioInicio. Picking a start folio queries the database again to fill
' cmbFolioFin with entries at or after it. Three radio buttons select folio, date or free mode,
' and each mode enables a fixed set of controls through estadoControl. The move buttons shift rows
' between dtOrdProd and dtDestino, which has the same columns.
Imports Microsoft.Office.Interop
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns are folio, orden, tipodoc and ident, sorted by ident. Because the grid and the start
    ''' combo are bound to this one table, a row moved out of it leaves both lists.
    ''' </summary>
    Dim dtOrdProd As DataTable 'PARA OBTENER LAS ORDENES DE PRODUCCION
    ''' <summary>
    ''' Created with Clone in llenarFiltros, so it starts empty with the same four columns in the
    ''' same order, which the move buttons rely on.
    ''' </summary>
    Dim dtDestino As DataTable 'PARA MOSTRAR DESTINO DE ORDENES DE PRODUCCION
    ''' <summary>
    ''' Loads the orders for the concept in sIdConcep, resets every list and radio button, and
    ''' leaves all filter controls disabled until a mode is clicked.
    ''' </summary>
    Private Sub llenarFiltros()
        'declaramos un datatable para unir folios de produccion y ordenes de produccion si en la app no los utiliza no habra problema seguira funcionando
        Dim dtOP As DataTable = New DataTable()
        Dim dtFP As DataTable = New DataTable()
        Try
            ' AdminPAQ uses the MGW10010/MGW10008 tables and IIF; any other system type uses
            ' admMovimientos/admDocumentos and CASE.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Only 'P' rows whose movement belongs to a document of concept sIdConcep are
                ' loaded. The label trims STR(orden) joined with folio: for orden 3, folio 'A1',
                ' tipodoc 'P' and seriedoc 'X' it gives "3A1->P_X", or "3A1->P" when seriedoc is
                ' empty.
                dtFP = iCLSdevuelveDts.DevuelveDTS("IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as folio,p.orden,p.tipodoc,p.ident ident", "planea_produccion p inner join MGW10010 m on p.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCE01 = " & sIdConcep & " ORDER BY p.ident").Tables("Tabla")
                ' 'OP' rows are taken without any concept filter.
                dtOP = iCLSdevuelveDts.DevuelveDTS("IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as folio,p.orden,p.tipodoc,p.ident", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident").Tables("Tabla")
            Else
                ' Unlike the IIF form, this CASE also treats a NULL seriedoc as empty, so no "_"
                ' suffix is added.
                dtFP = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as folio,p.orden,p.tipodoc,p.ident ident", "planea_produccion p inner join admMovimientos m on p.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & sIdConcep & " ORDER BY p.ident").Tables("Tabla")
                dtOP = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as folio,p.orden,p.tipodoc,p.ident", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident").Tables("Tabla")
            End If


            'realizamos el union de datatable
            dtOP.Merge(dtFP)

            'aqui insertamos el dtfinal con el orden que deseamos
            Dim sorter As New DataView(dtOP)
            sorter.Sort = " ident ASC"

            ' The sorted copy places both kinds of entry in a single ident order for the grid and
            ' the combo.
            dtOrdProd = sorter.ToTable()
            dtDestino = dtOrdProd.Clone

            ' A concept picked after the load finds the lists bound to the previous orders; they
            ' are unbound first, as the rows and items of a bound list cannot be cleared.
            dgvDestino.DataSource = Nothing
            dgvFuente.DataSource = Nothing
            cmbFolioInicio.DataSource = Nothing
            cmbFolioFin.DataSource = Nothing
            dgvDestino.Rows.Clear()
            dgvFuente.Rows.Clear()
            cmbFolioInicio.Items.Clear()
            cmbFolioFin.Items.Clear()
            cmbFolioInicio.ResetText()
            cmbFolioFin.ResetText()

            ' Setting each button in turn fires its CheckedChanged handler when the value changes.
            ' Whatever those handlers enable is undone by the all-False call that follows.
            rdbFolio.Checked = True
            rdbFecha.Checked = True
            rdbLibre.Checked = True

            estadoControl(False, False, False, False, False, False, False, False, False, False)

            ' With no rows, the lists stay unbound and empty, and PnlRango is shown instead.
            If dtOrdProd.Rows.Count > 0 Then
                dgvFuente.DataSource = dtOrdProd

                'pasamos los datos a los combos
                cmbFolioInicio.ValueMember = "ident"
                cmbFolioInicio.DisplayMember = "folio"
                cmbFolioInicio.DataSource = dtOrdProd

                dgvFuente.PerformLayout()
                dgvFuente.Refresh()
            Else
                MsgBox("No existen ordenes de producción con movimientos de salidas", MsgBoxStyle.Information)
                PnlRango.Visible = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Flags in order: start combo, end combo, start date, end date, source grid, destination grid,
    ''' then the add-one, add-all, return-one and return-all buttons.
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

    Private Sub rdbFolio_CheckedChanged(sender As Object, e As EventArgs) Handles rdbFolio.CheckedChanged
        If rdbFolio.Checked Then
            ' Folio mode enables the start combo, the source grid and every move button except
            ' return-all. No mode enables the destination grid.
            estadoControl(True, False, False, False, True, False, True, True, True, False)
        End If
    End Sub

    Private Sub rdbFecha_CheckedChanged(sender As Object, e As EventArgs) Handles rdbFecha.CheckedChanged
        If rdbFecha.Checked Then
            ' Date mode enables both date pickers, the source grid and all four move buttons, but
            ' neither combo.
            estadoControl(False, False, True, True, True, False, True, True, True, True)
        End If
    End Sub

    Private Sub rdbLibre_CheckedChanged(sender As Object, e As EventArgs) Handles rdbLibre.CheckedChanged
        If rdbLibre.Checked Then
            ' Free mode enables both combos, the source grid and all four move buttons.
            estadoControl(True, True, False, False, True, False, True, True, True, True)
        End If
    End Sub

    Private Sub rdbLibre_Click(sender As Object, e As EventArgs) Handles rdbLibre.Click
        ' Each click handler clears the other two buttons by hand, so exactly one mode stays
        ' checked whatever grouping the buttons have.
        rdbFolio.Checked = False
        rdbFecha.Checked = False
        rdbLibre.Checked = True
    End Sub

    Private Sub rdbFecha_Click(sender As Object, e As EventArgs) Handles rdbFecha.Click
        rdbFolio.Checked = False
        rdbLibre.Checked = False
        rdbFecha.Checked = True
    End Sub

    Private Sub rdbFolio_Click(sender As Object, e As EventArgs) Handles rdbFolio.Click
        rdbFecha.Checked = False
        rdbLibre.Checked = False
        rdbFolio.Checked = True
    End Sub

    Private Sub cmbFolioInicio_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFolioInicio.SelectedValueChanged
        Try
            ' When the start list is empty there is nothing to convert, so the query is skipped.
            If cmbFolioInicio.Items.Count > 0 Then
                Dim dtOP As DataTable = New DataTable()
                Dim dtFP As DataTable = New DataTable()
                Dim dtTotal As DataTable = New DataTable()
                Dim iFolioInicio As Integer

                ' A start ident of 15 limits both queries below to ident >= 15, so the end combo
                ' can only offer entries from the start onward.
                iFolioInicio = CInt(cmbFolioInicio.SelectedValue)

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    'get all ordprod fl
                    dtFP = iCLSdevuelveDts.DevuelveDTS("IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as folio,p.ident", "planea_produccion p inner join MGW10010 m on p.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and p.ident>=" & iFolioInicio & " and d.CIDCONCE01 = " & sIdConcep & " ORDER BY p.ident").Tables("Tabla")

                    'get all ordprod
                    dtOP = iCLSdevuelveDts.DevuelveDTS("IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as folio,p.ident", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' and p.ident>=" & iFolioInicio & " ORDER BY p.ident").Tables("Tabla")
                Else
                    'get all ordprod fl
                    dtFP = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as folio,p.ident", "planea_produccion p inner join admMovimientos m on p.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and p.ident>=" & iFolioInicio & " and d.CIDCONCEPTODOCUMENTO = " & sIdConcep & " ORDER BY p.ident").Tables("Tabla")

                    'get all ordprod
                    dtOP = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as folio,p.ident", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' and p.ident>=" & iFolioInicio & " ORDER BY p.ident").Tables("Tabla")
                End If

                ' Both sets are merged and sorted by ident, as in llenarFiltros.
                dtOP.Merge(dtFP)

                Dim sorter As New DataView(dtOP)
                sorter.Sort = " ident ASC"
                dtTotal = sorter.ToTable()

                cmbFolioFin.ValueMember = "ident"
                cmbFolioFin.DisplayMember = "folio"
                cmbFolioFin.DataSource = dtTotal
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnAgregaUno_Click(sender As Object, e As EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 0 Then
            ' The four cells are copied by position, so the grid's column order must match
            ' dtDestino's order: folio, orden, tipodoc, ident.
            dtDestino.Rows.Add(dgvFuente.Item(0, dgvFuente.CurrentRow.Index).Value, dgvFuente.Item(1, dgvFuente.CurrentRow.Index).Value, dgvFuente.Item(2, dgvFuente.CurrentRow.Index).Value, dgvFuente.Item(3, dgvFuente.CurrentRow.Index).Value)
            dgvDestino.DataSource = dtDestino

            ' Delete marks the row as deleted rather than removing it, and the bound grid and
            ' start combo stop showing it.
            dtOrdProd.Rows(dgvFuente.CurrentRow.Index).Delete()

            dgvFuente.Refresh()
        End If
    End Sub

    Private Sub btnAgregaTodo_Click(sender As Object, e As EventArgs) Handles btnAgregaTodo.Click
        Try
            ' dtDestino was cloned from dtOrdProd, so Merge appends the rows without changing the
            ' schema.
            dtDestino.Merge(dtOrdProd)
            dgvDestino.DataSource = dtDestino
            ' Clearing dtOrdProd also empties cmbFolioInicio, which is bound to the same table.
            dtOrdProd.Rows.Clear()
            dgvFuente.Refresh()
            dgvDestino.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnRegresaUno_Click(sender As Object, e As EventArgs) Handles btnRegresaUno.Click
        If dgvDestino.RowCount > 0 Then
            ' This is the mirror of btnAgregaUno: the four destination cells are copied back by
            ' position into dtOrdProd.
            dtOrdProd.Rows.Add(dgvDestino.Item(0, dgvDestino.CurrentRow.Index).Value, dgvDestino.Item(1, dgvDestino.CurrentRow.Index).Value, dgvDestino.Item(2, dgvDestino.CurrentRow.Index).Value, dgvDestino.Item(3, dgvDestino.CurrentRow.Index).Value)
            dgvFuente.DataSource = dtOrdProd

            ' The row in dtDestino is marked deleted, and the destination grid hides it.
            dtDestino.Rows(dgvDestino.CurrentRow.Index).Delete()

            dgvFuente.Refresh()
        End If
    End Sub

    Private Sub btnRegresaTodo_Click(sender As Object, e As EventArgs) Handles btnRegresaTodo.Click
        ' This has no Try, unlike btnAgregaTodo, so an exception from Merge is not caught in this
        ' handler.
        dtOrdProd.Merge(dtDestino)
        dgvFuente.DataSource = dtOrdProd
        dtDestino.Rows.Clear()
        dgvDestino.Refresh()
        dgvFuente.Refresh()
    End Sub

End Class
End Namespace
