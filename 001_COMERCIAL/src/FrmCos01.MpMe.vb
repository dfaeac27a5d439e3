' Writes this form's grids into an Excel worksheet and wires two toolbar buttons. MpMe copies each
' row of a DataGridView to consecutive sheet rows, starting at the form-level counter renExcel. It
' adds a formula cell for each row, then a totals row, and leaves renExcel on that totals row for
' the caller's next write. The export button first commits any grid edit, opens Excel, hands the
' new workbook to exportarExcel and then shows the application.
Imports Microsoft.office.Interop
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' colExcel and renExcel advance as cells are written, and inicioRen must be the first data row
    ''' so the totals cover the rows written here. iCol sets where the formula goes: with 5 grid
    ''' columns and iCol 2, grid columns 0 to 2 fill sheet columns A to C, and column D gets the
    ''' formula.
    ''' </summary>
    Private Sub MpMe(ByRef dgvGrid As DataGridView, ByRef colExcel As Integer, ByRef inicioRen As Integer, ByRef Hoja As Excel.Worksheet, Optional ByVal colunid As Byte = 0, Optional ByVal iCol As Integer = 2)
        Dim formula As String
        ' Default unit factor for colunid 1, read from estruc_producto for the current idProd. A
        ' "<<" match below replaces it, and the new value stays for all later rows.
        Dim cunid As Double = ICLSdevuelveDts.DevuelveValor("rh", "estruc_producto", " WHERE idprodu01=" & idProd & " AND padre='0' AND N_optimo=1", "S").Trim
        For i = 0 To dgvGrid.RowCount - 1
            colExcel = 1
            For j As Integer = 0 To dgvGrid.ColumnCount - iCol
                If j < dgvGrid.ColumnCount - (iCol) Then
                    Hoja.Cells(renExcel, colExcel) = dgvGrid.Item(j, i).Value
                    Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                    If colExcel = 2 And colunid = 1 Then

                        If dgvGrid.Item(j, i).Value <> Nothing Then
                            If dgvGrid.Item(j, i).Value.ToString.Contains("<<") Then
                                Dim pr As String
                                ' Takes the text starting two characters after "<<", then drops
                                ' its first character: "Pintura << P01" gives " P01" and then
                                ' "P01".
                                pr = Mid(dgvGrid.Item(j, i).Value, dgvGrid.Item(j, i).Value.ToString.IndexOf("<<") + 3)
                                pr = Mid(pr, 2, pr.Length - 1)
                                ' The grid's last row is never compared; the first row whose
                                ' proceso matches supplies the factor from column 3.
                                For k = 0 To Me.DgvComponentes.RowCount - 2
                                    Dim tempPR As String = Me.DgvComponentes.Item("proceso", k).Value
                                    If pr = tempPR Then
                                        cunid = Me.DgvComponentes.Item(3, k).Value
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                Else
                    ' colunid 2 gives C×E. Otherwise, a row with a non-empty first cell gets
                    ' C×D×factor: row 7 with a column 2 value of 3 gives "=C7*D7*3". Rows with an
                    ' empty first cell get no formula.
                    If colunid = 2 Then
                        formula = "=C" & renExcel & "*E" & renExcel
                    ElseIf dgvGrid.Item(0, i).Value <> "" Then
                        formula = "=C" & renExcel & "*D" & renExcel & "*" & If(colunid = 1, cunid, dgvGrid.Item(2, i).Value)
                    Else
                        formula = ""
                    End If
                    Hoja.Cells(renExcel, colExcel) = formula
                    Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                    Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).Interior.Color = ColorTranslator.ToWin32(System.Drawing.Color.LightCyan)
                End If
                colExcel += 1
            Next

            ' Marks the cell just past the formula column with a thick border and a yellow fill.
            Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).BorderAround(, Excel.XlBorderWeight.xlThick, Excel.XlColorIndex.xlColorIndexAutomatic)
            Hoja.Range(Hoja.Cells(renExcel, colExcel), Hoja.Cells(renExcel, colExcel)).Interior.Color = ColorTranslator.ToWin32(System.Drawing.Color.LightYellow)
            renExcel += 1
        Next
        ' With no rows, a zero row is written so the totals range inicioRen to renExcel-1 still
        ' covers one row.
        If dgvGrid.RowCount = 0 Then
            Hoja.Cells(renExcel, 4) = "0.00"
            Hoja.Cells(renExcel, 5) = "0.00"
            Hoja.Range(Hoja.Cells(renExcel, 1), Hoja.Cells(renExcel, colExcel)).BorderAround(, Excel.XlBorderWeight.xlThick, Excel.XlColorIndex.xlColorIndexAutomatic)
            renExcel += 1
        End If
        ' renExcel is not advanced past the totals row, so it stays on that row.
        formula = "=SUMA(C" & inicioRen & ":C" & renExcel - 1 & ")"
        Hoja.Cells(renExcel, "C") = formula
        pintaCell(renExcel, 3, Hoja, 1, 3, 1)
        ' colunid 1 totals column F; every other value totals column E.
        If colunid = 1 Then
            formula = "=SUMA(F" & inicioRen & ":F" & renExcel - 1 & ")"
            Hoja.Cells(renExcel, "F") = formula
            pintaCell(renExcel, 6, Hoja, 1, 6, 1)
        Else
            formula = "=SUMA(E" & inicioRen & ":E" & renExcel - 1 & ")"
            Hoja.Cells(renExcel, "E") = formula
            pintaCell(renExcel, 5, Hoja, 1, 5, 1)
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExporta.Click
        borderSelectedcell()
        ' The export only runs when DgvComponentes has rows.
        If DgvComponentes.RowCount > 0 Then
            Dim objAplicEx As Excel.Application = New Excel.ApplicationClass
            Dim objLibroEx As Excel.Workbook = objAplicEx.Workbooks.Add
            Dim hojaExc As Excel.Worksheet = New Excel.WorksheetClass
            Dim oNombreArchiEx As String = ""
            'creamos los nombres de la hojas de excel
            exportarExcel(objLibroEx, hojaExc, oNombreArchiEx)
            ' Excel stays open and visible for the user, and the local references are just
            ' cleared.
            objAplicEx.Application.Visible = True
            hojaExc = Nothing
            objLibroEx = Nothing
            objAplicEx = Nothing
        Else
            MsgBox("No se ha cargado ningún producto para calcular", MsgBoxStyle.Information)
        End If
    End Sub

    ' Ends the edit of the grid cell in use, so the export takes the value just typed.
    Private Sub borderSelectedcell()
        If TypeOf Me.ActiveControl Is DataGridView Then CType(Me.ActiveControl, DataGridView).EndEdit()
    End Sub

    Private Sub TsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbCalcular.Click
        ' On each click, nuevo runs first and then calcular.
        nuevo()
        calcular()
    End Sub
End Class
End Namespace
