' Computes the standard unit cost of one product within a production order and process by reading
' the planning rows whose padre points at that product's planning row. Rows outside section 7 are
' read with ident and grupo filters, and section 7 rows (type 3 products and extra expenses) are
' read separately. All of them are merged into one table so a single loop can cost them. ENTARIM
' rows are costed as services or activities and also summed apart, while the others are costed as
' raw material and scaled by unit conversion. Labor from the order's section 1 processes is added
' through costoProd, and the SQL dialect and product columns switch on OdbConnection.sTipoSistema.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Interop
Imports System.Linq
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Microsoft.Reporting.WinForms

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK


    ''' <summary>
    ''' The total is the return value, while dCostoGI, dCostoGA, sCostoMP and sCostoServ are
    ''' outputs. sCostoServ is appended to with &amp;= and never cleared, so the caller should pass
    ''' it empty. Omitted numeric optionals arrive as 0, so dTotalEnt = 0 means no divisor and
    ''' iIdent = 0 still produces an ident=0 filter.
    ''' </summary>
    Public Function dCostoEst(ByVal idProd As Integer, ByVal sOrdProd As String, ByVal sProces As String,
                              ByRef dCostoGI As Double, ByRef dCostoGA As Double, Optional ByRef sCostoMP As String = "",
                              Optional ByRef sCostoServ As String = "", Optional ByVal dTotalEnt As Double = Nothing,
                              Optional ByVal iIdent As Integer = Nothing, Optional ByVal iGrupo As Integer = Nothing) As Double

        Dim sNewOrdProd As String
        Dim dtOrdProd As DataTable
        ' Single quotes are doubled because the key is pasted inside a quoted SQL literal. An
        ' order key containing a quote would otherwise end the literal early.
        Dim sOrdProdSql As String = sOrdProd.Replace("'", "''")
        If sProces IsNot Nothing Then sProces = sProces.Replace("'", "''")
        ' A key with an underscore carries a document series. The SQL key expression then becomes
        ' orden+folio+'->'+tipodoc+'_'+seriedoc, so it can equal sOrdProd. Without an underscore
        ' the series is left out of the comparison.
        If sOrdProd.Contains("_") Then
            sNewOrdProd = "+'_'+RTRIM(LTRIM(seriedoc))"
        Else
            sNewOrdProd = ""
        End If
        ' Ident 44 looks up the parent without filtering by ident or grupo. Every other value,
        ' including 0 when iIdent is omitted, adds an ident filter, and for AdminPAQ and LORLEREL
        ' I COMERCIAL a grupo filter too. Section 7 is left out here because extra expenses are
        ' read separately below.
        If iIdent = 44 Then
            ' The three branches build the same filter in each system's dialect: ALLTRIM for
            ' AdminPAQ and RTRIM(LTRIM()) for the others. Each branch joins the catalog table that
            ' system uses. The subquery compares with =, so it must return a single codigo.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("cantidad_u,ccodigop01,mgw10005.cidprodu01,seccion,proceso,cantidad,bautor,salida_act,reservado", "planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01=mgw10005.cidprodu01", _
                                                                     "WHERE padre=(select codigo FROM planea_produccion WHERE ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "') AND " _
                                                                         & "ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)" & sNewOrdProd & "='" & sOrdProdSql & "' and seccion <> 7").Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("cantidad_u,CCODIGOPRODUCTO,CIDPRODUCTO,seccion,proceso,cantidad,bautor,salida_act,reservado", "planea_produccion INNER JOIN admProductos ON planea_produccion.idprodu01=admProductos.CIDPRODUCTO", _
                                                                     "WHERE padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "') AND " _
                                                                         & "RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' and seccion <> 7").Tables(0)
            Else
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.ProductName,p.ProductID,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN orgProduct p ON pp.idprodu01=p.ProductID",
                                                                     "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                        & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "') AND " _
                                                                        & "RTRIM(LTRIM(STR(pp.orden)+pp.folio+'->'+pp.tipodoc" & sNewOrdProd & "))='" & sOrdProdSql & "' and seccion <> 7").Tables(0)

            End If
        Else
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("cantidad_u,ccodigop01,mgw10005.cidprodu01,seccion,proceso,cantidad,bautor,salida_act,reservado", "planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01=mgw10005.cidprodu01", _
                                                                     "WHERE padre=(select codigo FROM planea_produccion WHERE ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "' AND ident=" & iIdent & ") AND " _
                                                                     & "ALLTRIM(STR(orden)+folio+'->'+tipodoc)" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' and seccion <> 7 and grupo=" & iGrupo).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("cantidad_u,CCODIGOPRODUCTO,CIDPRODUCTO,seccion,proceso,cantidad,bautor,salida_act,reservado", "planea_produccion INNER JOIN admProductos ON planea_produccion.idprodu01=admProductos.CIDPRODUCTO", _
                                                                     "WHERE padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "' AND ident=" & iIdent & ") AND " _
                                                                     & "RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                     & "' and seccion <> 7 and grupo=" & iGrupo).Tables(0)
            Else
                dtOrdProd = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.ProductName,p.ProductID,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN orgProduct p ON pp.idprodu01=p.ProductID",
                                                                     "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)+folio+'->'+tipodoc" & sNewOrdProd & "))='" & sOrdProdSql & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "' AND ident=" & iIdent & ") AND " _
                                                                     & "RTRIM(LTRIM(STR(pp.orden)+pp.folio+'->'+pp.tipodoc" & sNewOrdProd & "))='" & sOrdProdSql _
                                                                     & "' and seccion <> 7").Tables(0)
            End If
        End If

        '--------------------- Simula el dTable para agregar los vacios de gastos extras---------------------
        Dim dtProdPPKVacios As New DataTable
        Dim dtGastosExtras As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' For AdminPAQ, section 7 products are read without an ident filter, while the other
            ' branch adds one. Only products of type 3 are kept, and cidprodu01 goes through INT
            ' so its column type lines up with the main table for Merge.
            dtProdPPKVacios = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.ccodigop01,INT(p.cidprodu01) as cidprodu01,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN MGW10005 p ON pp.idprodu01=p.CIDPRODU01",
                                                                  "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                  & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "') AND " _
                                                                      & "RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' and p.CTIPOPRO01 = 3 and pp.seccion = 7").Tables(0)
            ' Extra expense columns are aliased to the product code and id column names. Merge
            ' matches columns by name, so the loop can then read these rows with sColCodigo and
            ' sColId like any product row.
            dtGastosExtras = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.codgtoext as ccodigop01,INT(p.idgtoext) as cidprodu01,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN tblgextras p ON pp.idprodu01=p.idgtoext",
                                                                 "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                 & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "') AND " _
                                                                     & "RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' and pp.seccion = 7").Tables(0)
        Else
            dtProdPPKVacios = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.CCODIGOPRODUCTO,p.CIDPRODUCTO,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN admProductos p ON pp.idprodu01=p.CIDPRODUCTO",
                                                                  "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                  & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "' and ident=" & iIdent & ") AND " _
                                                                      & "RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' and p.CTIPOPRODUCTO = 3 and pp.seccion = 7").Tables(0)
            dtGastosExtras = ICLSdevuelveDts.DevuelveDTS("pp.cantidad_u,p.codgtoext as CCODIGOPRODUCTO,p.idgtoext as CIDPRODUCTO,pp.seccion,pp.proceso,pp.cantidad,pp.bautor,pp.salida_act,pp.reservado", "planea_produccion pp INNER JOIN tblgextras p ON pp.idprodu01=p.idgtoext",
                                                                 "WHERE pp.padre=(select codigo FROM planea_produccion WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql _
                                                                 & "' AND idprodu01=" & idProd & " AND proceso='" & sProces & "' and ident=" & iIdent & ") AND " _
                                                                     & "RTRIM(LTRIM(STR(pp.orden)))+RTRIM(LTRIM(pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' and pp.seccion = 7").Tables(0)
        End If
        '--------------------- Para sumar los gastos extras en la tabla---------------------
        If dtGastosExtras.Rows.Count > 0 Then dtProdPPKVacios.Merge(dtGastosExtras)

        ' After the merge, dtOrdProd holds the non-section-7 rows followed by the section 7 rows,
        ' so the single loop below costs all of them.
        dtOrdProd.Merge(dtProdPPKVacios)

        Dim i As Integer = 0
        Dim dPrec As Double = 0
        ' dCostoTotalProd collects only ENTARIM row costs, while dCostoTotal collects every cost.
        ' Their difference becomes the MP figure at the end.
        Dim dCostoTotalProd As Double = 0
        Dim dCostoTotal As Double = 0
        Dim FechaHoraCosto As Date = Now
        Dim dCostoUniProd As Double = 0
        Dim sCosto As String
        Dim nFactor As Double
        ' The code and id columns are named differently in each catalog, so the loop looks them up
        ' by name through these two variables.
        Dim sColCodigo As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "ccodigop01", "CCODIGOPRODUCTO")
        Dim sColId As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "cidprodu01", "CIDPRODUCTO")
        Dim sPadre As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            sPadre = ICLSdevuelveDts.DevuelveValor("padre", "planea_produccion", "WHERE ALLTRIM(STR(orden))+ALLTRIM(folio)+'->'+ALLTRIM(tipodoc)" & sNewOrdProd & "='" & sOrdProdSql & "' AND idprodu01=" & idProd, "S").Trim()
        Else
            sPadre = ICLSdevuelveDts.DevuelveValor("padre", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' AND idprodu01=" & idProd, "S").Trim()
        End If
        ' When dTotalEnt is 0 the factor is 1, which avoids dividing by zero. For example,
        ' cantidad 500 with dTotalEnt 250 gives a unit cost of 2.
        If dTotalEnt = Nothing Then
            nFactor = 1
        Else
            nFactor = dTotalEnt
        End If

        For i = 0 To dtOrdProd.Rows.Count - 1
            ' cantidad_u is rounded to OdbConnection.iDecimalesCostos as text and converted back
            ' to Double. It serves as the per-unit multiplier for the row.
            dPrec = FormatNumber(dtOrdProd.Rows(i).Item("cantidad_u"), OdbConnection.iDecimalesCostos, TriState.True, TriState.False, TriState.True)

            If dtOrdProd.Rows(i).Item("proceso") = "ENTARIM" Then
                Dim sClave As String = dtOrdProd.Rows(i).Item(sColCodigo).ToString.Trim
                ' PROD-1 and PROD-2 are the two service codes. Since sClave is one of these two,
                ' the suffix after the hyphen is always "1" or "2".
                If sClave = "PROD-1" Or sClave = "PROD-2" Then
                    If sClave.Substring(sClave.IndexOf("-") + 1) = "1" Then
                        'Calcular el costo en base al monto de la especificacion de la tabla gastos extras (cosde ya de por si es unitario)
                        Dim sMonto As String = ICLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & dtOrdProd.Rows(i).Item(sColId) & " order by idMonto desc", "S").Trim()
                        ' A returned text of NULL means no amount is registered, so the service
                        ' costs 0. Otherwise the newest amount by idMonto is used. For example,
                        ' dPrec 3 with monto 12.5 gives 37.5.
                        If sMonto = "NULL" Then sMonto = "0"
                        dCostoUniProd = dPrec * sMonto
                    Else
                        dCostoUniProd = dtOrdProd.Rows(i).Item("cantidad") / nFactor 'Costo Unitario
                    End If
                    ' Service entries are keyed by product code with a P: prefix. For example, the
                    ' text can become "P:PROD-1=37.5,", with a trailing comma after every entry.
                    sCostoServ &= "P:" & dtOrdProd.Rows(i).Item(sColCodigo) & "=" & dCostoUniProd & ","
                    dCostoTotalProd += dCostoUniProd
                Else
                    ' Other ENTARIM codes whose text after the first hyphen is "1" take the
                    ' catalog standard cost times dPrec. If a code has no hyphen, IndexOf returns
                    ' -1 and the whole code is compared with "1".
                    If sClave.Substring(sClave.IndexOf("-") + 1) = "1" Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOES01", "mgw10005", "WHERE cidprodu01=" & dtOrdProd.Rows(i).Item("cidprodu01"), "S").Trim()
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "where CIDPRODUCTO=" & dtOrdProd.Rows(i).Item(sColId), "S").Trim()
                        Else
                            ' Systems other than AdminPAQ and LORLEREL I COMERCIAL have no
                            ' standard cost column here, so such rows cost 0.
                            sCosto = 0
                        End If
                        dCostoUniProd = dPrec * sCosto
                    Else
                        If ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "I").Trim Then
                            dCostoUniProd = dtOrdProd.Rows(i).Item("cantidad") / nFactor 'Costo Unitario
                        Else
                            dCostoUniProd = dtOrdProd.Rows(i).Item("cantidad") / nFactor 'Costo Unitario
                        End If
                    End If
                    ' Activity entries are keyed by the process name with an A: prefix rather than
                    ' by the product code, so several rows can produce the same key.
                    sCostoServ &= "A:" & dtOrdProd.Rows(i).Item("proceso") & "=" & dCostoUniProd & ","
                    dCostoTotalProd += dCostoUniProd
                End If
                dCostoTotal += dCostoUniProd
            Else

                ' Rows outside ENTARIM are raw material and are added only to dCostoTotal. For the
                ' two catalog systems, dCostoDir is asked for the average cost, and the result is
                ' rounded to the cost decimals.
                If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    'Costear MP
                    Dim sCcodigo As String = dtOrdProd.Rows(i).Item(sColCodigo).ToString.Trim
                    Dim sCodigoProducto As String = dtOrdProd.Rows(i).Item(sColId).ToString.Trim
                    Dim sCostoPromedio As String
                    sCostoPromedio = "CostoProm"


                    dCostoUniProd = FormatNumber(dCostoDir(sCcodigo, sCodigoProducto, sOrdProd, sCostoPromedio), OdbConnection.iDecimalesCostos, TriState.False, TriState.UseDefault)
                Else

                    'Costear MP
                    sdk_pro.ConnectToDatabase(OdbConnection.rutaSDkPRO)
                    dCostoUniProd = sdk_pro.GetProductCost(dtOrdProd.Rows(i).Item("cidprodu01")) * dtOrdProd.Rows(i).Item("cantidad")
                    sdk_pro.DisconnectToDatabase()
                End If

                'Buscar factores de conversion de unidad del producto
                Dim sfactConv As String = ICLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE cidprodu01=" & dtOrdProd.Rows(i).Item(sColId), "S").Trim
                ' If the product has a conversion factor, the cost is scaled by factor times
                ' dPrec, and otherwise by dPrec alone. For example, cost 10, factor 0.5 and dPrec
                ' 4 give 20, while without a factor they give 40.
                If sfactConv <> "NULL" Then
                    dCostoUniProd *= sfactConv * dPrec
                Else
                    dCostoUniProd = dPrec * dCostoUniProd
                End If

                dCostoTotal += dCostoUniProd
            End If
        Next
        ' Section 1 rows for the order and product are joined with molds. Their processes supply
        ' the labor costs, where the first row gives indirect labor and a second row gives
        ' administrative labor.
        Dim dtProcesosOrigen As DataTable = ICLSdevuelveDts.DevuelveDTS("planea_produccion.proceso,id_molde,idprodu01,pxhora,rechumano",
                                                                        "planea_produccion INNER JOIN moldes ON planea_produccion.molde=moldes.codigo_m",
                                                                        "WHERE RTRIM(LTRIM(STR(orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))" & sNewOrdProd & "='" & sOrdProdSql & "' AND seccion=1 AND idprodu01=" & idProd).Tables(0)
        If dtProcesosOrigen.Rows.Count > 0 Then
            llenaLista(dtProcesosOrigen)
            'Obtener el costo de mano de obra indirecto
            Dim dTotalMO As Double = 0

            'MANO DE OBRA INDIRECTA
            sProces = "procesos.clave='" & dtProcesosOrigen.Rows(0).Item("proceso").ToString.Trim & "'"
            Dim bEntS As Byte = 1
            Dim dCant As Double = 1
            ' bEntS 1 with a quantity of 1 asks costoProd for the indirect labor of one unit. The
            ' result goes to dCostoGI and is added to the total.
            dTotalMO = costoProd(sProces, bEntS, dCant, OdbConnection.iDecimalesCostos)
            dCostoGI = dTotalMO
            dCostoTotal += dTotalMO
            'MANO DE OBRA ADMON
            If dtProcesosOrigen.Rows.Count > 1 Then
                sProces = "procesos.clave='" & dtProcesosOrigen.Rows(1).Item("proceso").ToString.Trim & "'"
                bEntS = 2
                dCant = 1
                dTotalMO = costoProd(sProces, bEntS, dCant, OdbConnection.iDecimalesCostos)
                dCostoGA = dTotalMO
                dCostoTotal += dTotalMO
            End If
        End If
        ' The MP figure is the total minus the ENTARIM costs, so it includes the labor added
        ' above. For example, a total of 150 with 40 in ENTARIM rows gives "MP=110".
        sCostoMP = "MP=" & dCostoTotal - dCostoTotalProd
        Return dCostoTotal
    End Function

End Class
End Namespace
