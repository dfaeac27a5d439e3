' Builds an orders-and-policies folio filter and exports the report grid to an Excel worksheet for
' a payroll report form. btnConcep_Click picks a document concept into sIdConcep, then calls
' llenaFiltroOP, which merges 'OP' rows with 'P' rows for that concept and fills the start and end
' folio boxes with the lowest and highest Identificador. btnFolioIni_Click reruns the same queries
' for a lookup list and checks that the chosen start does not pass the end, setting incidencia.
' exportarExcel adds a sheet to a caller-supplied workbook and writes the grid rows grouped by
' their first column.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal

Namespace COMERCIAL
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the default folio range from all selectable documents, so it needs sIdConcep to be set
    ''' first, as btnConcep_Click does before calling it.
    ''' </summary>
    Private Sub llenaFiltroOP()
        Try
            Dim dtPoliza As New DataTable
            Dim dtPedido As New DataTable
            Dim dtDistinct As New DataTable
            Dim dtlimit1 As New DataTable
            Dim dtlimit2 As New DataTable

            ' Each branch builds Codigo as orden and folio trimmed, then '->' and tipodoc, then
            ' '_' and seriedoc when a series exists; for orden 12, text folio '05', tipodoc 'OP'
            ' and no series, that gives "1205->OP". The AdminPAQ branch uses the MGW tables and
            ' tests only for an empty series, not NULL.
            If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                ' Only 'P' rows are joined through movements and documents, which limits them to
                ' the chosen concept; 'OP' rows on the next line are not filtered by concept.
                dtPoliza = iCLSdevuelveDts.DevuelveDTS("distinct p.ident as Identificador, CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo", "planea_produccion p inner join admMovimientos m on p.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & sIdConcep & " ORDER BY p.ident asc").Tables(0)
                dtPedido = iCLSdevuelveDts.DevuelveDTS("distinct p.ident as Identificador, CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident asc").Tables(0)
            Else
                dtPoliza = iCLSdevuelveDts.DevuelveDTS("distinct p.ident as Identificador, IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo", "planea_produccion p inner join MGW10010 m on p.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCE01 = " & sIdConcep & " ORDER BY p.ident asc").Tables(0)
                dtPedido = iCLSdevuelveDts.DevuelveDTS("distinct p.ident as Identificador, IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident asc").Tables(0)
            End If
            ' Both tables have the same two columns, so Merge appends the policy rows to the order
            ' rows and one table holds every candidate.
            dtPedido.Merge(dtPoliza)

            ' Two sorted copies give the first row of each order: ascending gives the start folio
            ' and descending gives the end folio.
            If dtPedido.Rows.Count > 0 Then
                Dim vd As DataView
                vd = New DataView(dtPedido)
                vd.Sort = " Identificador ASC"
                dtlimit1 = vd.ToTable()

                vd = New DataView(dtPedido)
                vd.Sort = " Identificador DESC"
                dtlimit2 = vd.ToTable()
                Me.txtFolioIniId.Text = dtlimit1(0).Item("Identificador").ToString
                Me.txtFolioIni.Text = dtlimit1(0).Item("Codigo").ToString
                Me.txtFolioFinId.Text = dtlimit2(0).Item("Identificador").ToString
                Me.txtFolioFin.Text = dtlimit2(0).Item("Codigo").ToString
            Else
                Me.txtFolioIniId.Text = ""
                Me.txtFolioIni.Text = ""
                Me.txtFolioFinId.Text = ""
                Me.txtFolioFin.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hoja is ByRef, so the caller gets back the new sheet this method adds to libro; an empty
    ''' sNomHoja keeps Excel's default sheet name.
    ''' </summary>
    Private Sub exportarExcel(ByRef libro As Excel.Workbook, ByRef Hoja As Excel.Worksheet, ByRef sNomHoja As String)
        Try
            ' Data starts on sheet row 4 and column 5 (E); rows 1 and 2 hold the title and print
            ' date.
            Dim renglon As Integer = 4
            Hoja = libro.Worksheets.Add
            Dim columna As Integer
            Dim value0 As Double

            If sNomHoja <> "" Then
                Hoja.Name = sNomHoja
            End If

            columna = 5
            value0 = 00

            ' The title layout depends on lblTitulo: the general report styles A2:D2 and boxes
            ' E4:H4, and any other title styles A2:H2 and boxes E4:L4.
            If Me.lblTitulo.Text = "Nómina General" Then
                Hoja.Cells(1, 4) = "Reporte Nómina General"
                With Hoja.Range("A2:D2")
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Font.Size = 14
                    .Font.Bold = True
                    .Font.ColorIndex = 0
                    .Interior.Color = RGB(183, 222, 232)
                End With
                With Hoja
                    Hoja.Range(Hoja.Cells(renglon, columna), Hoja.Cells(renglon, columna + 3)).BorderAround(, Excel.XlBorderWeight.xlMedium)
                    Hoja.Range(Hoja.Cells(renglon, columna), Hoja.Cells(renglon, columna + 3)).Font.Bold = True
                End With
            Else
                Hoja.Cells(1, 3) = "Reporte Nómina por Operario"
                With Hoja.Range("A2:H2")
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Font.Size = 14
                    .Font.Bold = True
                    .Font.ColorIndex = 0
                    .Interior.Color = RGB(183, 235, 182)
                End With
                With Hoja
                    Hoja.Range(Hoja.Cells(renglon, columna), Hoja.Cells(renglon, columna + 7)).BorderAround(, Excel.XlBorderWeight.xlThin)
                    Hoja.Range(Hoja.Cells(renglon, columna), Hoja.Cells(renglon, columna + 8)).Font.Bold = True
                End With
            End If
            Hoja.Cells(2, 4) = "Fecha de impresión de Reporte:" & " " & FormatDateTime(Now, 1)
            ' value0 holds the first-column value of the last group seen; each change writes a
            ' header row and starts a new group.
            For j As Integer = 0 To DgvReporte.RowCount - 1
                columna = 5
                If value0 <> DgvReporte.Item(0, j).Value Then
                    ' k runs from 4 to ColumnCount+2, so header Columns(k-4) goes to sheet column
                    ' k+1; with 5 grid columns, headers for grid columns 0–3 land in E–H and the
                    ' last grid column gets no header.
                    For k As Integer = 4 To DgvReporte.ColumnCount + 2
                        Hoja.Cells(renglon, k + 1) = DgvReporte.Columns(k - 4).HeaderText
                    Next
                    value0 = DgvReporte.Item(0, j).Value
                    ' Adding 2 leaves a blank row under the headers: if the first row's key is 7,
                    ' headers go on row 4 and data on row 6; a next row with key 7 goes on row 7,
                    ' and a new key puts headers on row 8 and data on row 10.
                    renglon = renglon + 2
                End If
                ' Like the headers, this skips the last grid column, so headers and values stay
                ' lined up from column E.
                For i As Integer = 0 To DgvReporte.ColumnCount - 2
                    Hoja.Cells(renglon, columna) = DgvReporte.Item(i, j).Value
                    columna = columna + 1
                Next
                renglon = renglon + 1
            Next

            ' AutoFit runs once after all rows are written so column widths fit the longest
            ' values.
            Hoja.Range("A1:X1000").EntireColumn.AutoFit()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The field, table and condition values on OdbConnection are set before BuscaF3 runs, and they
    ''' differ by system type just as the queries in llenaFiltroOP do.
    ''' </summary>
    Private Sub btnConcep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcep.Click
        If OdbConnection.sTipoSistema <> "AdminPAQ" Then
            OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
            OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
            OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
            OdbConnection.Gtabla = "admConceptos"
            OdbConnection.GCondicion = "where CIDDOCUMENTODE=2 and "
        Else
            OdbConnection.GCampo1 = "ccodigoc01"
            OdbConnection.GCampo2 = "cnombrec01"
            OdbConnection.GCampo3 = "cidconce01"
            OdbConnection.Gtabla = "mgw10006"
            OdbConnection.GCondicion = "WHERE ciddocum01=2 and "
        End If
        ICLSConfiguraControl.BuscaF3(Me.txtCodConcep, 2, 3, Nothing)
        ' The selection is read back from FrmGen002_Busquedas' shared fields once BuscaF3 returns.
        Me.txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        Me.txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        ' An empty identifier, as when nothing was chosen, falls back to concept 1 so the queries
        ' in llenaFiltroOP still get a number.
        sIdConcep = IIf(FrmGen002_Busquedas.Gidentificador = "", 1, FrmGen002_Busquedas.Gidentificador)
        llenaFiltroOP()
    End Sub

    Private Sub btnFolioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioIni.Click
        Dim sCodigoCie As String = Nothing, sIdentCie As String = Nothing
        Dim dtPoliza As New DataTable
        Dim dtPedido As New DataTable
        Dim dtDistinct As New DataTable
        Dim vd As DataView

        If OdbConnection.sTipoSistema <> "AdminPAQ" Then
            ' These match the queries in llenaFiltroOP, with a Descripcion column added so the
            ' lookup can show a name for each folio.
            dtPoliza = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p inner join admMovimientos m on p.cidmovim01 = m.CIDMOVIMIENTO inner join admDocumentos d on m.CIDDOCUMENTO = d.CIDDOCUMENTO", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCEPTODOCUMENTO = " & sIdConcep & " ORDER BY p.ident asc").Tables(0)
            dtPedido = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (p.seriedoc='' or p.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)) ELSE RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc)) END as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident asc").Tables(0)
        Else
            dtPoliza = iCLSdevuelveDts.DevuelveDTS("distinct IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p inner join MGW10010 m on p.cidmovim01 = m.CIDMOVIM01 inner join MGW10008 d on m.CIDDOCUM01 = d.CIDDOCUM01", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'P' and d.CIDCONCE01 = " & sIdConcep & " ORDER BY p.ident asc").Tables(0)
            dtPedido = iCLSdevuelveDts.DevuelveDTS("distinct IIF(p.seriedoc='',RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc)),RTRIM(LTRIM(STR(p.orden)+p.folio))+'->'+RTRIM(LTRIM(p.tipodoc))+'_'+RTRIM(LTRIM(p.seriedoc))) as Codigo,p.cnombrep01 as Descripcion,p.ident as Identificador", "planea_produccion p", "WHERE p.seccion=1 AND p.padre='0' and p.tipodoc = 'OP' ORDER BY p.ident asc").Tables(0)
        End If
        dtPedido.Merge(dtPoliza)
        vd = New DataView(dtPedido)
        vd.Sort = " Identificador ASC"
        dtDistinct = vd.ToTable()

        ' The sorted merged table is passed to BuscaF3 as the list to choose from; the 1 and 2
        ' arguments are passed unchanged.
        Me.ICLSConfiguraControl.BuscaF3(Me.txtFolioIni, 1, 2, dtDistinct)
        sCodigoCie = Trim(FrmGen002_Busquedas.GCodigo)
        sIdentCie = Trim(FrmGen002_Busquedas.Gidentificador)
        ' An empty code leaves both start boxes and incidencia as they were.
        If sCodigoCie <> "" Then
            Me.txtFolioIni.Text = sCodigoCie
            Me.txtFolioIniId.Text = sIdentCie
            If Me.txtFolioFin.Text <> "" Then
                ' Ids are compared as integers, with an empty id counted as 0; for end id 5 and
                ' start id 9, 5 < 9 shows the message and sets incidencia to 1, while an equal or
                ' greater end clears the message and sets it to 0.
                If CInt(IIf(Me.txtFolioFinId.Text <> "", Me.txtFolioFinId.Text, 0)) < CInt(IIf(Me.txtFolioIniId.Text <> "", Me.txtFolioIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "El folio final no puede ser menor al inicial", 0)
                    Me.incidencia = 1
                Else
                    iCLSLlenaControl.Mensaje(Me.LblInfo, Me.PicMsg, "", 2)
                    Me.incidencia = 0
                End If
            End If
        End If
    End Sub

End Class
End Namespace
