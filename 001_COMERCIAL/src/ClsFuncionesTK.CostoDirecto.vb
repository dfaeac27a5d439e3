' Looks up a product's direct unit cost in the accounting back end and rounds it to the configured
' cost decimals. The product's existence-control value picks the source: averaged layer costs tied
' to a production order, the latest last cost, or, by costing method, historic average cost
' overall or per warehouse, last cost, or standard cost. Each branch has an AdminPAQ query and a
' query for the other back ends, which differ in table and column names and in date literal
' format. Every lookup goes through ICLSdevuelveDts.DevuelveValor, and its text result becomes a
' number only at the end.
Imports COMPAC_SDK
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' Returns the cost as a Double rounded to OdbConnection.iDecimalesCostos. sIdProd is placed
    ''' unquoted in SQL, so it must hold a numeric id. sOrdProd filters the layer and movement
    ''' lookups. A non-empty sCosTipo, such as the "CostoProm" that dCostoEst passes, takes the
    ''' warehouse from the order's movements instead of from configuration.
    ''' </summary>
    Public Function dCostoDir(ByRef sCodProd As String, ByRef sIdProd As String, Optional ByRef sOrdProd As String = "", Optional ByRef sCosTipo As String = "") As Double
        Dim dCosto As Double
        Dim sMetCostD As String
        Dim iDiaHoy As String
        Dim iMesHoy As String
        Dim iAnoHoy As String
        Dim sCostoDir As String = "0"
        Dim dFechaHoy As Date = Now
        Const K_AVG_CS_STD As Integer = 4
        Dim iFormatoMoneda As Integer
        Dim iFormatoCantidad As Integer
        Dim sTipoCosteo As String

        iFormatoMoneda = OdbConnection.iDecimalesCostos
        iFormatoCantidad = OdbConnection.iDecimalesUnidades

        ' AdminPAQ reads the control value from mgw10005 and every other system reads it from
        ' admProductos. It is compared as trimmed text below, so "17", "9" and "4" must match
        ' exactly.
        If Trim(OdbConnection.sTipoSistema) <> "AdminPAQ" Then
            sTipoCosteo = Me.ICLSdevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CIDPRODUCTO=" & sIdProd, "S").Trim
        Else
            sTipoCosteo = Me.ICLSdevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where Cidprodu01=" & sIdProd, "S").Trim
        End If

        ' Values 17 and 9 average CCOSTO over the cost layers linked in tblcapamov to this order.
        ' For example, layers at 10 and 14 give 12.
        If sTipoCosteo = "17" Or sTipoCosteo = "9" Then
            If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("AVG(CCOSTO) as promedio", "MGw10025 inner join tblcapamov on MGW10025 .CIDCAPA=tblcapamov.cidcapa", "where CIDPRODU01=" & sIdProd + " and ordprod='" & sOrdProd.Replace("'", "''") & "'", "S").Trim
            Else
                sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("AVG(CCOSTO) as promedio", "admCapasProducto inner join tblcapamov on admCapasProducto.CIDCAPA=tblcapamov.cidcapa", "where CIDPRODUCTO=" & sIdProd + " and ordprod='" & sOrdProd.Replace("'", "''") & "'", "S").Trim
            End If
        ElseIf sTipoCosteo = "4" Then
            If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                ' Descending date order puts the latest last cost dated today or earlier first,
                ' taken for warehouse 0 rather than a specific one.
                sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaHoy.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
            Else
                sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaHoy.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
            End If
        Else
            If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                sMetCostD = Me.ICLSdevuelveDts.DevuelveValor("Cmetodoc01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
            Else
                sMetCostD = Me.ICLSdevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
            End If

            iAnoHoy = CStr(Now.Year)
            iMesHoy = CStr(Now.Month)
            iDiaHoy = CStr(Now.Day)
            ' A costing method that matches none of the cases leaves sCostoDir at "0", so the
            ' result is 0.
            Select Case sMetCostD
                Case HASHEAD_COSTOPROM
                    dCosto = 0
                    If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " AND cidalmacen=0 AND Cfechaco01<=" & dFechaHoy.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & dFechaHoy.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                Case HASHEAD_COSTOPROM_BODEGA
                    Dim sCidAlm As String
                    Dim iCidAlm As Integer
                    Dim sCodAlm As String
                    If sCosTipo = ("") Then
                        ' Val yields 0 for missing or non-numeric configuration text, so an absent
                        ' setting also stops here.
                        iCidAlm = Val(Me.ICLSdevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=48 AND ctipodoc=102", "S"))
                        If iCidAlm = 0 Then
                            ' The cost is 0 in this case, and the rounding at the end is skipped.
                            MsgBox("Debes de configurar el almacén para obtener el costo promedio por almacén")
                            Return 0
                        End If
                    Else
                        If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                            ' The warehouse comes from a movement of document type 33 for this
                            ' product whose first extra text equals the order key.
                            sCidAlm = Me.ICLSdevuelveDts.DevuelveValor("cidalmacen", "mgw10010", "WHERE ctextoex01='" & sOrdProd.Replace("'", "''") & "' and cidprodu01=" & sIdProd & " AND ciddocum02=33", "S")
                        Else
                            sCidAlm = Me.ICLSdevuelveDts.DevuelveValor("cidalmacen", "admMovimientos", "where ctextoextra1='" & sOrdProd.Replace("'", "''") & "' and cidproducto=" & sIdProd & " AND ciddocumentode=33", "S")
                        End If

                        ' The text "NULL" is taken to mean no such movement was found, which falls
                        ' back to warehouse 1. Other non-numeric text makes CInt throw.
                        If sCidAlm = "NULL" Then
                            iCidAlm = 1
                        Else
                            iCidAlm = CInt(sCidAlm)
                        End If
                    End If

                    If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                        sCodAlm = Me.ICLSdevuelveDts.DevuelveValor("ccodigoa01", "mgw10003", "WHERE cidalmacen=" & iCidAlm, "S").Trim
                    Else
                        sCodAlm = Me.ICLSdevuelveDts.DevuelveValor("CCODIGOALMACEN", "admalmacenes", "WHERE CIDALMACEN=" & iCidAlm, "S").Trim
                    End If

                    If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                        ' This is the same historic lookup as the plain average cost, restricted
                        ' to the chosen warehouse.
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE cidprodu01=" & sIdProd & " AND cidalmacen=" & iCidAlm & " AND Cfechaco01<=" & dFechaHoy.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S")
                    Else
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " AND CIDALMACEN=" & iCidAlm & " AND CFECHACOSTOH<='" & dFechaHoy.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                Case HASHEAD_COSTOULTIMO
                    If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & sIdProd & " And cidalmacen=0 And Cfechaco01<=" & dFechaHoy.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim
                    Else
                        sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & sIdProd & " And CIDALMACEN=0 And CFECHACOSTOH<='" & dFechaHoy.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim
                    End If

                ' The standard cost is read from the product record rather than from cost history.
                Case HASHEAD_COSTODIRECTO
                    If sMetCostD = HASHEAD_COSTOPCIAL Or sMetCostD = K_AVG_CS_STD Then
                        If Trim(OdbConnection.sTipoSistema) = "AdminPAQ" Then
                            sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Cidprodu01=" & sIdProd, "S").Trim
                        Else
                            sCostoDir = Me.ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & sIdProd, "S").Trim
                        End If
                    End If
            End Select
        End If

        ' Assigning to dCostoDir sets the return value. "NULL" and empty text both give 0.
        ' Otherwise the text is rounded to iFormatoMoneda decimals with no digit grouping, so it
        ' converts back to Double. For example, "12.3456" with 2 decimals gives 12.35.
        If sCostoDir <> "NULL" Then
            If sCostoDir <> "" Then
                dCostoDir = FormatNumber(CDbl(sCostoDir), iFormatoMoneda, TriState.True, TriState.False, TriState.False)
            Else
                dCostoDir = FormatNumber(0, iFormatoMoneda, TriState.False, TriState.False, TriState.True)
            End If
        Else
            dCostoDir = FormatNumber("0.00", iFormatoMoneda, TriState.UseDefault, TriState.False, TriState.UseDefault)
        End If

    End Function


End Class
End Namespace
