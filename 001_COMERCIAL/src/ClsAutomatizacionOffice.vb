' Exports a DataGridView to a new, visible Excel worksheet and sends stored mail messages either
' through Outlook or directly over SMTP. ExportarGridAExcel first checks that Excel can be created
' and then lets GridAExcel lay out a title block, column headings and data rows.
' EnvioCorreoElectronico checks that the message row in tbl00002tk has a recipient and picks
' CorreoOutlook or CorreoDirecto from a setting in tblconceptostk. Both mail paths turn user ids
' into addresses with ObtenerDatos and build the subject and body the same way from the joined
' template row. The mail code shares one OdbConnection with the rest of the program: it switches
' to the parent folder of the company path to read the user table, then switches back, including
' in every Catch, so later queries run against the company database again.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Text
Imports ClasesCompartidas.Utilerias
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data
Imports System.Runtime.InteropServices

Imports ClasesCompartidas.OdbConnection

Imports System.Net.Mail

Namespace COMERCIAL
Partial Public Class ClsAutomatizacionOffice

    ''' Results of ExportarGridAExcel and EnvioCorreoElectronico, as their callers read them: 0 done,
    ''' 1 failed, 2 the Office application is missing, 3 the message has no recipient.
    Public Enum eResultado As Short
        resExito = 0
        resError = 1
        resApliExcel = 2
        ''' <summary>
        ''' Shares value 2 with resApliExcel. EnvioCorreoElectronico returns it for any exception it
        ''' catches, so a 2 from mail means any failure inside that method's Try, not only a missing
        ''' Outlook.
        ''' </summary>
        resErrOutlook = 2
        resSinMailATagnet = 3
    End Enum

    ' The same results under the names some callers use.
    Public Const ERR_SUCCESS As Short = eResultado.resExito
    ''' <summary>
    ''' Equal to both resApliExcel and resErrOutlook, so a caller testing against it treats a
    ''' missing Excel and a caught mail failure alike.
    ''' </summary>
    Public Const ERR_NO_INSTALBLED As Short = eResultado.resApliExcel

    ''' Separates the names in columnasPrincipales, e.g. "Molde,Máquina".
    Private Const _SEPARADOR As Char = ","c

    ''' Whether the application of the given ProgId (e.g. "Excel.Application") can be created.
    Private Function ComprobarApliInstalada(ByVal progId As String) As Boolean
        Try
            ' A successful late-bound COM creation counts as installed. Any exception, such as an
            ' unregistered ProgId, yields False instead of propagating.
            Return CreateObject(progId) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function


    '' ''Libreria de acceso a datos
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    ''' <summary>
    ''' Field initialisers run when the instance is built, so the company name and user id are read
    ''' from FrmPrincipal once and a later change there is not seen by this object. idUsuario is
    ''' placed into the tbl00001tk WHERE clauses as it stands.
    ''' </summary>
    Dim nomEmpresa As String = FrmPrincipal.PNomEmpresa
    Dim idUsuario As String = FrmPrincipal.Usuario

    ''' Funcion pública que permite exportar un datagridview a Excel
    ''' Requiere el nombre de la columna que se concatenara a las columnas principales del datagrid
    Public Function ExportarGridAExcel(ByVal dataGrid As DataGridView, Optional ByVal encabezado As String = "", _
                                       Optional ByVal columnasPrincipales As String = "", Optional ByVal textoA3 As String = "", _
                                        Optional ByVal textoA4 As String = "") As Short

        ' Excel is probed before any layout work, so a missing installation returns 2 without
        ' touching the grid. Any exception inside GridAExcel reaches the caller only as 1.
        If ComprobarApliInstalada("Excel.Application") = True Then
            If GridAExcel(dataGrid, encabezado, columnasPrincipales, textoA3, textoA4) = True Then
                Return eResultado.resExito
            Else
                Return eResultado.resError
            End If
        Else
            Return eResultado.resApliExcel
        End If
    End Function

    ''' Funcion que exporta a Excel los datagrid
    Private Function GridAExcel(ByVal dataGrid As DataGridView, Optional ByVal encabezado As String = "", _
                                Optional ByVal columnasPrincipales As String = "", Optional ByVal textoA3 As String = "", _
                                Optional ByVal textoA4 As String = "") As Boolean

        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheets As Excel.Sheets
        Dim oSheet As Excel.Worksheet
        Dim oCeldas As Excel.Range

        Dim row As Integer = 0
        Dim col As Integer = 0


        Try
            ''EXCEL
            oExcel = New Excel.ApplicationClass
            oBook = oExcel.Workbooks.Add
            ' Worksheets.Add inserts a new sheet before the active one and makes it active, and
            ' every write below goes to that sheet.
            oSheet = CType(oBook.Worksheets.Add, Excel.Worksheet)
            ' cargar pagina

            Dim numerocolumnas As String
            ' Despite its name, this is the total number of grid columns, hidden ones included.
            ' Both loops walk every column index, and the sheet width is computed from it.
            Dim numcolumnasprincipales As Integer = dataGrid.ColumnCount
            ' Splitting an empty string yields one empty element. lenArrPrin still stays 0 in that
            ' case because it is only set inside the If below, so no column is then treated as
            ' principal.
            Dim arregloColPrin As Array = columnasPrincipales.Split(_SEPARADOR)
            Dim lenArrPrin As Integer = 0
            Dim renglondatos As Integer
            Dim totalfilas As Integer
            ' An iDecimalesUnidades of 1 to 4 gives that many decimals; any other value, including
            ' 0, gives five. Example: 2 gives "0.00", which is later also used as "0.00%" for
            ' percentage text.
            If OdbConnection.iDecimalesUnidades = 1 Then
                numerocolumnas = "0.0"
            ElseIf OdbConnection.iDecimalesUnidades = 2 Then
                numerocolumnas = "0.00"
            ElseIf OdbConnection.iDecimalesUnidades = 3 Then
                numerocolumnas = "0.000"
            ElseIf OdbConnection.iDecimalesUnidades = 4 Then
                numerocolumnas = "0.0000"
            Else
                numerocolumnas = "0.00000"
            End If

            ''Cargar las columnas principales
            If columnasPrincipales <> "" Then
                ' Each listed name that matches a grid header is written in row 1 at its list
                ' position plus one, and row 2 of that column gets a grey fill and a thin border.
                ' Names that match no header leave their column empty. Row 1 is merged and
                ' overwritten with the company name further down.
                lenArrPrin = arregloColPrin.Length
                For filas As Integer = 0 To lenArrPrin - 1
                    For col1 As Integer = 0 To dataGrid.Columns.Count - 1
                        If dataGrid.Columns(col1).HeaderText = Trim(arregloColPrin(filas)) Then
                            oSheet.Cells(1, filas + 1) = Trim(arregloColPrin(filas))
                            oSheet.Range(oSheet.Cells(2, filas + 1), oSheet.Cells(2, filas + 1)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(225, 224, 223))
                            oSheet.Range(oSheet.Cells(2, filas + 1), oSheet.Cells(2, filas + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)

                        End If
                    Next col1
                Next filas
            End If
            ' renglondatos counts the grid columns that get no sheet column of their own in the
            ' current pass: hidden columns and principal columns.
            renglondatos = 0

            ''Cargar las demas columnas
            For i As Integer = 0 To numcolumnasprincipales - 1
                ' Hidden columns advance renglondatos, so the following visible columns shift one
                ' position left and the sheet has no gaps.
                If dataGrid.Columns(i).Visible = True Then
                    ' A header equal to one of the trimmed names in columnasPrincipales but the
                    ' last is treated as a principal column: those are the names placed below.
                    If EsColumnaPrincipal(arregloColPrin, lenArrPrin, dataGrid.Columns(i).HeaderText) = False Then
                        ' Position i + 1 + lenArrPrin - renglondatos keeps the first lenArrPrin
                        ' sheet columns for the principal names. Example: grid columns Molde, A, a
                        ' hidden column and B, with list "Molde,Máquina". Molde goes to row 4
                        ' column 1 and renglondatos becomes 1. A goes to 1+1+2-1=3, the hidden
                        ' column makes renglondatos 2, and B goes to 3+1+2-2=4.
                        oSheet.Cells(3, i + 1 + lenArrPrin - renglondatos) = dataGrid.Columns(i).HeaderText
                        oSheet.Range(oSheet.Cells(2, i + 1 + lenArrPrin - renglondatos), oSheet.Cells(3, i + 1 + lenArrPrin - renglondatos)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(0, 227, 171))
                        oSheet.Range(oSheet.Cells(2, i + 1 + lenArrPrin - renglondatos), oSheet.Cells(3, i + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                    Else
                        ' Principal names are written in row 4 at their list position. The column
                        ' is counted in renglondatos so that non-principal columns close up behind
                        ' it. A header equal to two list entries is counted twice.
                        For filas1 As Integer = 0 To lenArrPrin - 2
                            If dataGrid.Columns(i).HeaderText = Trim(arregloColPrin(filas1)) Then
                                oSheet.Cells(4, filas1 + 1) = dataGrid.Columns(i).HeaderText
                                oSheet.Range(oSheet.Cells(2, filas1 + 1), oSheet.Cells(4, filas1 + 1)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(220, 220, 220))
                                oSheet.Range(oSheet.Cells(2, filas1 + 1), oSheet.Cells(4, filas1 + 1)).BorderAround(, Excel.XlBorderWeight.xlThick, Excel.XlColorIndex.xlColorIndexAutomatic)
                                renglondatos = renglondatos + 1
                            End If
                        Next
                    End If
                Else
                    renglondatos = renglondatos + 1
                End If
            Next

            ''Rango del encabezado
            oSheet.Range(oSheet.Cells(1, 1), oSheet.Cells(1, numcolumnasprincipales - renglondatos + lenArrPrin)).Merge(True)

            ''Cargar Encabezado
            oSheet.Cells(1, 1) = nomEmpresa
            oSheet.Rows(1).Font.Bold = True
            oSheet.Rows(1).Font.Size = 9
            ' -4131 is Excel's left horizontal alignment constant.
            oSheet.Rows(1).HorizontalAlignment = -4131
            ''ELABORADO
            oSheet.Range(oSheet.Cells(2, 1), oSheet.Cells(2, numcolumnasprincipales - renglondatos + lenArrPrin)).Merge(True)
            oSheet.Cells(2, 1) = "LORLERELi® Producción"

            ' These are written after the header loop, so A3 and A4 take textoA3 and textoA4 over
            ' any heading placed in column 1 of those rows.
            oSheet.Cells(3, 1) = textoA3
            oSheet.Cells(4, 1) = textoA4


            ' ''' Elaboró Revizó
            oSheet.Cells(dataGrid.RowCount + 23, 3) = "ELABORÓ"
            ' The sign-off line sits 23 rows below the grid's row count, so it moves down with the
            ' data. REVISÓ goes in the last used column.
            oSheet.Cells(dataGrid.RowCount + 23, numcolumnasprincipales - renglondatos + lenArrPrin) = "REVISÓ"

            ' After the header loop, renglondatos equals the hidden columns plus the principal
            ' matches, so numcolumnasprincipales - renglondatos + lenArrPrin is the rightmost
            ' sheet column used. In the Molde, A, hidden, B example it is 4-2+2=4, and rows 1, 2
            ' and 5 are merged up to it.
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, numcolumnasprincipales - renglondatos + lenArrPrin)).Merge(True)
            oSheet.Cells(5, 1) = encabezado

            ''Formatos
            oSheet.Rows(8).Font.Bold = True

            ' These row formats apply to fixed sheet rows, whatever the grid holds.
            oSheet.Rows(12).Font.Size = 9

            oSheet.Rows(15).Font.Name = "Verdana"
            oSheet.Rows(15).Font.ColorIndex = 3

            oSheet.Rows(4).HorizontalAlignment = -4131

            oSheet.Range(oSheet.Cells(3, 1), oSheet.Cells(4, numcolumnasprincipales - renglondatos + lenArrPrin)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
            ' A Range built from Cells(5,1) and Cells(4,N) covers the rectangle spanning rows 4
            ' and 5, so both rows get the black fill and the white font.
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(4, numcolumnasprincipales - renglondatos + lenArrPrin)).Interior.Color = ColorTranslator.ToOle(Color.FromArgb(0, 0, 0))
            oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(4, numcolumnasprincipales - renglondatos + lenArrPrin)).Font.Color = ColorTranslator.ToOle(Color.FromArgb(255, 255, 255))

            totalfilas = dataGrid.RowCount
            ' renglondatos is reused for the data pass and restarted for each row at the end of
            ' the outer loop, so every row recomputes the same column shifts as the header loop.
            renglondatos = 0

            ' The sheet row depends on the branch. Date-typed and principal columns write grid row
            ' i to sheet row i+19, other columns write to i+20, and whole-number text is also
            ' written to i+21. Example: grid row 0 lands in row 19, 20 or 21.
            For i As Integer = 0 To totalfilas - 1
                For j As Integer = 0 To numcolumnasprincipales - 1
                    If dataGrid.Columns(j).Visible = True Then

                        If EsColumnaPrincipal(arregloColPrin, lenArrPrin, dataGrid.Columns(j).HeaderText) = False Then
                            ' The column's declared ValueType decides this branch, not the cell's
                            ' actual value. A DBNull in a DateTime column is passed through
                            ' unchanged.
                            If dataGrid.Rows(i).Cells(j).ValueType.ToString = "System.DateTime" Then
                                If IsDBNull(dataGrid.Rows(i).Cells(j).Value) = False Then
                                    Dim dato As String = CStr(dataGrid.Rows(i).Cells(j).Value)
                                    ' A value whose text is exactly "12:00:00 a.m." is written as
                                    ' an empty cell. Other dates are passed to Excel as values.
                                    If dataGrid.Rows(i).Cells(j).Value.ToString = "12:00:00 a.m." Then
                                        oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos) = ""
                                        oSheet.Range(oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                    Else
                                        oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos) = dataGrid.Rows(i).Cells(j).Value
                                        oSheet.Range(oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                    End If
                                Else
                                    oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos) = dataGrid.Rows(i).Cells(j).Value
                                    oSheet.Range(oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                End If

                            Else
                                ' In a column not declared as DateTime, a cell holding a Date is
                                ' still written as a value, but one row lower, at i+20.
                                If TypeName(dataGrid.Rows(i).Cells(j).Value) = "Date" Then
                                    oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos) = dataGrid.Rows(i).Cells(j).Value
                                    oSheet.Range(oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 21, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                Else
                                    ' textoAEscribir only decides the formatting and whether a
                                    ' text copy goes to row i+21. The cell at i+20 always receives
                                    ' the raw grid value.
                                    Dim textoAEscribir As String = ""
                                    If dataGrid.Rows(i).Cells(j).Value Is System.DBNull.Value Then
                                        textoAEscribir = ""
                                    Else
                                        textoAEscribir = CStr(dataGrid.Rows(i).Cells(j).Value)
                                        ' "0" and "NeuN" become "0.0" so that they take the
                                        ' decimal branch. Example: with iDecimalesUnidades set to
                                        ' 2, a zero is formatted "0.00".
                                        If textoAEscribir = "0" Then
                                            textoAEscribir = "0.0"
                                        ElseIf textoAEscribir = "NeuN" Then
                                            textoAEscribir = "0.0"
                                        End If
                                    End If
                                    oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos) = dataGrid.Rows(i).Cells(j).Value
                                    ' row and col keep the zero-based grid indices of the last
                                    ' cell handled in this branch, and the Catch shows them to
                                    ' help locate a failing value. They are not updated in the
                                    ' date or principal branches.
                                    row = i
                                    col = j

                                    If textoAEscribir <> "" Then
                                        ' IsNumeric plus a "." test splits numbers three ways.
                                        ' "2.5" gets the numerocolumnas format at i+20. "5" gets
                                        ' the text format "@" and is written again as text at
                                        ' i+21. Non-numeric text only gets a border.
                                        If IsNumeric(textoAEscribir) Then
                                            If textoAEscribir.Contains(".") = True Then
                                                If textoAEscribir.Contains("%") = False Then
                                                    oSheet.Range(oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).NumberFormat = numerocolumnas
                                                    oSheet.Range(oSheet.Cells(i + 21, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 22, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                                Else
                                                    ' Numeric text containing % gets the same decimals
                                                    ' followed by a percent sign, e.g. "0.00%".
                                                    oSheet.Range(oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).NumberFormat = numerocolumnas & "%"
                                                    oSheet.Range(oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                                End If

                                            Else
                                                oSheet.Range(oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).NumberFormat = "@"
                                                oSheet.Range(oSheet.Cells(i + 21, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 22, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                                oSheet.Cells(i + 21, j + 1 + lenArrPrin - renglondatos) = textoAEscribir
                                            End If
                                        Else
                                            ''No tieneformato numerico
                                            oSheet.Range(oSheet.Cells(i + 19, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                        End If
                                    Else
                                        ' An empty or DBNull value gets a thick border on its
                                        ' single cell instead of a thin one.
                                        oSheet.Range(oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos), oSheet.Cells(i + 20, j + 1 + lenArrPrin - renglondatos)).BorderAround(, Excel.XlBorderWeight.xlThick, Excel.XlColorIndex.xlColorIndexAutomatic)
                                    End If

                                End If
                            End If

                        Else
                            ''Si no tiene color la columna
                            For k As Integer = 0 To lenArrPrin - 2
                                ' Only the first lenArrPrin-1 names are tried, matching
                                ' EsColumnaPrincipal. The value goes to sheet column k+1, under
                                ' the row-4 heading written for the same name.
                                If dataGrid.Columns(j).HeaderText = Trim(arregloColPrin(k)) Then
                                    If dataGrid.Rows(i).Cells(j).ValueType.ToString = "System.DateTime" Then
                                        If IsDBNull(dataGrid.Rows(i).Cells(j).Value) = False Then
                                            If dataGrid.Rows(i).Cells(j).Value.ToString = "12:00:00 a.m." Then
                                                oSheet.Cells(i + 19, k + 1) = ""
                                                oSheet.Range(oSheet.Cells(i + 21, k + 1), oSheet.Cells(i + 19, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                            Else
                                                oSheet.Cells(i + 19, k + 1) = dataGrid.Rows(i).Cells(j).Value
                                                oSheet.Range(oSheet.Cells(i + 19, k + 1), oSheet.Cells(i + 20, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                            End If
                                        Else
                                            oSheet.Cells(i + 19, k + 1) = dataGrid.Rows(i).Cells(j).Value
                                            oSheet.Range(oSheet.Cells(i + 19, k + 1), oSheet.Cells(i + 20, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                        End If
                                    Else
                                        ' Non-date principal values are written at i+19. They get
                                        ' the decimal format only when the value is numeric and
                                        ' its text contains a ".".
                                        oSheet.Cells(i + 19, k + 1) = dataGrid.Rows(i).Cells(j).Value
                                        If IsNumeric(dataGrid.Rows(i).Cells(j).Value) Then
                                            If dataGrid.Rows(i).Cells(j).Value.ToString.Contains(".") = True Then
                                                oSheet.Range(oSheet.Cells(i + 19, k + 1), oSheet.Cells(i + 19, k + 1)).NumberFormat = numerocolumnas
                                                oSheet.Range(oSheet.Cells(i + 17, k + 1), oSheet.Cells(i + 22, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                            Else
                                                oSheet.Range(oSheet.Cells(i + 19, k + 1), oSheet.Cells(i + 20, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                            End If

                                        Else
                                            oSheet.Range(oSheet.Cells(i + 20, k + 1), oSheet.Cells(i + 20, k + 1)).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic)
                                        End If
                                    End If
                                    ' Each matching name counts once, so the non-principal columns
                                    ' after it shift left by one exactly as in the header loop.
                                    ' Without this the data would fall one column right of its
                                    ' heading.
                                    renglondatos = renglondatos + 1
                                End If
                            Next
                        End If
                    Else
                        ' Hidden columns shift later columns left, matching the header pass.
                        renglondatos = renglondatos + 1
                    End If
                Next
                ' Reset so the next grid row starts its column shifts from zero.
                renglondatos = 0
            Next

            ''Formatos
            oSheet.Rows(21).Font.Bold = 1

            oSheet.Rows(18).HorizontalAlignment = -4131

            ' AutoFit runs after all values are in, so the widths follow the written data and
            ' headings.
            oSheet.Columns.AutoFit()

            ''/EXCEL
            oExcel.Application.Visible = True
            ' Making Excel visible hands the workbook to the user unsaved. The local references
            ' are dropped and Excel is not closed here.
            oSheet = Nothing
            oBook = Nothing
            oExcel = Nothing

            Return True

        Catch ex As System.Exception
            ' Any COM or conversion error ends the export. The message shows the last recorded
            ' grid indices, and False makes ExportarGridAExcel return 1.
            MessageBox.Show(ex.Message & " (" & row & "," & col & ")")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends stored message idMensaje only when it has a To list. The second tblconceptostk row
    ''' with ctipodoc 5000 picks Outlook when its valida is 1; otherwise the message goes out over
    ''' direct SMTP, using the sender address and name read from tbl00001tk for idUsuario. Returns 0
    ''' or 1 from the chosen path, 3 without recipients, and 2 for any exception caught here.
    ''' </summary>
    Public Function EnvioCorreoElectronico(ByVal idMensaje As Integer, Optional ByVal datoExtra As String = "", Optional ByVal datoExtraTitulo As String = "") As Short
        Try
            ' Rows are read by position: Rows(1) holds the switch and Rows(0) holds the clave
            ' passed on. Fewer than two rows raises an exception, which is caught and returned as
            ' 2.
            Dim dtConfig As DataTable = ICLSDevuelveDts.DevuelveDTS("*", "tblconceptostk", "WHERE ctipodoc = 5000", 0).Tables(0)

            ' A positive result is taken to mean that tbl00002tk has row idMensaje with a
            ' non-blank para_to. Otherwise 3 is returned before any mail object is built.
            Dim Band As Byte = ICLSDevuelveDts.DevuelveBand("ident", "tbl00002tk", "WHERE ident = " & idMensaje & " AND LTRIM(para_to) != ''")
            If Band > 0 Then

                If dtConfig.Rows(1)("valida") = 1 Then
                    Dim siCuerpo As Boolean = True
                    If CorreoOutlook(idMensaje, datoExtra, datoExtraTitulo) = True Then
                        Return eResultado.resExito
                    Else
                        Return eResultado.resError
                    End If

                Else
                    ' The first row's clave is passed as CorreoDirecto's second argument.
                    Dim ClaveUsuario As String = Trim(dtConfig.Rows(0)("clave"))
                    'Obtenemos la direccion de correo del usuario y su nombre.
                    Dim emailUsuario As String
                    Dim nombreUsuario As String

                    Dim rutaE As String = FrmPrincipal.PRutaEmpresa
                    ' cRuta is rutaE cut at its last backslash, its parent folder: A\B\C gives
                    ' A\B. The user table is read from there. A rutaE without a backslash gives
                    ' Mid a negative length, which throws and is returned as 2.
                    Dim cRuta As String = Mid(rutaE, 1, rutaE.LastIndexOf("\"))
                    OdbConnection.CreaConnection(cRuta, sTipoSistema)

                    emailUsuario = Trim(ICLSDevuelveDts.DevuelveValor("email", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
                    nombreUsuario = Trim(ICLSDevuelveDts.DevuelveValor("LTRIM(nombre) + ' ' + LTRIM(paterno) as nombre", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
                    ' Switching back before CorreoDirecto keeps the message and configuration
                    ' queries on the company database.
                    OdbConnection.CreaConnection(rutaE, sTipoSistema)

                    If CorreoDirecto(idMensaje, ClaveUsuario, emailUsuario, nombreUsuario, datoExtra, datoExtraTitulo) = True Then
                        Return eResultado.resExito
                    Else
                        Return eResultado.resError
                    End If
                End If
            Else
                Return eResultado.resSinMailATagnet
            End If

        Catch ex As Exception
            ' The connection may still point at cRuta when the exception hits, so it is restored
            ' to the company path before returning.
            OdbConnection.CreaConnection(FrmPrincipal.PRutaEmpresa, sTipoSistema)
            Return eResultado.resErrOutlook
        End Try

    End Function

    ''' <summary>
    ''' Builds the message in Outlook from the stored row and shows it. It is sent only when the
    ''' setting read first is 0; otherwise the shown draft is left for the user. Returns False and
    ''' shows the error on any failure inside the Try.
    ''' </summary>
    Private Function CorreoOutlook(ByVal idMensaje As String, ByVal datoExtra As String, ByVal datoExtraTitulo As String) As Boolean
        Dim MailTo As String = ""
        Dim MailCc As String = ""
        Dim MailBcc As String = ""
        Dim MailSubject As String
        Dim MailBody As String
        ' This is read before the Try, so a failing query or a value not convertible to Byte
        ' propagates to EnvioCorreoElectronico, which returns 2.
        Dim vSend As Byte = CType(ICLSDevuelveDts.DevuelveValor("valida", "tblconceptostk", "WHERE ident = 4 AND ctipodoc = 5003", "S").Trim, Byte)
        Try

            Dim oApp As Outlook.Application
            ' The LEFT JOIN keeps the tbl00002tk row even without a matching template. The missing
            ' asunto, cuerpo and firma then read as empty through ToString.
            Dim dtConvert As DataTable = ICLSDevuelveDts.DevuelveDTS("TK2.*, MSN.asunto, MSN.cuerpo, MSN.firma", "tbl00002tk TK2 LEFT JOIN tbl00003tk MSN ON TK2.operacion = MSN.operacion AND TK2.subopera = MSN.subopera", "WHERE TK2.ident = " & idMensaje, 0).Tables(0)

            Dim dttUsuarios As DataTable
            Dim rutaE As String = FrmPrincipal.PRutaEmpresa
            Dim cRuta As String
            Dim oMsg As Outlook.MailItem

            ' The folder holding tbl00001tk depends on sTipoSistema: the parent of the company
            ' path for the compared value, otherwise a fixed name.
            If sTipoSistema = "AdminPAQ" Then
                cRuta = Mid(rutaE, 1, rutaE.LastIndexOf("\"))
            Else
                cRuta = "CompacWAdmin"
            End If
            OdbConnection.CreaConnection(cRuta, sTipoSistema)
            ' All users are loaded once, so ObtenerDatos can resolve the three id lists without
            ' further queries on tbl00001tk.
            dttUsuarios = ICLSDevuelveDts.DevuelveDTS("iduser, email", "tbl00001tk", "", 22).Tables(0)

            ' The connection is restored before ObtenerDatos, which reads its separator setting
            ' from tblconceptostk on the current connection.
            OdbConnection.CreaConnection(rutaE, sTipoSistema)

            ' para_to, para_cc and para_bcc hold user ids separated by carriage returns. A DBNull
            ' in one of them makes Trim throw, which ends in the Catch.
            If Trim(dtConvert.Rows(0)("para_to")) <> "" Then
                MailTo = ObtenerDatos(Trim(dtConvert.Rows(0)("para_to")), dttUsuarios)
            End If
            If Trim(dtConvert.Rows(0)("para_cc")) <> "" Then
                MailCc = ObtenerDatos(Trim(dtConvert.Rows(0)("para_cc")), dttUsuarios)
            End If

            If Trim(dtConvert.Rows(0)("para_bcc")) <> "" Then
                MailBcc = ObtenerDatos(Trim(dtConvert.Rows(0)("para_bcc")), dttUsuarios)
            End If

            ' The subject is asunto, a space, then datoExtraTitulo. The body is cuerpo, followed
            ' by datoExtra and then firma, each after three line breaks when non-empty. Example:
            ' cuerpo "X", datoExtra "Y" and no firma give X, three CRLFs, then Y.
            MailSubject = Trim(dtConvert.Rows(0)("asunto").ToString) & " " & datoExtraTitulo
            MailBody = Trim(dtConvert.Rows(0)("cuerpo").ToString)

            If datoExtra <> "" Then
                MailBody = MailBody & vbCrLf & vbCrLf & vbCrLf & datoExtra
            End If

            If Trim(dtConvert.Rows(0)("firma").ToString) <> "" Then
                MailBody = MailBody & vbCrLf & vbCrLf & vbCrLf & Trim(dtConvert.Rows(0)("firma").ToString)
            End If

            oApp = New Outlook.Application
            ' Item type 0 is the Outlook mail item.
            oMsg = oApp.CreateItem(0)

            '''' Accedemos a las propiedades del objeto Message:
            '  Establecemos los destinatarios
            oMsg.To = MailTo
            oMsg.CC = MailCc
            oMsg.BCC = MailBcc
            '  establecemos el asunto
            oMsg.Subject = MailSubject
            '  Establecemos el texto del cuerpo del mensaje
            oMsg.Body = MailBody
            ' Display comes first, so the user sees the message even when it is then sent
            ' automatically.
            oMsg.Display()

            If vSend = 0 Then
                oMsg.Send()
            End If

            Return True

        Catch ex As Exception
            OdbConnection.CreaConnection(FrmPrincipal.PRutaEmpresa, sTipoSistema)
            ' Assigning the function name sets the return value. The message box appears after the
            ' connection has been restored.
            CorreoOutlook = False
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Function
    ''' <summary>
    ''' Sends the stored message through System.Net.Mail from remitente, with reNombre as the
    ''' display name. Returns False, without a message to the user, when anything in the Try fails.
    ''' </summary>
    Private Function CorreoDirecto(ByVal idMensaje As String, ByVal srv_SMTP As String, ByVal remitente As String, _
                                    ByVal reNombre As String, ByVal datoExtra As String, ByVal datoExtraTitulo As String) As Boolean

        Dim MailTo As String = ""
        Dim MailCc As String = ""
        Dim MailBcc As String = ""
        Try

            Dim dtConvert As DataTable = ICLSDevuelveDts.DevuelveDTS("TK2.*, MSN.asunto, MSN.cuerpo, MSN.firma", _
                                                                      "tbl00002tk TK2 LEFT JOIN tbl00003tk MSN ON TK2.operacion = MSN.operacion AND TK2.subopera = MSN.subopera", "WHERE TK2.ident = " & idMensaje, 13).Tables(0)
            Dim dttUsuarios As DataTable
            Dim rutaE As String = FrmPrincipal.PRutaEmpresa
            ' Unlike CorreoOutlook, this path always takes the parent folder of the company path,
            ' whatever sTipoSistema holds.
            Dim cRuta As String = Mid(rutaE, 1, rutaE.LastIndexOf("\"))
            OdbConnection.CreaConnection(cRuta, sTipoSistema)
            dttUsuarios = ICLSDevuelveDts.DevuelveDTS("iduser, email", "tbl00001tk", "", 0).Tables(0)
            OdbConnection.CreaConnection(rutaE, sTipoSistema)

            Dim MailSubject As String = Trim(dtConvert.Rows(0)("asunto").ToString) & " " & datoExtraTitulo
            Dim MailBody As String = Trim(dtConvert.Rows(0)("cuerpo").ToString)

            If datoExtra <> "" Then
                MailBody = MailBody & vbCrLf & vbCrLf & vbCrLf & datoExtra
            End If

            If Trim(dtConvert.Rows(0)("firma").ToString) <> "" Then
                MailBody = MailBody & vbCrLf & vbCrLf & vbCrLf & Trim(dtConvert.Rows(0)("firma").ToString)
            End If

            ' Using disposes the message and the client even when Send throws, before the Catch
            ' runs.
            Using Mensaje As New System.Net.Mail.MailMessage, SmtpMail As New System.Net.Mail.SmtpClient

            ' This is the same tblconceptostk setting ObtenerDatos uses: 0 means addresses are
            ' joined with ", " and split here on ","; any other value uses ";". The two must
            ' agree, or the split below finds no separator.
            Dim cVal As Integer = ICLSDevuelveDts.DevuelveValor("Valida", "tblconceptostk", "WHERE ctipodoc = 5000", "S")
            Dim Car As String
            If cVal = 0 Then
                Car = ","
            Else
                Car = ";"
            End If


            Dim k As Integer = 0
            If Trim(dtConvert.Rows(0)("para_to")) <> "" Then
                MailTo = ObtenerDatos(Trim(dtConvert.Rows(0)("para_to")), dttUsuarios)
                ' Each piece between separators is added in turn, then the rest after the last
                ' one. Example: "a@x, b@y" with "," adds "a@x" then " b@y", keeping the space
                ' ObtenerDatos put after the comma.
                If MailTo.IndexOf(Car, k) <> -1 Then
                    While MailTo.IndexOf(Car, k) <> -1
                        Mensaje.To.Add(MailTo.Substring(k, MailTo.IndexOf(Car, k) - k))
                        k = MailTo.IndexOf(Car, k) + 1
                    End While
                    Mensaje.To.Add(MailTo.Substring(k))
                Else
                    ' With no separator the whole string is one address. An empty string here,
                    ' when no id matched a user, makes Add throw and the method return False.
                    Mensaje.To.Add(MailTo)
                End If
            End If

            ' k restarts for each list because it is an offset into that list's own string.
            k = 0
            If Trim(dtConvert.Rows(0)("para_cc")) <> "" Then
                MailCc = ObtenerDatos(Trim(dtConvert.Rows(0)("para_cc")), dttUsuarios)
                If MailCc.IndexOf(Car, k) <> -1 Then
                    While MailCc.IndexOf(Car, k) <> -1
                        Mensaje.CC.Add(MailCc.Substring(k, MailCc.IndexOf(Car, k) - k))
                        k = MailCc.IndexOf(Car, k) + 1
                    End While
                    Mensaje.CC.Add(MailCc.Substring(k))
                Else
                    Mensaje.CC.Add(MailCc)
                End If
            End If

            k = 0
            If Trim(dtConvert.Rows(0)("para_bcc")) <> "" Then
                MailBcc = ObtenerDatos(Trim(dtConvert.Rows(0)("para_bcc")), dttUsuarios)
                If MailBcc.IndexOf(Car, k) <> -1 Then
                    While MailBcc.IndexOf(Car, k) <> -1
                        Mensaje.Bcc.Add(MailBcc.Substring(k, MailBcc.IndexOf(Car, k) - k))
                        k = MailBcc.IndexOf(Car, k) + 1
                    End While
                    Mensaje.Bcc.Add(MailBcc.Substring(k))
                Else
                    Mensaje.Bcc.Add(MailBcc)
                End If
            End If


            ' The sender address and name come from the caller, and they are UTF-8 encoded along
            ' with the subject and body.
            Mensaje.From() = New System.Net.Mail.MailAddress(remitente, reNombre, System.Text.Encoding.UTF8)
            Mensaje.Subject() = MailSubject
            Mensaje.SubjectEncoding() = System.Text.Encoding.UTF8
            Mensaje.Body() = MailBody
            Mensaje.BodyEncoding() = System.Text.Encoding.UTF8
            Mensaje.Priority = 0 ' MailPriority.Normal
            Mensaje.IsBodyHtml = False

            ' The SMTP settings live in tbl00001tk on the parent-folder connection, so the
            ' connection is switched again here and restored before Send.
            OdbConnection.CreaConnection(cRuta, sTipoSistema)

            Dim ClaveCorreo As String = Trim(ICLSDevuelveDts.DevuelveValor("Clavec", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
            ' Without a stored password, no credentials, host, port or SSL flag are set, and the
            ' client keeps the values the parameterless SmtpClient takes from the application
            ' configuration.
            If ClaveCorreo <> "" Then
                Dim Servidor As String = Trim(ICLSDevuelveDts.DevuelveValor("Servsmtp", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
                Dim Puerto As String = Trim(ICLSDevuelveDts.DevuelveValor("Puerto", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
                Dim SSL As String = Trim(ICLSDevuelveDts.DevuelveValor("Seguridad", "tbl00001tk", "WHERE iduser = " & idUsuario, "S"))
                SmtpMail.Credentials = New System.Net.NetworkCredential(remitente, ClaveCorreo)
                ' Puerto and Seguridad are strings converted implicitly. Port needs integer text,
                ' and EnableSsl needs text that Boolean conversion accepts, such as "True" or a
                ' number; anything else throws into the Catch.
                SmtpMail.Port = Puerto
                SmtpMail.Host = Servidor
                SmtpMail.EnableSsl = SSL
            End If

            OdbConnection.CreaConnection(rutaE, sTipoSistema)

            ' Send runs on the restored company connection. Returning inside Using still disposes
            ' both objects.
            SmtpMail.Send(Mensaje)
            Return True
            End Using
        Catch ex As Exception
            ' The failure may occur while the connection points at cRuta, so it is restored here.
            OdbConnection.CreaConnection(FrmPrincipal.PRutaEmpresa, sTipoSistema)
            CorreoDirecto = False
        End Try
    End Function

    ''' <summary>
    ''' Turns carriage-return separated user ids into one address string, in the order of the ids,
    ''' joined by ", " or "; ". Example: ids "3", CR, "7", with users 3 and 7 at a@x and b@y and
    ''' Valida 0, give "a@x, b@y".
    ''' </summary>
    Private Function ObtenerDatos(ByVal claves As String, ByVal dttUsuarios As DataTable) As String
        Dim rutas As String = ""

        ' Ids are compared exactly, so any other whitespace around an id keeps it from matching.
        ' Unknown ids add nothing, and a repeated id adds its address twice.
        Dim sVariosEmail As Array = claves.Split(CChar(Chr(13)))
        Dim Car As String
        ' This is queried on each call, so one message reads the setting up to three times.
        Dim cVal As Integer = ICLSDevuelveDts.DevuelveValor("Valida", "tblconceptostk", "WHERE ctipodoc = 5000", "S")
        If cVal = 0 Then
            Car = ", "
        Else
            Car = "; "
        End If
        For z As Integer = 0 To sVariosEmail.Length - 1
            For i As Integer = 0 To dttUsuarios.Rows.Count - 1
                If dttUsuarios.Rows(i)("iduser").ToString = sVariosEmail(z) Then
                    If rutas = "" Then
                        rutas = Trim(dttUsuarios.Rows(i)("email").ToString)
                    Else
                        rutas = rutas & Car & Trim(dttUsuarios.Rows(i)("email").ToString)
                    End If
                End If
            Next
        Next
        ' Empty when no id matched a user.
        Return rutas
    End Function

    ''' <summary>
    ''' Compares the untrimmed titulo with the trimmed names at positions 0 to lenArrPrin-2. A
    ''' lenArrPrin of 0 or 1 means no column is principal; with "Molde,Máquina" only Molde is
    ''' checked.
    ''' </summary>
    Private Function EsColumnaPrincipal(ByVal arregloColPrin As Array, ByVal lenArrPrin As Integer, ByVal titulo As String) As Boolean
        For n As Integer = 0 To lenArrPrin - 2
            If Trim(arregloColPrin(n)) = titulo Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
End Namespace
