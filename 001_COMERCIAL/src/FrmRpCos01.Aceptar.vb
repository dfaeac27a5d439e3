' Builds a record filter for a production-order report, fills the report grid and exports it to
' Excel. The Aceptar click handler first reads two configuration flags that choose the column
' expressions stored in cclavesat and producir. It then turns the folio range, the date range or
' the hand-picked list into a WHERE clause over ident and seccion. In date mode it asks for the
' ident span of 'OP' orders and of 'P' orders tied to concept sIdConcep, merges the spans, and
' stops if neither matched. The report named by lblTitulo then fills dgvReporte, which is exported
' only when it has rows.
Namespace COMERCIAL
Partial Public Class FrmRpCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query helper behind every lookup in the handler: single values through DevuelveValor and
    ''' tables through DevuelveDTS.
    ''' </summary>
    Private iCLSdevuelveDts As New CLSdevuelveDts
    Private iclsFuncionesTK As New ClsFuncionesTK

    ''' <summary>
    ''' How the cost reports are laid out: the range panel is used, and the cost options of the
    ''' summary report are offered.
    ''' </summary>
    Private NotInheritable Class DatosAplicacion
        Public NotInheritable Class AuxConfiguracion
            Public Const UtilizaRango As Boolean = True
            Public Const MuestraCO As Boolean = True
        End Class
    End Class
    Private validaAnexo As Boolean
    Private validaPlaneacion As Boolean
    ''' <summary>
    ''' SAT product key column expression, rebuilt on each click. When the annex is not validated it
    ''' becomes an empty literal aliased as cclavesat, so a select list that uses it keeps the same
    ''' column name.
    ''' </summary>
    Private cclavesat As String
    ''' <summary>
    ''' Quantity column of planea_produccion: producir when planning is validated, otherwise
    ''' cantidad.
    ''' </summary>
    Private producir As String
    ''' <summary>
    ''' Concept id matched against the document concept column in both 'P' date queries (cidconce01
    ''' on AdminPAQ, CIDCONCEPTODOCUMENTO otherwise).
    ''' </summary>
    Private sIdConcep As Integer

    ''' <summary>
    ''' The steps run in a fixed order: clear the grid, read the flags, build the filter, pick the
    ''' cost label, run one report, then export. Every Exit Sub leaves the grid empty.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            ' Cleared first so that an early exit or a failed report never shows the previous
            ' report's rows.
            dgvReporte.Rows.Clear()
            Dim sConcepto = iCLSdevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim
            Dim posConceptos As String = Nothing
            ' Both flags are reread on every click, so a configuration change applies without
            ' reopening the form.
            validaAnexo = iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident = 49 and ctipodoc = 101", "S")
            validaPlaneacion = iCLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident = 44 and ctipodoc = 102", "S")

            If validaAnexo = True Then
                ' The running system decides the table prefix: AdminPAQ uses MGW10005, the other
                ' system admProductos.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    cclavesat = "MGW10005.cclavesat"
                Else
                    cclavesat = "admProductos.cclavesat"
                End If
            Else
                cclavesat = "'' as cclavesat"
            End If

            If validaPlaneacion = True Then
                producir = "planea_produccion.producir"
            Else
                producir = "planea_produccion.cantidad"
            End If

            ' Equal ends give an equality test. For example, 5 to 5 yields "ident=5" and 5 to 9
            ' yields "ident>=5 and ident<=9". Every filter keeps seccion<=2.
            If rdbFolio.Checked Then
                If cmbFolioInicio.SelectedValue = cmbFolioFin.SelectedValue Then
                    posConceptos = "WHERE seccion<=2 AND ident=" & cmbFolioInicio.SelectedValue
                Else
                    posConceptos = "WHERE seccion<=2 AND (ident>=" & cmbFolioInicio.SelectedValue & " and ident<=" & cmbFolioFin.SelectedValue & ")"
                End If
            ElseIf rdbFecha.Checked Then
                ' FormatDateTime returns only the short date as text, and converting it back gives
                ' a DateTime at midnight, so the time of day is dropped from both ends.
                Dim fechaI As DateTime = FormatDateTime(dtpFechaI.Value, DateFormat.ShortDate)
                Dim fechaF As DateTime = FormatDateTime(dtpFechaF.Value, DateFormat.ShortDate)
                ' The string "0" means no match for an end. siOP and siPA record whether the 'OP'
                ' span and the 'P' span were found.
                Dim folioInicial As String = "0"
                Dim folioFinal As String = "0"
                Dim PrimerFolio As String = "0"
                Dim UltimoFolio As String = "0"
                Dim siPA As Byte = 0
                Dim siOP As Byte = 0
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' On AdminPAQ, all top-level (seccion=1, padre='0') 'OP' orders are loaded
                    ' with their dates, and the date range is applied in memory by the query
                    ' below.
                    Dim dtFolOp As DataTable = iCLSdevuelveDts.DevuelveDTS("pp.ident, td.fecha", "planea_produccion pp inner join transacciodocto td on pp.orden = td.folio and pp.tipodoc = td.concep", "where td.concep = 'OP' and pp.seccion=1 AND pp.padre='0'", 0).Tables(0)
                    Dim consulta = From lFoliOP In dtFolOp Where lFoliOP.Field(Of Date)("fecha") >= fechaI AndAlso lFoliOP.Field(Of Date)("fecha") <= fechaF Select New With {.ident = lFoliOP.Field(Of Object)("ident")}
                    ' The count is checked before Min and Max because those throw on an empty
                    ' sequence.
                    Dim longitudFol As Integer = consulta.Count
                    If longitudFol > 0 Then
                        ' folioInicial is the lowest ident and folioFinal the highest ident among
                        ' the matching rows. With one row, both ends take that ident.
                        folioInicial = consulta.Min(Function(x) CLng(x.ident)).ToString
                        folioFinal = consulta.Max(Function(x) CLng(x.ident)).ToString
                        siOP = 1
                    End If

                    ' A min/max query returns one row even when nothing matches, with nulls that
                    ' are turned into 0 below. Each date end is sent as date(year, month, day).
                    Dim dtMoviOP As DataTable = iCLSdevuelveDts.DevuelveDTS("min(pp.ident)folmin,max(pp.ident)folmax", "planea_produccion pp inner join mgw10008 td on pp.orden = td.cfolio", "where pp.tipodoc = 'P' and pp.seccion=1 AND pp.padre='0' and td.cidconce01= " & sIdConcep & " and td.cfecha between date(" & fechaI.Year & ", " & fechaI.Month & ", " & fechaI.Day & ") and date(" & fechaF.Year & ", " & fechaF.Month & ", " & fechaF.Day & ")", 0).Tables(0)
                    If dtMoviOP.Rows.Count > 0 Then
                        If DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(0) Is DBNull.Value Then
                            PrimerFolio = 0
                        Else
                            PrimerFolio = DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(0)
                        End If
                        If DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(1) Is DBNull.Value Then
                            UltimoFolio = 0
                        Else
                            UltimoFolio = DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(1)
                        End If
                        ' The 'P' span counts only when both ends are positive.
                        If CInt(PrimerFolio) > 0 And CInt(UltimoFolio) > 0 Then
                            siPA = 1
                        End If
                    End If
                Else
                    ' Outside AdminPAQ, the database computes the 'OP' span itself. It compares
                    ' fecha, converted with style 103, against yyyyMMdd strings.
                    Dim dtFolOp As DataTable = iCLSdevuelveDts.DevuelveDTS("min(pp.ident)folmin,max(pp.ident)folmax", "planea_produccion pp inner join transacciodocto td on pp.orden = td.folio and pp.tipodoc = td.concep", "where td.concep = 'OP' and pp.seccion=1 AND pp.padre='0' and CONVERT(date,td.fecha,103) between '" & fechaI.ToString("yyyyMMdd") & "' and '" & fechaF.ToString("yyyyMMdd") & "'", 0).Tables(0)
                    If dtFolOp.Rows.Count > 0 Then
                        If DirectCast(dtFolOp, System.Data.DataTable)(0).Item(0) Is DBNull.Value Then
                            folioInicial = 0
                        Else
                            folioInicial = DirectCast(dtFolOp, System.Data.DataTable)(0).Item(0)
                        End If
                        If DirectCast(dtFolOp, System.Data.DataTable)(0).Item(1) Is DBNull.Value Then
                            folioFinal = 0
                        Else
                            folioFinal = DirectCast(dtFolOp, System.Data.DataTable)(0).Item(1)
                        End If
                        If CInt(folioInicial) > 0 And CInt(folioFinal) > 0 Then
                            siOP = 1
                        End If
                    End If

                    Dim dtMoviOP As DataTable = iCLSdevuelveDts.DevuelveDTS("min(pp.ident)folmin,max(pp.ident)folmax", "planea_produccion pp inner join admdocumentos td on pp.orden = td.cfolio", "where pp.tipodoc = 'P' and pp.seccion=1 AND pp.padre='0' and td.CIDCONCEPTODOCUMENTO = " & sIdConcep & " and td.cfecha between '" & fechaI.ToString("yyyyMMdd") & "' and '" & fechaF.ToString("yyyyMMdd") & "'", 0).Tables(0)
                    If dtMoviOP.Rows.Count > 0 Then
                        If DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(0) Is DBNull.Value Then
                            PrimerFolio = 0
                        Else
                            PrimerFolio = DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(0)
                        End If
                        If DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(1) Is DBNull.Value Then
                            UltimoFolio = 0
                        Else
                            UltimoFolio = DirectCast(dtMoviOP, System.Data.DataTable)(0).Item(1)
                        End If
                    End If
                    ' When there is no row, both ends stay "0", so siPA stays 0.
                    If CInt(PrimerFolio) > 0 And CInt(UltimoFolio) > 0 Then
                        siPA = 1
                    End If
                End If

                ' The handler stops only when all four ends are zero, which means neither span
                ' matched.
                If CInt(folioInicial) = 0 And CInt(folioFinal) = 0 And (CInt(PrimerFolio) = 0 And CInt(UltimoFolio) = 0) Then
                    MsgBox("No existe información con este rango de fecha intentelo nuevamente... cambiando el rango de fechas")
                    Exit Sub
                Else
                    ' With one span, the filter is also limited to that span's tipodoc.
                    If siOP = 1 And siPA = 0 Then
                        posConceptos = "WHERE seccion<=2 AND tipodoc='OP' AND (ident>=" & folioInicial & " and ident<=" & folioFinal & ")"
                    ElseIf siOP = 0 And siPA = 1 Then
                        posConceptos = "WHERE seccion<=2 AND tipodoc='P' AND (ident>=" & PrimerFolio & " and ident<=" & UltimoFolio & ")"
                    ElseIf siOP = 1 And siPA = 1 Then
                        ' With both spans, the filter covers their union and drops tipodoc. For OP
                        ' 10–20 and P 15–30: 10 is not greater than 15, and 20 is less than 30, so
                        ' the range is 10..30. For OP 40–50 and P 15–30: the start becomes 15 and
                        ' 50 stays, giving 15..50.
                        If CLng(folioInicial) > CLng(PrimerFolio) Then
                            If CInt(PrimerFolio) <> 0 Then
                                folioInicial = PrimerFolio
                            End If
                        ElseIf CInt(folioInicial) = 0 Then
                            folioInicial = PrimerFolio
                        End If
                        If CInt(folioFinal) < CInt(UltimoFolio) Then
                            folioFinal = UltimoFolio
                        End If
                        posConceptos = "WHERE seccion<=2 AND (ident>=" & folioInicial & " and ident<=" & folioFinal & ")"
                    End If
                End If

            ElseIf rdbLibre.Checked Then
                ' In free mode, the filter is an IN list built from the rows of the destination
                ' grid.
                If dgvDestino.RowCount > 0 Then
                    Dim cadena As String = ""
                    ' Each id is taken from the ident column (the fourth) of the hand-picked grid.
                    ' The trailing comma is trimmed on the next line, so the IN list is never left
                    ' with a dangling separator.
                    For i As Integer = 0 To dgvDestino.Rows.Count - 1
                        cadena += dgvDestino.Item(3, i).Value.ToString & ","
                    Next
                    cadena = cadena.Substring(0, cadena.LastIndexOf(","))
                    posConceptos = "WHERE seccion<=2 AND ident in (" & cadena & ")"
                Else
                    MsgBox("No existe ningún elemento seleccionado")
                    Exit Sub
                End If
            Else
                MsgBox("No ha seleccionado ningun filtro para reportear")
                Exit Sub
            End If

            ' Label of the checked cost method. It stays Nothing when none is checked. It is
            ' passed to the delivery and missing-input reports and added to the export title.
            Dim sCosto As String = Nothing
            If rdbPromedio.Checked Then
                sCosto = rdbPromedio.Text
            ElseIf rdbEstandar.Checked Then
                sCosto = rdbEstandar.Text
            ElseIf rdbUltimoCosto.Checked Then
                sCosto = rdbUltimoCosto.Text
            ElseIf rdbCostoMovimiento.Checked Then
                sCosto = rdbCostoMovimiento.Text
            ElseIf rdbCostoSistema.Checked Then
                sCosto = rdbCostoSistema.Text
            End If

            ' The title must match exactly. Each branch builds the grid columns before filling
            ' them. An unmatched title leaves the grid empty and ends with "No hay elementos que
            ' mostrar".
            If lblTitulo.Text = "Movimientos por consumo" Then
                Call gridConsumos()
                Call rptMovCon(posConceptos) 'Movimientos consumados (real)
            ElseIf lblTitulo.Text = "Diferencia entre real vs estimado" Then
                Call gridRealConsumo()
                Call rptReal_Consumido(posConceptos) 'Estimado vs real
            ElseIf lblTitulo.Text = "Entregas por orden de producción" Then
                Call gridEntregas()
                Call rptEntregas(posConceptos, sCosto) 'Movimientos por entrega
            ElseIf lblTitulo.Text = "Insumos faltantes" Then
                Call gridFaltantes()
                Call rptFaltantes(posConceptos, sCosto)
            ElseIf lblTitulo.Text = "Resumen elementos de costos" Then
                Call gridServicios()
                Call rptServicios(posConceptos)
                ' Cleared so the summary report's export title ends at the arrow with no cost
                ' label.
                sCosto = ""
            End If

            If dgvReporte.RowCount > 0 Then
                Dim xClsAutomatizacionOffice As New ClsAutomatizacionOffice
                ' Only results 2 (export error) and 3 (Excel not installed) produce a message. Any
                ' other value passes silently.
                Dim iResultado As Integer = xClsAutomatizacionOffice.ExportarGridAExcel(dgvReporte, "Reporte " & lblTitulo.Text & " -->" & sCosto, "", "Fecha de impresión:   " & FormatDateTime(Now, DateFormat.ShortDate), "")
                Select Case iResultado
                    Case 2
                        MsgBox("Error al tratar de exportar a MS Excel")
                    Case 3
                        MsgBox("Esta computadora no tiene instalado MS Excel", 32)
                End Select
            Else
                MsgBox("No hay elementos que mostrar")
            End If

        Catch ex As Exception
            ' Any exception from the queries, the conversions or the export is reported by its
            ' message alone, and the handler ends.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
