' Builds the cost-detail blocks of an Excel cost report from the form's data. trataCad turns the
' process list into a SQL OR filter on process keys. llenaComodin then walks the active concepts
' of one expense type and fills dgvComodin with one row per process. It hands that grid to
' encabezado and MpMe to write each block onto the sheet. The methods share the row cursor
' renExcel and the text costoProd1 with the rest of the class: each block moves renExcel down and
' appends a column-E reference of its row to costoProd1.
#Region "Imports"
Imports Excel = Microsoft.Office.Interop.Excel
#End Region
Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form
#Region "Declaración de Variables y objetos "
#End Region
#Region "Funciones para fomra el reporte de Costos"
    ''' <summary>
    ''' Joins the process keys into "procesos.clave='A' OR procesos.clave='B'", doubling single
    ''' quotes. A key already present is skipped, so keys A, B, A still give two terms. The quoted
    ''' match is exact: 'B' is not found inside 'AB'. At least one process must be listed, because
    ''' the trailing cut reads the length of the built string.
    ''' </summary>
    Function trataCad() As String
        Dim cadena, cad1 As String
        cad1 = Nothing
        For i As Integer = 0 To IClsFuncionesTK.listaProc.Count - 1
            If cad1 <> "" Then
                If cad1.Contains("procesos.clave='" + IClsFuncionesTK._listaProc(i).DcveProceso.Replace("'", "''") + "'") = True Then
                Else
                    cad1 = cad1 + "procesos.clave='" + IClsFuncionesTK._listaProc(i).DcveProceso.Replace("'", "''") + "' OR "
                End If
            Else
                cad1 = cad1 + "procesos.clave='" + IClsFuncionesTK._listaProc(i).DcveProceso.Replace("'", "''") + "' OR "
            End If
        Next
        ' Drops the last four characters, the trailing " OR ".
        cadena = Mid(cad1, 1, cad1.Length - 4)
        trataCad = cadena
    End Function
