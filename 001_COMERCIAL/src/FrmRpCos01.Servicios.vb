' Fills dgvReporte with the cost movements of production orders, reading either the AdminPAQ
' tables or the adm tables depending on OdbConnection.sTipoSistema. rptServicios first loads the
' top-level orders (padre='0') as text keys "ordprod" with an open or closed status. For each
' order it loads the cost movements in tblmovcostos and resolves a code and name for each one. It
' adds one grid row per movement, except returns ("DV"). It then adds rows for the subproduct
' movements whose parent is that movement's product. The method appends rows and never clears the
' grid, so any rows already there stay.
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Reporting.WinForms

Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the wait cursor before the queries start.
    ''' </summary>
    Private Sub MouseEstadoWait()
        Me.Cursor = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' scondicion is a WHERE fragment built by the caller, to which " AND padre='0' order by orden"
    ''' is appended. When rdbFecha is checked outside AdminPAQ, scondicion is ignored and the date
    ''' range selects the orders instead.
    ''' </summary>
    Private Sub rptServicios(ByVal scondicion As String)
        MouseEstadoWait()
        Try
            Dim flag As Integer
            Dim dtsServ, dtsSubssss, dtsMovimientos As DataTable
            Dim fechai, fechaf As Date
            ' FormatDateTime yields short-date text, which converts back into a Date and so drops
            ' the time. Only the date branch uses these values, through ToString("yyyyMMdd").
            fechai = FormatDateTime(dtpFechaI.Value, DateFormat.ShortDate)
            fechaf = FormatDateTime(dtpFechaF.Value, DateFormat.ShortDate)
            Dim muestra, ordpro, consulta, producto, prodmovs As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The key is STR(orden) joined to folio with padding trimmed, then "->" and
                ' tipodoc, plus "_" and seriedoc when seriedoc is non-empty. For example, orden
                ' 15, folio "A" and tipodoc "OP" give "15A->OP", or "15A->OP_X" with seriedoc "X".
                ' The joins in the movement queries rebuild this same text, so every copy must
                ' stay identical.
                muestra = "IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) as ordprod,IIF(bcierrecos,'Cerrada','Abierta')as estatus"
                ordpro = "planea_produccion"
                scondicion = scondicion & " AND padre='0' order by orden"
                consulta = muestra & ordpro & scondicion
                ' The length limit is checked only in the AdminPAQ branch, and it leaves before
                ' any query runs.
                If consulta.Length > 8192 Then
                    MsgBox("Son demasiados elementos selecionados para realizar el reporte... Disminuya elementos en el destino", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                dtsServ = iCLSdevuelveDts.DevuelveDTS(muestra, ordpro, scondicion, 0).Tables(0)
            Else
                If rdbFecha.Checked = True Then
                    ' Orders qualify by the date of their 'OP' transacciodocto row, matched on
                    ' orden = td.folio, and both ends of the range are included. For example, a
                    ' day 5 of month 3 is sent as the text "yyyy0305". Here folio is qualified
                    ' with planea_produccion because td also has a folio column.
                    dtsServ = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+planea_produccion.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+planea_produccion.folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,CASE WHEN bcierrecos=1 THEN 'Cerrada' ELSE'Abierta'END as estatus", "planea_produccion INNER JOIN transacciodocto td on planea_produccion.orden = td.folio", " WHERE planea_produccion.seccion<=2 AND td.concep = 'OP' and planea_produccion.padre='0' and CONVERT(date,td.fecha,103) between '" & fechai.ToString("yyyyMMdd") & "' and '" & fechaf.ToString("yyyyMMdd") & "'", 1).Tables(0)
                Else
                    dtsServ = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as ordprod,CASE WHEN bcierrecos=1 THEN 'Cerrada' ELSE'Abierta'END as estatus", "planea_produccion", scondicion & " AND padre='0' order by orden", 0).Tables(0)
                End If
            End If

            ' One pass per order, with every query below repeated for each order.
            For i As Integer = 0 To dtsServ.Rows.Count - 1
                If OdbConnection.sTipoSistema = "AdminPAQ" Then

                    ' SUBSTR swaps the first two two-character fields of the stored date, so
                    ' "ab/cd/efgh" becomes "cd/ab/efgh".
                    producto = "costo,tblmovcostos.idprodu01,tblmovcostos.cantidad,tipo,concepto,cfolio,seriedoc,' ' as cobserva01,iddocto, SUBSTR(fecha, 4, 2) + '/' + SUBSTR(fecha,1 , 2) + '/' + SUBSTR(fecha, 7, 4) as fecha,idmovim"
                    ' A movement belongs to the order when its product is the order's product and
                    ' its extra text field equals the rebuilt order key.
                    prodmovs = "tblmovcostos inner join mgw10008 on tblmovcostos.iddocto=mgw10008.ciddocum01 INNER JOIN mgw10010 ON tblmovcostos.idmovim=mgw10010.cidmovim01 inner join planea_produccion ON (planea_produccion.idprodu01=mgw10010.cidprodu01 AND IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)))=mgw10010.ctextoex01)"
                    ' The GROUP BY over every selected column collapses identical rows repeated by
                    ' the joins. Rows come sorted by movement and then by tipo.
                    dtsMovimientos = iCLSdevuelveDts.DevuelveDTS(producto, prodmovs, "where ordprod='" & dtsServ.Rows(i).Item("ordprod").ToString.Trim & "' group by costo,tblmovcostos.idprodu01,tblmovcostos.cantidad,tipo,concepto,cfolio,seriedoc,iddocto,fecha,idmovim order by idmovim,tipo", 0).Tables(0)
                Else
                    ' Outside AdminPAQ the date is converted with style 101 and shown as
                    ' dd/MM/yyyy.
                    producto = "costo,tblmovcostos.idprodu01,tblmovcostos.cantidad,tipo,concepto,cfolio,seriedoc,'' as cobserva01,iddocto, format(CONVERT(date, fecha, 101), 'dd/MM/yyyy') as fecha,CIDMOVIMIENTO"
                    prodmovs = "tblmovcostos inner join admDocumentos on tblmovcostos.iddocto=admDocumentos.ciddocumento inner join admMovimientos on tblmovcostos.idmovim=admMovimientos.CIDMOVIMIENTO " &
                        "inner join planea_produccion ON (planea_produccion.idprodu01=admMovimientos.cidproducto AND CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END=admMovimientos.ctextoextra1)"
                    dtsMovimientos = iCLSdevuelveDts.DevuelveDTS(producto, prodmovs, "where ordprod='" & dtsServ.Rows(i).Item("ordprod") & "' group by costo,tblmovcostos.idprodu01,tblmovcostos.cantidad,tipo,concepto,cfolio,seriedoc,iddocto,fecha,CIDMOVIMIENTO order by CIDMOVIMIENTO,TIPO", 0).Tables(0)
                End If

                For k As Integer = 0 To dtsMovimientos.Rows.Count - 1
                    Dim padre, numero As String
                    Dim cantidad As Double
                    cantidad = 0.0
                    ' The code and name depend on the movement type. "SP" looks up an extra
                    ' expense in tblgextras by concepto, "MP" and "DV" get fixed codes, and any
                    ' other type is looked up in the product table.
                    If dtsMovimientos.Rows(k).Item("tipo") = "SP" Then
                        padre = iCLSdevuelveDts.DevuelveValor("codgtoext", "tblgextras", "where idgtoext=" & dtsMovimientos.Rows(k).Item("concepto"), "S").Trim
                        numero = iCLSdevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "where idgtoext=" & dtsMovimientos.Rows(k).Item("concepto"), "S").Trim
                    ElseIf dtsMovimientos.Rows(k).Item("tipo") = "MP" Then
                        padre = "0999"
                        numero = "Materia Prima"

                    ElseIf dtsMovimientos.Rows(k).Item("tipo") = "DV" Then
                        padre = "0888"
                        numero = "Devolución"
                    Else
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            padre = iCLSdevuelveDts.DevuelveValor("ccodigop01", "mgw10005", "where cidprodu01=" & dtsMovimientos.Rows(k).Item("concepto"), "S").Trim
                            numero = iCLSdevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "where cidprodu01=" & dtsMovimientos.Rows(k).Item("concepto"), "S").Trim
                        Else
                            padre = iCLSdevuelveDts.DevuelveValor("ccodigoproducto", "admproductos", "where cidproducto=" & dtsMovimientos.Rows(k).Item("idprodu01"), "S").Trim
                            numero = iCLSdevuelveDts.DevuelveValor("cnombreproducto", "admproductos", "where cidproducto=" & dtsMovimientos.Rows(k).Item("concepto"), "S").Trim
                        End If
                    End If
                    Dim tipomova As String
                    If dtsMovimientos.Rows(k).Item("cobserva01") = "Prorrateo" Then
                        tipomova = "Prorrateo"
                    Else
                        tipomova = "Movimiento normal"
                    End If

                    ' Returns add no row of their own, but they still set flag and still look up
                    ' subproducts below.
                    If dtsMovimientos.Rows(k).Item("tipo") <> "DV" Then
                        ' The columns are concepto, order key, code, name, cost, quantity and
                        ' total, then the kind, status and date. Nine empty columns follow, then
                        ' folio and observation. Total is quantity times cost, for example 4 × 2.5
                        ' = 10, formatted to iDecimalesUnidades decimals.
                        dgvReporte.Rows.Add(dtsMovimientos.Rows(k).Item("concepto"), dtsServ.Rows(i).Item("ordprod"), padre, numero,
                        FormatNumber(dtsMovimientos.Rows(k).Item("costo"), OdbConnection.iDecimalesUnidades),
                        FormatNumber(dtsMovimientos.Rows(k).Item("cantidad"), OdbConnection.iDecimalesUnidades),
                        FormatNumber(dtsMovimientos.Rows(k).Item("cantidad") * dtsMovimientos.Rows(k).Item("costo"), OdbConnection.iDecimalesUnidades),
                        tipomova, dtsServ.Rows(i).Item("estatus"), dtsMovimientos.Rows(k).Item("fecha"),
                                                                                       "", "", "", "", "", "", "", "", "", dtsMovimientos.Rows(k).Item("cfolio").ToString.Trim,
                        dtsMovimientos.Rows(k).Item("cobserva01").ToString.Trim)
                    End If
                    ' flag marks that at least one movement came back for some order, whether or
                    ' not it added a grid row.
                    flag = 1

                    ' The subproduct query runs once per movement. It selects movements of the
                    ' same order whose product is listed in subproducto as a child of this
                    ' movement's idprodu01.
                    dtsSubssss = New DataTable
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        producto = "mc.costo, m.cidprodu01, mc.cantidad, mc.tipo, mc.concepto, d.CFOLIO, '' as seriedoc,'' as cobservamov, mc.iddocto, mc.fecha"
                        prodmovs = "tblmovcostos mc inner join mgw10008 d on mc.iddocto=d.CIDDOCUM01 inner join mgw10010 m on mc.idmovim=m.CIDMOVIM01 inner join subproducto s ON m.cidprodu01 = s.idprodhijo"
                        dtsSubssss = iCLSdevuelveDts.DevuelveDTS(producto, prodmovs, "where mc.ordprod='" & dtsServ.Rows(i).Item("ordprod") & "' and s.idprodpadr = " & dtsMovimientos.Rows(k).Item("idprodu01") & " group by mc.costo, m.cidprodu01, mc.cantidad, mc.tipo, mc.concepto, d.CFOLIO, mc.iddocto, mc.fecha order by mc.iddocto, mc.tipo", 0).Tables(0)
                    Else
                        producto = "mc.costo, m.CIDPRODUCTO, mc.cantidad, mc.tipo, mc.concepto, d.CFOLIO, '' as seriedoc,'' as cobservamov, mc.iddocto, mc.fecha"
                        prodmovs = "tblmovcostos mc inner join admDocumentos d on mc.iddocto=d.ciddocumento inner join admMovimientos m on mc.idmovim=m.CIDMOVIMIENTO inner join subproducto s ON m.CIDPRODUCTO = s.idprodhijo"
                        dtsSubssss = iCLSdevuelveDts.DevuelveDTS(producto, prodmovs, "where ordprod='" & dtsServ.Rows(i).Item("ordprod") & "' and s.idprodpadr = " & dtsMovimientos.Rows(k).Item("idprodu01") & " group by mc.costo, m.CIDPRODUCTO, mc.cantidad, mc.tipo, mc.concepto, d.CFOLIO, mc.iddocto, mc.fecha order by mc.iddocto, mc.tipo", 0).Tables(0)
                    End If

                    ' Each subproduct row takes its code and name from the product table, whatever
                    ' its tipo.
                    For y As Integer = 0 To dtsSubssss.Rows.Count - 1
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            padre = iCLSdevuelveDts.DevuelveValor("ccodigop01", "mgw10005", "where cidprodu01=" & dtsSubssss.Rows(y).Item("cidprodu01"), "S").Trim
                            numero = iCLSdevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "where cidprodu01=" & dtsSubssss.Rows(y).Item("cidprodu01"), "S").Trim
                        Else
                            padre = iCLSdevuelveDts.DevuelveValor("ccodigoproducto", "admproductos", "where cidproducto=" & dtsSubssss.Rows(y).Item("CIDPRODUCTO"), "S").Trim
                            numero = iCLSdevuelveDts.DevuelveValor("cnombreproducto", "admproductos", "where cidproducto=" & dtsSubssss.Rows(y).Item("CIDPRODUCTO"), "S").Trim

                        End If
                        ' comp is the row total, summed into cantidad, which restarts at zero for
                        ' each movement.
                        Dim comp As Double = dtsSubssss.Rows(y).Item("cantidad") * dtsSubssss.Rows(y).Item("costo")
                        cantidad = cantidad + comp
                        ' Subproduct rows repeat the parent movement's kind (tipomova) and the
                        ' order's status.
                        dgvReporte.Rows.Add(dtsSubssss.Rows(y).Item("concepto"), dtsServ.Rows(i).Item("ordprod"), padre, numero,
                        FormatNumber(dtsSubssss.Rows(y).Item("cantidad"), OdbConnection.iDecimalesUnidades),
                        FormatNumber(dtsSubssss.Rows(y).Item("costo"), OdbConnection.iDecimalesUnidades),
                        FormatNumber(comp, OdbConnection.iDecimalesUnidades),
                        tipomova, dtsServ.Rows(i).Item("estatus"), dtsSubssss.Rows(y).Item("fecha"),
                                                                                       "", "", "", "", "", "", "", "", "", dtsSubssss.Rows(y).Item("cfolio").ToString.Trim,
                                                                                       dtsSubssss.Rows(y).Item("cobservamov").ToString.Trim)
                    Next
                Next
            Next

            ' This shows only when no order returned any movement; orders that exist without
            ' movements do not count.
            If flag = 0 Then
                MsgBox("Estos documentos no cuentan con movimientos.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' Any failure in a query or conversion ends the loops with a message, and rows already
            ' added stay in the grid.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
