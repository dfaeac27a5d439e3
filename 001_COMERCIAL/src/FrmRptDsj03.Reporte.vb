' Builds the operator production report in a DataGridView and in a new Excel workbook, assembling
' one row at a time in the shared sCol array. Each row is filled in sCol, added to the grid, and
' then copied to the sheet by enviaExcel. enviaExcel uses the grid row only to skip hidden columns
' and reads the values from sCol, so sCol must still hold that row when it is called. In cupImp,
' positions 26 to 32 hold one weekday each, Monday to Sunday, and limpiaArreglo resets positions 2
' to 34 between groups. sumaFac_x_Dia reads cells already written to the sheet to put per-day
' totals or percentages back into sCol.
Imports Excel = Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Partial Public Class FrmRptDsj03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one sheet row per type 2 coupon capture of one operator between two dates, starting
    ''' at iFila and leaving iFila on the next free row for the caller. A new group starts whenever
    ''' the activity name differs from the previous row's, so an activity that appears in two
    ''' separate runs opens two groups. rValores supplies only column visibility to enviaExcel.
    ''' </summary>
    Private Sub cupImp(ByVal iIdOper As Integer, ByVal dFecha1 As Date, ByVal dFecha2 As Date, ByVal sCodOper As String, ByVal sNomOper As String, ByVal hojaExc As Excel.Worksheet, ByRef iFila As Integer, ByVal rValores As DataGridViewRow, ByVal sFormato As String)
        Dim dtImp As DataTable
        Dim sSQL As String = "ACT.codactiv ,ACT.nomactiv,CA.fechatra,CA.cost_act,CA.minu_act SAM,CU.Min_CI cantidad"
        Dim sTablas As String = "tblCupones CU inner join tblcapturaoper CA on Cu.Id=CA.cupones inner join tblActividades ACT on CA.idactivida=ACT.idactivid"
        dtImp = devuelveDts(sSQL, sTablas, "where idoperador=" & iIdOper & " and fechatra between '" & _
            dFecha1.ToString("yyyy/MM/dd") & "' and '" + dFecha2.ToString("yyyy/MM/dd") & "' and Tipo_cupon=2").Tables(sTabla)
        ' Despite its name, holds the activity name of the current group; because it starts empty,
        ' a first row whose trimmed name is also empty opens no group.
        Dim sFechaAct As String = ""
        Dim dTotCost As Double = 0

        For iReg As Integer = 0 To dtImp.Rows.Count - 1
            ' Weekday counts from Sunday = 1 by default, so Sunday is moved to 8. The quantity
            ' lands in index iDia + 24, e.g. Monday (2) goes to 26.
            Dim iDia As Integer = Weekday(dtImp.Rows(iReg)("fechatra"))
            If iDia = 1 Then iDia = 8
            If sFechaAct <> dtImp.Rows(iReg)("nomactiv").ToString.Trim Then
                limpiaArreglo()
                sFechaAct = dtImp.Rows(iReg)("nomactiv").ToString.Trim
                ' The zero fills reset positions 13 to 19; 13, 14 and 15 are overwritten just
                ' below with the operator name, date and activity, and 17 is replaced by the
                ' running cost at the end of each pass.
                sCol(19) = FormatNumber(0, iDecimalesUnidades, TriState.UseDefault, TriState.True, TriState.False)
                sCol(18) = FormatNumber(0, iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                sCol(17) = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
                sCol(16) = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                sCol(15) = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                sCol(14) = FormatNumber(0, iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                sCol(13) = FormatNumber(0, iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                sCol(0) = sCodOper
                sCol(19 - 6) = sNomOper
                sCol(19 - 5) = dtImp.Rows(iReg)("fechatra").ToString.Trim
                sCol(19 - 4) = dtImp.Rows(iReg)("nomactiv").ToString.Trim
                sCol(5) = FormatNumber(dtImp.Rows(iReg)("cost_act"), iDecimalesUnidades, vbTrue, TriState.UseDefault, TriState.UseDefault)
                sCol(20) = FormatNumber(0, iDecimalesUnidades, vbFalse, vbFalse, vbFalse)
                sCol(9) = FormatNumber(dtImp.Rows(iReg)("SAM"), iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.True)
                sCol(iDia + 25 - 1) = FormatNumber(dtImp.Rows(iReg)("cantidad"), iDecimalesUnidades, vbTrue, vbTrue, TriState.UseDefault)
                ' Position 34 is the product of positions 29 and 28, each read as 0 when empty; on
                ' a group's first row only this row's day slot can be filled, so the result there
                ' is 0, and later rows of the group do not recompute it.
                sCol(36 - 2) = FormatNumber(If(sCol(31 - 2) = "", 0, CDbl(sCol(31 - 2))) * If(sCol(30 - 2) = "", 0, CDbl(sCol(30 - 2))), iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
            Else
                ' Later rows only set their own day slot, so two rows on the same weekday leave
                ' the later quantity in place rather than a sum.
                sCol(iDia + 25 - 1) = FormatNumber(dtImp.Rows(iReg)("cantidad"), iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
            End If
            ' This is the running cost of the operator's rows so far, not this row's cost alone.
            dTotCost = dTotCost + dtImp.Rows(iReg)("cost_act")
            sCol(19 - 2) = FormatNumber(dTotCost, iDecimalesUnidades, vbFalse, vbFalse, 0)
            ' A sheet row is written after every capture, not once per group, so a group of three
            ' captures produces three sheet rows, each showing the day slots filled so far.
            enviaExcel(hojaExc, 1, iFila, rValores, sFormato)
            iFila = iFila + 1
        Next

    End Sub
    ''' <summary>
    ''' The report that tsbAceptarMovEnl starts on its own thread: the day columns of dgvReporte named
    ''' from the start date (ponerEncabezado), then one row for each operator and activity of the chosen
    ''' ranges with coupons of production orders in the chosen dates: its tickets, its SAM, the minutes
    ''' earned each day and their total (ponerCantidad), the pieces, the value per piece and per minute
    ''' and the amount. The rows go to the grid and to a new Excel book that is shown at the end.
    ''' </summary>
    Private Sub thrReporte()
        Try
            ' Filled before the header is drawn; the list starts on Tuesday, not Monday.
            sDia = {"MARTES", "MIERCOLES", "JUEVES", "VIERNES", "SABADO", "DOMINGO", "LUNES"}
            ' Grid changes go through Invoke because this method runs off the UI thread, and
            ' Invoke waits, so the header and the clearing finish before the query runs.
            Invoke(New MethodInvoker(AddressOf ponerEncabezado))
            Invoke(New MethodInvoker(AddressOf dgvReporte.Rows.Clear))
            ' The six values after the SQL text follow the order of the ? placeholders: operator
            ' range, process range, then date range. Grouping gives one row per operator and
            ' activity: tickets counts coupons, SAM and VPP take the largest captured minutes and
            ' cost, and piezas sums pieces. Only documents with MUESTRA 0 and concept OP are
            ' counted.
            Dim dtAct As DataTable = ConsultaParametros.Consulta("SELECT O.idoperario,O.codoper,O.nomoper,ACT.idactivid,ACT.codactiv,ACT.nomactiv,count(CU.Id) tickets,max(CA.minu_act) SAM,sum(CU.Num_piezas) piezas,max(CA.cost_act) VPP FROM tbloperarios O inner join tblcapturaoper CA on O.idoperario=CA.idoperador inner join tblCupones CU on CA.cupones=CU.Id inner join tblActividades ACT on CU.Id_act=ACT.idactivid inner join planea_produccion PP on CU.Id_docto=PP.ident inner join transacciodocto TD on PP.orden=TD.folio " & _
                "where O.idoperario between ? and ? and CU.Id_proceso between ? and ? and CA.fechatra between ? and ? and TD.MUESTRA=0 and TD.concep='OP' group by O.idoperario,O.codoper,O.nomoper,ACT.idactivid,ACT.codactiv,ACT.nomactiv order by O.idoperario,ACT.codactiv", _
                iIdOper1, iIdOper2, iIdProc1, iIdProc2, dtpFechaI.Value.Date, dtpFechaF.Value.Date)
            Dim objAplicEx As Excel.Application = New Excel.ApplicationClass
            Dim objLibroEx As Excel.Workbook = objAplicEx.Workbooks.Add
            Dim hojaExc As Excel.Worksheet = objLibroEx.Worksheets(1)
            ' Example: iDecimalesUnidades 2 gives "#,##0.00"; 0 still gives "#,##0.0" because of
            ' the Max with 1.
            Dim sFormato As String = "#,##0." & New String("0"c, Math.Max(iDecimalesUnidades, 1))
            Dim rValores As DataGridViewRow = Nothing
            Dim iFila As Integer = 1
            Dim iCol As Integer = 1
            ' Headers go only from visible columns into consecutive cells, the same packing
            ' enviaExcel uses, so each value lands under its header.
            For Each oColumna As DataGridViewColumn In dgvReporte.Columns
                If oColumna.Visible = True Then
                    hojaExc.Cells(iFila, iCol) = oColumna.HeaderText
                    iCol += 1
                End If
            Next
            For Each oAct As DataRow In dtAct.Rows
                ' Incremented before writing, so data starts on row 2, below the header.
                iFila += 1
                ' A fresh array per row, sized to the grid's columns, so no value from the
                ' previous operator or activity carries over.
                sCol = New String(dgvReporte.ColumnCount - 1) {}
                sCol(0) = oAct("codoper").ToString.Trim : sCol(1) = oAct("nomoper").ToString.Trim : sCol(2) = oAct("codactiv").ToString.Trim : sCol(3) = oAct("nomactiv").ToString.Trim
                ' sCol(13) starts as "0" so the CDbl below still parses a number if ponerCantidad
                ' leaves it unchanged.
                sCol(4) = oAct("tickets").ToString : sCol(5) = FormatNumber(oAct("SAM"), iDecimalesUnidades) : sCol(13) = "0" : sCol(14) = FormatNumber(oAct("piezas"), iDecimalesUnidades)
                ' Value per minute is VPP over SAM, or 0 when SAM is not positive; e.g. VPP 1.50
                ' and SAM 0.75 give 2.00.
                sCol(15) = FormatNumber(oAct("VPP"), iDecimalesUnidades) : sCol(16) = FormatNumber(If(oAct("SAM") > 0, oAct("VPP") / oAct("SAM"), 0), iDecimalesUnidades) : sCol(18) = sCol(2)
                ponerCantidad(iFila, oAct("idactivid"), dtpFechaI.Value, oAct("idoperario"), 0, dgvReporte)
                ' Amount is position 13 times the value per minute, both parsed back from their
                ' formatted text; e.g. 300 times 2.00 gives 600.00.
                sCol(17) = FormatNumber(CDbl(sCol(13)) * CDbl(sCol(16)), iDecimalesUnidades)
                ' The row is added on the UI thread and captured into rValores, which enviaExcel
                ' needs for column visibility.
                Invoke(New MethodInvoker(Sub() rValores = dgvReporte.Rows(dgvReporte.Rows.Add(sCol))))
                enviaExcel(hojaExc, 1, iFila, rValores, sFormato)
            Next
            ' Excel is shown only after every row is written.
            objAplicEx.Visible = True
        Catch ex As Exception
            ' Any exception stops the report and shows only its message; grid and sheet rows
            ' already written stay in place.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears positions 2 through 34 and keeps 0 and 1; sCol needs at least 35 elements.
    ''' </summary>
    Private Sub limpiaArreglo()
        For iPos As Integer = 4 - 2 To 36 - 2
            sCol(iPos) = ""
        Next
    End Sub
    ''' <summary>
    ''' Copies sCol into sheet row iRen starting at column iCol, taking each value from sCol and
    ''' only the visibility from the grid cell at the same index. A hidden column neither writes nor
    ''' advances the column, while an empty value leaves the cell untouched but still advances it.
    ''' </summary>
    Private Sub enviaExcel(ByVal hojaEx As Excel.Worksheet, ByVal iCol As Integer, ByVal iRen As Integer, ByVal rValores As System.Windows.Forms.DataGridViewRow, ByVal sFormato As String)
        Dim sValor As String
        For iReg As Integer = 0 To rValores.Cells.Count - 1
            sValor = sCol(iReg)
            If rValores.Cells(iReg).Visible = True Then
                If sValor <> "" Then
                    hojaEx.Cells(iRen, iCol) = sValor
                    ' Only numeric text with a literal period gets a number format, so "5" keeps
                    ' Excel's default, while "1,234.50" gets sFormato as long as iCol is below
                    ' 1024.
                    If IsNumeric(sValor) = True Then
                        If sValor.Contains(".") = True Then
                            If sValor.Contains("%") = False Then
                                If iCol < 1024 Then
                                    hojaEx.Range(hojaEx.Cells(iRen, iCol), hojaEx.Cells(iRen, iCol)).NumberFormat = sFormato
                                Else
                                    hojaEx.Range(hojaEx.Cells(iRen, iCol), hojaEx.Cells(iRen, iCol)).NumberFormat = "0.00"
                                End If
                            Else
                                hojaEx.Range(hojaEx.Cells(iRen, iCol), hojaEx.Cells(iRen, iCol)).NumberFormat = sFormato & "%"
                            End If
                        End If
                    End If
                End If
                iCol = iCol + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills sCol positions 26 to 36, one per pass, from sheet rows iPosIni to iRenAct1. Type 1
    ''' sums the cell six columns to the right, type 2 sums the cell five columns to the right times
    ''' column 15, and type 3 writes 0. Type 0 instead writes each day's share of the operator's
    ''' working minutes.
    ''' </summary>
    Private Sub sumaFac_x_Dia(ByVal iPosIni As Integer, ByVal iRenAct1 As Integer, ByVal iTipo As Integer, ByVal iIdOperario As Integer, ByVal hojaEx As Excel.Worksheet)
        Dim iColPos As Integer = 25 + 1
        Dim dDiaAct As Date = dtpFechaI.Value
        Dim dTotOper As Double = 0
        For iReg As Integer = 0 To 10
            Dim dTotDiaAct As Double = 0
            For iRen As Integer = iPosIni To iRenAct1
                If iTipo = 1 Then
                    dTotDiaAct = dTotDiaAct + hojaEx.Cells.Item(iRen, iColPos + 6).Value
                ElseIf iTipo = 2 Then
                    dTotDiaAct = dTotDiaAct + hojaEx.Cells.Item(iRen, iColPos + 5).Value * hojaEx.Cells.Item(iRen, 15).Value
                ElseIf iTipo = 3 Then

                End If
            Next
            If (iTipo = 0) = False Then
                If iTipo = 2 Then
                    If iColPos < 550 Then
                        sCol(iColPos) = FormatNumber(dTotDiaAct, iDecimalesUnidades, vbFalse, TriState.False, TriState.UseDefault)
                    End If
                Else
                    sCol(iColPos) = FormatNumber(dTotDiaAct, iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                End If
            Else
                If iColPos < 327 Then
                    If iColPos < 1024 Then
                        Dim iTotJornada As Double
                        ' The branches differ only in the date literal: AdminPAQ uses the
                        ' {^yyyy/MM/dd} form and the others a quoted string. Both fetch work
                        ' minutes minus meal minutes for the operator on dDiaAct.
                        If sTipoSistema = "AdminPAQ" Then
                            iTotJornada = devuelveValor("(CA.jornamin-CA.comidmin) jornada", "tblcapturaoper CA", "where CA.fechatra ={^" & dDiaAct.ToString("yyyy/MM/dd") & "} and idoperador=" & iIdOperario & " group by CA.jornamin,CA.comidmin", "I")
                        Else
                            iTotJornada = devuelveValor("(CA.jornamin-CA.comidmin) jornada", "tblcapturaoper CA", "where CA.fechatra ='" & dDiaAct.ToString("yyyy/MM/dd") & "' and idoperador=" & iIdOperario & " group by CA.jornamin-CA.comidmin", "I")
                        End If
                        ' A positive jornada guard avoids dividing by zero. The share is the cell
                        ' three rows above iRenAct1, one column to the right, divided by the
                        ' jornada; e.g. 240 over 480 with 2 decimals gives "50.00%".
                        If iTotJornada > 0 Then
                            sCol(iColPos) = FormatNumber((hojaEx.Cells(iRenAct1 - 3, iColPos + 1).Value / iTotJornada) * 100, iDecimalesUnidades) & "%"
                        End If
                        dTotOper = dTotOper + iTotJornada
                        ' The date advances one day per column, so position 26 matches the report
                        ' start date and each later position the following day.
                        dDiaAct = DateAdd(DateInterval.Day, 1, dDiaAct)
                    Else
                        sCol(iColPos) = FormatNumber((hojaEx.Cells(iRenAct1 - 11, iColPos + 5).Value / dTotOper) * 100, iDecimalesUnidades, True) & "%"
                    End If
                End If

            End If
            iColPos = iColPos + 1
        Next
    End Sub
End Class
End Namespace