#End Region
#Region "Procedimientos para poner detalle de costo"
    Private Sub pintaCell(ByRef ren1 As Integer, ByRef col1 As Integer, ByRef Hoja As Excel.Worksheet, ByRef azul As Integer, ByRef rojo As Integer, ByRef verde As Integer)
        ' FromArgb takes the three arguments in order as red, green and blue, each 0 to 255, and
        ' the result is turned into an OLE color for Excel.
        Hoja.Range(Hoja.Cells(ren1, col1), Hoja.Cells(ren1, col1)).Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(azul, rojo, verde))
        Hoja.Range(Hoja.Cells(ren1, col1), Hoja.Cells(ren1, col1)).BorderAround(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing)
    End Sub
    ''' <summary>
    ''' For each concept, the grid is cleared and refilled, then written as a block starting at
    ''' renExcel. colExcel and renExcel are left ready for the next block.
    ''' </summary>
    Private Sub llenaComodin(ByRef tipoGasto As Byte, ByRef colExcel As Integer, ByRef Hoja As Excel.Worksheet, ByRef inicioRen As Integer, ByRef cadena As String)
        dgvComodin.Rows.Clear()
        Dim dtsconc As DataTable = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep", "tblConcepGastosPrinovio", "WHERE estado=0 AND tipogasto=" & tipoGasto, 0).Tables(0)
        For i As Integer = 0 To dtsconc.Rows.Count - 1
            Dim conc As String = dtsconc(i)(0).ToString.Trim & " --> " & dtsconc(i)(1).ToString.Trim
            ' The cadena filter limits rows to the listed processes. Result columns by index: 1
            ' name, 2 process key, 3 percentage, 4 amount, 5 quantity, 6 factor, 7 cost id, 8
            ' nombre.
            Dim dtsDet As DataTable = ICLSdevuelveDts.DevuelveDTS("tblcostosgraltk.Codcosto,tblcostosgraltk.nomcosto,procesos.clave,tbldetalleCostostk.porcentaje,tblcostosgraltk.Montocosto,cantidad,Factor,tblcostosgraltk.idcosto,nombre", "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto = tbldetalleCostostk.idcosto INNER JOIN procesos ON procesos.id_pross =tbldetalleCostostk.idproceso INNER JOIN tblConcepGastosPrinovio ON tbldetalleCostostk.idconcepto = tblConcepGastosPrinovio.idconcepto", "WHERE (" & cadena & ") AND tblcostosgraltk.estado=0 AND tblConcepGastosPrinovio.Codconcep ='" & dtsconc(i)(0).ToString.Trim.Replace("'", "''") & "'", 0).Tables(0)
            dgvComodin.Rows.Clear()
            Dim indiface As Integer = 0
            ' Rows follow the order of the process list, not the query order. Exit For keeps only
            ' the first detail row matching each process, and a process with no match adds no row.
            For x As Integer = 0 To IClsFuncionesTK.listaProc.Count - 1
                Dim subtMoproc As Double = 0
                For j As Integer = 0 To dtsDet.Rows.Count - 1
                    If dtsDet(j)(2).ToString.Trim = IClsFuncionesTK._listaProc(x).DcveProceso Then
                        ' Quantity over production per hour; for example, 1000 over 250 gives 4.
                        ' The text box relies on implicit conversion to a number.
                        subtMoproc = txtCantidad.Text * 1 / IClsFuncionesTK._listaProc(x).Dprod_hr
                        dgvComodin.Rows.Add()
                        dgvComodin.Item(0, indiface).Value = dtsDet(j)(8).ToString.Trim
                        dgvComodin.Item(1, indiface).Value = dtsDet(j)(1).ToString.Trim & " <<" & dtsDet(j)(7).ToString.Trim & ">>"
                        ' A row with a factor of zero has its factor worked out in column 2 as
                        ' M44005 does: the percentage's share of the amount, per element, per hour
                        ' (25% of 1000 over 5 elements and 200 hours gives 0.25). Otherwise the
                        ' percentage goes to column 2.
                        If dtsDet(j)(6).ToString.Trim = 0.0 Then
                            ' Hours per unit are looked up through the cost's unit, keyed by the
                            ' cost id in column 7.
                            Dim cantidadHr As Double = ICLSdevuelveDts.DevuelveValor("cantidadhr", "tblcostunidmtks INNER JOIN tblcostosgraltk ON tblcostunidmtks.idunidad = tblcostosgraltk.idunidad", "WHERE idcosto=" & dtsDet(j)(7).ToString.Trim, "S").Trim
                            Dim porc As Double = dtsDet(j)(4)
                            dgvComodin.Item(2, indiface).Value = FormatNumber(((dtsDet(j)(3).ToString.Trim / 100) * porc) / dtsDet(j)(5).ToString.Trim / cantidadHr, txtDecimal.Text, TriState.False, TriState.False, TriState.True)
                        Else
                            dgvComodin.Item(2, indiface).Value = dtsDet(j)(3).ToString.Trim
                        End If
                        dgvComodin.Item(5, indiface).Value = FormatNumber(subtMoproc, txtDecimal.Text, TriState.False, TriState.UseDefault, TriState.True)
                        ' Column 4 gets the cost amount, and column 5 above gets the per-process
                        ' quantity.
                        dgvComodin.Item(4, indiface).Value = FormatNumber(dtsDet(j)(4), txtDecimal.Text, TriState.False, TriState.False, TriState.True)
                        indiface += 1
                        Exit For
                    End If
                Next
            Next
            ' encabezado advances colExcel past the headers, which is why colExcel is reset to 1
            ' below.
            encabezado(dgvComodin, colExcel, Hoja, conc, 0)
            renExcel += 1
            inicioRen = renExcel
            ' A concept with no matching detail still gets one blank grid row before MpMe runs.
            If dgvComodin.Rows.Count = 0 Then
                dgvComodin.Rows.Add()
            End If
            MpMe(dgvComodin, colExcel, inicioRen, Hoja, 8, 2)
            ' Each block adds a reference such as "E12+" to costoProd1, so the text keeps a
            ' trailing plus.
            costoProd1 = costoProd1 & "E" & renExcel & "+"
            colExcel = 1
            ' Skips one empty row between blocks.
            renExcel += 2
        Next
    End Sub
    ''' <summary>
    ''' Writes the visible column headers at renExcel, moving the caller's colExcel one past the
    ''' last header. The title band goes one row above, so renExcel must be at least 2. With
    ''' colExcel 1 and three visible columns, the headers fill columns 1 to 3, and the band covers 1
    ''' to 3, or 1 to 4 when tituloPorcent is 1.
    ''' </summary>
    Private Sub encabezado(ByRef datagrid As DataGridView, ByRef colExcel As Integer, ByRef Hoja As Excel.Worksheet, ByRef titulo As String, Optional ByVal tituloPorcent As Byte = 0)
        Dim colIni As Integer = colExcel
        For i As Integer = 0 To datagrid.ColumnCount - 1
            If datagrid.Columns(i).Visible Then
                Hoja.Cells(renExcel, colExcel) = datagrid.Columns(i).HeaderText
                Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(197, 217, 241))
                If i = datagrid.ColumnCount - 1 Then
                    If tituloPorcent = 0 Then
                        Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).BorderAround(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing)
                    End If
                Else
                    ' The bordered range spans this cell and the next one.
                    Hoja.Range(Hoja.Cells(renExcel, colExcel + 1), Hoja.Cells(renExcel, colExcel)).BorderAround(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing)
                End If
                colExcel += 1
            End If
        Next
        ' When tituloPorcent is 1, an extra "% Del Costo Total" header goes in the next column;
        ' otherwise that cell is set to white.
        If tituloPorcent = 1 Then
            Hoja.Cells(renExcel, colExcel) = "% Del Costo Total"
            Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(241, 220, 219))
        Else
            Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).Interior.Color = Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(255, 255, 255))
        End If
        If tituloPorcent = 1 Then
            Hoja.Range(Hoja.Cells(renExcel - 1, colIni), Hoja.Cells(renExcel - 1, colExcel)).BorderAround(Type.Missing, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, Type.Missing)
            Hoja.Range(Hoja.Cells(renExcel - 1, colIni), Hoja.Cells(renExcel - 1, colExcel)).Interior.Color = Drawing.ColorTranslator.ToWin32(Drawing.Color.SteelBlue)
        Else
            Hoja.Range(Hoja.Cells(renExcel - 1, colIni), Hoja.Cells(renExcel - 1, colExcel - 1)).Interior.Color = Drawing.ColorTranslator.ToWin32(Drawing.Color.SteelBlue)
        End If
        Hoja.Cells(renExcel - 1, colIni) = titulo
        ' Palette index 2 sets the font color for the whole title row, not just the band.
        Hoja.Rows(renExcel - 1).Font.ColorIndex = 2
    End Sub
#End Region
End Class
End Namespace
