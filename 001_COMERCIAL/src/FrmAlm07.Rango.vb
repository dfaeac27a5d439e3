' Lets the user choose production orders through a range panel and lists the materials of those
' orders in dgvMateriaPrima. tsbBuscar fills dgvFuente and both folio combos from one query in the
' same order. tsbAnalizar relies on that order, because the folio-range mode reads dgvFuente rows
' by combo index. rdbLibre_Click switches between the folio, date and free-list filters.
' consultaParametros runs the parameterised queries, with positional "?" markers for the first
' system type and named @p markers otherwise.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
#End Region

Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Handles clause, so this runs only if attached elsewhere with AddHandler. By the
    ''' time it runs, the window handle is already destroyed.
    ''' </summary>
    Private Sub FrmAlm07_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Opens the form for return entries, as menu item M37001 shows it, with the warehouses the
    ''' material grid offers.
    ''' </summary>
    Private Sub FrmAlm07_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Distribución de Inventario ->>Entradas por devolución")
        ' The movement type lives on the shared OdbConnection, so it is set again each time this
        ' form loads.
        OdbConnection.tipoMovimiento = "Entrada"
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 0)
        Dim dtAlmacen As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("ccodigoc01", "mgw10003", "where CIDALMACEN>0").Tables(0)
        Else
            ' The alias gives both branches the same column name; only column 0 is read.
            ' Warehouses with id 0 are left out.
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("CCODIGOALMACEN ccodigoc01", "admAlmacenes", "where CIDALMACEN>0").Tables(0)
        End If
        For i As Integer = 0 To dtAlmacen.Rows.Count - 1
            almacenMP.Items.Add(dtAlmacen(i)(0).ToString.Trim)
        Next
        ' Setting Checked from code does not raise Click, so rdbLibre_Click does not run here and
        ' the controls keep their designer enabled states.
        rdbFolio.Checked = True
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the range panel, as FrmAlm06 does.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        ' The menu is enabled again because the panel was shown over it.
        PnlRango.Visible = False
        pnlMenu.Enabled = True
    End Sub

    ''' <summary>
    ''' One handler for the three filter modes: by folio range, by date range, or by a free list
    ''' of folios moved to dgvDestino. Only the controls of the chosen mode stay enabled.
    ''' </summary>
    Private Sub rdbLibre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbLibre.Click, rdbFecha.Click, rdbFolio.Click
        ' Changing the filter discards any materials from the last analysis.
        dgvMateriaPrima.Rows.Clear()
        ' Comparing with sender leaves exactly one mode checked.
        rdbFolio.Checked = sender Is rdbFolio
        rdbFecha.Checked = sender Is rdbFecha
        rdbLibre.Checked = sender Is rdbLibre
        cmbFolioInicio.Enabled = rdbFolio.Checked
        cmbFolioFin.Enabled = rdbFolio.Checked
        dtpFechaI.Enabled = rdbFecha.Checked
        dtpFechaF.Enabled = rdbFecha.Checked
        dgvFuente.Enabled = rdbLibre.Checked
        dgvDestino.Enabled = rdbLibre.Checked
        btnAgregaUno.Enabled = rdbLibre.Checked
        btnAgregaTodo.Enabled = rdbLibre.Checked
        btnRegresaUno.Enabled = rdbLibre.Checked
        btnRegresaTodo.Enabled = rdbLibre.Checked
    End Sub

    Private Sub btnAgregaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If dgvFuente.RowCount > 0 Then
            ' Column 0 holds the order ident and column 1 the folio text; both move together.
            dgvDestino.Rows.Add(dgvFuente(0, dgvFuente.CurrentRow.Index).Value, dgvFuente(1, dgvFuente.CurrentRow.Index).Value)
            dgvFuente.Rows.RemoveAt(dgvFuente.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnAgregaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For i As Integer = 0 To dgvFuente.RowCount - 1
            dgvDestino.Rows.Add(dgvFuente(0, i).Value, dgvFuente(1, i).Value)
        Next
        ' Cleared after copying, so row indexes stay valid during the loop.
        dgvFuente.Rows.Clear()
    End Sub

    Private Sub btnRegresaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        If dgvDestino.RowCount > 0 Then
            dgvFuente.Rows.Add(dgvDestino(0, dgvDestino.CurrentRow.Index).Value, dgvDestino(1, dgvDestino.CurrentRow.Index).Value)
            dgvDestino.Rows.RemoveAt(dgvDestino.CurrentRow.Index)
        End If
    End Sub

    Private Sub btnRegresaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For i As Integer = 0 To dgvDestino.RowCount - 1
            dgvFuente.Rows.Add(dgvDestino(0, i).Value, dgvDestino(1, i).Value)
        Next
        dgvDestino.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Opens the range panel with the open orders that have deliveries, the same list FrmAlm06
    ''' offers: every order in dgvFuente and in the two folio combos.
    ''' </summary>
    Private Sub tsbBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbBuscar.Click
        Try
            Dim dtFolios As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The folio text is order plus folio, "->" and the document type, with "_" and the
                ' series appended when a series exists. The SQL branch also treats a NULL series
                ' as empty. Only open top-level orders with deliveries, sorted by order, are
                ' listed.
                dtFolios = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            Else
                dtFolios = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            End If
            ' All four lists are cleared and refilled together, so combo index i matches dgvFuente
            ' row i.
            dgvDestino.Rows.Clear()
            dgvFuente.Rows.Clear()
            cmbFolioInicio.Items.Clear()
            cmbFolioFin.Items.Clear()
            For i As Integer = 0 To dtFolios.Rows.Count - 1
                cmbFolioInicio.Items.Add(dtFolios(i).Item(0).ToString.Trim)
                cmbFolioFin.Items.Add(dtFolios(i).Item(0).ToString.Trim)
                dgvFuente.Rows.Add(dtFolios(i).Item(1).ToString.Trim, dtFolios(i).Item(0).ToString.Trim)
            Next
            If dtFolios.Rows.Count > 0 Then
                cmbFolioInicio.SelectedIndex = 0
                ' The default range runs from the first to the last order.
                cmbFolioFin.SelectedIndex = dtFolios.Rows.Count - 1
                PnlRango.Visible = True
                PnlRango.BringToFront()
            Else
                ' The panel stays hidden when no order qualifies.
                ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existen ordenes de producciones abiertas", 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the orders of the chosen filter (folio range, start dates, or the free list in
    ''' dgvDestino) into idents, and lists in dgvMateriaPrima the materials of those orders, each
    ''' with a quantity to distribute of 0.
    ''' </summary>
    Private Sub tsbAnalizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAnalizar.Click
        Try
            Dim lIdents As New List(Of String)
            If rdbFolio.Checked Then
                ' Min and Max accept the range in either direction: a start at index 4 and an end
                ' at index 1 read rows 1 to 4. The bounds check skips -1 when a combo has no
                ' selection.
                For i As Integer = Math.Min(cmbFolioInicio.SelectedIndex, cmbFolioFin.SelectedIndex) To Math.Max(cmbFolioInicio.SelectedIndex, cmbFolioFin.SelectedIndex)
                    If i >= 0 And i < dgvFuente.RowCount Then lIdents.Add(dgvFuente(0, i).Value.ToString)
                Next
            ElseIf rdbLibre.Checked Then
                For i As Integer = 0 To dgvDestino.RowCount - 1
                    lIdents.Add(dgvDestino(0, i).Value.ToString)
                Next
            ElseIf rdbFecha.Checked Then
                ' Passing only the Date part compares FINICIAL against midnight of each chosen
                ' day.
                For Each dr As DataRow In consultaParametros("SELECT ident FROM planea_produccion WHERE seccion=1 AND padre='0' AND ent_prod>0 AND bcierrecos=0 AND FINICIAL BETWEEN @p0 AND @p1", New Object() {dtpFechaI.Value.Date, dtpFechaF.Value.Date}).Rows
                    lIdents.Add(dr(0).ToString)
                Next
            End If
            dgvMateriaPrima.Rows.Clear()
            If lIdents.Count = 0 Then
                ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No se han generado filtros para la distribución", 1)
                Exit Sub
            End If
            idents = listaEnteros(String.Join(",", lIdents))
            ' Each comma-separated entry is parsed as Long; a non-numeric entry throws and the
            ' Catch shows it.
            Dim aIdents() As Object = idents.Split(","c).Select(Function(s) CObj(CLng(s))).ToArray()
            ' For three idents this builds "@p0,@p1,@p2", one marker per value.
            Dim sLista As String = String.Join(",", Enumerable.Range(0, aIdents.Length).Select(Function(i) "@p" & i))
            Dim sProductos As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "Mgw10005 m5 ON pp.idprodu01 = m5.Cidprodu01", "admProductos m5 ON pp.idprodu01 = m5.CIDPRODUCTO")
            Dim sCampos As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "m5.Cidprodu01, m5.Ccodigop01, m5.Cnombrep01", "m5.CIDPRODUCTO, m5.CCODIGOPRODUCTO, m5.CNOMBREPRODUCTO")
            ' DISTINCT gives each material once across sections 3 to 6 of all the chosen orders.
            Dim dtMateriales As DataTable = consultaParametros("SELECT DISTINCT " & sCampos & " FROM planea_produccion pp INNER JOIN " & sProductos & " WHERE pp.seccion BETWEEN 3 AND 6 AND pp.orden IN (SELECT orden FROM planea_produccion WHERE ident IN (" & sLista & "))", aIdents)
            For Each dr As DataRow In dtMateriales.Rows
                ' The warehouse cell is left empty and the quantity starts at 0 with
                ' iDecimalesUnidades places.
                dgvMateriaPrima.Rows.Add(dr(0).ToString.Trim, dr(1).ToString.Trim, dr(2).ToString.Trim, Nothing, FormatNumber(0, OdbConnection.iDecimalesUnidades))
            Next
            ' The panel closes only after a successful analysis; on an error it stays open.
            PnlRango.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A query on the company's connection whose values @p0, @p1 ... travel as parameters.
    ''' </summary>
    Private Function consultaParametros(ByVal sSql As String, ByVal aValores() As Object) As DataTable
        ' The table is returned with no rows when nothing matches.
        Dim dtDatos As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Replacing from the highest index down keeps "@p1" from matching inside "@p10";
            ' ascending order would turn "@p10" into "?0".
            For i As Integer = aValores.Length - 1 To 0 Step -1
                sSql = sSql.Replace("@p" & i, "?")
            Next
            ' OleDb binds "?" markers by position, so values are added in index order to match
            ' their order in the text.
            Dim cmd As New OleDb.OleDbCommand(sSql, OdbConnection.getConnection)
            For i As Integer = 0 To aValores.Length - 1
                cmd.Parameters.AddWithValue("p" & i, aValores(i))
            Next
            Dim da As New OleDb.OleDbDataAdapter(cmd)
            ' Fill opens the connection if it is closed and returns it to its previous state.
            da.Fill(dtDatos)
        Else
            Dim cmd As New SqlClient.SqlCommand(sSql, OdbConnection.getConnectionSQL)
            For i As Integer = 0 To aValores.Length - 1
                ' SqlClient binds by name, so each value is registered under its "@pN" marker.
                cmd.Parameters.AddWithValue("@p" & i, aValores(i))
            Next
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dtDatos)
        End If
        Return dtDatos
    End Function

End Class
End Namespace
