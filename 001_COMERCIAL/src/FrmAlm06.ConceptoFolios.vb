' Drives a form for outgoing inventory movements: picking a concept, listing warehouses, and
' loading open production-order folios into a start/end range. Every query branches on
' OdbConnection.sTipoSistema, which selects the table and column names for each system type. The
' concept search is set up by writing shared OdbConnection fields (GCampo1–3, Gtabla, GCondicion)
' before BuscaF3 runs, and its results are then read back from FrmGen002_Busquedas. The load
' handler must run first because it creates the helper objects that the other handlers call, and
' choosing a start folio narrows the end-folio list.
Imports VelrilorFD
Namespace COMERCIAL
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the search condition for the concept lookup, runs it, then copies the chosen code,
    ''' description and warehouse identifier into the form; the string "0" in sfiltro marks "no
    ''' allowed concepts" rather than a real filter.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sfiltro As String
        sfiltro = Nothing
        ' The code, name and extra field, and the table the search reads, are set per system type
        ' through shared OdbConnection fields.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigoc01"
            OdbConnection.GCampo2 = "Cnombrec01"
            OdbConnection.Gtabla = "Mgw10006"
            OdbConnection.GCampo3 = "CIDALMASUM"
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCampo3 = "CIDALMASUM"
        Else
            OdbConnection.GCampo1 = "ID"
            OdbConnection.GCampo2 = "Value"
            OdbConnection.Gtabla = "vwcboDocumentType"
            OdbConnection.GCampo3 = "0"
        End If
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' When this setting is on, the allowed concept codes come from a per-user comma list;
            ' otherwise ElaboraFiltro builds the filter.
            If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "I")) = True Then
                sfiltro = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=" & FrmPrincipal.Susuario & " and ctipodoc=1003", "S").Trim
                If sfiltro = "NULL" Then
                    sfiltro = "0"
                Else
                    ' Turns a comma list into a quoted IN list, e.g. "A1,B2" becomes Ccodigoc01 in
                    ' ('A1','B2').
                    sfiltro = sfiltro.Replace(",", "','")
                    sfiltro = "Ccodigoc01 in ('" & sfiltro & "')"
                End If
            Else
                sfiltro = ICLSLlenacontrol.ElaboraFiltro(True, "Ccodigoc01", "'", "")
                If sfiltro = "NULL" Then
                    sfiltro = "0"
                End If
            End If
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=68 and ctipodoc=102", "I")) = True Then
                sfiltro = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=" & FrmPrincipal.Susuario & " and ctipodoc=1003", "S").Trim
                ' Unlike the matching branch above, an empty list is also treated here as no
                ' allowed concepts.
                If sfiltro = "NULL" Or sfiltro = "" Then
                    sfiltro = "0"
                Else
                    sfiltro = sfiltro.Replace(",", "','")
                    sfiltro = "CCODIGOCONCEPTO in ('" & sfiltro & "')"
                End If
            Else
                sfiltro = ICLSLlenacontrol.ElaboraFiltro(True, "CCODIGOCONCEPTO", "'", "")
                If sfiltro = "NULL" Then
                    sfiltro = "0"
                End If
            End If
        Else
            sfiltro = ICLSLlenacontrol.ElaboraFiltro(True, "ID", "'", "")
        End If
        ' The condition ends in a dangling AND, so it only forms valid SQL once more text is
        ' appended after it.
        If sfiltro <> "0" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCondicion = "WHERE " & sfiltro & " AND Ciddocum01 = 33 AND "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCondicion = "WHERE " & sfiltro & " AND CIDDOCUMENTODE = 33 AND "
            Else
                OdbConnection.GCondicion = "WHERE " & sfiltro & " AND "
            End If
        Else
            ' With no allowed codes, the condition matches document type 0 (or ID 17 for the third
            ' system type) instead of the usual 33.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCondicion = "WHERE Ciddocum01 = 0 AND "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 0 AND "
            Else
                OdbConnection.GCondicion = "WHERE ID = 17 AND "
            End If
        End If
        ' BuscaF3 runs after the OdbConnection fields above are assigned; the selection is then
        ' read back from FrmGen002_Busquedas.
        IClsConfiguraControl.BuscaF3(txtCodConcep, 1, 3, Nothing)
        txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        sIdAlmacen = FrmGen002_Busquedas.Gidentificador
        ' With this setting on, a missing warehouse only triggers a warning and sIdAlmacen stays
        ' "0" or empty; otherwise it falls back to "1".
        If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ctipodoc=102 and ident=66", "S").Trim) = True Then
            If sIdAlmacen = "0" Or sIdAlmacen = "" Then
                MsgBox("Es forzoso que al concepto seleccionado, se le configure el almacén en el sistema Administrativo...")
            End If
        Else
            If sIdAlmacen = "0" Or sIdAlmacen = "" Then
                sIdAlmacen = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the helper instances first, since every later step here and the other handlers call
    ''' through them.
    ''' </summary>
    Private Sub FrmAlm06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The helpers FrmAlm06.vb declares without New.
        iclsDevuelveDts = New CLSdevuelveDts
        IClsConfiguraControl = New CLSConfiguraControl
        ICLSLlenacontrol = New CLSLlenaControl
        iclsFuncionesSDK = New ClsFuncionesSDK
        iclsManttoTablas = New ClsManttoTablas
        iclsFuncionesTk = New ClsFuncionesTK
        grb01.Enabled = False
        grb02.Enabled = False
        IClsConfiguraControl.InicializaForm(Me, "Distribución de Inventario ->>Salidas")
        OdbConnection.tipoMovimiento = "Salida"
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 5)
        Me.BackColor = SystemColors.Control
        ' These members are set, but the loop below adds plain strings, so each item shows the
        ' trimmed code itself.
        cAlmacen.DisplayMember = "cnombrec01"
        cAlmacen.ValueMember = "ccodigoc01"
        rdbConsumo.Checked = True
        Dim dtAlmacen As DataTable

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("ccodigoc01", "mgw10003", "where CIDALMACEN>0").Tables(0)
        Else
            ' The alias keeps the column name ccodigoc01 for both system types; only column 0 is
            ' read.
            dtAlmacen = iclsDevuelveDts.DevuelveDTS("CCODIGOALMACEN ccodigoc01", "admAlmacenes", "where CIDALMACEN>0").Tables(0)
        End If

        For i As Integer = 0 To dtAlmacen.Rows.Count - 1
            cAlmacen.Items.Add(dtAlmacen(i)(0).ToString.Trim)
        Next

    End Sub

    ''' <summary>
    ''' Loads open production-order folios (seccion 1, top-level, with ent_prod above 0 and
    ''' bcierrecos 0) into the start combo and the source grid, then enables or disables the range
    ''' controls depending on whether any rows came back.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Dim dtFolios As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Each label is the trimmed orden and folio, then "->" and tipodoc, plus "_" and
                ' seriedoc when a series is present; the CASE form below also treats a NULL series
                ' as absent.
                dtFolios = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            Else
                dtFolios = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            End If

            ' Both grids and the start list are cleared first, so repeated clicks don't duplicate
            ' rows.
            dgvDestino.Rows.Clear()
            dgvFuente.Rows.Clear()
            cmbFolioInicio.Items.Clear()
            If dtFolios.Rows.Count > 0 Then
                For i As Integer = 0 To dtFolios.Rows.Count - 1
                    cmbFolioInicio.Items.Add(dtFolios(i).Item(0).ToString.Trim)
                    ' Grid rows hold ident in the first column and the label in the second.
                    dgvFuente.Rows.Add(dtFolios(i).Item(1).ToString.Trim, dtFolios(i).Item(0).ToString.Trim)
                Next
                dgvFuente.PerformLayout()

                ' Defaults the start to the first folio by orden; the end list is loaded with
                ' every open folio.
                cmbFolioInicio.Text = dtFolios(0).Item(0).ToString.Trim
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    cmbFolioFin.DataSource = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 1).Tables(0)
                Else
                    cmbFolioFin.DataSource = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0").Tables(0)
                End If
                PnlRango.Location = New System.Drawing.Point(-5, 19)
                PnlRango.Visible = True
                pnlMenu.Enabled = True
                grbDocto.Enabled = True
                grbProrra.Enabled = True
            Else
                ' With no open orders, the range panel is hidden and the menu, document and
                ' proration groups are disabled.
                ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existen ordenes de producciones abiertas", 6)
                LblInfo.Focus()
                PnlRango.Visible = False
                pnlMenu.Enabled = False
                grbDocto.Enabled = False
                grbProrra.Enabled = False
                LblInfo.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restricts the end-folio list to orders whose orden is at least the selected start, so the
    ''' range can't run backwards.
    ''' </summary>
    Private Sub cmbFolioInicio_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedValueChanged
        Try
            Dim sClaveOF As String = iclsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            Dim sFolioOF As String = cmbFolioInicio.Text
            ' The numeric orden is the text before the configured clave, e.g. "012OF->T" with
            ' clave "OF" yields "012", which CLng turns into "12"; if clave isn't found, IndexOf
            ' returns -1, Substring throws, and the Catch shows the message.
            sFolioOF = sFolioOF.Substring(0, sFolioOF.IndexOf(sClaveOF))
            sFolioOF = CLng(sFolioOF).ToString
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cmbFolioFin.DataSource = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & sFolioOF & " AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            Else
                cmbFolioFin.DataSource = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND orden>=" & sFolioOF & " AND padre='0' and ent_prod>0 and bcierrecos=0 order by orden").Tables(0)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
