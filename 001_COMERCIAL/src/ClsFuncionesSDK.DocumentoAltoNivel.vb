' Creates one document through the SDK_ADMW SDK from the rows of a DataGridView, then fills in the
' created movements with direct SQL. It reads the concept's document type and default series,
' builds the document key and header, which differ between the "AdminPAQ" system type and the
' others, and calls fAltaDocumento. For each grid row it adds a movement, its characteristics from
' OdbConnection.lstCaracteristicas and its layers from OdbConnection.lstCapas, and writes cost
' rows. A second pass over idMovimientos writes warehouse, user, series and source-document data.
' Option Strict Off lets grid and lookup values convert implicitly, so a failed conversion throws
' and ends in the single Catch.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System
Imports System.Linq
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports VB = Microsoft.VisualBasic
Namespace COMERCIAL
Partial Public Class ClsFuncionesSDK
    ''' <summary>
    ''' The result is 0 on success. It is also 0 when a movement fails after the header was created.
    ''' It is the SDK code when fAltaDocumento fails, and 3 when any exception is caught. The ByRef
    ''' optional arguments are only read here.
    ''' </summary>
    Function documentoAltonivel(ByVal fecha As String, ByVal CodConcepto As String, ByVal DgvMovimiento As DataGridView, ByVal referencia As String, ByVal idMod As Integer, ByVal codCteProv As String, Optional ByVal CodAgente As String = "", Optional ByVal TipoCambio As Double = 1, Optional ByVal MovAlmacen As Byte = 0, Optional ByVal traspaso As Byte = 0, Optional ByRef serie As String = "", Optional ByRef transDocto As Byte = 0, Optional ByVal sSerie As Byte = 0, Optional ByVal iUltimoIdent As Integer = 0, Optional ByRef bBanAuto As Byte = 0, Optional ByRef sObserv As String = "", Optional ByRef ponFolio As Byte = 0) As Object
        Dim lote As String
        Dim idCaracteristica As Integer
        ' Zero is set first, so the early Exit Function after a failed movement returns 0.
        documentoAltonivel = 0
        Try
            Dim Resp As Integer
            Dim tDocto As New SDK_ADMW.tDocumento
            Dim Llave As New SDK_ADMW.tLlaveDocto
            Dim iddocto As String
            ' Used to copy the padded concept code and series into the key's fixed byte arrays.
            Dim bytes As New System.Text.UTF8Encoding()
            Dim folio As Long
            folio = 0
            Dim nummonext As Integer
            nummonext = idMod
            Dim tipcamext As Double
            tipcamext = TipoCambio
            Dim impext As Double
            Dim consec As Integer
            Dim alm As String
            Dim precio As Double
            Dim unid As Double
            Dim codSys, cpte, agente, refer, serieEx, codser As String
            Dim idDocumento As Integer
            impext = 0
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' iddocto is the concept's document type id as text. Later it decides whether the
                ' grid's price column is read and sent.
                iddocto = iclsDevuelveDts.DevuelveValor("Ciddocum01", "mgw10006", "WHERE Ccodigoc01='" & CodConcepto & "'", "S").Trim()
            Else
                iddocto = iclsDevuelveDts.DevuelveValor("CIDDOCUMENTODE", "admConceptos", "WHERE CCODIGOCONCEPTO='" & CodConcepto & "'", "S").Trim()
            End If
            codSys = CodConcepto
            cpte = codCteProv
            agente = CodAgente
            refer = referencia
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                serieEx = iclsDevuelveDts.DevuelveValor("Cseriepo01", "mgw10006", "WHERE ccodigoc01='" & CodConcepto & "'", "S").Trim()
            Else
                serieEx = iclsDevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CCODIGOCONCEPTO='" & CodConcepto & "'", "S").Trim()
            End If
            ' A lookup that yields the text "NULL" is treated as no default series.
            If serieEx = "NULL" Then serieEx = ""
            codser = serieEx
            ' The padded widths 3 and 25 match the arrays created below, which New Byte(2) and New
            ' Byte(24) size to 3 and 25 bytes.
            codSys = f_RellenaConBlancos(codSys, 3)
            codser = f_RellenaConBlancos(codser, 25)
            Llave.aCodConcepto = New Byte(2) {}
            Llave.aSerie = New Byte(24) {}
            ' GetBytes writes into the preallocated arrays. If a text needs more bytes than the
            ' array holds, for example because of multi-byte UTF-8 characters, it throws and the
            ' method returns 3.
            bytes.GetBytes(codSys, 0, codSys.Length, Llave.aCodConcepto, 0)
            bytes.GetBytes(codser, 0, codser.Length, Llave.aSerie, 0)
            ' sFolio is reset to "0" so the folio check near the end of the method runs for this
            ' document.
            OdbConnection.sFolio = "0"
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' fSiguienteFolio fills folio with the next number for the concept and series.
                ' Both the key and the header carry it, so the key later passed to Afecta refers
                ' to the same folio.
                Resp = SDK_ADMW.fSiguienteFolio(CodConcepto, serieEx, folio)
                Llave.aFolio = folio
                tDocto.aCodigoAgente = agente
                tDocto.aCodigoCteProv = cpte
                tDocto.aReferencia = refer
                tDocto.aFolio = folio
                tDocto.aNumMoneda = nummonext
                tDocto.aTipoCambio = tipcamext
                tDocto.aImporte = impext
                tDocto.aDescuentoDoc1 = 0
                tDocto.aDescuentoDoc2 = 0
                tDocto.aGasto1 = 0
                tDocto.aGasto2 = 0
                tDocto.aGasto3 = 0
                tDocto.aCodConcepto = CodConcepto
                tDocto.aSistemaOrigen = 28
                tDocto.aAfecta = 0
                tDocto.aFecha = fecha
                tDocto.aSerie = serieEx
            Else
                ' Outside "AdminPAQ" only the concept, origin, date and series are set. The
                ' customer or supplier code is added only when the concept's document model id
                ' reads "4".
                If iclsDevuelveDts.DevuelveValor("DM.CIDDOCUMENTODE", "admConceptos CD inner join admDocumentosModelo DM on cd.CIDDOCUMENTODE=DM.CIDDOCUMENTODE", "where CD.CCODIGOCONCEPTO='" & CodConcepto & "'", "S").Trim() = "4" Then
                    tDocto.aCodigoCteProv = cpte
                End If
                tDocto.aCodConcepto = CodConcepto
                tDocto.aSistemaOrigen = 205
                tDocto.aAfecta = 0
                tDocto.aFecha = fecha
                tDocto.aSerie = serieEx
            End If
            idDocumento = 0
            ' idDocumento comes back from fAltaDocumento as the new document id. slIdDocumento
            ' keeps it for code outside this method.
            Resp = SDK_ADMW.fAltaDocumento(idDocumento, tDocto)
            slIdDocumento = idDocumento
            ' For this exact system type the folio is read back by the new id, because no folio
            ' was requested beforehand. A missing value gives folio 1. Any other type that is not
            ' "AdminPAQ" keeps folio 0.
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                Dim ifol As String = iclsDevuelveDts.DevuelveValor("cfolio", "admDocumentos", "WHERE CIDDOCUMENTO=" & idDocumento, "S").Trim()
                If ifol = "NULL" Then
                    folio = 1
                Else
                    folio = CType(ifol, Long)
                End If
            End If
            If Resp = 0 Then
                Dim id As String = "0"
                ' One slot per grid row. RowCount includes the empty new-row line when the grid
                ' shows one.
                ReDim idMovimientos(DgvMovimiento.RowCount - 1)
                For i As Integer = 0 To DgvMovimiento.RowCount - 1
                    Dim codigoProducto As String
                    ' bBanAuto picks the column set. With 0 the columns are "codigo", "almacen"
                    ' and "cant". With any other value they are "CodigoAuto", "AlmacenAuto" and
                    ' "CantAuto".
                    If bBanAuto = 0 Then
                        codigoProducto = Trim(DgvMovimiento.Item("codigo", i).Value)
                        ' lote is not cleared per row. Without Column5, or when bBanAuto is not 0,
                        ' it keeps the value from an earlier row or stays Nothing.
                        If DgvMovimiento.Columns.Contains("Column5") Then lote = Trim(DgvMovimiento.Item("Column5", i).Value)
                    Else
                        codigoProducto = Trim(DgvMovimiento.Item("CodigoAuto", i).Value)
                    End If
                    impext = 0
                    If bBanAuto = 0 Then
                        alm = Trim(DgvMovimiento.Item("almacen", i).Value)
                    Else
                        alm = Trim(DgvMovimiento.Item("AlmacenAuto", i).Value)
                    End If
                    Dim movim As New SDK_ADMW.tMovimiento
                    ' Consecutives step by 16 (&H10). Row 0 gives 16 and row 1 gives 32.
                    consec = (i + 1) * &H10
                    If DgvMovimiento.Columns.Contains("Column1") Then
                        ' impext becomes the movement's cost for rows that are not DEV returns.
                        ' Without Column1 it stays 0.
                        impext = CType(DgvMovimiento.Item("Column1", i).Value, Double)
                    End If
                    ' CDbl throws on a non-numeric iddocto such as "NULL", which makes the method
                    ' return 3.
                    If (CDbl(iddocto) = 4) Then
                        precio = CDbl(Trim(DgvMovimiento.Item("precio", i).Value))
                    Else
                        precio = 0
                    End If
                    If bBanAuto = 0 Then
                        Dim factconv As Double
                        ' When configuration ident 42 for ctipodoc 102 holds 2, the quantity is
                        ' multiplied by the product's conversion factor, so cant 5 with factconv
                        ' 12 gives 60 units. A factor of 0, which is also the default when no row
                        ' is found, leaves the quantity as entered.
                        If CDbl(iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 and ctipodoc=102", "I")) = 2 Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                factconv = ConsultaParametros.Valor("SELECT UC.factconv FROM sustitucionmulti SM inner join MGW10005 M05 on SM.idprodh=M05.CIDPRODU01 inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01 where M05.CCODIGOP01=?", "0", codigoProducto)
                                If factconv > 0 Then
                                    unid = CDbl(DgvMovimiento.Item("cant", i).Value) * factconv
                                Else
                                    unid = DgvMovimiento.Item("cant", i).Value
                                End If
                            Else
                                factconv = ConsultaParametros.Valor("SELECT UC.factconv FROM sustitucionmulti SM inner join admProductos M05 on SM.idprodh=M05.CIDPRODUCTO inner join unidad_conversion UC on SM.idprodp=UC.cidprodu01 where M05.CCODIGOPRODUCTO=?", "0", codigoProducto)
                                If factconv > 0 Then
                                    unid = CDbl(DgvMovimiento.Item("cant", i).Value) * factconv
                                Else
                                    unid = DgvMovimiento.Item("cant", i).Value
                                End If
                            End If
                        Else
                            unid = DgvMovimiento.Item("cant", i).Value
                        End If
                    Else
                        unid = CType(DgvMovimiento.Item("CantAuto", i).Value, Double)
                    End If
                    ' control is the product's existence-control code as text, or "NULL" when no
                    ' product matches. It chooses the units, cost and layer handling below.
                    Dim control As String = ""
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        control = ConsultaParametros.Valor("SELECT CCONTROL01 FROM mgw10005 where CCODIGOP01=?", "NULL", codigoProducto)
                    Else
                        control = ConsultaParametros.Valor("SELECT CCONTROLEXISTENCIA FROM admProductos where CCODIGOPRODUCTO=?", "NULL", codigoProducto)
                    End If

                    movim.aCodAlmacen = alm
                    movim.aConsecutivo = consec
                    ' Codes "17", "9", "4" and "3" create the movement with zero units. For "17",
                    ' "9" and "4" the layer loop after the movement supplies units per layer.
                    If (control = "17" Or control = "9" Or control = "4" Or control = "3") Then
                        movim.aUnidades = 0
                    Else
                        movim.aUnidades = unid
                    End If
                    movim.aCodProdSer = codigoProducto
                    ' The grid price is sent only for document type "4". For any other type
                    ' aPrecio is left as the new structure has it.
                    If (iddocto = "4") Then
                        movim.aPrecio = precio
                    Else
                    End If
                    ' DEV rows in Column4 get their cost from the branches below. Every other row
                    ' uses impext.
                    If DgvMovimiento.Columns.Contains("Column4") AndAlso Trim(DgvMovimiento.Item("Column4", i).Value) = "DEV" Then
                        If (control = "17" Or control = "9" Or control = "4" Or control = "3") Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' numplaneas is the section of the plan whose key, built as orden
                                ' + folio + '->' + tipodoc (plus '_' + seriedoc when there is a
                                ' series), equals lote for this product. Above section 2 the cost
                                ' is the sum of sCostoCapa over every layer in lstCapas. Otherwise
                                ' aCosto is not set.
                                Dim numplaneas = CDbl(ConsultaParametros.Valor("SELECT seccion FROM planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01 WHERE IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))= ? and ccodigop01 =?", "0", lote, codigoProducto))
                                If numplaneas > 2 Then
                                    Dim hoyf As DateTime = Now
                                    Dim costoProm As Double = 0
                                    For Each iclsC In OdbConnection.lstCapas
                                        costoProm = costoProm + CDbl(iclsC.sCostoCapa)
                                    Next
                                    movim.aCosto = CDbl(costoProm)
                                Else
                                End If
                            Else
                                Dim numplaneas = CDbl(ConsultaParametros.Valor("SELECT pp.seccion FROM planea_produccion pp INNER JOIN admProductos p ON pp.idprodu01 = p.cidproducto WHERE CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = ? and p.ccodigoproducto =?", "0", lote, codigoProducto))
                                If numplaneas > 2 Then
                                    Dim costoProm As Double = 0
                                    For Each iclsC In OdbConnection.lstCapas
                                        costoProm = costoProm + CDbl(iclsC.sCostoCapa)
                                    Next
                                    movim.aCosto = costoProm
                                End If
                            End If
                        Else
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Rows without layer control take their cost from dCostoMP for the
                                ' product id and the row's warehouse.
                                movim.aCosto = iClsFuncionesTK.dCostoMP(ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 where CCODIGOP01=?", "NULL", codigoProducto), alm)
                            Else
                                movim.aCosto = iClsFuncionesTK.dCostoMP(ConsultaParametros.Valor("SELECT cidproducto FROM admProductos where CCODIGOPRODUCTO=?", "NULL", codigoProducto), alm)
                            End If
                        End If
                    Else
                        movim.aCosto = impext
                    End If
                    Dim opcion As Integer = 0
                    ' opcion starts at 0. After this call it is used as the movement id in every
                    ' later SQL statement for this row and is stored in idMovimientos.
                    Resp = SDK_ADMW.fAltaMovimiento(idDocumento, opcion, movim)
                    If Resp = 0 Then
                        ' Each lstCaracteristicas entry is tab-separated. The first field is a
                        ' product code, and each further field splits on line feed into value,
                        ' units and units. So "P1", tab, "RED", LF, "3", LF, "3" adds one
                        ' characteristic RED with 3 units to rows whose product is P1.
                        For y = 0 To OdbConnection.lstCaracteristicas.Count - 1
                            Dim code As String = OdbConnection.lstCaracteristicas(y)
                            Dim arr1() As String = code.Split(Chr(9))
                            Dim unidades As Double = 0
                            Dim carVAl As New SDK_ADMW.tCaracteristicas
                            If codigoProducto = arr1(0) Then
                                For x = 1 To arr1.Length - 1
                                    Dim code1 As String = arr1(x)
                                    Dim arr2() As String = code1.Split(Chr(10))
                                    carVAl.aValorCaracteristica1 = arr2(0)
                                    unidades += CDbl(arr2(1))
                                    carVAl.aUnidades = CDbl(arr2(2))
                                    Resp = SDK_ADMW.fAltaMovimientoCaracteristicas(opcion, idCaracteristica, carVAl)
                                    ' Exit For leaves only the inner loop. Later entries still run
                                    ' and can set Resp again before the row check.
                                    If Resp > 0 Then
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                    End If
                    ' Leaving here skips the rest of this row and its sTransac message. That
                    ' message is reached with a non-zero Resp only when a layer call later in the
                    ' row fails.
                    If Resp <> 0 Then
                        Exit For
                    Else
                        ' The series structure is created once per row and reused for every
                        ' matching layer, so fields set for an earlier layer stay set for later
                        ' ones.
                        If (control = "17" Or control = "9" Or control = "4") Then
                            Dim series As New SDK_ADMW.tSeriesCapas
                            For l = 0 To OdbConnection.lstCapas.Count - 1
                                Dim iCon As String = ConsultaParametros.Valor("SELECT factconv FROM unidad_conversion WHERE Codigop=?", "NULL", codigoProducto)
                                Dim idunidad As Double
                                If iCon <> "NULL" Then
                                    ' Layer units are multiplied by the product's factconv when
                                    ' one exists, then rounded to iDecimalesUnidades. Factor 0.5
                                    ' on 7 units with 2 decimals gives 3.5.
                                    idunidad = CDbl(FormatNumber(CDbl(iCon) * OdbConnection.lstCapas.Item(l).dUnidades, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False))
                                Else
                                    idunidad = CDbl(FormatNumber(OdbConnection.lstCapas.Item(l).dUnidades, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.True))
                                End If
                                ' A layer belongs to this row only when its product, its warehouse
                                ' and its sOrdProd all equal the row's code, warehouse and lote.
                                Dim rastreo As Boolean = OdbConnection.lstCapas.Item(l).sCodigoP = codigoProducto And OdbConnection.lstCapas.Item(l).sCodigoA = alm And lote = OdbConnection.lstCapas.Item(l).sOrdProd
                                If rastreo Then
                                    If control = "17" Then
                                        Dim lote1 As String = OdbConnection.lstCapas.Item(l).sNumeroLote
                                        ' A lot given as three comma-separated parts, such as
                                        ' "A1,B2,C3", is stored whole in tblMovExt for this
                                        ' movement, and only the middle part, B2, is used as the
                                        ' lot number. With fewer than three parts arrLote(2)
                                        ' throws.
                                        If lote1.Contains(",") Then
                                            Dim arrLote() As String = lote1.Split(",")
                                            iClsManttoTablas.operacion("INSERT INTO tblMovExt(ciddocumen,cidmovimie,loteop,loteprod,lotecom)VALUES(" & idDocumento & "," & opcion & ",'" & arrLote(0) & "','" & arrLote(1) & "','" & arrLote(2) & "')")
                                            lote1 = arrLote(1)
                                        End If
                                        Dim hoydia As DateTime = CType(OdbConnection.lstCapas.Item(l).sFechaFabricacion, DateTime)
                                        Dim hoydia2 As DateTime = CType(OdbConnection.lstCapas.Item(l).sFechaCaducidad, DateTime)
                                        series.aNumeroLote = lote1
                                        ' The layer dates are parsed in the current culture and
                                        ' written as MM/dd/yyyy, where "/" in a custom format is
                                        ' the culture's date separator.
                                        series.aFechaFabricacion = hoydia.ToString("MM/dd/yyyy")
                                        series.aFechaCaducidad = hoydia2.ToString("MM/dd/yyyy")
                                        series.aUnidades = idunidad
                                    ElseIf control = "9" Then  'Pedimentos
                                        Dim hoydia As DateTime = CType(OdbConnection.lstCapas.Item(l).sFechaPedimento, DateTime)
                                        series.aPedimento = OdbConnection.lstCapas.Item(l).sPedimento
                                        series.aFechaPedimento = hoydia.ToString("MM/dd/yyyy")
                                        series.aAgencia = OdbConnection.lstCapas.Item(l).sAduana
                                        series.aUnidades = idunidad
                                    ElseIf control = "4" Then  'Numero de serie
                                        series.aSeries = OdbConnection.lstCapas.Item(l).sPedimento
                                    End If
                                    Dim idCapa As Integer = OdbConnection.lstCapas.Item(l).iIdCapas
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        Resp = SDK_ADMW.fAltaMovimientoSeriesCapas(opcion, series)
                                    Else
                                        ' Outside "AdminPAQ", entries ("Entrada") send the series
                                        ' without a layer id, while every other movement type
                                        ' passes the layer's iIdCapas to
                                        ' fAltaMovimientoIdSeriesCapas.
                                        If OdbConnection.tipoMovimiento = "Entrada" Then
                                            Resp = SDK_ADMW.fAltaMovimientoSeriesCapas(opcion, series)
                                        Else
                                            Resp = SDK_ADMW.fAltaMovimientoIdSeriesCapas(idCapa, opcion, series)
                                        End If
                                    End If
                                    If Resp = 0 Then
                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ' On "AdminPAQ" the movement is found, opened and
                                            ' saved again after its layers are added. Each call
                                            ' replaces Resp, so the row check sees the result of
                                            ' the save.
                                            Resp = SDK_ADMW.fBuscarIdMovimiento(opcion)
                                            Resp = SDK_ADMW.fEditarMovimiento()
                                            Resp = SDK_ADMW.fGuardaMovimiento()
                                        End If
                                    End If
                                End If
                                ' This runs for every layer whose id is still 0, matched or not.
                                ' It takes the highest CIDCAPA, or CIDSERIE for control "4", now
                                ' in the table and stores it in lstCapas, so later rows and
                                ' callers see that id. The text "NULL" leaves the id at 0.
                                If OdbConnection.lstCapas.Item(l).iIdCapas = 0 Then
                                    Dim ultIdCapa As String
                                    If control <> "4" Then
                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ultIdCapa = iclsDevuelveDts.DevuelveValor("top 1 cidcapa", "MGW10025", "order by CIDCAPA desc", "S").Trim()
                                        Else
                                            ultIdCapa = iclsDevuelveDts.DevuelveValor("top 1 CIDCAPA", "admCapasProducto", "order by CIDCAPA desc", "S").Trim()
                                        End If
                                    Else
                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ultIdCapa = iclsDevuelveDts.DevuelveValor("top 1 CIDSERIE", "MGW10032", "order by CIDSERIE desc", "S").Trim()
                                        Else
                                            ultIdCapa = iclsDevuelveDts.DevuelveValor("top 1 CIDSERIE", "admNumerosSerie", "order by CIDSERIE desc", "S").Trim()
                                        End If
                                    End If
                                    If ultIdCapa <> "NULL" Then
                                        OdbConnection.lstCapas.Item(l).iIdCapas = ultIdCapa
                                    End If
                                End If
                            Next
                        End If
                    End If
                    If DgvMovimiento.Columns.Contains("idPadre") Then
                        Dim PPR As Integer
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' PPR is the child product under the row's parent in subproducto. When
                            ' no such child exists the result is 0, and the parent id itself is
                            ' used. The MN cost row records impext as the cost.
                            PPR = CInt(ConsultaParametros.Valor("SELECT idprodhijo FROM subproducto SP inner join mgw10005 M05 on SP.idprodhijo=M05.CIDPRODU01 where CCODIGOP01=? and idprodpadr=?", "0", DgvMovimiento.Item("Codigo", i).Value, CInt(DgvMovimiento.Item("idPadre", i).Value)))
                        Else
                            PPR = CInt(ConsultaParametros.Valor("SELECT idprodhijo FROM subproducto SP inner join admProductos M05 on SP.idprodhijo=M05.CIDPRODUCTO where CCODIGOPRODUCTO=? and idprodpadr=?", "0", DgvMovimiento.Item("Codigo", i).Value, CInt(DgvMovimiento.Item("idPadre", i).Value)))
                        End If
                        If PPR = 0 Then
                            PPR = CInt(DgvMovimiento.Item("idPadre", i).Value)
                        End If
                        iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)values('" & DgvMovimiento.Item("Column6", i).Value & "'," & impext & "," & PPR & "," & idDocumento & "," & unid & "," & opcion & ",'" & fecha & "','" & CodConcepto & "','MN')")
                        If DgvMovimiento.Item("idPadre", i).Value <> "" Then
                            ' CostoMP holds comma-separated fields. Field 1 becomes the MP cost
                            ' row, and field 2 times unid goes into the movement's extra amount 4.
                            ' With "x,120,8" and 5 units the MP cost is 120 and the amount is 40.
                            ' Fewer than three fields throws.
                            Dim arr1() As String = DgvMovimiento.Item("CostoMP", i).Value.ToString().Split(",")
                            iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)values('" & DgvMovimiento.Item("plan", i).Value & "'," & arr1(1) & ",0," & idDocumento & "," & unid & "," & opcion & ",'" & fecha & "','" & CodConcepto & "','MP')")
                            Dim costo As Double = CDbl(arr1(2)) * unid
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                iClsManttoTablas.operacion("UPDATE MGW10010 SET cimporte04=" & costo & " WHERE cidmovim01=" & opcion)
                            Else
                                iClsManttoTablas.operacion("UPDATE admmovimientos SET cimporteextra4=" & costo & " WHERE cidmovimiento=" & opcion)
                            End If
                        End If
                        If DgvMovimiento.Item("CostoIndireto", i).Value <> "" Then
                            ' Each comma-separated entry splits on Chr(7). "S" plus the first two
                            ' characters of part 0 becomes the type, the text after ":" becomes
                            ' idprodu01, and part 2 is the cost. So "03:15", Chr(7), anything,
                            ' Chr(7), "42" gives S03, 15 and 42. Without ":" the whole part 0 is
                            ' used.
                            Dim arr1() As String = DgvMovimiento.Item("CostoIndireto", i).Value.ToString().Split(",")
                            For y = 0 To arr1.Length - 1
                                Dim arr0() As String = arr1(y).Split(Chr(7))
                                Dim seccion As String = "S" & arr0(0).Substring(0, 2)
                                Dim gasto As String = arr0(0).Substring(arr0(0).IndexOf(":") + 1)
                                iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)values('" & DgvMovimiento.Item("plan", i).Value & "'," & arr0(2) & "," & gasto & "," & idDocumento & "," & unid & "," & opcion & ",'" & fecha & "','" & CodConcepto & "','" & seccion & "')")
                            Next
                        End If
                    Else
                        Dim idpp As String = Nothing
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Without idPadre, extra amount 4 of the movement holds the product id
                            ' and not a cost.
                            idpp = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", DgvMovimiento.Item("Codigo", i).Value)
                            iClsManttoTablas.operacion("UPDATE MGW10010 SET cimporte04=" & idpp & " WHERE cidmovim01=" & opcion)
                        Else
                            idpp = ConsultaParametros.Valor("SELECT CIDPRODUCTO FROM admproductos where CCODIGOPRODUCTO=?", "NULL", If(DgvMovimiento.Columns.Contains("CodigoPro"), DgvMovimiento.Item("CodigoPro", i).Value, codigoProducto))
                            iClsManttoTablas.operacion("UPDATE admmovimientos SET cimporteextra4=" & idpp & " WHERE cidmovimiento=" & opcion)
                        End If
                    End If
                    If DgvMovimiento.Columns.Contains("Column7") Then
                        ' Column7 links this movement to a plan row in tblplaneamov, and its value
                        ' is inserted unquoted.
                        iClsManttoTablas.operacion("INSERT INTO tblplaneamov(idmovim,idplanea) values(" & opcion & "," & DgvMovimiento.Item("Column7", i).Value & ")")
                    End If
                    If DgvMovimiento.Columns.Contains("Column4") AndAlso Trim(DgvMovimiento.Item("Column4", i).Value) = "DEV" Then
                        Dim costo As Double
                        ' A DEV row's DV cost comes from one of two places. On "AdminPAQ" with a
                        ' plan section above 2, it is the latest last cost dated up to today. In
                        ' every other case it is the cost captured on the movement just created.
                        ' The row is written only when the grid has plan1.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            Dim numplaneas = CDbl(ConsultaParametros.Valor("SELECT seccion FROM planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01 WHERE IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))= ? and ccodigop01 =?", "0", lote, codigoProducto))
                            If numplaneas > 2 Then
                                Dim hoyf As DateTime = Now
                                ' In the custom format "{", "^" and "}" are copied as they are, so
                                ' the query gets a date literal of the form {^yyyy/MM/dd} with
                                ' today's numbers.
                                Dim lista As Double = ConsultaParametros.Valor("SELECT cultimoc01 FROM mgw10017 INNER JOIN mgw10005 ON mgw10017.cidprodu01 = mgw10005.cidprodu01 WHERE ccodigop01 = ?  AND cidalmacen=0 AND cfechaco01<=" & hoyf.ToString("{^yyyy/MM/dd}") & " order BY cfechaco01 desc ", "NULL", codigoProducto)
                                costo = lista
                            Else
                                costo = CDbl(iclsDevuelveDts.DevuelveValor("ccostoca01", "mgw10010", "WHERE cidmovim01=" & opcion, "S"))
                            End If
                        Else
                            costo = CDbl(iclsDevuelveDts.DevuelveValor("ccostocapturado", "admmovimientos", "where cidmovimiento=" & opcion, "S"))
                        End If
                        If DgvMovimiento.Columns.Contains("plan1") Then
                            iClsManttoTablas.operacion("INSERT INTO tblmovcostos(ordprod,costo,idprodu01,iddocto,cantidad,idmovim,fecha,concepto,tipo)values('" & DgvMovimiento.Item("plan1", i).Value & "'," & costo & ",0," & idDocumento & "," & unid & "," & opcion & ",'" & fecha & "','" & CodConcepto & "','DV')")
                        End If
                    End If
                    ' Rows after an early exit keep 0, so the second pass also updates id 0 for
                    ' them.
                    idMovimientos(i) = opcion
                    If Resp <> 0 Then
                        ' Errors are collected only when sTransac already contains "%". fError
                        ' fills a buffer of 16383 characters, and each product's message is
                        ' appended with a trailing carriage return.
                        If OdbConnection.sTransac.Contains("%") Then
                            Dim errores As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(16383)
                            errores.Value = New String(vbNullChar, 16384)
                            SDK_ADMW.fError(Resp, errores.Value, 16383)
                            OdbConnection.sTransac += "El Código de Producto: " & codigoProducto & " " & errores.Value & vbCr
                        End If
                    End If
                Next
                ' A positive Resp ends the method with 0 and skips the second pass, the
                ' observations and Afecta. The error is shown and f_Termina(2) runs only when no
                ' sTransac text is pending.
                If Resp > 0 Then
                    If OdbConnection.sTransac = "" Then
                        Call MensajeError(Resp)
                        Call f_Termina(2)
                        documentoAltonivel = 0
                    End If
                    Exit Function
                End If
                Dim idConcepto As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    idConcepto = iclsDevuelveDts.DevuelveValor("Cidconce01", "mgw10006", "WHERE Ccodigoc01='" & CodConcepto & "'", "S").Trim()
                Else
                    idConcepto = iclsDevuelveDts.DevuelveValor("CIDCONCEPTODOCUMENTO", "admConceptos", "WHERE CCODIGOCONCEPTO='" & CodConcepto & "'", "S").Trim()
                End If
                ' The first two date parts are swapped, so "25/12/" followed by the year becomes
                ' "12/25/" followed by the year. The tblmovcostos rows above used fecha before
                ' this swap.
                fecha = Mid(fecha, 4, 2) & "/" & Mid(fecha, 1, 2) & "/" & Mid(fecha, 7)
                Dim fech As Date = CType(fecha, Date)
                documentoAltonivel = 0
                Dim user As String
                user = FrmPrincipal.SNomusuario
                ' The second pass walks idMovimientos by index, so index a must still point to the
                ' same grid row that created the movement.
                For a = 0 To idMovimientos.Length - 1
                    ' For transfers the origin warehouse id goes into the warehouse field and the
                    ' destination code into extra text 1. When bDevolucion is 1 the reference is
                    ' also set to DV.
                    If traspaso = 1 AndAlso DgvMovimiento.Columns.Contains("idalmacen") AndAlso DgvMovimiento.Columns.Contains("idalmacenD") Then
                        Dim tcodalm As String = DgvMovimiento.Item("idalmacen", a).Value
                        Dim tcodalm1 As String = Trim(DgvMovimiento.Item("idalmacenD", a).Value)
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iClsManttoTablas.operacion("UPDATE Mgw10010 SET Ctextoex01='" & tcodalm1 & "',Cidalmacen=" & tcodalm & ",Cimporte02=" & id & " WHERE Cidmovim01=" & idMovimientos(a))
                            If OdbConnection.bDevolucion = 1 Then
                                iClsManttoTablas.operacion("UPDATE Mgw10010 SET creferen01='DV' WHERE Cidmovim01=" & idMovimientos(a))
                            End If
                        Else
                            iClsManttoTablas.operacion("UPDATE admMovimientos SET CTEXTOEXTRA1='" & tcodalm1 & "',CIDALMACEN=" & tcodalm & ",CIMPORTEEXTRA2=" & id & " WHERE CIDMOVIMIENTO=" & idMovimientos(a))
                            If OdbConnection.bDevolucion = 1 Then
                                iClsManttoTablas.operacion("UPDATE admMovimientos SET CREFERENCIA='DV' WHERE CIDMOVIMIENTO=" & idMovimientos(a))
                            End If
                        End If
                    Else
                        Dim almMov As String
                        Dim alm1 As String
                        If MovAlmacen = 1 Then
                            ' With MovAlmacen 1 the row's warehouse code and its Column4 text go
                            ' into extra texts 1 and 2. Otherwise both are empty.
                            almMov = Trim(DgvMovimiento.Item(If(bBanAuto = 0, "almacen", "AlmacenAuto"), a).Value)
                            If DgvMovimiento.Columns.Contains("Column4") Then alm1 = Trim(DgvMovimiento.Item("Column4", a).Value) Else alm1 = ""
                        Else
                            almMov = ""
                            alm1 = ""
                        End If
                        '**************************** DEVOLUCIONES ***************************************
                        id = 0
                        ' codser is reused here. It holds the row's series when sSerie is 1 and 0
                        ' otherwise, and it is concatenated unquoted, so the serie column must
                        ' hold a number for the update to run.
                        If sSerie = 1 AndAlso DgvMovimiento.Columns.Contains("serie") Then
                            codser = Trim(DgvMovimiento.Item("serie", a).Value)
                        Else
                            codser = 0
                        End If
                        ' A name longer than 25 characters is cut to its first 9 and trimmed,
                        ' while 25 or fewer stay whole. The cut value is kept for the following
                        ' rows.
                        If user.Length > 25 Then
                            user = user.Substring(0, 9).Trim
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The parameters bind in order to extra text 1, extra text 3, extra
                            ' text 2 and observations. When the last column says "DEV", the
                            ' observation comes from column ColumnCount - 5 here and ColumnCount -
                            ' 2 in the other system. Otherwise it is the last column's own text.
                            If Trim(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 1, a).Value) = "DEV" Then
                                ConsultaParametros.Ejecuta("UPDATE Mgw10010 SET Ctextoex01=?,Cimporte02=" & id & ",Ctextoex03=?,Ctextoex02=?,Cimporte03=" & codser & ",cobserva01=? WHERE Cidmovim01=" & idMovimientos(a), almMov, user, alm1, Convert.ToString(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 5, a).Value))
                            Else
                                ConsultaParametros.Ejecuta("UPDATE Mgw10010 SET Ctextoex01=?,Cimporte02=" & id & ",Ctextoex03=?,Ctextoex02=?,Cimporte03=" & codser & ",cobserva01=? WHERE Cidmovim01=" & idMovimientos(a), almMov, user, alm1, Convert.ToString(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 1, a).Value))
                            End If
                        Else
                            If Trim(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 1, a).Value) = "DEV" Then
                                ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CTEXTOEXTRA1=?,CIMPORTEEXTRA2=" & id & ",CTEXTOEXTRA3=?,CTEXTOEXTRA2=?,CIMPORTEEXTRA3=" & codser & ",COBSERVAMOV=? WHERE CIDMOVIMIENTO=" & idMovimientos(a), almMov, user, alm1, Convert.ToString(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 2, a).Value))
                            Else
                                ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CTEXTOEXTRA1=?,CIMPORTEEXTRA2=" & id & ",CTEXTOEXTRA3=?,CTEXTOEXTRA2=?,CIMPORTEEXTRA3=" & codser & ",COBSERVAMOV=? WHERE CIDMOVIMIENTO=" & idMovimientos(a), almMov, user, alm1, Convert.ToString(DgvMovimiento.Item(DgvMovimiento.ColumnCount - 1, a).Value))
                            End If
                        End If
                        Dim iddoctoCon As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iddoctoCon = iclsDevuelveDts.DevuelveValor("Ciddocum01", "Mgw10006", "WHERE Ccodigoc01='" & CodConcepto.Trim & "'", "S")
                        Else
                            iddoctoCon = iclsDevuelveDts.DevuelveValor("CIDDOCUMENTODE", "admConceptos", "WHERE CCODIGOCONCEPTO='" & CodConcepto.Trim & "'", "S")
                        End If
                        ' For concepts of document type "3", the movement's warehouse is set to id
                        ' 2 after the update above.
                        If iddoctoCon = "3" Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                iClsManttoTablas.operacion("UPDATE Mgw10010 SET Cidalmacen=2 WHERE Cidmovim01=" & idMovimientos(a))
                            Else
                                iClsManttoTablas.operacion("UPDATE admMovimientos SET CIDALMACEN=2 WHERE CIDMOVIMIENTO=" & idMovimientos(a))
                            End If
                        End If
                    End If
                    '**************************** DEVOLUCIONES ***************************************
                    If transDocto = 1 AndAlso DgvMovimiento.Columns.Contains("DocExt") Then
                        ' Each movement is linked to its source movement DocExt. The source
                        ' movement's pending units, and then its document's pending units, are
                        ' each lowered by the row quantity, so 10 pending with cant 4 leaves 6.
                        Dim impuesto1 As Double = 0
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The first tax percentage from the parameters table is copied onto
                            ' each linked movement.
                            impuesto1 = iclsDevuelveDts.DevuelveValor("Cimpuesto1", "mgw10000", "", "S").Trim()
                        Else
                            impuesto1 = iclsDevuelveDts.DevuelveValor("CIMPUESTO1", "admParametros", "", "S").Trim()
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            If bBanAuto = 0 Then
                                iClsManttoTablas.operacion("UPDATE Mgw10010 SET Cidmovto02=" & DgvMovimiento.Item("DocExt", a).Value & ",Cunidade05=" & DgvMovimiento.Item("cant", a).Value & ",Cporcent01=" & impuesto1 & " WHERE Cidmovim01=" & idMovimientos(a))
                            Else
                                iClsManttoTablas.operacion("UPDATE Mgw10010 SET Cidmovto02=" & DgvMovimiento.Item("DocExt", a).Value & ",Cunidade05=" & DgvMovimiento.Item("CantAuto", a).Value & ",Cporcent01=" & impuesto1 & " WHERE Cidmovim01=" & idMovimientos(a))
                            End If
                        Else
                            If bBanAuto = 0 Then
                                iClsManttoTablas.operacion("UPDATE admMovimientos SET CIDDOCUMENTODE=" & DgvMovimiento.Item("DocExt", a).Value & ",CUNIDADESORIGEN=" & DgvMovimiento.Item("cant", a).Value & ",CPORCENTAJEIMPUESTO1=" & impuesto1 & " WHERE CIDMOVIMIENTO=" & idMovimientos(a))
                            Else
                                iClsManttoTablas.operacion("UPDATE admMovimientos SET CIDDOCUMENTODE=" & DgvMovimiento.Item("DocExt", a).Value & ",CUNIDADESORIGEN=" & DgvMovimiento.Item("CantAuto", a).Value & ",CPORCENTAJEIMPUESTO1=" & impuesto1 & " WHERE CIDMOVIMIENTO=" & idMovimientos(a))
                            End If
                        End If
                        Dim unidadespendientes As Double = 0
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            unidadespendientes = iclsDevuelveDts.DevuelveValor("Cunidade03", "Mgw10010", " WHERE Cidmovim01=" & DgvMovimiento.Item("DocExt", a).Value, "S")
                        Else
                            unidadespendientes = iclsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admMovimientos", " WHERE CIDMOVIMIENTO=" & DgvMovimiento.Item("DocExt", a).Value, "S")
                        End If
                        If bBanAuto = 0 Then
                            unidadespendientes = unidadespendientes - CDbl(DgvMovimiento.Item("cant", a).Value)
                        Else
                            unidadespendientes = unidadespendientes - CDbl(DgvMovimiento.Item("CantAuto", a).Value)
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iClsManttoTablas.operacion("UPDATE Mgw10010 SET Cunidade03=" & unidadespendientes & " WHERE Cidmovim01=" & DgvMovimiento.Item("DocExt", a).Value)
                        Else
                            iClsManttoTablas.operacion("UPDATE admmovimientos SET CUNIDADESPENDIENTES=" & unidadespendientes & " WHERE CIDMOVIMIENTO=" & DgvMovimiento.Item("DocExt", a).Value)
                        End If
                        ' ultFolio holds the document id of the source movement. It selects the
                        ' document whose pending units are lowered.
                        Dim ultFolio As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ultFolio = iclsDevuelveDts.DevuelveValor("Ciddocum01", "Mgw10010", "WHERE Cidmovim01=" & DgvMovimiento.Item("DocExt", a).Value, "S").ToString()
                        Else
                            ultFolio = iclsDevuelveDts.DevuelveValor("CIDDOCUMENTO", "admMovimientos", "WHERE CIDMOVIMIENTO=" & DgvMovimiento.Item("DocExt", a).Value, "S").ToString()
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            unidadespendientes = iclsDevuelveDts.DevuelveValor("Cunidade01", "Mgw10008", " WHERE Ciddocum01=" & ultFolio, "S")
                        Else
                            unidadespendientes = iclsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admDocumentos", " WHERE CIDDOCUMENTO=" & ultFolio, "S")
                        End If
                        If bBanAuto = 0 Then
                            unidadespendientes = unidadespendientes - CDbl(DgvMovimiento.Item("cant", a).Value)
                        Else
                            unidadespendientes = unidadespendientes - CDbl(DgvMovimiento.Item("CantAuto", a).Value)
                        End If
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            iClsManttoTablas.operacion("UPDATE Mgw10008 SET Cunidade01=" & unidadespendientes & " WHERE Ciddocum01=" & ultFolio)
                        Else
                            iClsManttoTablas.operacion("UPDATE admDocumentos SET CUNIDADESPENDIENTES=" & unidadespendientes & " WHERE CIDDOCUMENTO=" & ultFolio)
                        End If
                    End If
                Next
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The observations are passed as a parameter and written to the document
                    ' header after all its movements are in place.
                    ConsultaParametros.Ejecuta("UPDATE mgw10008 SET cobserva01=? WHERE ciddocum01=" & idDocumento, sObserv)
                Else
                    ConsultaParametros.Ejecuta("UPDATE admDocumentos SET COBSERVACIONES=? WHERE CIDDOCUMENTO=" & idDocumento, sObserv)
                End If
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Only "AdminPAQ" documents are affected, using the key built from the
                    ' concept, series and folio.
                    Afecta(Llave)
                End If
                ' sFolio was reset to "0" at the start. The success message appears unless
                ' ponFolio is not 0, and sFolio then receives the folio as text.
                If OdbConnection.sFolio = "0" Then
                    If ponFolio = 0 Then
                        MsgBox("El documento con folio " & folio & " se guardó correctamente")
                    End If
                    OdbConnection.sFolio = folio
                End If
                If iUltimoIdent <> 0 Then
                    ' A non-zero iUltimoIdent marks that transacciodocto row with Edotrans 1.
                    iClsManttoTablas.operacion("UPDATE transacciodocto SET Edotrans=1 WHERE iddocto=" & iUltimoIdent)
                End If
            Else
                ' The header was not created, so no movement was written. The SDK code is shown
                ' and returned.
                Call MensajeError(Resp)
                Call f_Termina(0)
                documentoAltonivel = Resp
            End If
        Catch ex As Exception
            ' The exception message is shown and 3 is returned. Whatever the SDK or the SQL
            ' statements had already written stays in place.
            documentoAltonivel = 3
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' A document date as the SDK takes it (the fecha of documentoAltonivel): MM/dd/yyyy,
    ''' whatever the local culture is.
    ''' </summary>
    Public Function FechaSDK(ByVal fecha As Date) As String
        ' InvariantCulture keeps "/" a literal slash, so day 5 of month 3 always gives "03/05/"
        ' followed by the four-digit year.
        Return fecha.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
End Namespace
