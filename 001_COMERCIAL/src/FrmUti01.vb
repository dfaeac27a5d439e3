Namespace COMERCIAL
Public Class FrmUti01
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSConfiguraControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iClsManttoTablas As New ClsManttoTablas
    Private Sub FrmUti01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            iclsConfiguraControl.InicializaForm(Me, "Validación de movimientos")
            Me.BackColor = System.Drawing.SystemColors.Control
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes, for each top-level production order, the entries and outputs stored in
    ''' planea_produccion from the document movements of the configured system, and writes back only
    ''' the values that differ.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        ' Holds the index of the last order whose two passes both finished. It is appended to the
        ' error message so a failure can be located, and it stays 0 if none finished.
        Dim iRenglon As Integer
        Try
            Dim dt As DataTable
            dt = iCLSdevuelveDts.DevuelveDTS("orden,tipodoc", "planea_produccion", "WHERE padre='0'", 0).Tables(0)
            ' When there are no rows, Maximum is left unchanged and the loop body never runs.
            If dt.Rows.Count > 0 Then pgbProceso.Maximum = dt.Rows.Count - 1
            For x As Integer = 0 To dt.Rows.Count - 1
                Dim dtME As DataTable
                ' Both branches build the same key: orden plus folio, trimmed, then '->', then
                ' tipodoc, with '_' and seriedoc added when a series is present. This key is
                ' matched against the movement's extra text field. Columns come back as key,
                ' product, ent_prod and ident, and the loop reads them by those indexes.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtME = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))),idprodu01,ent_prod,ident", "planea_produccion", "WHERE orden=" & dt(x).Item(0) & " AND tipodoc='" & dt(x).Item(1) & "' AND seccion<=2", 0).Tables(0)
                Else
                    dtME = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END,idprodu01,ent_prod,ident", "planea_produccion", "WHERE orden=" & dt(x).Item(0) & " AND tipodoc='" & dt(x).Item(1) & "' AND seccion<=2", 0).Tables(0)
                End If
                For y As Integer = 0 To dtME.Rows.Count - 1
                    Dim sEnt As String

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Sums the units of document type 32 movements that carry this key and
                        ' product, read as text. A missing sum is normalised to "0" below so that
                        ' CDbl does not fail.
                        sEnt = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dtME(y).Item(0).ToString.Trim & "' AND cidprodu01=" & dtME(y).Item(1) & " AND ciddocum02=32", "S").Trim
                    Else
                        sEnt = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtME(y).Item(0).ToString.Trim & "' AND CIDPRODUCTO=" & dtME(y).Item(1) & " AND CIDDOCUMENTODE=32", "S").Trim
                    End If

                    If sEnt = "NULL" Or sEnt = "" Then sEnt = "0"
                    ' ent_prod is written only when it differs from the computed sum, so unchanged
                    ' rows cause no update.
                    If CDbl(dtME(y).Item(2)) <> CDbl(sEnt) Then
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET ent_prod=" & sEnt & " WHERE ident=" & dtME(y).Item(3))
                    End If

                    ''UNIDADES DE LA MATERIA PRIMA
                    Dim isalida As String
                    ' Looks up the cost-movement quantity whose ordprod equals this row's ident. A
                    ' "NULL" result, or zero entries, skips the adjustment.
                    isalida = iCLSdevuelveDts.DevuelveValor("cantidad", "tblmovcostos", "WHERE ordprod='" & dtME(y).Item(3).ToString.Trim & "' AND idprodu01=" & dtME(y).Item(1), "S").Trim
                    If isalida <> "NULL" And sEnt <> "0" Then
                        If CDbl(isalida) <> CDbl(sEnt) Then
                            ' The update covers every 'MP' and 'MN' row of that ordprod, not only
                            ' the product that was compared.
                            iClsManttoTablas.operacion("UPDATE  tblmovcostos set cantidad=" & sEnt & "where ordprod='" & dtME(y).Item(3).ToString.Trim & "' and tipo in ('MP','MN')")
                        End If
                    End If
                Next

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Second pass over sections 3 and above. It uses the same key, but column 2 is
                    ' now salida_act and the movements are document type 33.
                    dtME = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))),idprodu01,salida_act,ident", "planea_produccion", "WHERE orden=" & dt(x).Item(0) & " AND tipodoc='" & dt(x).Item(1) & "' AND seccion>=3", 0).Tables(0)
                Else
                    dtME = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END,idprodu01,salida_act,ident", "planea_produccion", "WHERE orden=" & dt(x).Item(0) & " AND tipodoc='" & dt(x).Item(1) & "' AND seccion>=3", 0).Tables(0)
                End If
                For y As Integer = 0 To dtME.Rows.Count - 1

                    ''CONSULTAR LAS UNIDADES TOTALES
                    Dim Stotalunid As Double
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The trimmed text result is converted implicitly to Double.
                        Stotalunid = iCLSdevuelveDts.DevuelveValor("sum(cunidades)as total", "mgw10010", "WHERE ctextoex01='" & dtME(y).Item(0).ToString.Trim & "' AND cidprodu01=" & dtME(y).Item(1) & " AND ciddocum02=33", "I").Trim
                        ' If the product is listed as idprodp in sustitucionmulti, the units of
                        ' its substitute products (idprodh) on type 33 documents with the same key
                        ' are added. For example, 10 own units plus 4 substitute units give 14.
                        Dim Cantidad_Suma As Boolean = iCLSdevuelveDts.DevuelveValor("COUNT(idprodp)", "sustitucionmulti", "WHERE idprodp=" & dtME(y).Item(1), "S").Trim > 0
                        If Cantidad_Suma Then
                            Dim Cantidad_Unidades As Double = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "sustitucionmulti SM inner join MGW10010 M10 on SM.idprodh=M10.CIDPRODU01", "where CTEXTOEX01='" & dtME(y).Item(0).ToString.Trim & "' and CIDDOCUM02=33 and SM.idprodp=" & dtME(y).Item(1), "I").Trim
                            Stotalunid += Cantidad_Unidades
                        End If
                    Else
                        Stotalunid = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)as total", "admMovimientos", "WHERE CTEXTOEXTRA1='" & dtME(y).Item(0).ToString.Trim & "' AND CIDPRODUCTO=" & dtME(y).Item(1) & " AND CIDDOCUMENTODE=33", "I").Trim
                        Dim Cantidad_Suma As Boolean = iCLSdevuelveDts.DevuelveValor("COUNT(idprodp)", "sustitucionmulti", "WHERE idprodp=" & dtME(y).Item(1), "S").Trim > 0
                        If Cantidad_Suma Then
                            Dim Cantidad_Unidades As Double = iCLSdevuelveDts.DevuelveValor("sum(CUNIDADES)", "sustitucionmulti SM inner join admMovimientos M10 on SM.idprodh=M10.CIDPRODUCTO", "where CTEXTOEXTRA1='" & dtME(y).Item(0).ToString.Trim & "' and CIDDOCUMENTODE=33 and SM.idprodp=" & dtME(y).Item(1), "I").Trim
                            Stotalunid += Cantidad_Unidades
                        End If
                    End If
                    ' salida_act is rewritten only when it differs from the total, including any
                    ' substitute units.
                    If CDbl(dtME(y).Item(2)) <> Stotalunid Then
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET salida_act=" & Stotalunid & " WHERE ident=" & dtME(y).Item(3))
                    End If
                Next
                ' The row index is applied only while it stays below Maximum (row
                ' count minus 1). For example, 201 orders give Maximum 200, and x=3 gives
                ' 3.
                If x < Me.pgbProceso.Maximum Then pgbProceso.Value = x
                iRenglon = x
            Next
            ' Fills the bar at the end, since the loop never sets Value to Maximum itself.
            pgbProceso.Value = pgbProceso.Maximum
            ' Reached only when every order was processed without an exception.
            MsgBox("El proceso termino de forma satisfactoria")
        Catch ex As Exception
            MessageBox.Show(ex.Message & iRenglon)
        End Try
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        ' Disposes the form right after closing it.
        MyBase.Dispose()
    End Sub
End Class
End Namespace
