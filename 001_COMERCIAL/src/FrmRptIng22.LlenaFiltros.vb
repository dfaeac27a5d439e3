' Fills each pair of range boxes on the report's filter panel with the lowest and highest values
' found in the data, plus the key of each. Each routine sends two single-row queries through
' iCLSdevuelveDts.DevuelveDTS: one sorted ascending for the start box and one sorted descending
' for the end box. Routines that read planea_produccion pick table and column names by
' OdbConnection.sTipoSistema, and the two lot routines read tblMovExt the same way on either
' system. Boxes change only when both queries return a row, and any error is shown in a message
' box instead of being raised.
Namespace COMERCIAL
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Range ends are the first and last top-level planning rows (seccion 1, padre '0') by ident,
    ''' so the start box is not necessarily the smallest folio text.
    ''' </summary>
    Private Sub llenaFiltroOP()
        Try
            Dim dtMin As New DataTable
            Dim dtMax As New DataTable
            ' The AdminPAQ branch uses IIF, while the other branch uses CASE and also treats a
            ' NULL seriedoc as empty. Both build the folio as trimmed STR(orden)+folio, then '->'
            ' and tipodoc, then '_' and seriedoc when a series exists. For example, orden 5, folio
            ' 'A', tipodoc 'OP' and seriedoc 'X' give '5A->OP_X', or '5A->OP' with no series.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, pp.ident", "planea_produccion pp", "WHERE pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, pp.ident", "planea_produccion pp", "WHERE pp.seccion=1 AND pp.padre='0' order by pp.ident desc", 3).Tables(0)
            Else
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp", "WHERE pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pp.ident", "planea_produccion pp", "WHERE pp.seccion=1 AND pp.padre='0' order by pp.ident desc", 3).Tables(0)
            End If
            ' If either table is empty, the boxes keep whatever they held before instead of being
            ' cleared.
            If (dtMin.Rows.Count > 0 And dtMax.Rows.Count > 0) Then
                ' Column 0 is the readable text and column 1 is the ident key, which goes into the
                ' matching Id box.
                txtFolioIni.Text = dtMin(0).Item(0).ToString()
                txtFolioIniId.Text = dtMin(0).Item(1).ToString
                txtFolioFin.Text = dtMax(0).Item(0).ToString
                txtFolioFinId.Text = dtMax(0).Item(1).ToString
            End If
        Catch ex As Exception
            ' The exception is swallowed after the message, so a failed query leaves the filter
            ' unset and form loading continues.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Takes products linked to top-level planning rows (seccion 1, padre '0') through the catalog
    ''' join. The ends are ordered by product id, not by product code, so the shown codes may not be
    ''' alphabetical extremes.
    ''' </summary>
    Private Sub llenaFiltroProdPadre()
        Try
            Dim dtMin As New DataTable
            Dim dtMax As New DataTable
            ' AdminPAQ keeps its catalog in mgw10005 with the truncated column names, and the
            ' other system uses admProductos with full names. Both return the code first and the
            ' id second.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOP01, p.CIDPRODU01", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODU01 asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOP01, p.CIDPRODU01", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODU01 desc", 3).Tables(0)
            Else
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOPRODUCTO, p.CIDPRODUCTO", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODUCTO asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOPRODUCTO, p.CIDPRODUCTO", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODUCTO desc", 3).Tables(0)
            End If
            If (dtMin.Rows.Count > 0 And dtMax.Rows.Count > 0) Then
                txtProdPadreIni.Text = dtMin(0).Item(0).ToString()
                txtProdPadreIniId.Text = dtMin(0).Item(1).ToString()
                txtProdPadreFin.Text = dtMax(0).Item(0).ToString()
                txtProdPadreFinId.Text = dtMax(0).Item(1).ToString()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same shape as llenaFiltroProdPadre, but it reads child rows: seccion 3 with padre other than
    ''' '0'.
    ''' </summary>
    Private Sub llenaFiltroMp()
        Try
            Dim dtMin As New DataTable
            Dim dtMax As New DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOP01, p.CIDPRODU01", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODU01 asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOP01, p.CIDPRODU01", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODU01 desc", 3).Tables(0)
            Else
                dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOPRODUCTO, p.CIDPRODUCTO", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODUCTO asc", 3).Tables(0)
                dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 p.CCODIGOPRODUCTO, p.CIDPRODUCTO", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 3 and pp.padre<>'0' order by p.CIDPRODUCTO desc", 3).Tables(0)
            End If
            If (dtMin.Rows.Count > 0 And dtMax.Rows.Count > 0) Then
                txtMPIni.Text = dtMin(0).Item(0).ToString()
                txtMPIniId.Text = dtMin(0).Item(1).ToString()
                txtMPFin.Text = dtMax(0).Item(0).ToString()
                txtMPFinId.Text = dtMax(0).Item(1).ToString()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Grouping by loteprod makes each lot one row, and NULL lots are excluded. The start end pairs
    ''' the first lot in sort order with the lowest tblMovExt id in that lot. The finish end pairs
    ''' the last lot with the highest id in it.
    ''' </summary>
    Private Sub llenaFiltroLoteProd()
        Try
            Dim dtMin As New DataTable
            Dim dtMax As New DataTable
            dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 loteprod, min(id) as ident", "tblMovExt", "where loteprod is not null group by loteprod order by loteprod asc", 3).Tables(0)
            dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 loteprod, max(id) as ident", "tblMovExt", "where loteprod is not null group by loteprod order by loteprod desc", 3).Tables(0)
            If (dtMin.Rows.Count > 0 And dtMax.Rows.Count > 0) Then
                txtLoteProdIni.Text = dtMin(0).Item(0).ToString()
                txtLoteProdIniId.Text = dtMin(0).Item(1).ToString()
                txtLoteProdFin.Text = dtMax(0).Item(0).ToString()
                txtLoteProdFinId.Text = dtMax(0).Item(1).ToString()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors llenaFiltroLoteProd for the lotecom column. The same min(id)/max(id) pairing
    ''' applies: the start box takes the lowest id of the first lot, and the end box takes the
    ''' highest id of the last lot.
    ''' </summary>
    Private Sub llenaFiltroLoteCom()
        Try
            Dim dtMin As New DataTable
            Dim dtMax As New DataTable
            dtMin = iCLSdevuelveDts.DevuelveDTS("top 1 lotecom, min(id) as ident", "tblMovExt", "where lotecom is not null group by lotecom order by lotecom asc", 3).Tables(0)
            dtMax = iCLSdevuelveDts.DevuelveDTS("top 1 lotecom, max(id) as ident", "tblMovExt", "where lotecom is not null group by lotecom order by lotecom desc", 3).Tables(0)
            If (dtMin.Rows.Count > 0 And dtMax.Rows.Count > 0) Then
                txtLoteComIni.Text = dtMin(0).Item(0).ToString()
                txtLoteComIniId.Text = dtMin(0).Item(1).ToString()
                txtLoteComFin.Text = dtMax(0).Item(0).ToString()
                txtLoteComFinId.Text = dtMax(0).Item(1).ToString()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
