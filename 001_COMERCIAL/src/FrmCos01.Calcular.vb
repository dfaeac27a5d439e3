' Computes and shows product costs on this form for one product code, one production order, or a
' range of orders that are exported to Excel. calcular picks the mode from the selected tab and
' the range checkbox. It sets the shared fields sFechaCorte and sOrdProdG, loads the grids through
' llenarGrids, and then derives production cost, direct cost and operating expense with costoProd
' and sumaGrid. These methods share form state: txtCantidad supplies the quantity and txtDecimal
' the number of decimals used in every rounding. In the order modes, actCostoRealMp runs after the
' grids are loaded and before the totals are computed.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    '****************   Definicion de la variables

    Private Sub calcular()
        ' Any exception in any mode, including Excel errors, is shown in a message box and ends
        ' the calculation.
        Try
            Dim dCostProdGralMatPrima, dCostProdGralEmpaque As Double
            Dim bError As Byte = 0
            If TabCostos.SelectedIndex = 0 Then
                ' An empty quantity becomes 0 so the later arithmetic on txtCantidad.Text does not
                ' fail on an empty string.
                If txtCantidad.Text = "" Then
                    txtCantidad.Text = "0"
                End If
                If txtCodigoP.Text <> "" Then
                    ' Product mode has no cut-off date, so any date left from an earlier order
                    ' calculation is cleared before loading.
                    sFechaCorte = ""
                    ' A result of 1 from llenarGrids means the load failed, so the product fields
                    ' are reset and nothing is computed.
                    If llenarGrids() = 1 Then
                        txtCodigoP.Text = ""
                        txtNombreP.Text = ""
                        txtCantidad.Text = "0"
                        Exit Sub
                    End If

                    ' costoProd with type 0 already includes both grid sums, while txtCostoDir
                    ' holds only the two grid sums, so the difference between the two boxes is the
                    ' process cost.
                    txtCostoProd.Text = FormatNumber(costoProd(trataCad, 0), txtDecimal.Text)
                    dCostProdGralMatPrima = sumaGrid(dgvMateriaPrima)
                    dCostProdGralEmpaque = sumaGrid(dgvEmpaque)
                    txtCostoDir.Text = FormatNumber(dCostProdGralMatPrima + dCostProdGralEmpaque, txtDecimal.Text)
                    txtGastoOp.Text = FormatNumber(costoProd(trataCad, 1), txtDecimal.Text)
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existe el código del producto", 600)
                    picMensajes.Focus()
                End If
            Else 'calculos de order de producción
                If ChkRango.Checked = 0 Then
                    If CmbOrdPro.Text <> "" Then
                        obtenProducto()
                        ' The cut-off date and the order number must be set before llenarGrids,
                        ' which runs after them.
                        sFechaCorte = dtpFechaCorte.Value
                        sOrdProdG = CmbOrdPro.Text.Trim
                        If llenarGrids() = 1 Then
                            txtCodigoP.Text = ""
                            txtNombreP.Text = ""
                            txtCantidad.Text = "0"
                            Exit Sub
                        End If

                        ' This runs after llenarGrids because it writes into the raw-material rows
                        ' that the load has just filled.
                        actCostoRealMp()
                        txtCostoProd.Text = FormatNumber(costoProd(trataCad, 0), txtDecimal.Text)
                        dCostProdGralMatPrima = sumaGrid(dgvMateriaPrima)
                        dCostProdGralEmpaque = sumaGrid(dgvEmpaque)
                        txtCostoDir.Text = FormatNumber(dCostProdGralMatPrima + dCostProdGralEmpaque, txtDecimal.Text)
                        txtGastoOp.Text = FormatNumber(costoProd(trataCad, 1), txtDecimal.Text)
                    End If
                Else 'calculo de ordenes de producción por rango

                    Dim sNumOPi, sNumOPf As String
                    Dim dtOrdProd As DataTable

                    sNumOPi = CmbOrdPro.Text.Trim
                    sNumOPf = CmbOrd2.Text.Trim
                    ' The last character of each order text is dropped and Val keeps the leading
                    ' number, so "125A" becomes 125; the invariant culture keeps any decimal point
                    ' as "." in the SQL text.
                    sNumOPi = Mid(sNumOPi, 1, Len(sNumOPi) - 1)
                    sNumOPf = Mid(sNumOPf, 1, Len(sNumOPf) - 1)
                    sNumOPi = Val(sNumOPi).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    sNumOPf = Val(sNumOPf).ToString(System.Globalization.CultureInfo.InvariantCulture)

                    ' The two branches send the same filter written for the two database kinds,
                    ' with different table names and boolean syntax. Each row returns the order
                    ' and folio joined as lote, plus ffinal, which becomes that order's cut-off
                    ' date.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtOrdProd = ICLSdevuelveDts.DevuelveDTS("allTRIM(STR(orden)) + allTRIM(folio) as lote,ffinal", _
                                                                "Planea_Produccion INNER JOIN Mgw10008 ON Planea_Produccion.orden =Mgw10008.cfolio", _
                                                                "WHERE padre='0' AND Cancel_vir=.F. and mgw10008.ciddocum02 =2 AND " & _
                                                                "mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and " & _
                                                                "(orden >= " & sNumOPi & " AND orden <=" & sNumOPf & " )", 1).Tables(0)
                    Else
                        dtOrdProd = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) as lote,ffinal", _
                                                                "Planea_Produccion INNER JOIN  admDocumentos M8 ON Planea_Produccion.orden =M8.cfolio", _
                                                                "WHERE padre='0' AND Cancel_vir=0 and M8.CIDDOCUMENTODE =2 AND " & _
                                                                "M8.ccancelado =0 AND M8.CUNIDADESPENDIENTES > 0 and " & _
                                                                "(orden >= " & sNumOPi & " AND orden <=" & sNumOPf & " )", 2).Tables(0)
                    End If
                    'creamos el libro donde se va a exportar los datos
                    Dim app As New Excel.Application
                    Dim libro As Excel.Workbook = app.Workbooks.Add
                    ' Each exported order gets its own sheet in this one workbook through
                    ' exportarExcel.
                    Dim hoja As New Excel.Worksheet
                    'creamos las hojas donde se van a guardar las tablas

                    For i As Integer = 0 To dtOrdProd.Rows.Count - 1
                        sFechaCorte = dtOrdProd(i)(1).ToString.Trim
                        sOrdProdG = dtOrdProd(i)(0).ToString.Trim

                        obtenProducto()

                        ' A failed load only skips this order's calculation and export; the loop
                        ' goes on to the next order.
                        If llenarGrids() = 1 Then _
                            bError = 1

                        If bError = 0 Then
                            actCostoRealMp()
                            txtCostoProd.Text = FormatNumber(costoProd(trataCad, 0), txtDecimal.Text)
                            dCostProdGralMatPrima = sumaGrid(dgvMateriaPrima)
                            dCostProdGralEmpaque = sumaGrid(dgvEmpaque)
                            txtCostoDir.Text = FormatNumber(dCostProdGralMatPrima + dCostProdGralEmpaque, txtDecimal.Text)
                            txtGastoOp.Text = FormatNumber(costoProd(trataCad, 1), txtDecimal.Text)
                            exportarExcel(libro, hoja, sOrdProdG)
                        End If
                        ' The tables and the helper grid are emptied so the next order does not
                        ' start with data from this one, and bError is reset for the same reason.
                        dtcomponet = New DataTable
                        dtMatPrim = New DataTable
                        dtEmpaque = New DataTable
                        dgvComodin.Rows.Clear()
                        bError = 0
                    Next

                    ' The workbook's default sheets are removed by name so only the exported order
                    ' sheets remain. If a sheet with that name is missing, the error goes to the
                    ' Catch, and the workbook is never made visible.
                    hoja = libro.Worksheets("Hoja1")
                    hoja.Delete()
                    hoja = libro.Worksheets("Hoja2")
                    hoja.Delete()
                    hoja = libro.Worksheets("Hoja3")
                    hoja.Delete()

                    ' Excel is shown to the user only after every order has been exported.
                    app.Application.Visible = True
                    hoja = Nothing
                    libro = Nothing
                    app = Nothing
                End If
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each of the first iTotalNodos rows of dtvPlanea, finds the first raw-material row with
    ''' the same code in column 0. It copies the planned quantity (column 2) into column 9 and the
    ''' real cost (column 3) into column 10, and sets column 11 to column 1 times column 8. Codes
    ''' with no match are ignored.
    ''' </summary>
    Private Sub actCostoRealMp()
        Dim costoRealMP As String
        Dim sProducto As String
        Dim nCantidad As String
        For i As Integer = 0 To iTotalNodos - 1
            sProducto = dtvPlanea.Item(0, i).Value
            nCantidad = dtvPlanea.Item(2, i).Value
            costoRealMP = dtvPlanea.Item(3, i).Value
            For x As Integer = 0 To dgvMateriaPrima.RowCount - 1
                If dgvMateriaPrima.Item(0, x).Value = sProducto Then
                    dgvMateriaPrima.Item(9, x).Value = nCantidad
                    dgvMateriaPrima.Item(10, x).Value = costoRealMP
                    dgvMateriaPrima.Item(11, x).Value = dgvMateriaPrima.Item(1, x).Value * dgvMateriaPrima.Item(8, x).Value
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub rdbEstructura_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbEstructura.CheckedChanged
        ' CheckedChanged fires both when the option is selected and when it is cleared, so the
        ' percentage is reset in both cases.
        txtPorVariable.Text = "0"
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCatGastos.Click
        FrmCos05.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds up, for each active concept of the given expense type (0 or 1), the hourly rate times
    ''' the hours needed for txtCantidad in every process of IClsFuncionesTK.listaProc. cadena is
    ''' inserted as a raw SQL condition. Type 0 also adds the raw-material and packaging grid sums.
    ''' </summary>
    Function costoProd(ByRef cadena As String, ByRef tipoGasto As Byte) As Double
        Dim dManoObra, dHrBom, dHrBase As Double
        Dim dCostoDirHr, dCostoProdHr, dTotalProd As Double
        Dim dCostoConcepto, dCostoTotal As Double
        Dim dtIdProcesos As DataTable
        costoProd = 0
        dManoObra = 0
        dCostoDirHr = 0
        dCostoProdHr = 0
        dCostoConcepto = 0
        dCostoTotal = 0

        Dim dtConceptos As DataTable
        dtConceptos = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep", "tblConcepGastosPrinovio", _
                                                  "WHERE estado=0 AND tipogasto=" & tipoGasto, 2).Tables(0)

        For i As Integer = 0 To dtConceptos.Rows.Count - 1
            dtIdProcesos = ICLSdevuelveDts.DevuelveDTS("tblcostosgraltk.Codcosto,tblcostosgraltk.nomcosto," & _
                                                        "procesos.clave,tbldetalleCostostk.porcentaje,tblcostosgraltk.Montocosto," & _
                                                        "cantidad,Factor,tblcostosgraltk.idcosto,nombre",
                                                        "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto = " & _
                                                        "tbldetalleCostostk.idcosto INNER JOIN " & _
                                                        "procesos ON procesos.id_pross =tbldetalleCostostk.idproceso INNER JOIN " & _
                                                        "tblConcepGastosPrinovio ON tbldetalleCostostk.idconcepto = " & _
                                                        "tblConcepGastosPrinovio.idconcepto", _
                                                        "WHERE (" & cadena & ") AND tblcostosgraltk.estado=0 " & _
                                                        "AND tblConcepGastosPrinovio.Codconcep ='" & _
                                                        dtConceptos(i)(0).ToString.Trim.Replace("'", "''") & "'", 2).Tables(0)
            dCostoConcepto = 0
            ' For each process, only the first cost row whose process key matches is used.
            ' Processes with no matching row add nothing.
            For x As Integer = 0 To IClsFuncionesTK.listaProc.Count - 1
                dManoObra = 0
                For j As Integer = 0 To dtIdProcesos.Rows.Count - 1
                    If dtIdProcesos(j)(2).ToString.Trim = IClsFuncionesTK._listaProc(x).DcveProceso Then
                        dHrBase = IClsFuncionesTK._listaProc(x).Dprod_hr
                        ' Hours are the quantity divided by the units made per hour, rounded. For
                        ' example, 300 units at 150 per hour gives 2 hours, and a rate of 2 per
                        ' hour then adds 4 to the concept.
                        dManoObra = FormatNumber(txtCantidad.Text * 1 / IClsFuncionesTK._listaProc(x).Dprod_hr, txtDecimal.Text)
                        ' When the factor (column 6) is 0, the hourly rate is worked out as M44005
                        ' does: percentage/100 × amount / elements / hours. For example, 50% of
                        ' 1200 over 2 elements and 150 hours gives 2 per hour. Otherwise the amount
                        ' itself is used as the rate.
                        If dtIdProcesos(j)(6).ToString.Trim = 0 Then
                            ' The hours figure comes from the cost unit linked to this cost row's
                            ' idcosto.
                            dHrBom = ICLSdevuelveDts.DevuelveValor("cantidadhr", _
                            "tblcostunidmtks INNER JOIN tblcostosgraltk ON tblcostunidmtks.idunidad = tblcostosgraltk.idunidad", _
                            "WHERE idcosto=" & dtIdProcesos(j)(7).ToString.Trim, "S").Trim
                            dTotalProd = dtIdProcesos(j)(4)
                            dCostoDirHr = FormatNumber((CDbl(dtIdProcesos(j)(3).ToString.Trim / 100) * dTotalProd / dtIdProcesos(j)(5).ToString.Trim / dHrBom), txtDecimal.Text)
                        Else
                            dCostoDirHr = FormatNumber(dtIdProcesos(j)(4).ToString.Trim, txtDecimal.Text)
                        End If
                        dCostoProdHr = dCostoDirHr * dManoObra
                        dCostoConcepto += dCostoProdHr
                        Exit For
                    End If
                Next
            Next
            ' Concept totals add up across every concept row returned for the type.
            dCostoTotal += dCostoConcepto
        Next
        If tipoGasto = 0 Then
            dCostoTotal += sumaGrid(dgvMateriaPrima)
            dCostoTotal += sumaGrid(dgvEmpaque)
            costoProd = FormatNumber(dCostoTotal, txtDecimal.Text)
        Else
            costoProd = FormatNumber(dCostoTotal, txtDecimal.Text)
        End If
        Return costoProd
    End Function

    ''' <summary>
    ''' Sums column 5 of the grid, counting DBNull cells as 0 and rounding to txtDecimal decimals
    ''' after each addition. With 2 decimals, the values 1.111 and 2.222 give 1.11 and then 3.33.
    ''' </summary>
    Function sumaGrid(ByRef dataGrid As DataGridView) As Double
        Dim valor As Double = 0
        For i As Integer = 0 To dataGrid.RowCount - 1
            Dim dMatPrima As Double
            If dataGrid.Item(5, i).Value Is DBNull.Value Then
                dMatPrima = 0
            Else
                dMatPrima = dataGrid.Item(5, i).Value
            End If
            valor = FormatNumber(valor + dMatPrima, txtDecimal.Text)
            valor = FormatNumber(valor, txtDecimal.Text)
        Next
        sumaGrid = FormatNumber(valor, txtDecimal.Text)
        Return sumaGrid
    End Function

    Private Sub tstGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrafico.Click
        ' The product code, its name and the largest N_optimo of the product's top-level structure
        ' (padre='0') are handed to FrmIng14 through shared fields before it opens modally.
        FrmIng14.Gcodigo = txtCodigoP.Text
        GCampo2 = txtNombreP.Text
        GCampo1 = ICLSdevuelveDts.DevuelveValor("MAX(N_optimo)", "estruc_producto", "WHERE idprodu01=" & idProd & _
                                                " AND padre='0'", "S").Trim
        FrmIng14.ShowDialog()
    End Sub

End Class
End Namespace
