' Builds the cost sheet of a product structure. Costos joins the structure rows (dtEstruc) to the
' product records (dtproduc) on product id and fills three caller-supplied tables with components,
' raw materials (clasifi_presi True) and packaging (clasifi_presi False). It then reloads
' listaProc with the process data that costoProd later prices. Prices and rates come from
' single-value lookups through ICLSdevuelveDts, choosing AdminPAQ or adm* table names by
' sTipoSistema. With a cut-off date, output per hour is measured from the order's recorded
' movements instead of mold data, and failed checks show a message box and return 0.
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO.File
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data.Common
Imports System.Security.Authentication
Imports System.Net.Mail


Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' dtcomponente, dtMatPrima and dtEmpaque must arrive empty and without these columns: adding
    ''' an existing column name throws, and rows are addressed by a counter starting at 0. tipoCos
    ''' False takes costs from tblcostosetks; otherwise sQueCosto or the costing method picks the
    ''' source. porcentMer False replaces each process's scrap with porcenVar. fechaC bounds
    ''' historical cost lookups. sFechaCorte together with sOrdProd switches output per hour to
    ''' measured production.
    ''' </summary>
    Function Costos(ByRef dtEstruc As DataTable, ByRef dtproduc As DataTable, ByRef dtcomponente As DataTable, ByRef dtMatPrima As DataTable, ByRef dtEmpaque As DataTable, ByRef ndecimal As Integer, ByRef fechaC As Date, Optional ByRef tipoCos As Boolean = True, Optional ByRef porcentMer As Boolean = True, Optional ByRef porcenVar As Double = 0, Optional ByRef sQueCosto As String = "", Optional ByRef sFechaCorte As String = "", Optional ByRef sOrdProd As String = "") As Byte

        Dim datos As String
        Dim nLinea As Integer = 0
        Dim columcodigoC12 As New DataColumn
        Dim columnombreC As New DataColumn
        Dim columpesoGrC As New DataColumn
        Dim columpesoMrC As New DataColumn
        Dim columporMerC As New DataColumn
        Dim columprodHrC As New DataColumn
        Dim columuniProC As New DataColumn
        Dim columcicloPC As New DataColumn
        Dim columrecHumC As New DataColumn
        Dim columpzaEmpC As New DataColumn
        Dim columprocesC As New DataColumn
        '----------
        dtcomponente.Columns.Add("codigoC12", Type.GetType("System.String"))
        dtcomponente.Columns.Add("nombreC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("pesoGrC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("pesoMrC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("porMerC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("prodHrC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("uniProC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("cicloPC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("recHumC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("pzaEmpC", Type.GetType("System.String"))
        dtcomponente.Columns.Add("proceso", Type.GetType("System.String"))

        Dim columcodigMC As New DataColumn
        Dim columnombrMC As New DataColumn
        Dim columfactoMC As New DataColumn
        Dim columunimeMC As New DataColumn
        Dim columCostoMC As New DataColumn
        Dim columimporMC As New DataColumn

        dtMatPrima.Columns.Add("codigMC", Type.GetType("System.String"))
        dtMatPrima.Columns.Add("nombrMC", Type.GetType("System.String"))
        dtMatPrima.Columns.Add("factoMC", Type.GetType("System.String"))
        dtMatPrima.Columns.Add("unimeMC", Type.GetType("System.String"))
        dtMatPrima.Columns.Add("CostoMC", Type.GetType("System.String"))
        dtMatPrima.Columns.Add("imporMC", Type.GetType("System.String"))

        Dim columcodigEC As New DataColumn
        Dim columnombEmC As New DataColumn
        Dim columfactoEC As New DataColumn
        Dim columunimeEC As New DataColumn
        Dim columCostoEC As New DataColumn
        Dim columimporEC As New DataColumn

        dtEmpaque.Columns.Add("codigEC", Type.GetType("System.String"))
        dtEmpaque.Columns.Add("nombEmC", Type.GetType("System.String"))
        dtEmpaque.Columns.Add("factoEC", Type.GetType("System.String"))
        dtEmpaque.Columns.Add("unimeEC", Type.GetType("System.String"))
        dtEmpaque.Columns.Add("CostoEC", Type.GetType("System.String"))
        dtEmpaque.Columns.Add("imporEC", Type.GetType("System.String"))

        '----componentes----------------------
        For Each i In From estructura In dtEstruc
                    Join producto In dtproduc On estructura("IDPRODU01") Equals producto("CIDPRODU01")
                        Where estructura("idprodu01") = producto("CIDPRODU01") '"Alguna condicion si es necesario"

            ' nLinea points at the row just added, which holds only because dtcomponente started
            ' empty.
            dtcomponente.Rows.Add()
            dtcomponente.Rows(nLinea)("codigoC12") = i.producto("Ccodigop01").ToString.Trim()
            dtcomponente.Rows(nLinea)("nombreC") = i.producto("Cnombrep01").ToString.Trim()
            ' Weights come from the structure's peso_u and peso_c values; a non-numeric value
            ' makes FormatNumber throw.
            dtcomponente.Rows(nLinea)("pesoGrC") = FormatNumber(i.estructura("peso_u").ToString.Trim(), ndecimal, TriState.True, TriState.False, TriState.False)
            dtcomponente.Rows(nLinea)("pesoMrC") = FormatNumber(i.estructura("peso_c").ToString.Trim(), ndecimal, TriState.True, TriState.False, TriState.False)
            ' The process key is resolved to its display name; the same key is used again below
            ' for scrap.
            Dim nomproc As String = ICLSdevuelveDts.DevuelveValor("nombre", "procesos", "WHERE clave='" & i.estructura("proceso").ToString.Trim() & "'", "S").Trim()
            dtcomponente.Rows(nLinea)("proceso") = nomproc
            Dim dato As String
            ' Scrap comes from the process as a fraction and is shown ×100, e.g. 0.035 becomes
            ' 3.50 with two decimals. A process with no value shows 0.00.
            If (porcentMer) Then
                dato = ICLSdevuelveDts.DevuelveValor("Merma", "Procesos", "WHERE Clave='" & i.estructura("proceso").ToString.Trim() & "'", "S").Trim()
                If (dato <> "NULL") Then
                    dtcomponente.Rows(nLinea)("porMerC") = FormatNumber(CDbl(dato) * 100, ndecimal, TriState.True, TriState.False, TriState.False)
                Else
                    dtcomponente.Rows(nLinea)("porMerC") = "0.00"
                End If

            Else
                dtcomponente.Rows(nLinea)("porMerC") = FormatNumber(porcenVar, ndecimal, TriState.True, TriState.False, TriState.False)
            End If

            ' With no cut-off date, output per hour is the mold's P_hora on its level-1 machine
            ' for this product, or 0.00 when none is found.
            If sFechaCorte = "" Then
                dato = ICLSdevuelveDts.DevuelveValor("P_hora", "moldes INNER JOIN  Moldes_maquina ON Moldes.Id_molde=Moldes_maquina.Cve_molde", "WHERE Moldes.Id_molde=" & i.estructura("id_molde").ToString.Trim() & " AND Idprodu01=" & i.estructura("idprodu01").ToString.Trim() & " AND Nivel_maq=1", "S").Trim()
                If dato = "NULL" = True Then
                    dato = "0.00"
                End If

            Else
                ' With a cut-off date, the order's plan start for section 1 (highest suffix first)
                ' is compared with the cut-off. A start after the cut-off, e.g. a difference of -5
                ' days, aborts the whole calculation.
                Dim fechacorte = CDate(FormatDateTime(CDate(sFechaCorte), DateFormat.LongDate))
                Dim fechaini = CDate(ICLSdevuelveDts.DevuelveValor("finicial", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden) + folio))='" & sOrdProd & "' AND seccion=1 ORDER BY sufijo desc", "S").Trim())
                Dim difff = DateDiff(DateInterval.Day, fechaini, fechacorte)
                If (difff < 0) Then
                    MsgBox("La fecha de inicio de produccion es mayor a la fecha de corte")
                    Costos = 0
                    Exit Function
                End If

                Dim canmov As String
                If (sTipoSistema = "AdminPAQ") Then
                    ' Sums the units recorded for this order and product in documents of type 32.
                    ' If there are none, the calculation stops and the message names the
                    ' component.
                    canmov = ICLSdevuelveDts.DevuelveValor("sum(Cunidades) as total", "mgw10010", "WHERE ctextoex01 = '" & sOrdProd & "' AND ciddocum02=32 AND cidprodu01=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim
                Else
                    canmov = ICLSdevuelveDts.DevuelveValor("sum(CUNIDADES) as total", "admMovimientos", "WHERE CTEXTOEXTRA1 = '" & sOrdProd & "' AND CIDDOCUMENTODE=32 AND CIDPRODUCTO=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim
                End If

                If canmov = "NULL" Or canmov = "" Then
                    If (sTipoSistema = "AdminPAQ") Then
                        MsgBox("No se han registrado movimientos de este componete--> " & ICLSdevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "WHERE Cidprodu01=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim)
                    Else
                        MsgBox("No se han registrado movimientos de este componete--> " & ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim)
                    End If
                    Costos = 0
                    Exit Function
                End If
                ' The measured rate assumes 8 working hours per day between start and cut-off,
                ' e.g. 400 units over 10 days gives 400 / 80 = 5 per hour. A same-day start and
                ' cut-off would give zero hours, so 24 is used instead.
                Dim horasprod As Double = 8 * difff
                If horasprod = 0 Then
                    horasprod = 24
                End If

                Dim cantidadProd As Double = canmov / horasprod
                dato = cantidadProd
            End If

            ' dato holds either the lookup text or the computed Double; FormatNumber accepts both.
            dtcomponente.Rows(nLinea)("prodHrC") = FormatNumber(dato, ndecimal, TriState.True, TriState.False, TriState.False)
            ' Cavity count of the mold; when it is "NULL", uniProC stays unset.
            dato = ICLSdevuelveDts.DevuelveValor("N_cav", "moldes", "WHERE id_molde=" & i.estructura("id_molde").ToString.Trim(), "S").Trim()
            If (dato = "NULL" = False) Then
                dtcomponente.Rows(nLinea)("uniProC") = FormatNumber(CDbl(dato), ndecimal, TriState.True, TriState.False, TriState.False)
            End If

            ' Cycle time comes from the same level-1 mold/machine pairing used for P_hora.
            dato = ICLSdevuelveDts.DevuelveValor("ciclo", "moldes INNER JOIN  Moldes_maquina ON Moldes.Id_molde=Moldes_maquina.Cve_molde", "WHERE Moldes.Id_molde=" & i.estructura("id_molde").ToString.Trim() & " AND Idprodu01=" & i.estructura("idprodu01").ToString.Trim() & " AND Nivel_maq=1", "S").Trim()
            If dato = "NULL" = True Then
                dato = "0.00"
            End If
            dtcomponente.Rows(nLinea)("cicloPC") = FormatNumber(dato, ndecimal, TriState.True, TriState.False, TriState.False)
            dtcomponente.Rows(nLinea)("recHumC") = FormatNumber(i.estructura("rh").ToString.Trim(), ndecimal, TriState.True, TriState.False, TriState.False)
            'cantidad producto
            If (sTipoSistema = "AdminPAQ") Then
                ' The product's first extra amount field supplies pzaEmpC.
                dato = ICLSdevuelveDts.DevuelveValor("Cimporte01", "mgw10005", "WHERE Cidprodu01=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim()
            Else
                dato = ICLSdevuelveDts.DevuelveValor("CIMPORTEEXTRA1", "admProductos", "WHERE CIDPRODUCTO=" & i.estructura("idprodu01").ToString.Trim(), "S").Trim()
            End If

            dtcomponente.Rows(nLinea)("pzaEmpC") = FormatNumber(dato, ndecimal, TriState.True, TriState.False, TriState.False)
            nLinea += 1
        Next

        '------------------materias primas -------------------
        nLinea = 0
        ' Raw materials: a code already present in dtMatPrima is updated in place rather than
        ' added a second time.
        For Each i In From estructura In dtEstruc
                    Join producto In dtproduc On estructura("IDPRODU01") Equals producto("CIDPRODU01")
                        Where estructura("clasifi_presi") = True '"Alguna condicion si es necesario"

            ' The quantity is rounded to ndecimal places before it goes into the duplicate search.
            Dim dcantidad As Double = FormatNumber(i.estructura("cantidad"), ndecimal, TriState.True, TriState.False, TriState.False)
            Dim nPosicion As Integer = 0
            ' When buscaelementodt returns nonzero, the row at nPosicion takes the quantity as it
            ' stands after the call. Its amount is then recomputed as quantity × stored cost.
            If buscaelementodt(dtMatPrima, i.producto("Ccodigop01").ToString.Trim(), dcantidad, nPosicion) <> 0 Then
                dtMatPrima.Rows(nPosicion)("factoMC") = dcantidad
                dtMatPrima.Rows(nPosicion)("imporMC") = CDbl(dtMatPrima.Rows(nPosicion)("factoMC")) * CDbl(dtMatPrima.Rows(nPosicion)("CostoMC"))
            Else
                dtMatPrima.Rows.Add()
                dtMatPrima.Rows(nLinea)("codigMC") = i.producto("Ccodigop01").ToString.Trim()
                dtMatPrima.Rows(nLinea)("nombrMC") = i.producto("Cnombrep01").ToString.Trim()
                Dim factoMC As String = FormatNumber(i.estructura("cantidad"), 4, TriState.True, TriState.False, TriState.False)
                dtMatPrima.Rows(nLinea)("factoMC") = FormatNumber(i.estructura("cantidad"), ndecimal, TriState.True, TriState.False, TriState.False)

                '-----Unidad empaque producto
                dtMatPrima.Rows(nLinea)("unimeMC") = i.producto("Cdesplie01")

                Dim dcost As String = Nothing
                If (sTipoSistema = "AdminPAQ") Then
                    ' The control value picks the price source: 17 or 9 take the newest cost layer
                    ' by CFECHA, and any other value goes to the semi-finished branch.
                    datos = ICLSdevuelveDts.DevuelveValor("CCONTROL01", "mgw10005", "where Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                Else
                    datos = ICLSdevuelveDts.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                End If

                If datos = "17" Or datos = "9" Then     '---------Materia prima
                    If (sTipoSistema = "AdminPAQ") Then
                        dcost = ICLSdevuelveDts.DevuelveValor("CCOSTO", "MGw10025", "where CIDPRODU01=" & i.producto("CIDPRODU01").ToString.Trim() & " order by CFECHA desc", "S").Trim()
                    Else
                        dcost = ICLSdevuelveDts.DevuelveValor("CCOSTO", "admCapasProducto", "where CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim() & " order by CFECHA desc", "S").Trim()

                    End If
                    If dcost <> "NULL" Then
                        dtMatPrima.Rows(nLinea)("CostoMC") = FormatNumber(CDbl(dcost), ndecimal, TriState.True, TriState.False, TriState.False)
                    Else
                        dtMatPrima.Rows(nLinea)("CostoMC") = "0.00"
                    End If
                Else                                    '--------Producto semiterminado
                    If (tipoCos = False) Then   '-------Contable
                        ' Costs are read from tblcostosetks by product id, with 0.00 when there is
                        ' no row.
                        Dim costoC As String = ICLSdevuelveDts.DevuelveValor("Costo", "tblcostosetks", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                        If costoC <> "NULL" Then
                            dtMatPrima.Rows(nLinea)("CostoMC") = FormatNumber(CDbl(costoC), ndecimal, TriState.True, TriState.False, TriState.False)
                        Else
                            dtMatPrima.Rows(nLinea)("CostoMC") = "0.00"
                        End If
                    Else
                        ' sQueCosto names the source: the standard cost on the product, or the
                        ' historical average or last cost dated on or before fechaC for warehouse
                        ' 0. Any other text falls back to dCostoDir.
                        Select Case sQueCosto
                            Case "Costo Estandar"
                                If (sTipoSistema = "AdminPAQ") Then
                                    dcost = ICLSdevuelveDts.DevuelveValor("CCOSTOES01", "Mgw10005", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                                Else
                                    dcost = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                                End If
                                Exit Select
                            Case "Costo Promedio"
                                If (sTipoSistema = "AdminPAQ") Then
                                    dcost = ICLSdevuelveDts.DevuelveValor("Ccostoh", "Mgw10017", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaC.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim()
                                Else
                                    dcost = ICLSdevuelveDts.DevuelveValor("CCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaC.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim()
                                End If
                                Exit Select
                            Case "Ultimo Costo"
                                If (sTipoSistema = "AdminPAQ") Then
                                    dcost = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaC.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim()
                                Else
                                    dcost = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaC.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim()
                                End If
                                Exit Select
                            Case Else
                                ' Str turns the Double back into text, with a leading space for
                                ' positive numbers, which CDbl below accepts.
                                dcost = Str(dCostoDir(i.producto("Ccodigop01").ToString.Trim(), i.producto("CIDPRODU01").ToString.Trim(), "", ""))
                                Exit Select
                        End Select

                        If dcost <> "NULL" Then
                            dtMatPrima.Rows(nLinea)("CostoMC") = FormatNumber(CDbl(dcost), ndecimal, TriState.True, TriState.False, TriState.False)
                        Else
                            dtMatPrima.Rows(nLinea)("CostoMC") = "0.00"
                        End If
                    End If

                End If
                '--------IMPORTE----------
                Dim cosiguiente As String = Nothing
                If (sTipoSistema = "AdminPAQ") Then
                    ' factconv is a unit-conversion factor found by product code. When present,
                    ' the amount is quantity × factor × price, e.g. 2.5 × 1000 × 0.02 = 50;
                    ' otherwise it is quantity × price.
                    cosiguiente = ICLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion INNER JOIN mgw10005 ON unidad_conversion.cidprodu01=mgw10005.cidprodu01", "WHERE ccodigop01='" & dtMatPrima.Rows(nLinea)("codigMC") & "'", "S").Trim()
                Else
                    cosiguiente = ICLSdevuelveDts.DevuelveValor("factconv", "unidad_conversion INNER JOIN admproductos ON unidad_conversion.cidprodu01=admproductos.cidproducto", "WHERE ccodigoproducto='" & dtMatPrima.Rows(nLinea)("codigMC") & "'", "S").Trim()
                End If

                Dim precio As Double
                If (dtMatPrima.Rows(nLinea)("CostoMC") = "") Then
                    precio = 0
                Else
                    precio = dtMatPrima.Rows(nLinea)("CostoMC")
                End If
                If (cosiguiente <> "NULL") Then


                    dtMatPrima.Rows(nLinea)("imporMC") = FormatNumber(CDbl(dtMatPrima.Rows(nLinea)("factoMC")) * cosiguiente * precio, ndecimal, TriState.True, TriState.False, TriState.True)
                Else
                    dtMatPrima.Rows(nLinea)("imporMC") = FormatNumber((CDbl(dtMatPrima.Rows(nLinea)("factoMC")) * precio), ndecimal, TriState.False, TriState.False, TriState.False)
                End If
                '---------------
                nLinea += 1
            End If

        Next

        '-------empaque------------------------
        nLinea = 0
        ' Packaging rows are merged by code in dtEmpaque the same way as raw materials.
        For Each i In From estructura In dtEstruc
                    Join producto In dtproduc On estructura("IDPRODU01") Equals producto("CIDPRODU01")
                        Where estructura("clasifi_presi") = False '"Alguna condicion si es necesario"

            ' Unlike raw materials, the quantity is not rounded before the duplicate search; it is
            ' rounded only when stored.
            Dim dcantidad As Double = i.estructura("cantidad")
            Dim nPosicion As Integer = 0
            If buscaelementodt(dtEmpaque, i.producto("Ccodigop01").ToString.Trim(), dcantidad, nPosicion) <> 0 Then
                dtEmpaque.Rows(nPosicion)("factoEC") = FormatNumber(dcantidad, ndecimal, TriState.True, TriState.False, TriState.False)
                dtEmpaque.Rows(nPosicion)("imporEC") = FormatNumber(CDbl(dtEmpaque.Rows(nPosicion)("factoEC")) * CDbl(dtEmpaque.Rows(nPosicion)("CostoEC")), ndecimal, TriState.True, TriState.False, TriState.False)

            Else
                dtEmpaque.Rows.Add()

                dtEmpaque.Rows(nLinea)("codigEC") = i.producto("Ccodigop01").ToString.Trim()
                dtEmpaque.Rows(nLinea)("nombEmC") = i.producto("Cnombrep01").ToString.Trim()
                dtEmpaque.Rows(nLinea)("factoEC") = FormatNumber(i.estructura("cantidad"), ndecimal, TriState.True, TriState.False, TriState.False)
                '-----Unidad empaque producto
                dtEmpaque.Rows(nLinea)("unimeEC") = i.producto("Cdesplie01")
                If (tipoCos = False) Then
                    ' Costs come from tblcostosetks by product id, with a formatted 0 when there
                    ' is no row.
                    datos = ICLSdevuelveDts.DevuelveValor("Costo", "tblcostosetks", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim(), "S").Trim()
                    If datos <> "NULL" Then
                        dtEmpaque.Rows(nLinea)("CostoEC") = FormatNumber(CDbl(datos), ndecimal, TriState.True, TriState.False, TriState.True)

                    Else
                        dtEmpaque.Rows(nLinea)("CostoEC") = FormatNumber(0, ndecimal, TriState.True, TriState.True, TriState.False)

                    End If
                Else
                    Dim cosdato As String
                    If (sTipoSistema = "AdminPAQ") Then
                        ' The product's costing method, looked up by code, picks the price.
                        ' Methods 1 and 2 take the last cost dated on or before fechaC for
                        ' warehouse 0, and 3 and 4 take the standard cost. Any other method keeps
                        ' "0".
                        datos = ICLSdevuelveDts.DevuelveValor("Cmetodoc01", "Mgw10005", "WHERE Ccodigop01='" & i.producto("Ccodigop01").ToString.Trim() & "'", "S").Trim()
                    Else
                        datos = ICLSdevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "WHERE CCODIGOPRODUCTO='" & i.producto("Ccodigop01").ToString.Trim() & "'", "S").Trim()
                    End If

                    cosdato = "0"
                    Select Case datos
                        Case 1
                            If (sTipoSistema = "AdminPAQ") Then
                                cosdato = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaC.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim()
                            Else
                                cosdato = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaC.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim()
                            End If
                            Exit Select
                        Case 2
                            If (sTipoSistema = "AdminPAQ") Then
                                cosdato = ICLSdevuelveDts.DevuelveValor("Cultimoc01", "Mgw10017", "WHERE Cidprodu01=" & i.producto("CIDPRODU01").ToString.Trim() & " AND cidalmacen=0 AND Cfechaco01<=" & fechaC.ToString("{^yyyy/MM/dd}") & "order BY Cfechaco01 desc", "S").Trim()
                            Else
                                cosdato = ICLSdevuelveDts.DevuelveValor("CULTIMOCOSTOH", "admCostosHistoricos", "WHERE CIDPRODUCTO=" & i.producto("CIDPRODU01").ToString.Trim() & " AND CIDALMACEN=0 AND CFECHACOSTOH<='" & fechaC.ToString("yyyyMMdd") & "' order BY CFECHACOSTOH desc", "S").Trim()
                            End If
                            Exit Select
                        Case 3, 4
                            If (sTipoSistema = "AdminPAQ") Then
                                cosdato = ICLSdevuelveDts.DevuelveValor("Ccostoes01", "Mgw10005", "WHERE Ccodigop01='" & i.producto("Ccodigop01").ToString.Trim() & "'", "S").Trim()
                            Else
                                cosdato = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "WHERE CCODIGOPRODUCTO='" & i.producto("Ccodigop01").ToString.Trim() & "'", "S").Trim()
                            End If

                            Exit Select
                    End Select
                    ' A "NULL" result leaves CostoEC unset and becomes 0 for imporEC, which here
                    ' holds the unit cost itself.
                    If cosdato <> "NULL" Then
                        dtEmpaque.Rows(nLinea)("CostoEC") = FormatNumber(CDbl(cosdato), ndecimal, TriState.True, TriState.False, TriState.True)
                    Else
                        cosdato = "0"
                    End If
                    dtEmpaque.Rows(nLinea)("imporEC") = FormatNumber(CDbl(cosdato), ndecimal, TriState.True, TriState.False, TriState.True)
                End If
                '------------
                nLinea += 1
            End If
        Next


        ' Rebuilds listaProc for costoProd from the raw-material structure rows, skipping rows
        ' with no process key. Clearing first drops whatever llenaLista or an earlier call had
        ' loaded.
        Dim dtttemp = From estructura In dtEstruc
                      Where estructura("clasifi_presi") = True '"Alguna condicion si es necesario"
        listaProc.Clear()
        Dim kk As Integer = 0
        Dim ncont As Integer = dtttemp.Count
        For Each row In dtttemp
            Dim xprced = row("proceso").ToString.Trim
            If row("proceso").ToString.Trim <> "" Then
                Dim dato As String = Nothing
                ' Output per hour follows the same two rules as for components: the mold's P_hora
                ' with "NULL" read as 0, or measured units per 8-hour day from the order's start
                ' to the cut-off.
                If sFechaCorte = "" Then
                    dato = ICLSdevuelveDts.DevuelveValor("P_hora", "moldes INNER JOIN  Moldes_maquina ON Moldes.Id_molde=Moldes_maquina.Cve_molde", "WHERE Moldes.Id_molde=" & row("id_molde").ToString.Trim() & " AND Idprodu01=" & row("idprodu01").ToString.Trim() & " AND Nivel_maq=1", "S").Trim()
                    If dato = "NULL" Then
                        dato = 0
                    End If

                Else
                    Dim fechacorte = CDate(FormatDateTime(CDate(sFechaCorte), DateFormat.LongDate))
                    ' Here the start date comes from the order's plan row whose padre is '0'.
                    Dim fechaini = CDate(ICLSdevuelveDts.DevuelveValor("finicial", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden) + folio))='" & sOrdProd & "' AND padre='0'", "S").Trim())
                    Dim difff = DateDiff(DateInterval.Day, fechaini, fechacorte)

                    Dim canmov As String
                    If (sTipoSistema = "AdminPAQ") Then
                        canmov = ICLSdevuelveDts.DevuelveValor("sum(Cunidades) as total", "mgw10010", "WHERE ctextoex01 = '" & sOrdProd & "' AND ciddocum02=32 AND cidprodu01=" & row("idprodu01").ToString.Trim(), "S").Trim
                    Else
                        canmov = ICLSdevuelveDts.DevuelveValor("sum(CUNIDADES) as total", "admMovimientos", "WHERE CTEXTOEXTRA1 = '" & sOrdProd & "' AND CIDDOCUMENTODE=32 AND CIDPRODUCTO=" & row("idprodu01").ToString.Trim(), "S").Trim
                    End If


                    If canmov = "NULL" Or canmov = "" Then
                        If (sTipoSistema = "AdminPAQ") Then
                            MsgBox("No se han registrado movimientos de este componete--> " & ICLSdevuelveDts.DevuelveValor("cnombrep01", "mgw10005", "WHERE Cidprodu01=" & row("idprodu01").ToString.Trim(), "S").Trim)
                        Else
                            MsgBox("No se han registrado movimientos de este componete--> " & ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & row("idprodu01").ToString.Trim(), "S").Trim)
                        End If

                        Costos = 0
                        Exit Function
                    End If
                    ' Zero days again counts as 24 hours, e.g. 120 units on the same day gives 5
                    ' per hour.
                    Dim horasprod As Double = 8 * difff
                    If horasprod = 0 Then
                        horasprod = 24
                    End If

                    Dim cantidadProd As Double = canmov / horasprod
                    dato = cantidadProd

                End If
                ' Each entry carries mold, process key, product, output per hour and rh. costoProd
                ' matches on the process key and divides by Dprod_hr.
                Dim cposx As New ClsConceptosCos
                cposx.DidMolde = (row("Id_molde"))
                cposx.DcveProceso = (row("proceso"))
                cposx.DidProdu = (row("Idprodu01"))

                cposx.Dprod_hr = (dato)
                cposx.DrH = row("rh")

                listaProc.Add(cposx)
            End If
            kk += 1
        Next

        ' Reaching this point means every section was filled; the Boolean converts to a nonzero
        ' Byte, while failures return 0.
        Costos = True
    End Function


End Class

'----------------------------------------------------
End Namespace
