' Loads the lines of a chosen order folio into the DgvEntradas grid when btnAgregar is clicked,
' then calls totales. The handler first clears the message line through offFocus. It stops on an
' empty CmbOrdPro or on a folio for which BuscaFolio does not return 1; otherwise it reads the
' folio's movement rows through iCLSdevuelveDts.DevuelveDTS. A value read from MGW10000 chooses
' between two row layouts: one recomputes the quantity, net, tax and total from stock returned by
' SDK_ADMW.fRegresaExistencia less CantCodigo, and the other copies the stored values. Products
' with zero stock are collected and reported in one message box.
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmVts11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the message line before an order is added, as LblInfo_LostFocus does.
    ''' </summary>
    Private Sub offFocus()
        ' Passes an empty text so LblInfo and PictureBox2 show no message; the last argument goes
        ' through unchanged.
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 9)
    End Sub

    ''' <summary>
    ''' If an exception stops the loop partway, the grid rows already added stay in place, and the
    ''' Catch turns the button back on.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        offFocus()
        Try
            ' With an empty combo text the button is never disabled; only the warning and the
            ' focus change.
            If CmbOrdPro.Text <> "" Then
                ' Stays disabled while the folio is processed, and is turned back on after the
                ' folio branch or in the Catch.
                btnAgregar.Enabled = False


                ' A result of 1 lets the folio through; any other value is treated as a folio
                ' already entered.
                If BuscaFolio(CmbOrdPro.Text) = 1 Then


                    Dim Dts As DataTable
                    ' Later code reads columns by position, so the select order matters: 0
                    ' ccodigop01, 1 cnombrep01, 2 Ccodigoa01, 3 Cunidades, 5 CPRECIO, 6 CNETO, 7
                    ' to 16 the five percent and discount pairs, 17 to 22 the three percent and
                    ' tax pairs, 23 to 26 the two retention pairs, 27 CTOTAL, and 38 Cidmovim01.
                    ' Val keeps only the leading number, so "00125" filters on 125, and the
                    ' invariant culture keeps the decimal point as a dot.
                    Dts = iCLSdevuelveDts.DevuelveDTS("mgw10005.ccodigop01,mgw10005.cnombrep01,Ccodigoa01,Cunidades,cabrevia01,CPRECIO,Mgw10010.CNETO,Mgw10010.CPORCENT06,Mgw10010.CDESCUEN01,Mgw10010.CPORCENT07,Mgw10010.CDESCUEN02,Mgw10010.CPORCENT08,Mgw10010.CDESCUEN03,Mgw10010.CPORCENT09,Mgw10010.CDESCUEN04,Mgw10010.CPORCENT10,Mgw10010.CDESCUEN05,Mgw10010.CPORCENT01,Mgw10010.CIMPUESTO1,Mgw10010.CPORCENT02,Mgw10010.CIMPUESTO2,Mgw10010.CPORCENT03,Mgw10010.CIMPUESTO3,Mgw10010.CPORCENT04,Mgw10010.CRETENCI01,Mgw10010.CPORCENT05,Mgw10010.CRETENCI02,Mgw10010.CTOTAL,Mgw10010.CREFEREN01,Mgw10010.CTEXTOEX01,Mgw10010.CTEXTOEX02,Mgw10010.CTEXTOEX03,Mgw10010.CFECHAEX01,Mgw10010.CIMPORTE01,Mgw10010.CIMPORTE02,Mgw10010.CIMPORTE03,Mgw10010.CIMPORTE04,Mgw10010.COBSERVA01,Cidmovim01", "mgw10010 INNER JOIN mgw10005 ON mgw10010.cidprodu01 = mgw10005.cidprodu01 INNER JOIN mgw10003 ON mgw10010.cidalmacen = mgw10003.cidalmacen INNER JOIN mgw10008 ON mgw10010.ciddocum01 = mgw10008.ciddocum01 INNER JOIN mgw10026 ON mgw10010.cidunidad = mgw10026.cidunidad", "WHERE cfolio=" & Val(CmbOrdPro.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND mgw10008.ciddocum02 =2").Tables(0)

                    ' Gathers one "code --> name," entry for each product whose stock comes back
                    ' as zero.
                    Dim SinSaldo As String = ""
                    Dim i As Integer
                    For i = 0 To Dts.Rows.Count - 1
                        ' Reset for every row, so rows copied without the stock check always show
                        ' 0 as their stock.
                        Dim Existencia As Double = 0
                        ' Queried again for every row. VB converts the trimmed text before
                        ' comparing, so "1" takes the stock path and any other value takes the
                        ' copy path.
                        If iCLSdevuelveDts.DevuelveValor("CBANOBLI01", "MGW10000", "", "S").Trim = 1 Then
                            With Dts.Rows(i)
                                ' Uses the product code (column 0) and column 2 with today's year,
                                ' month and day, and passes in the zero-reset Existencia, which
                                ' the checks below read afterwards.
                                SDK_ADMW.fRegresaExistencia(.Item(0).ToString, .Item(2).ToString, Now.Year, Now.Month, Now.Day, Existencia)
                                ' Listing a product here does not stop its row; the DifExist test
                                ' still decides whether it is added.
                                If Existencia = 0 Then
                                    SinSaldo &= .Item(0).ToString.Trim & " --> " & .Item(1).ToString.Trim & ","
                                End If

                                Dim DifExist As Double
                                ' Stock minus the CantCodigo result for the same code, rounded to
                                ' two decimals; for example, stock 10 and CantCodigo 3 give 7.
                                DifExist = FormatNumber(Existencia - CantCodigo(.Item(0).ToString.Trim), 2, TriState.False, TriState.True, TriState.False)
                                ' Rows with no positive difference are not added at all. For
                                ' example, stock 5 and CantCodigo 5 give 0, so the row is skipped.
                                If DifExist > 0 Then
                                    ' Caps the quantity at the row's own units (column 3): with 7
                                    ' available and 4 ordered the row takes 4, and with 7
                                    ' available and 12 ordered it keeps 7.
                                    If DifExist > CDbl(.Item(3).ToString.Trim) Then
                                        DifExist = FormatNumber(CDbl(.Item(3).ToString.Trim), 2, TriState.True, TriState.False, TriState.True)
                                    End If
                                    ' The percent becomes a rate, so 16 gives 0.16 and 10.5
                                    ' gives 0.105.
                                    Dim Preunit As Double = CDbl(.Item(17).ToString.Trim) / 100
                                    ' Price times quantity plus the first tax on it; for example,
                                    ' price 50, quantity 4 and rate 0.16 give 200 + 32 = 232.
                                    ' Discounts and retentions play no part in this value.
                                    Dim Iva As Double = .Item(5) * DifExist + .Item(5) * DifExist * Preunit

                                    ' Here the quantity column holds DifExist, the net column
                                    ' holds price times DifExist, the CIMPUESTO1 slot holds price
                                    ' times DifExist times Preunit, and the CTOTAL slot holds Iva.
                                    ' Every other percent and amount is formatted from the stored
                                    ' row, the eighth column is the constant "0", and the last
                                    ' column carries the folio text so each grid row keeps its
                                    ' source folio.
                                    DgvEntradas.Rows.Add(New Object() {.Item(0).ToString.Trim, _
                                                                           .Item(1).ToString.Trim, _
                                                                           .Item(2).ToString.Trim, _
                                                       FormatNumber(DifExist, 2, TriState.True, TriState.False, TriState.False), _
                                                        .Item(4).ToString.Trim, _
                                                        FormatNumber(Existencia, 2, TriState.True, TriState.False, TriState.True), _
                                                        FormatNumber(.Item(5).ToString.Trim, 2, TriState.True, TriState.False, TriState.False), _
                                                        "0", _
                                                        FormatNumber(.Item(5) * DifExist, 2, TriState.True, TriState.False, TriState.False), _
                                                        FormatNumber(.Item(7).ToString.Trim, 2, TriState.True, TriState.False, TriState.False) & "%", _
                                                          FormatNumber(.Item(8).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                        FormatNumber(.Item(9).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                        FormatNumber(.Item(10).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(11).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(12).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(.Item(13).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(14).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(.Item(15).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(16).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(.Item(17).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(5) * DifExist * Preunit, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(.Item(19).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(20).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(21).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(22).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(23).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                          FormatNumber(.Item(24).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(.Item(25).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                           FormatNumber(.Item(26).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                           FormatNumber(Iva, 2, TriState.True, TriState.False, TriState.True), _
                                                          .Item(28).ToString.Trim, _
                                                          .Item(29).ToString.Trim, _
                                                          .Item(30).ToString.Trim, _
                                                          .Item(31).ToString.Trim, _
                                                          .Item(32).ToString.Trim, _
                                                          FormatNumber(.Item(33).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(34).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(35).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          FormatNumber(.Item(36).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                          .Item(37).ToString.Trim, _
                                                          .Item(38).ToString.Trim, _
                                                          CmbOrdPro.Text})
                                End If
                            End With
                        Else
                            With Dts.Rows(i)
                                ' Same column layout as the stock path, but quantity, net, taxes
                                ' and total come straight from the stored movement, and the stock
                                ' column shows 0.
                                DgvEntradas.Rows.Add(New Object() {.Item(0).ToString.Trim, _
                                                               .Item(1).ToString.Trim, _
                                                               .Item(2).ToString.Trim, _
                                                FormatNumber(.Item(3).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                 .Item(4).ToString.Trim, FormatNumber(Existencia, 2, TriState.True, TriState.False, TriState.True), _
                                                FormatNumber(.Item(5).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                "0", _
                                                FormatNumber(.Item(6).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                   FormatNumber(.Item(7).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(8).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                   FormatNumber(.Item(9).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                   FormatNumber(.Item(10).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                     FormatNumber(.Item(11).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(12).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                      FormatNumber(.Item(13).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(14).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                      FormatNumber(.Item(15).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(16).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                      FormatNumber(.Item(17).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                       FormatNumber(.Item(18).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                     FormatNumber(.Item(19).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(20).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                     FormatNumber(.Item(21).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                     FormatNumber(.Item(22).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                     FormatNumber(.Item(23).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                      FormatNumber(.Item(24).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                       FormatNumber(.Item(25).ToString.Trim, 2, TriState.True, TriState.False, TriState.True) & "%", _
                                                       FormatNumber(.Item(26).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                                       FormatNumber(.Item(27).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                              .Item(28).ToString.Trim, _
                                              .Item(29).ToString.Trim, _
                                              .Item(30).ToString.Trim, _
                                              .Item(31).ToString.Trim, _
                                              .Item(32).ToString.Trim, _
                                              FormatNumber(.Item(33).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                              FormatNumber(.Item(34).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                              FormatNumber(.Item(35).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                              FormatNumber(.Item(36).ToString.Trim, 2, TriState.True, TriState.False, TriState.True), _
                                              .Item(37).ToString.Trim, _
                                              .Item(38).ToString.Trim, _
                                              CmbOrdPro.Text})
                            End With
                        End If
                    Next


                    ' The trailing comma leaves an empty last item after Split, so "A --> X,B -->
                    ' Y," becomes three items and the message ends with an extra blank line.
                    If SinSaldo <> "" Then
                        Dim VArreglo() As String
                        VArreglo = SinSaldo.Split(",")
                        SinSaldo = ""
                        For i = 0 To VArreglo.Length - 1
                            ' Chr(13) puts each product on its own line in the message box.
                            SinSaldo &= VArreglo(i) & Chr(13)
                        Next
                        ' Only a notice; the rows for the folio have already been added.
                        MsgBox("Los siguientes productos no tienen existencias" & vbCr & SinSaldo, )
                    End If

                    ' Runs only after a folio has been loaded, so the totals include the rows just
                    ' added.
                    totales()
                Else
                    ' No rows are added for a folio that BuscaFolio does not clear, and the button
                    ' is enabled again just below.
                    iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "Este folio ya fué introducido...", 2)
                    LblInfo.Focus()
                End If
                btnAgregar.Enabled = True
            Else
                ' Shown when no order text is present in CmbOrdPro.
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No se ha seleccionado ningun pedido", 2)
                LblInfo.Focus()
            End If
        Catch ex As Exception
            btnAgregar.Enabled = True
            ' Shows only the exception text; grid rows added before the failure are kept.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
