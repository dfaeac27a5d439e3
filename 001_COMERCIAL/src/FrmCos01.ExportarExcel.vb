' Builds one worksheet of estimated cost per product from the form's grids, then writes a cost
' summary below them as Excel formulas. The form-level fields renExcel, costoDirec and costoProd1
' are shared state. renExcel is the row cursor that each section reads after the helper calls.
' costoDirec and costoProd1 collect cell references that become the summary formulas. The sections
' must run in the order shown, because each one starts from the cursor the previous one left.
Imports System.Drawing.Printing
Imports MSScriptControlCtl

Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hoja is ByRef, so the caller receives the new sheet even if a later step fails; a partly
    ''' filled sheet then stays in the workbook.
    ''' </summary>
    Private Sub exportarExcel(ByRef libro As Microsoft.Office.Interop.Excel.Workbook, ByRef Hoja As Microsoft.Office.Interop.Excel.Worksheet, ByRef sNomHoja As String)
        Try

            Hoja = libro.Worksheets.Add

            Dim rango As Microsoft.Office.Interop.Excel.Range
            Dim strRangoGrilla As String
            Dim altoRengCuerpo As Integer
            Dim intcolExcel As Integer
            Dim tipComp As String

            ' An empty sNomHoja keeps Excel's default sheet name.
            If sNomHoja <> "" Then
                Hoja.Name = sNomHoja
            End If
            strRangoGrilla = Nothing

            'EXPORTAR GRILLAS
            intcolExcel = 4 '--cabios a 4 desde 3, si falla colocar en 3-- saber en que columna partira el encabezado
            renExcel = 3


            '---------------datos cabecera
            Hoja.Cells(2, 1) = "Costos Estimado por producto"

            costoProd1 = ""
            costoDirec = ""
            Dim intDecimal As Integer
            ' The loop appends one zero per decimal, so "3" gives intDecimal 2, three passes and
            ' the format "0.000"; "0" skips the loop and leaves "0.". A non-numeric value makes
            ' CInt throw before the body is written.
            intDecimal = CInt(txtDecimal.Text) - 1
            Dim hhh As Integer
            For hhh = 0 To intDecimal
                strRangoGrilla = strRangoGrilla & "0"
            Next
            strRangoGrilla = "0." & strRangoGrilla


            With Hoja.Range("A2:J2")
                .MergeCells = True
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                .Font.Size = 12
                .Font.Bold = True
                .Font.ColorIndex = 1
                .Interior.Color = RGB(184, 184, 0)
            End With

            Hoja.Cells(3, 1) = txtCodigoP.Text & " --> " & txtNombreP.Text
            With Hoja.Range("A3:J3")
                .MergeCells = True
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
                .Font.Size = 10
                .Font.Bold = True
                .Font.ColorIndex = 2
                .Interior.Color = RGB(250, 250, 100)
            End With

            '---------------datos cabecera

            'encabezado
            encabezado(DgvComponentes, intcolExcel, Hoja, lblComponentes.Text, 20)
            ' altoRengCuerpo keeps the first body row for the total formulas.
            renExcel = 4
            altoRengCuerpo = renExcel
            ' The last grid row is not exported. Grid columns 1 to ColumnCount-5 are written, so a
            ' 10-column grid fills Excel columns 1 to 5.
            For t = 0 To DgvComponentes.RowCount - 2
                intcolExcel = 1
                For J = 0 To DgvComponentes.ColumnCount - 6
                    'Grilla:
                    'formatear borde
                    Hoja.Range(Hoja.Cells(renExcel, intcolExcel), Hoja.Cells(renExcel, intcolExcel)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                    ' The format is applied to the entire Excel column, so later sections in that
                    ' column inherit it.
                    Hoja.Range(Hoja.Cells(renExcel, intcolExcel), Hoja.Cells(renExcel, intcolExcel)).EntireColumn.NumberFormat = strRangoGrilla

                    Hoja.Cells(renExcel, intcolExcel) = DgvComponentes.Item(J + 1, t).Value
                    intcolExcel = intcolExcel + 1
                Next J
                renExcel += 1

            Next t

            Hoja.Cells(renExcel, 3) = "=SUMA(C" & altoRengCuerpo & ":C" & renExcel - 1 & ")"

            pintaCell(renExcel, 5, Hoja, 1, 5, 1)
            Hoja.Cells(renExcel, "E") = "=SUMA(E" & altoRengCuerpo & ":E" & renExcel - 1 & ")"

            pintaCell(renExcel, 6, Hoja, 1, 6, 1)
            Hoja.Cells(renExcel, "F") = "=SUMA(F" & altoRengCuerpo & ":F" & renExcel - 1 & ")"

            pintaCell(renExcel, 7, Hoja, 1, 7, 1)
            Hoja.Cells(renExcel, "G") = "=SUMA(G" & altoRengCuerpo & ":G" & renExcel - 1 & ")"

            pintaCell(renExcel, 8, Hoja, 1, 8, 1)
            Hoja.Cells(renExcel, "H") = "=SUMA(H" & altoRengCuerpo & ":H" & renExcel - 1 & ")"

            pintaCell(renExcel, 10, Hoja, 1, 10, 1)
            Hoja.Cells(renExcel, "J") = "=SUMA(J" & altoRengCuerpo & ":J" & renExcel - 1 & ")"

            pintaCell(renExcel, 12, Hoja, 1, 2, 1)

            'matPrima
            intcolExcel = 1
            ' Each section skips one row after the cursor, writes its header, then starts its body
            ' at altoRengCuerpo.
            renExcel += 2
            encabezado(dgvMateriaPrima, intcolExcel, Hoja, lblMatPri.Text, 1)
            renExcel += 1
            altoRengCuerpo = renExcel
            MpMe(dgvMateriaPrima, intcolExcel, altoRengCuerpo, Hoja, 4, 1)

            ' costoDirec takes the F cell on whatever row renExcel holds after MpMe returns; rows
            ' 12 and 18 would give "=F12+F18", later the direct-cost formula.
            costoDirec = costoDirec & "=F" & renExcel & "+"


            'Empaque
            intcolExcel = 3
            renExcel += 2
            encabezado(dgvEmpaque, intcolExcel, Hoja, lblMatEmp.Text, 3)
            renExcel += 1

            altoRengCuerpo = renExcel
            MpMe(dgvEmpaque, intcolExcel, altoRengCuerpo, Hoja, 11, 1)
            costoDirec = costoDirec & "F" & renExcel

            'OrigenInsumo
            intcolExcel = 3
            renExcel += 2
            ' altoRengCuerpo still holds the packaging body's first row here.
            tipComp = trataCad()
            llenaComodin(0, intcolExcel, Hoja, altoRengCuerpo, tipComp)

            Dim strMPf As String
            Dim strCodMat As String
            Dim nMat As String

            strCodMat = Nothing
            ' Mid from position 3 drops the first two characters, so "xyF25" leaves "F25",
            ' appended to the direct-cost formula. If the first pass leaves costoProd1 empty,
            ' strCodMat stays Nothing.
            If costoProd1 <> "" Then
                nMat = Mid(costoProd1, 3, costoProd1.Length - 1)
                strCodMat = costoDirec & "+" & nMat
            End If

            ' Clearing costoProd1 before the second pass means strMPf reflects only what that pass
            ' leaves in it.
            costoProd1 = ""
            intcolExcel = 1
            altoRengCuerpo = renExcel
            llenaComodin(1, intcolExcel, Hoja, altoRengCuerpo, tipComp)

            'costos totales x unid.
            strMPf = "=" & costoProd1

            'formatear estructura costos
            Hoja.Range(Hoja.Cells(renExcel, 3), Hoja.Cells(renExcel, 5)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
            ' The summary spans five rows from renExcel: direct cost on renExcel, the
            ' production-cost label on +1 with its formula on +2, and the operating-expense label
            ' on +3 with its value on +4.
            Hoja.Range(Hoja.Cells(renExcel, 6), Hoja.Cells(renExcel, 7)).Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.SteelBlue)
            Hoja.Range(Hoja.Cells(renExcel, 5), Hoja.Cells(renExcel, 10)).Font.Size = 10
            Hoja.Range(Hoja.Cells(renExcel, 2), Hoja.Cells(renExcel, 12)).Font.Bold = True
            'fin primer costo
            Hoja.Cells(renExcel, 4) = "Costo Directo"
            Hoja.Rows(renExcel).Font.ColorIndex = 2
            Hoja.Cells(renExcel, "F") = costoDirec
            'ren2
            Hoja.Range(Hoja.Cells(renExcel + 1, 4), Hoja.Cells(renExcel + 2, 5)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexNone)
            Hoja.Range(Hoja.Cells(renExcel + 1, 6), Hoja.Cells(renExcel + 2, 7)).Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.SteelBlue)
            Hoja.Range(Hoja.Cells(renExcel + 1, 5), Hoja.Cells(renExcel + 2, 10)).Font.Size = 11
            Hoja.Range(Hoja.Cells(renExcel + 1, 2), Hoja.Cells(renExcel + 2, 4)).Font.Bold = True
            'fin segundo costo
            Hoja.Cells(renExcel + 1, 4) = "Costo de Producción"
            Hoja.Rows(renExcel + 2).Font.ColorIndex = 22
            Hoja.Cells(renExcel + 2, "F") = strCodMat
            'FIN COSTO DE PRODUCCION

            'ren 3
            Hoja.Range(Hoja.Cells(renExcel + 3, 2), Hoja.Cells(renExcel + 4, 4)).BorderAround(, Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexNone)
            Hoja.Range(Hoja.Cells(renExcel + 3, 6), Hoja.Cells(renExcel + 4, 7)).Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.SteelBlue)
            Hoja.Range(Hoja.Cells(renExcel + 3, 1), Hoja.Cells(renExcel + 4, 10)).Font.Size = 12

            Hoja.Range(Hoja.Cells(renExcel + 3, 5), Hoja.Cells(renExcel + 4, 10)).Font.Bold = True

            'fin tercer costo
            Hoja.Cells(renExcel + 3, 2) = "Gasto de Operación"
            Hoja.Rows(renExcel + 4).Font.ColorIndex = 22
            ' Mid from position 3 removes the "=" and the first character of costoProd1, so
            ' "+F30+F31" becomes "F30+F31", with no leading "="; an empty costoProd1 yields "".
            Hoja.Cells(renExcel + 4, "F") = Mid(strMPf, 3, strMPf.Length - 1)

            ' Rows 7 and 18 are fixed positions, applied regardless of how many rows were written
            ' above.
            Hoja.Rows(7).Font.Bold = True

            Hoja.Rows(18).HorizontalAlignment = 3

            Hoja.Columns.AutoFit()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
