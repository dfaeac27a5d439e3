' Distributes an amount typed by the user over the cost movements tied to production orders,
' filling a proration grid. The click handler builds a WHERE filter from one of three modes: folio
' range, date range or a free list. It reads the matching production rows, then fetches each one's
' captured-cost movements. Each share is weighted by units or by units times cost, and the last
' row absorbs rounding. Table and column names switch between two schemas depending on
' OdbConnection.sTipoSistema.
Imports System.Data.SqlClient
Imports System.Globalization

Namespace COMERCIAL
Partial Public Class FrmCos08
    Inherits System.Windows.Forms.Form

    Private Sub tsbAceptarMovEnl_Click(sender As Object, e As EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            Dim Tipo, FolioInicio, FolioFin, sql As String
            Dim dtMovimientos, dtCostos As DataTable
            Dim total As Double
            ' Tipo is the concept code that the folio combo entries carry after their numeric
            ' order, so stripping it leaves the bare order number.
            Tipo = iCLSdevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            FolioInicio = cmbFolioInicio.Text
            FolioFin = cmbFolioFin.Text
            ' In folio mode both folio combos are cut here, so each must hold the Tipo
            ' code or Substring throws and the Catch shows the error. For example, "12" followed
            ' by Tipo leaves "12".
            If rdbFolio.Checked Then
                FolioInicio = FolioInicio.Substring(0, FolioInicio.IndexOf(Tipo))
                FolioFin = FolioFin.Substring(0, FolioFin.IndexOf(Tipo))
            End If

            ' With no amount to prorate, the range panel is hidden and the menu and group boxes
            ' are re-enabled before leaving, the same UI restore done on success.
            If txtImporte.Text = "" Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Debes de introducir el importe a Prorratear!!!", 2)
                LblInfo.Focus()

                PnlRango.Visible = False
                pnlMenu.Enabled = True
                grbDocto.Enabled = True
                grbProrra.Enabled = True
                Exit Sub
            End If

            sql = Nothing
            If rdbFolio.Checked Then
                ' Parsing to Long before concatenation means only digits reach the SQL text; a
                ' non-numeric folio throws and ends in the Catch.
                Dim OrdenInicio As Long = Long.Parse(FolioInicio, NumberStyles.Integer, CultureInfo.InvariantCulture)
                Dim OrdenFin As Long = Long.Parse(FolioFin, NumberStyles.Integer, CultureInfo.InvariantCulture)
                sql = "WHERE seccion=1 AND padre='0' and ent_prod>0 and (orden>=" & OrdenInicio.ToString(CultureInfo.InvariantCulture) & " and orden<=" & OrdenFin.ToString(CultureInfo.InvariantCulture) & ")"
            ElseIf rdbFecha.Checked Then
                Dim Inicio, Fin As Date

                Inicio = FormatDateTime(dtpFechaI.Value, 2)
                Fin = FormatDateTime(dtpFechaF.Value, 2)

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The format string keeps "{^" and "}" as literal characters, so a date prints
                    ' as {^yyyy/MM/dd} for the AdminPAQ branch instead of a quoted string.
                    sql = "WHERE seccion=1 AND padre='0' and ent_prod>0 and cfechaex01 between" + Inicio.ToString("{^yyyy/MM/dd}") + " and " + Fin.ToString("{^yyyy/MM/dd}")
                Else
                    sql = "WHERE seccion=1 AND padre='0' and ent_prod>0 and cfechaex01 between '" + Inicio.ToString("yyyy/MM/dd") + "' and '" + Fin.ToString("yyyy/MM/dd") + "'"
                End If
            ElseIf rdbLibre.Checked Then
                ' For selected idents 5 and 9 the loop builds "ident=5 OR ident=9 OR ", and the
                ' Substring drops the trailing four-character " OR ".
                If dgvDestino.RowCount > 0 Then
                    For i As Integer = 0 To dgvDestino.RowCount - 1
                        sql = sql + "ident=" & Convert.ToInt64(dgvDestino.Item(1, i).Value, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture) & " OR "
                    Next
                    sql = sql.Substring(0, sql.Length - 4)
                    sql = "WHERE seccion=1 AND padre='0' and ent_prod>0 and (" & sql & ")"
                Else
                    MsgBox("No existe ningún elemento seleccionado")
                    Exit Sub
                End If
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Column 0 is a display folio such as order plus folio, "->", the document type,
                ' and "_series" only when a series exists. Column 4 is the product id used to find
                ' costs.
                dtMovimientos = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',ALLTRIM(STR(orden)+folio)+'->'+ALLTRIM(tipodoc),ALLTRIM(STR(orden)+folio)+'->'+ALLTRIM(tipodoc)+'_'+ALLTRIM(seriedoc)) as folio,ent_prod,ccodigop01,mgw10005.cnombrep01,mgw10005.cidprodu01", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.cidprodu01", sql).Tables(0)
            Else
                dtMovimientos = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as folio,ent_prod,CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO", "planea_produccion inner join admProductos M5 on planea_produccion.idprodu01=M5.CIDPRODUCTO", sql).Tables(0)
            End If
            dgvProrrateo.Rows.Clear()

            total = 0
            For i As Integer = 0 To dtMovimientos.Rows.Count - 1
                Dim importar As Double
                Dim partidas, motivos As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Cost movements are matched by their extra text equalling that display folio,
                    ' by document type 32 and by product. A production row with no match adds no
                    ' grid row.
                    dtCostos = iCLSdevuelveDts.DevuelveDTS("cidmovim01,CCOSTOCA01,mgw10008.ciddocum01,cfolio,CUNIDADES", "mgw10008 INNER JOIN mgw10010 ON mgw10008.ciddocum01=mgw10010.ciddocum01", "WHERE mgw10010.ctextoex01='" & dtMovimientos(i)(0).ToString.Trim.Replace("'", "''") & "' AND mgw10008.ciddocum02=32 AND cidprodu01=" & dtMovimientos(i)(4) & " ORDER BY cfolio desc").Tables(0)
                Else
                    dtCostos = iCLSdevuelveDts.DevuelveDTS("CIDMOVIMIENTO,CCOSTOCAPTURADO,M8.CIDDOCUMENTO,cfolio,CUNIDADES", "admDocumentos M8 INNER JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO", "WHERE M10.CTEXTOEXTRA1 ='" & dtMovimientos(i)(0).ToString.Trim.Replace("'", "''") & "' AND M8.CIDDOCUMENTODE=32 AND CIDPRODUCTO=" & dtMovimientos(i)(4) & " ORDER BY cfolio desc").Tables(0)
                End If

                partidas = Nothing
                motivos = Nothing

                For j As Integer = 0 To dtCostos.Rows.Count - 1
                    importar = 0
                    If dtCostos.Rows.Count > 0 Then
                        ' The unit cost shown for every movement of this production row comes from
                        ' the first cost row (highest cfolio), while units, movement id and
                        ' document id come from row j.
                        importar = FormatNumber(CDbl(dtCostos(0)(1)), iNumDecimal)
                        partidas = dtCostos(j)(0)
                        motivos = dtCostos(j)(2)
                    End If

                    ' Grid columns in order are folio, units, unit cost, units times cost,
                    ' prorated share (set below), product code, product name, movement id,
                    ' document id and the captured cost.
                    dgvProrrateo.Rows.Add(dtMovimientos(i)(0).ToString.Trim, FormatNumber(CDbl(dtCostos(j)(4).ToString.Trim), iNumDecimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(importar, iNumDecimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(dtCostos(j)(4).ToString.Trim * importar, iNumDecimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), FormatNumber(0, iNumDecimal, -2, -2, -1), dtMovimientos(i)(2).ToString.Trim, dtMovimientos(i)(3).ToString.Trim, partidas, motivos, dtCostos(j)(1).ToString.Trim)
                    ' The total is the proration base: the sum of units times cost when prorating
                    ' by cost, otherwise the sum of units.
                    If rdbCosto.Checked Then
                        total += FormatNumber(dtCostos(j)(4).ToString.Trim * importar, iNumDecimal, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                    Else
                        total += dtCostos(j)(4).ToString.Trim
                    End If
                Next
            Next
            dgvProrrateo.PerformLayout()

            Dim suma As Double
            suma = 0
            For i As Integer = 0 To dgvProrrateo.Rows.Count - 1
                If rdbCosto.Checked Then
                    Dim importe_costo As String
                    importe_costo = CDbl(dgvProrrateo.Item(3, i).Value)
                    ' Each share is amount / total × weight, using column 3 in cost mode and
                    ' column 1 (units) otherwise.
                    dgvProrrateo.Item(4, i).Value = FormatNumber(txtImporte.Text / total * CDbl(dgvProrrateo.Item(3, i).Value), iNumDecimal)
                Else
                    dgvProrrateo.Item(4, i).Value = FormatNumber(txtImporte.Text / total * CDbl(dgvProrrateo.Item(1, i).Value), iNumDecimal)
                End If
                ' Every row but the last adds its rounded share to suma. The last row gets the
                ' amount minus that sum, so shares total the amount exactly. For example, 100 over
                ' three equal rows at two decimals gives 33.33, 33.33 and 33.34.
                If i <= dgvProrrateo.Rows.Count - 2 Then
                    suma = suma + CDbl(dgvProrrateo.Item(4, i).Value)
                Else
                    suma = CDbl(txtImporte.Text) - suma
                    dgvProrrateo.Item(4, i).Value = FormatNumber(suma, iNumDecimal)
                End If
            Next

            ' The panels are restored only after a successful fill; a failure goes to the Catch
            ' and leaves them as they were.
            PnlRango.Visible = False
            pnlMenu.Enabled = True
            grbDocto.Enabled = True
            grbProrra.Enabled = True
        Catch ex As Exception
            ' Any exception, such as a folio without the Tipo code, a parse failure or a query
            ' error, is only shown to the user.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
