' Builds production-order sheets in Excel from planned production rows. On load, a background
' worker fetches the start-of-range lists for orders, processes and products, and each start combo
' then refills its end combo with values at or above the chosen start. The Nuevo button queries
' planea_produccion within those three ranges and opens the Excel template named by cmbArchivo. It
' fills the template sheet of the same name from the first result row and adds one copied sheet
' for each further row. The dtTabla fields carry query results from the worker thread to the
' completion handler and to the combo handlers.
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Public Class frmRptCopper
    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts

    ''' <summary>
    ''' Each table backs one combo: 1 cmbOpInicio, 2 cmbOpFin, 3 cmbProcesoIni, 4 cmbProcesoFin, 5
    ''' cmbProdIni, 6 cmbProdFin. Tables 1, 3 and 5 are filled on the worker thread and bound only
    ''' after it completes; 2, 4 and 6 are replaced whenever the start selection changes.
    ''' </summary>
    Dim dtTabla1 As New DataTable
    Dim dtTabla2 As New DataTable
    Dim dtTabla3 As New DataTable
    Dim dtTabla4 As New DataTable
    Dim dtTabla5 As New DataTable
    Dim dtTabla6 As New DataTable


    ''' <summary>
    ''' The wait message is shown before the worker starts, so the form appears while the lists
    ''' load; the combos stay empty until bkwReporte_RunWorkerCompleted runs.
    ''' </summary>
    Private Sub frmRptCopper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        iclsConfiguraControl.InicializaForm(Me, "Cierre de Ordenes de Producción por recosteo")
        Me.BackColor = SystemColors.Control
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Espere un momento... proceso activo", 3)
        bkwReporte.RunWorkerAsync()


    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so it only fills the three start tables and touches no control;
    ''' binding is left to RunWorkerCompleted. Any exception from these queries is not caught here
    ''' and arrives in the completion handler as e.Error.
    ''' </summary>
    Private Sub bkwReporte_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bkwReporte.DoWork


        ' T-SQL's STR right-aligns orden in ten characters, then folio, '->' and tipodoc are
        ' appended and LTRIM drops the leading spaces: orden 45, folio 'A', tipodoc 'OP' gives
        ' "45A->OP".
        dtTabla1 = iCLSdevuelveDts.DevuelveDTS("ident,RTRIM(LTRIM(STR(orden)+folio+'->'+tipodoc)) folio", "planea_produccion", "WHERE padre='0' ORDER BY orden", 10).Tables(0)
        dtTabla3 = iCLSdevuelveDts.DevuelveDTS("id_pross,nombre", "procesos", "", 1).Tables(0)
        ' DISTINCT lists each product once even when several plan rows share it; the join to
        ' mgw10005 supplies the name shown beside its id.
        dtTabla5 = iCLSdevuelveDts.DevuelveDTS("distinct cidprodu01,M5.cnombrep01", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01", "WHERE padre='0'", 0).Tables(0)

    End Sub

    ''' <summary>
    ''' Runs back on the UI thread, which is why the combo binding happens here and not in DoWork.
    ''' </summary>
    Private Sub bkwReporte_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkwReporte.RunWorkerCompleted

        ' On error the start combos stay unbound, so the end combos are never filled and the Nuevo
        ' button finds no selection to read.
        If e.Error IsNot Nothing Then
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, e.Error.Message, 2)
            Exit Sub
        End If

        'resultado de los dts
        cmbOpInicio.DataSource = dtTabla1
        ' Binding each start combo, cmbOpInicio just above included, selects its first row and
        ' raises SelectedIndexChanged, and that handler is what first fills the matching end
        ' combo.
        cmbProcesoIni.DataSource = dtTabla3
        cmbProdIni.DataSource = dtTabla5

        ' Clears the wait message once all three lists are bound.
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 4)


    End Sub

    ''' <summary>
    ''' Reads the six range combos, runs one grouped query, and writes one sheet per result row into
    ''' the template workbook chosen in cmbArchivo; the workbook is then left open in Excel for the
    ''' user, and nothing here saves it.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        'crea objeto para almacenar formulacion a abrir
        Dim iWorkSheet As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
        ' Starts an Excel instance before any query runs; it stays hidden until Visible is set
        ' after the loop.
        Dim iXLApp As Excel.Application = New Microsoft.Office.Interop.Excel.Application
        'crea objeto libro de trabajo y hoja de trabajo
        Dim iXLibro As Excel.Workbook
        ' The select list fixes the Item indexes used below: 0 product name, 1 process name, 2
        ' summed quantity, 3 machine name, 4 orden. Rows sharing product, process, machine and
        ' order collapse into one, so plan rows of 100 and 50 give a single row of 150.
        Dim dtProduccion As DataTable
        Dim sRutaEmpresa As String
        Dim Conta As Integer

        Try
            'variable de la ruta donde se almacenara la variable
            sRutaEmpresa = FrmPrincipal.PRutaEmpresa
            ' Any system type other than "AdminPAQ" replaces the company path with the fixed
            ' folder "CompacWAdmin". The file is then that folder plus \ReportesExcel\ and the
            ' chosen name, e.g. ...\ReportesExcel\2-CONFORMADO.xlsx.
            If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                sRutaEmpresa = "CompacWAdmin"
            End If


            'select's a generar
            dtProduccion = iCLSdevuelveDts.DevuelveDTS("cnombrep01,procesos.nombre,sum(producir) producir,maquinas.nombre,orden", _
             "planea_produccion inner join procesos on planea_produccion.proceso=procesos.clave inner join maquinas on planea_produccion.maquina=maquinas.clave", _
             "WHERE padre='0' and (ident>=" & cmbOpInicio.SelectedValue.ToString & " and ident<=" & cmbOpFin.SelectedValue.ToString & ") and (id_pross>=" & cmbProcesoIni.SelectedValue.ToString _
             & " and id_pross<=" & cmbProcesoFin.SelectedValue.ToString & ") and (idprodu01>=" & cmbProdIni.SelectedValue.ToString & " and idprodu01<=" & cmbProdFin.SelectedValue.ToString _
               & ") group BY cnombrep01,procesos.nombre,maquinas.nombre,orden", 3).Tables(0)

            'si hay datos
            If dtProduccion.Rows.Count > 0 Then
                'obtiene ruta donde se almacenan los machotes
                sRutaEmpresa = sRutaEmpresa & "\ReportesExcel\" & cmbArchivo.Text.Trim & ".xlsx"

                'abre el libro de trabajo
                iXLibro = iXLApp.Workbooks.Open(sRutaEmpresa)

                ' Row 0 fills the template sheet itself and sets iWorkSheet; each later row adds a
                ' sheet and copies the template's range into it, so the first pass must run before
                ' any copy. For each row, the customer lookup matches cfolio against that row's
                ' orden with ciddocum02 = 2. If the chosen name matches none of the six branches,
                ' the loop writes nothing and Excel still opens the workbook.
                For Conta = 0 To dtProduccion.Rows.Count - 1
                    'obtiene detalle del documento cabecero
                    Dim dtRecepcion As DataTable = iCLSdevuelveDts.DevuelveDTS("ccodigoc01,mgw10008.crazonso01", "mgw10008 INNER JOIN mgw10002 ON mgw10008.cidclien01=mgw10002.cidclien01", "WHERE cfolio=" & dtProduccion.AsEnumerable()(Conta).Item(4) & " AND ciddocum02=2", 3).Tables(0)
                    ' A folio with no customer document gets one empty row, so its customer cells come
                    ' out blank.
                    If dtRecepcion.Rows.Count = 0 Then dtRecepcion.Rows.Add()

                    'crea hoja con el nombre en el libro
                    If cmbArchivo.Text.Trim = "1-OP CINTAS" Then
                        If Conta = 0 Then
                            ' Looking a sheet up by name throws if the template has no sheet with
                            ' exactly that name; the Catch below then shows the message.
                            iWorkSheet = iXLibro.Worksheets("1-OP CINTAS")

                            ' FormatDateTime with ShortDate writes today's date as text in the
                            ' regional short-date pattern.
                            iWorkSheet.Range("B3").Value = FormatDateTime(Now, DateFormat.ShortDate)
                            iWorkSheet.Range("C4").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            ' With all three TriState options False, the quantity gets two
                            ' decimals, no leading zero, no parentheses and no digit grouping:
                            ' 1234.5 becomes "1234.50" and 0.5 becomes ".50".
                            iWorkSheet.Range("F4").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.False)
                            iWorkSheet.Range("I3").Value = dtProduccion.AsEnumerable()(Conta).Item(4).ToString
                            iWorkSheet.Range("I4").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString

                        Else

                            'crea una hoja nueva
                            Dim iHojaCintas As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            ' Worksheets.Add inserts the new sheet before the active one, so later
                            ' rows end up ahead of the template in the tab order.
                            iHojaCintas = iXLibro.Worksheets.Add
                            ' The row index is appended to keep names unique within the workbook:
                            ' row 3 gives "1-OP CINTAS3".
                            iHojaCintas.Name = "1-OP CINTAS" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:Q72").Copy()
                            ' xlPasteValues brings only values, without the template's formats.
                            ' Because the paste starts at A1, every cell keeps its template
                            ' address, so C4, F4, I3 and I4 below land in the same places as on
                            ' the template.
                            iHojaCintas.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteValues, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                            iHojaCintas.Range("J4").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iHojaCintas.Range("C4").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iHojaCintas.Range("F4").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.False)
                            iHojaCintas.Range("I3").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString
                            iHojaCintas.Range("I4").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            ' This only drops the local reference; the sheet stays in the
                            ' workbook.
                            iHojaCintas = Nothing
                        End If

                    ElseIf cmbArchivo.Text.Trim = "2-CONFORMADO" Then
                        If Conta = 0 Then
                            ' This template also takes customer data: J5 gets the customer code
                            ' and J6 the business name, both from the first row of dtRecepcion.
                            iWorkSheet = iXLibro.Worksheets("2-CONFORMADO")

                            iWorkSheet.Range("J4").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iWorkSheet.Range("J5").Value = dtRecepcion.AsEnumerable()(0).Item(0).ToString
                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString

                            iWorkSheet.Range("P5").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.False)
                            iWorkSheet.Range("I3").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            iWorkSheet.Range("J10").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString
                            iWorkSheet.Range("P6").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString

                            iWorkSheet.Range("P8").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                        Else

                            'crea una hoja nueva
                            Dim iHojaConformado As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            iHojaConformado = iXLibro.Worksheets.Add
                            iHojaConformado.Name = "2-CONFORMADO" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:N43").Copy()
                            ' xlPasteAll brings values, formulas and formatting, so these copies
                            ' keep the template's look.
                            iHojaConformado.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)
                            iHojaConformado.Range("J4").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iHojaConformado.Range("J5").Value = dtRecepcion.AsEnumerable()(0).Item(0).ToString
                            iHojaConformado.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString

                            iHojaConformado.Range("P5").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.False)
                            iHojaConformado.Range("I3").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            iHojaConformado.Range("J10").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString
                            iHojaConformado.Range("P6").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString

                            iHojaConformado.Range("P8").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            iHojaConformado = Nothing


                        End If
                    ElseIf cmbArchivo.Text.Trim = "3.-TREFILADO GRUESO" Then
                        If Conta = 0 Then
                            iWorkSheet = iXLibro.Worksheets("3.-TREFILADO GRUESO")

                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            ' TriState.UseDefault for grouping follows the regional setting, so
                            ' 1234.5 may come out as "1,234.50" or "1234.50" depending on the
                            ' machine.
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.UseDefault, TriState.False)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                        Else

                            'crea una hoja nueva
                            Dim iHojaTrefilado As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            iHojaTrefilado = iXLibro.Worksheets.Add
                            iHojaTrefilado.Name = "3.-TREFILADO GRUESO" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:R73").Copy()
                            ' xlPasteValuesAndNumberFormats keeps values and number formats but
                            ' drops fonts, borders and fills.
                            iHojaTrefilado.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteValuesAndNumberFormats, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                            'replica la posicion inicial donde se colocan los datos, al momento de pegar el reporte
                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)
                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.True, TriState.True)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            'destruye la hoja de trabajo
                            iHojaTrefilado = Nothing
                        End If
                    ElseIf cmbArchivo.Text.Trim = "4-TREFILADO GRUESO (2)" Then
                        If Conta = 0 Then
                            iWorkSheet = iXLibro.Worksheets("4-TREFILADO GRUESO (2)")

                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.True, TriState.False)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString
                        Else

                            'crea una hoja nueva
                            Dim iHojaTrefilado2 As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            iHojaTrefilado2 = iXLibro.Worksheets.Add
                            ' Row 1 here yields "4-TREFILADO GRUESO (2)1", and the index keeps
                            ' growing with each row.
                            iHojaTrefilado2.Name = "4-TREFILADO GRUESO (2)" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:R73").Copy()
                            iHojaTrefilado2.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                            'replica la posicion inicial donde se colocan los datos al momento de pegar el reporte
                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)
                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.True)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            'destruye la hoja de trabajo
                            iHojaTrefilado2 = Nothing
                        End If
                    ElseIf cmbArchivo.Text.Trim = "5-TREFILADO INTERMEDIO" Then
                        If Conta = 0 Then
                            iWorkSheet = iXLibro.Worksheets("5-TREFILADO INTERMEDIO")
                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.UseDefault, TriState.True)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                        Else

                            'crea una hoja nueva
                            Dim iHojaIntermedio As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            iHojaIntermedio = iXLibro.Worksheets.Add
                            iHojaIntermedio.Name = "5-TREFILADO INTERMEDIO" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:Q89").Copy()

                            iHojaIntermedio.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                            'ubica donde se almacen los nuevos datos
                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)

                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.True, TriState.False)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            'borra la hoja
                            iHojaIntermedio = Nothing
                        End If
                    ElseIf cmbArchivo.Text.Trim = "6-CABLEADO1" Then
                        If Conta = 0 Then
                            iWorkSheet = iXLibro.Worksheets("6-CABLEADO1")
                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)
                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            ' With parentheses and grouping both on, a quantity of -1234.5 is
                            ' written as "(1,234.50)" under a comma-grouping locale.
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.True, TriState.True)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                        Else

                            'crea una hoja nueva
                            Dim iHojaCableado As Excel.Worksheet = New Microsoft.Office.Interop.Excel.Worksheet
                            iHojaCableado = iXLibro.Worksheets.Add
                            iHojaCableado.Name = "6-CABLEADO1" & Conta

                            'copia el reporte
                            iWorkSheet.Range("A1:Q76").Copy()

                            iHojaCableado.Range("A1").PasteSpecial(Excel.XlPasteType.xlPasteAll, Excel.XlPasteSpecialOperation.xlPasteSpecialOperationNone)

                            iWorkSheet.Range("J5").Value = FormatDateTime(Now, DateFormat.ShortDate)
                            iWorkSheet.Range("J6").Value = dtRecepcion.AsEnumerable()(0).Item(1).ToString
                            iWorkSheet.Range("P11").Value = FormatNumber(dtProduccion.AsEnumerable()(Conta).Item(2).ToString, 2, TriState.False, TriState.False, TriState.True)
                            iWorkSheet.Range("J11").Value = dtProduccion.AsEnumerable()(Conta).Item(3).ToString
                            iWorkSheet.Range("P7").Value = dtProduccion.AsEnumerable()(Conta).Item(0).ToString
                            iWorkSheet.Range("P9").Value = dtProduccion.AsEnumerable()(Conta).Item(1).ToString

                            'borra la hoja
                            iHojaCableado = Nothing

                        End If
                    End If
                Next

                ' Excel is shown only after every sheet is written, so the user sees the finished
                ' workbook.
                iXLApp.Application.Visible = True

                iWorkSheet = Nothing
                iXLibro = Nothing
                'destruye la variable que alamacena la hoja de trabajo
                iXLApp = Nothing
            Else
                ' Reached when the three ranges select no rows; no workbook is opened in this
                ' case.
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La combinacion de los filtros no arrojo ningún resultado", 3)
                ' Focusing the label means the next focus change fires LblInfo_LostFocus, which
                ' clears this message.
                LblInfo.Focus()

            End If
        Catch ex As Exception

            ' Drops the references and shows the error text; a workbook opened before the failure
            ' stays in the Excel instance.
            iWorkSheet = Nothing
            iXLApp = Nothing
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the end-order list from the chosen start ident, so the end combo only offers orders
    ''' at or past the start: choosing ident 15 leaves only idents of 15 or more.
    ''' </summary>
    Private Sub cmbOpInicio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOpInicio.SelectedIndexChanged
        Dim condicion As String = ""
        condicion = cmbOpInicio.SelectedValue

        ' The list keeps the same folio label and ORDER BY orden as the start list, so both combos
        ' read alike.
        dtTabla2 = iCLSdevuelveDts.DevuelveDTS("ident,RTRIM(LTRIM(STR(orden)+folio+'->'+tipodoc)) folio", "planea_produccion", "WHERE padre='0' and ident>=" + condicion + " ORDER BY orden", 12).Tables(0)


        cmbOpFin.DataSource = dtTabla2

    End Sub

    Private Sub cmbProcesoIni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProcesoIni.SelectedIndexChanged
        Dim condicion As String = ""
        condicion = cmbProcesoIni.SelectedValue

        ' Same pattern for processes: the end list holds only id_pross values at or above the
        ' chosen start, matching the id_pross range used by the report query.
        dtTabla4 = iCLSdevuelveDts.DevuelveDTS("id_pross,nombre", "procesos", "WHERE id_pross>=" + condicion, 0).Tables(0)

        cmbProcesoFin.DataSource = dtTabla4

    End Sub

    Private Sub cmbProdIni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProdIni.SelectedIndexChanged
        Dim condicion As String = ""
        condicion = cmbProdIni.SelectedValue

        ' The end product list keeps the start list's padre='0' filter and DISTINCT, limited to
        ' cidprodu01 at or above the chosen start product.
        dtTabla6 = iCLSdevuelveDts.DevuelveDTS("distinct cidprodu01,M5.cnombrep01", "planea_produccion PP INNER JOIN mgw10005 M5 ON PP.idprodu01=M5.cidprodu01", "WHERE padre='0' and cidprodu01>=" + condicion, 0).Tables(0)

        cmbProdFin.DataSource = dtTabla6

    End Sub

    ''' <summary>
    ''' Clears the status message whenever the label loses focus, which ends the no-results notice
    ''' set in tsbNuevo_Click.
    ''' </summary>
    Private Sub LblInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInfo.LostFocus
        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 5)
    End Sub
End Class
End Namespace
