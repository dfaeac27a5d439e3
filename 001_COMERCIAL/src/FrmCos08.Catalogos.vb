' Handlers for this form that fill code and description boxes through a shared lookup dialog and
' load open production orders into a grid and two folio combos. Each lookup handler first writes
' field names, a table and a WHERE prefix into shared members of OdbConnection, choosing column
' names by sTipoSistema. It then calls iclsConfiguraControl.BuscaF3 and reads the picked row back
' from the shared fields of FrmGen002_Busquedas, so the order must be: set OdbConnection, call
' BuscaF3, read results. The toolbar button enables the range panel and groups only when matching
' orders exist, and the cancel button disables them again.
Namespace COMERCIAL
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    Private Sub FrmCos08_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        Try
            ' The radio button picks the source. When checked, the lookup lists products filtered
            ' to type 3 in either schema; otherwise it lists rows of tblgextras with no extra
            ' filter.
            Select Case rdbCostoAdmin.Checked
                Case True
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        OdbConnection.GCampo1 = "ccodigop01"
                        OdbConnection.GCampo2 = "cnombrep01"
                        OdbConnection.GCampo3 = "cidprodu01"
                        OdbConnection.Gtabla = "mgw10005"
                        ' The condition is stored ending in "and ", so it is not a complete WHERE
                        ' clause on its own.
                        OdbConnection.GCondicion = "WHERE ctipopro01=3 and "

                    Else
                        OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                        OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                        OdbConnection.GCampo3 = "CIDPRODUCTO"
                        OdbConnection.Gtabla = "admproductos"
                        OdbConnection.GCondicion = "WHERE CTIPOPRODUCTO=3 and "
                    End If
                    iclsConfiguraControl.BuscaF3(TxtCodigo, 17, 16, Nothing)
                    ' Results are copied only when a code came back, so an empty lookup leaves the
                    ' previous code, description and iIdServicio in place. CInt throws if the
                    ' identifier is not numeric, and the Catch turns that into a message box.
                    If FrmGen002_Busquedas.GCodigo <> "" Then
                        TxtCodigo.Text = FrmGen002_Busquedas.GCodigo
                        TxtDescrip.Text = FrmGen002_Busquedas.GDescripcion
                        iIdServicio = CInt(FrmGen002_Busquedas.Gidentificador)

                    End If
                Case False
                    OdbConnection.GCampo1 = "codgtoext"
                    OdbConnection.GCampo2 = "nomgtoext"
                    OdbConnection.GCampo3 = "idgtoext "
                    OdbConnection.Gtabla = "tblgextras"
                    OdbConnection.GCondicion = "WHERE "
                    iclsConfiguraControl.BuscaF3(TxtCodigo, 15, 10, Nothing)
                    If FrmGen002_Busquedas.GCodigo <> "" Then
                        TxtCodigo.Text = FrmGen002_Busquedas.GCodigo
                        TxtDescrip.Text = FrmGen002_Busquedas.GDescripcion
                        iIdServicio = CInt(FrmGen002_Busquedas.Gidentificador)

                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigoc01"
                OdbConnection.GCampo2 = "Cnombrec01"
                OdbConnection.Gtabla = "Mgw10006"
                OdbConnection.GCampo3 = "CIDALMASUM"
                OdbConnection.GCondicion = "WHERE Ciddocum01 = 33 AND "
            Else
                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.GCampo3 = "CIDALMASUM"
                OdbConnection.Gtabla = "admConceptos"
                OdbConnection.GCondicion = "WHERE CIDDOCUMENTODE = 33 AND "
            End If
            ' Unlike the service lookup, the results below are copied with no check, so an empty
            ' lookup blanks both concept boxes.
            iclsConfiguraControl.BuscaF3(txtCodConcep, 15, 13, Nothing)

            txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
            txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "ccodigoa01"
                OdbConnection.GCampo2 = "cnombrea01"
                OdbConnection.Gtabla = "mgw10003 "
                OdbConnection.GCampo3 = "cidalmacen"
            Else
                OdbConnection.GCampo1 = "CCODIGOALMACEN"
                OdbConnection.GCampo2 = "CNOMBREALMACEN"
                OdbConnection.Gtabla = "admAlmacenes"
                OdbConnection.GCampo3 = "CIDALMACEN"
            End If
            ' The same open condition is used for both schemas, so it is set once after the
            ' branch.
            OdbConnection.GCondicion = "WHERE "
            iclsConfiguraControl.BuscaF3(txtCodConcep, 14, 11, Nothing)
            txtCodAlm.Text = FrmGen002_Busquedas.GCodigo
            txtDesAlm.Text = FrmGen002_Busquedas.GDescripcion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' The panel and groups are enabled up front and switched off again in the Else branch
            ' below if no orders are found.
            PnlRango.Visible = True
            pnlMenu.Enabled = True
            grbDocto.Enabled = True
            grbProrra.Enabled = True
            Dim iDt As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The folio text is orden and folio joined, then "->" and tipodoc, plus "_" and
                ' seriedoc when a series exists. For example, orden 12, folio "7", tipodoc "OP"
                ' and seriedoc "B" give "127->OP_B", because LTRIM strips the padding that STR
                ' adds before 12. Only orders with ent_prod above zero and bcierrecos equal to
                ' zero are returned.
                iDt = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio,ident", _
                                         "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 2).Tables(0)
            Else
                ' This query does the same with CASE, which also treats a NULL series as empty.
                ' The AdminPAQ IIF only tests for an empty string.
                iDt = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ident", _
                                         "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 1).Tables(0)
            End If
            ' The grids and start combo are cleared before refilling, so pressing the button again
            ' does not duplicate rows.
            dgvDestino.Rows.Clear()
            dgvFuente.Rows.Clear()
            cmbFolioInicio.Items.Clear()
            If iDt.Rows.Count > 0 Then
                For i As Integer = 0 To iDt.Rows.Count - 1
                    ' Each order goes into the start combo as its folio text and into dgvFuente as
                    ' folio plus ident.
                    cmbFolioInicio.Items.Add(iDt(i)(0).ToString.Trim)
                    dgvFuente.Rows.Add(iDt(i)(0).ToString.Trim, iDt(i)(1).ToString.Trim)
                Next
                dgvFuente.PerformLayout()
                ' The start of the range defaults to the first order returned.
                cmbFolioInicio.Text = iDt(0)(0).ToString.Trim
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The end combo is bound through DataSource to a second query with the same
                    ' filter but only the folio column, rather than being filled item by item.
                    cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as folio", _
                                         "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 4).Tables(0)
                Else
                    cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio", _
                                         "planea_produccion", "WHERE seccion=1 AND padre='0' and ent_prod>0 and bcierrecos=0", 3).Tables(0)
                End If

            Else
                ' When no orders exist, the controls enabled above are disabled again and the
                ' message is shown instead.
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No existen ordenes de producción con movimientos de entradas", 2)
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

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        ' Cancelling reverses the enabling done by the toolbar load button.
        PnlRango.Visible = False
        pnlMenu.Enabled = False
        grbDocto.Enabled = False
        grbProrra.Enabled = False
    End Sub

End Class
End Namespace
