' Works out production costs for products from the accounting database and the plant's process
' tables. dCostoMP picks a unit cost for one product. It branches on the product's control value
' and costing method, and queries either the AdminPAQ tables or the adm* tables depending on
' OdbConnection.sTipoSistema. llenaLista loads listaProc from a DataTable. costoProd then walks
' the active expense concepts of one type and prices each process held in _listaProc, so the
' process list must be loaded, here or by Costos, before costoProd runs. Lookups return text, and
' the text "NULL" is treated as a missing value.
Option Strict Off
Option Explicit On

Imports Core

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' Returns a unit cost for product sIdProd. sCodAlm matters only under CST_ESPECIFICO, where it
    ''' selects the warehouse. The result is the string from FormatNumber, converted to Double
    ''' because Option Strict is Off.
    ''' </summary>
    Public Function dCostoMP(ByVal sIdProd As String, ByVal sCodAlm As String) As Double
        ' Starts at "0" so a costing method that matches no branch below still yields zero.
        Dim sCosto As String = "0"
        Dim sMetodoCosteo As String
        Dim dtActual As Date = Now

        ' Every lookup repeats this backend check because each backend names its tables and
        ' columns differently.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sMetodoCosteo = ICLSdevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where Cidprodu01=" & sIdProd, "S").Trim
        Else
            sMetodoCosteo = ICLSdevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CIDPRODUCTO=" & sIdProd, "S").Trim
        End If
        ' Control values 17 and 9 take the plain average of all cost layers of the product, with
        ' no date or warehouse filter.
        If sMetodoCosteo = "17" Or sMetodoCosteo = "9" Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sCosto = ICLSdevuelveDts.DevuelveValor("AVG(CCOSTO) as promedio", "MGw10025 ", "where CIDPRODU01=" & sIdProd, "S").Trim
            Else
                sCosto = ICLSdevuelveDts.DevuelveValor("AVG(CCOSTO) as promedio", "admCapasProducto ", "where CIDPRODUCTO=" & sIdProd, "S").Trim
            End If
        ElseIf sMetodoCosteo = "4" Then
            ' Control value 4 reads the last cost from the newest history entry dated today or
            ' earlier for warehouse 0; the descending date order puts that entry first.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' AdminPAQ compares against an unquoted {^yyyy/MM/dd} date literal, while the
                ' other backend compares against a quoted yyyyMMdd string.
                sCosto = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dtActual.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
            Else
                sCosto = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dtActual.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
            End If
        Else
            ' Any other control value falls back to the product's costing method, which overwrites
            ' sMetodoCosteo before the Select below.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sMetodoCosteo = ICLSdevuelveDts.DevuelveValor("Cmetodoc01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
            Else
                sMetodoCosteo = ICLSdevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
            End If
            Dim sAno As String = Now.Year
            Dim sMes As String = Now.Month
            Dim sDia As String = Now.Day

            Select Case sMetodoCosteo
                ' The average method reads the historical cost, not the last cost, from the newest
                ' entry on or before today for warehouse 0.
                Case CST_PROMEDIO
                    ''''''''busco el costo anterior '''''''''
                    Dim dCostoAnt As Double = 0
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = ICLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dtActual.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dtActual.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If
                ' The specific method maps the warehouse code to its id so the history is read for
                ' that warehouse. A code with no match comes back as "NULL" and falls back to
                ' warehouse 0.
                Case CST_ESPECIFICO
                    Dim sAlmacen As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sAlmacen = ICLSdevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE ccodigoa01='" & sCodAlm & "'", "S")
                    Else
                        sAlmacen = ICLSdevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "where ccodigoalmacen='" & sCodAlm & "'", "S")
                    End If
                    If sAlmacen = "NULL" Then
                        sAlmacen = "0"
                    End If
                    ''''buscoel costo en el historico
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = ICLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE cidprodu01=" & sIdProd & " AND cidalmacen=" & sAlmacen & " AND Cfechaco01<=" & dtActual.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S")
                    Else
                        sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=" & sAlmacen & " AND CFECHACOSTOH<='" & dtActual.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If
                Case CST_LAST_COST
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " And cidalmacen=0 And Cfechaco01<=" & dtActual.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCosto = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " And CIDALMACEN=0 And CFECHACOSTOH<='" & dtActual.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If
                ' Products under METODO_PEPS or METODO_LIFO use the standard cost stored on the
                ' product record.
                Case METODO_PEPS, METODO_LIFO
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        sCosto = ICLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
                    Else
                        sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
                    End If
            End Select
        End If

        ' A real value is rounded to iDecimalesUnidades places, e.g. "12.34567" with 2 decimals
        ' gives 12.35. An empty string or "NULL" (no row, or no matching method) yields 0.
        If sCosto <> "NULL" Then
            If sCosto <> "" Then
                Return FormatNumber(CDbl(sCosto), OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
            Else
                Return FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            End If
        Else
            Return FormatNumber(0, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
        End If
    End Function

    ''' <summary>
    ''' Sums process costs for the expense concepts of type tipoGasto. cadena is a raw SQL condition
    ''' placed in the WHERE clause to choose which cost rows apply. For each concept it reads the
    ''' detail rows, matches each row's process key against every _listaProc entry, and adds rate ×
    ''' hours × column 8 for each match.
    ''' </summary>
    Public Function costoProd(ByRef cadena As String, ByRef tipoGasto As Byte, ByRef dCantidad As Double, ByRef iDecimal As Integer) As Double
        Dim dGasto As Double = 0
        Dim dCostoProd As Double = 0
        Dim dCostoProdActual As Double = 0
        Dim dCostoTotProceso As Double = 0
        Dim dCostoTotGasto As Double = 0
        Dim dtDetalleCostos As DataTable
        Dim dtDetalleProceso As DataTable

        costoProd = 0
        ' Only active concepts (estado=0) of the requested type are costed; if none are found the
        ' result is 0.
        dtDetalleCostos = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep", "tblConcepGastosPrinovio", "WHERE estado=0 AND tipogasto=" & tipoGasto).Tables(0)

        For i As Integer = 0 To dtDetalleCostos.Rows.Count - 1
            ' Columns are read by position below: 2 process key, 3 percentage, 4 amount, 5 fixed
            ' quantity, 6 factor, 7 cost id, 8 the final multiplier. Reordering this select list
            ' changes the arithmetic.
            dtDetalleProceso = ICLSdevuelveDts.DevuelveDTS("tblcostosgraltk.Codcosto,tblcostosgraltk.nomcosto,procesos.clave,tbldetalleCostostk.porcentaje,tblcostosgraltk.Montocosto,cantidad,Factor,tblcostosgraltk.idcosto,nombre", "tblcostosgraltk INNER JOIN tbldetalleCostostk ON tblcostosgraltk.idcosto = tbldetalleCostostk.idcosto INNER JOIN procesos ON procesos.id_pross =tbldetalleCostostk.idproceso INNER JOIN tblConcepGastosPrinovio ON tbldetalleCostostk.idconcepto = tblConcepGastosPrinovio.idconcepto", _
                                                                "WHERE (" & cadena & ") AND tblcostosgraltk.estado=0 AND tblConcepGastosPrinovio.Codconcep ='" & dtDetalleCostos.Rows(i).Item(0).ToString.Trim & "'", 0).Tables(0)
            ' Reset for each concept so each concept's subtotal is added once to dCostoTotGasto.
            dCostoProdActual = 0
            For z As Integer = 0 To listaProc.Count - 1
                ' Hours stay 0 for a process whose output per hour is zero, so it adds nothing
                ' instead of dividing by zero.
                Dim dHora As Double = 0
                For k As Integer = 0 To dtDetalleProceso.Rows.Count - 1
                    If dtDetalleProceso.Rows(k).Item(2).ToString.Trim = _listaProc(z).DcveProceso Then
                        Dim auxiliar = _listaProc(z).Dprod_hr
                        If _listaProc(z).Dprod_hr = 0 Then
                            dGasto = 0
                        Else
                            ' Hours needed for the quantity: 100 pieces at 50 per hour gives 2
                            ' hours, rounded to iDecimal places.
                            dHora = FormatNumber((dCantidad * 1) / _listaProc(z).Dprod_hr, iDecimal, TriState.UseDefault, TriState.False, TriState.True)
                        End If
                        ' A zero fixed quantity means the rate is derived as percentage/100 ×
                        ' amount ÷ factor ÷ hourly capacity of the cost's unit. For example, 50 %
                        ' of 1000 with factor 2 and capacity 10 gives 0.5 × 1000 / 2 / 10 = 25 per
                        ' hour.
                        If CDbl(dtDetalleProceso.Rows(k).Item(5).ToString.Trim) = 0 Then
                            Dim dCantidadCapacidad As Double
                            Dim dMontoCosto As Double
                            dCantidadCapacidad = ICLSdevuelveDts.DevuelveValor("cantidadhr", "tblcostunidmtks INNER JOIN tblcostosgraltk ON tblcostunidmtks.idunidad = tblcostosgraltk.idunidad", "WHERE idcosto=" & dtDetalleProceso.Rows(k).Item(7).ToString.Trim, "S").Trim
                            dMontoCosto = CDbl(dtDetalleProceso.Rows(k).Item(4))
                            dCostoProd = FormatNumber(CDbl(dtDetalleProceso.Rows(k).Item(3).ToString.Trim) / 100 * dMontoCosto / CDbl(dtDetalleProceso.Rows(k).Item(6).ToString.Trim) / dCantidadCapacidad, iDecimal, TriState.UseDefault, TriState.False, TriState.False)
                        Else
                            ' Otherwise the fixed quantity itself is the hourly rate.
                            dCostoProd = FormatNumber(dtDetalleProceso.Rows(k).Item(5).ToString.Trim, iDecimal, TriState.UseDefault, TriState.False, TriState.False)
                        End If
                        ' With the figures above and a column 8 value of 1, this row adds 25 × 2 ×
                        ' 1 = 50.
                        dCostoTotProceso = dCostoProd * dHora * CDbl(dtDetalleProceso.Rows(k).Item(8))
                        dCostoProdActual += dCostoTotProceso
                    End If
                Next
            Next
            dCostoTotGasto += dCostoProdActual
        Next

        ' Rounded to iDecimal places either way; the branches differ only in the leading-digit and
        ' parentheses-for-negatives options.
        If tipoGasto = 0 Then
            costoProd = FormatNumber(dCostoTotGasto, iDecimal, TriState.True, TriState.False)
        Else
            costoProd = FormatNumber(dCostoTotGasto, iDecimal, TriState.False, TriState.True)
        End If
    End Function

    ''' <summary>
    ''' Rebuilds listaProc from columns read by position: 4 process key, 0 mold id, 3 product id, 6
    ''' output per hour, 5 DrH. Clearing first makes repeated calls replace the list, not append to
    ''' it. A blank or non-numeric value in column 5 or 6 makes CDbl throw.
    ''' </summary>
    Public Sub llenaLista(ByVal dtLista As DataTable)
        listaProc.Clear()
        For i As Integer = 0 To dtLista.Rows.Count - 1
            Dim insertaRenglon As New ClsConceptosCos
            insertaRenglon.DcveProceso = dtLista.Rows(i).Item(4).ToString.Trim
            insertaRenglon.DidMolde = dtLista.Rows(i).Item(0).ToString.Trim
            insertaRenglon.DidProdu = dtLista.Rows(i).Item(3).ToString.Trim
            insertaRenglon.Dprod_hr = CDbl(dtLista.Rows(i).Item(6).ToString.Trim)
            insertaRenglon.DrH = CDbl(dtLista.Rows(i).Item(5).ToString.Trim)
            listaProc.Add(insertaRenglon)
        Next
    End Sub

End Class
End Namespace
