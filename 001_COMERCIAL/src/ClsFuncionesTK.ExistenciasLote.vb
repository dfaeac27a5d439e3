' Computes net stock per lot for one product. It pulls movement rows from one of two table
' layouts, chosen by OdbConnection.sTipoSistema, and adds rows from the MOV_EMBARQUE table. All
' rows are merged into one table and sorted into inflow and outflow groups by the tag in
' CIDDOCUM02. That same table is then emptied and refilled with one running total per trimmed lot
' text. Optional passes drop lots whose stock rounds to zero and fill each lot's customer name
' from a document whose folio is cut out of the lot text.
Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    ''' <summary>
    ''' Cidprodu01B selects the product and SFiltroAlm is a raw SQL condition pasted into each WHERE
    ''' clause, so it must be valid for whichever layout is active. LotesCeroB = 1 removes
    ''' zero-stock lots, RequiereCliB = 1 fills CRAZONSO01, and an empty LoteEspecifico means all
    ''' lots. None of the ByRef arguments is reassigned here.
    ''' </summary>
    Public Function ExistenciasLote(ByRef Cidprodu01B As Integer, ByRef SFiltroAlm As String, ByRef LotesCeroB As Byte, ByVal RequiereCliB As Byte, ByVal LoteEspecifico As String) As DataTable
        Dim DtsMovtos2 As New DataTable
        Dim Dts_MovCompras As New DataTable
        Dim Dts_MovEmbarcados As New DataTable
        ' Both concept keys are looked up once and then excluded from the main movement queries by
        ' comparing them with each concept's trimmed code.
        Dim CancelaVta As String = Trim(ICLSdevuelveDts.DevuelveValor("Clave", "tblconceptostk", "Where ident=2712174 and CtipoDoc=3042", "S"))
        Dim Cconceptoajuste As String = Trim(ICLSdevuelveDts.DevuelveValor("Clave", "tblconceptostk", "Where ident=8240130 and CtipoDoc=676188", "S"))
        ' With a specific lot, every query also matches the trimmed lot text, with single quotes
        ' doubled so the value stays inside its SQL literal.
        If LoteEspecifico = "" Then
            ' Each branch aliases its columns to the same short names (CTEXTOEX02, CUNIDADES,
            ' CIDDOCUM02 and so on), so everything after the queries reads one column set whatever
            ' the layout.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                DtsMovtos2 = ICLSdevuelveDts.DevuelveDTS("TRIM(UPPER(M10.CTEXTOEX02)) AS CTEXTOEX02, M10.CUNIDADES, M8.CRAZONSO01, M8.CIDCONCE01, M8.CIDDOCUM01, M10.CIDMOVIM01, M10.CIDMOVTO02, M5.CIDPRODU01, M5.CNOMBREP01, M5.CCODIGOP01, M8.CFECHA, M8.CSERIEDO01, M8.CFOLIO, M6.CNOMBREC01, M10.CIDALMACEN, M10.CMOVTOOC01, M10.CIDMOVTO01, M10.CAFECTAE01, M8.CIDDOCUM02, M6.CCODIGOC01", "MGW10010 M10 LEFT JOIN MGW10008 M8 ON M10.CIDDOCUM01=M8.CIDDOCUM01 AND M8.CCANCELADO=0 INNER JOIN MGW10006 M6 ON M8.CIDCONCE01=M6.CIDCONCE01 INNER JOIN MGW10005 M5 ON M10.cidprodu01=M5.cidprodu01 AND M5.CTIPOPRO01=1 AND M5.cidprodu01=" & Cidprodu01B, " WHERE (M10.CAFECTAE01=1 OR M10.CAFECTAE01=2) AND " & SFiltroAlm & " AND (M8.CIDCONCE01!=3 AND (alltrim(M6.CCODIGOC01)!='" & CancelaVta & "' and alltrim(M6.CCODIGOC01)!='" & Cconceptoajuste & "')) ORDER BY M8.CIDDOCUM02 ASC").Tables(0)
            Else
                DtsMovtos2 = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(UPPER(M10.CTEXTOEXTRA2))) AS CTEXTOEX02, M10.CUNIDADES, M8.CRAZONSOCIAL CRAZONSO01, M8.CIDCONCEPTODOCUMENTO CIDCONCE01, M8.CIDDOCUMENTO CIDDOCUM01, M10.CIDMOVIMIENTO CIDMOVIM01, M10.CIDMOVTOORIGEN CIDMOVTO02, M5.CIDPRODUCTO CIDPRODU01, M5.CNOMBREPRODUCTO CNOMBREP01, M5.CCODIGOPRODUCTO CCODIGOP01, M8.CFECHA, M8.CSERIEDOCUMENTO CSERIEDO01, M8.CFOLIO, M6.CNOMBRECONCEPTO  CNOMBREC01, M10.CIDALMACEN, M10.CMOVTOOCULTO CMOVTOOC01, M10.CMOVTOOCULTO CIDMOVTO01, M10.CAFECTAEXISTENCIA CAFECTAE01, M8.CIDDOCUMENTODE CIDDOCUM02, M6.CCODIGOCONCEPTO CCODIGOC01", "admMovimientos M10 LEFT JOIN admDocumentos M8 ON M10.CIDDOCUMENTO=M8.CIDDOCUMENTO AND M8.CCANCELADO=0 INNER JOIN admConceptos M6 ON M8.CIDCONCEPTODOCUMENTO=M6.CIDCONCEPTODOCUMENTO INNER JOIN admProductos M5 ON M10.CIDPRODUCTO=M5.CIDPRODUCTO AND M5.CTIPOPRODUCTO=1 AND M5.CIDPRODUCTO=" & Cidprodu01B, "WHERE (M10.CAFECTAEXISTENCIA=1 OR M10.CAFECTAEXISTENCIA=2) AND " & SFiltroAlm & " AND (M8.CIDCONCEPTODOCUMENTO!=3 AND (Rtrim(LTRIM(M6.CCODIGOConcepto))!='" & CancelaVta & "' and Rtrim(LTRIM(M6.CCODIGOCONCEPTO))!='" & Cconceptoajuste & "')) ORDER BY M8.CIDDOCUMENTO ASC").Tables(0)
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Hidden movements (CMOVTOOC01 = 1) are labelled 'TRASPASOS' and tagged 32 in
                ' CIDDOCUM02, which later puts them in the outflow group.
                Dts_MovCompras = ICLSdevuelveDts.DevuelveDTS("TRIM(UPPER(CTEXTOEX02)) AS CTEXTOEX02, CUNIDADES, CIDMOVIM01, CIDMOVTO02, CIDPRODU01, 'TRASPASOS' AS CNOMBREC01, CIDALMACEN, CMOVTOOC01, CIDMOVTO01, CAFECTAE01,  32 AS CIDDOCUM02", "mgw10010", "WHERE " & SFiltroAlm & " AND CMOVTOOC01=1 AND CIDPRODU01=" & Cidprodu01B).Tables(0)
            Else
                Dts_MovCompras = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(UPPER(CTEXTOEXTRA2))) AS CTEXTOEX02,CUNIDADES,CIDMOVIMIENTO,CIDMOVTOORIGEN CIDMOVTO02,CIDPRODUCTO CIDPRODU01,'TRASPASOS' AS CNOMBREC01,CIDALMACEN,CMOVTOOCULTO CMOVTOOC01,CIDMOVTOOWNER CIDMOVTO01,CAFECTAEXISTENCIA CAFECTAE01,32 AS CIDDOCUM02", "admMovimientos", "WHERE " & SFiltroAlm & " AND CMOVTOOCULTO=1 AND CIDPRODUCTO=" & Cidprodu01B).Tables(0)
            End If

            ' Shipment rows are tagged 33 in CIDDOCUM02, which makes them the inflow group, and
            ' get CIDALMACEN 0. In this all-lots branch they are not filtered by SFiltroAlm.
            Dts_MovEmbarcados = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(LOTE)) AS CTEXTOEX02, CANTIDAD AS CUNIDADES, MOVORIGEN AS CIDMOVIM01, CIDPRODU01, 'EMBARQUES' AS CNOMBREC01, 0 AS CIDALMACEN, FOLIO, 2 AS CAFECTAE01, 33 AS CIDDOCUM02", "MOV_EMBARQUE", " WHERE cidprodu01=" & Cidprodu01B).Tables(0)
        Else
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                DtsMovtos2 = ICLSdevuelveDts.DevuelveDTS("ALLTRIM(UPPER(M10.CTEXTOEX02)) AS CTEXTOEX02, M10.CUNIDADES,'' AS MOVIMIENTO, M8.CRAZONSO01, M8.CIDCONCE01, M8.CIDDOCUM01, M10.CIDMOVIM01, M10.CIDMOVTO02, M5.CIDPRODU01, M5.CNOMBREP01, M5.CCODIGOP01, M8.CFECHA, M8.CSERIEDO01, M8.CFOLIO, M6.CNOMBREC01, M10.CIDALMACEN, M10.CMOVTOOC01, M10.CIDMOVTO01, M10.CAFECTAE01, M8.CIDDOCUM02, M6.CCODIGOC01", "MGW10010 M10 LEFT JOIN MGW10008 M8 ON M10.CIDDOCUM01=M8.CIDDOCUM01 AND M8.CCANCELADO=0 INNER JOIN MGW10006 M6 ON M8.CIDCONCE01=M6.CIDCONCE01 INNER JOIN MGW10005 M5 ON M10.cidprodu01=M5.cidprodu01 AND M5.CTIPOPRO01=1 AND M5.cidprodu01=" & Cidprodu01B, " WHERE alltrim(M10.CTEXTOEX02)='" & Replace(LoteEspecifico, "'", "''") & "' AND (M10.CAFECTAE01=1 OR M10.CAFECTAE01=2) AND " & SFiltroAlm & " AND (M8.CIDCONCE01!=3 AND (alltrim(M6.CCODIGOC01)!='" & CancelaVta & "' and alltrim(M6.CCODIGOC01)!='" & Cconceptoajuste & "')) ORDER BY M8.CIDDOCUM02 ASC").Tables(0)
            Else
                DtsMovtos2 = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(UPPER(M10.CTEXTOEXTRA2))) AS CTEXTOEX02, M10.CUNIDADES,'' AS MOVIMIENTO, M8.CRAZONSOCIAL CRAZONSO01,M8.CIDCONCEPTODOCUMENTO CIDCONCE01,M8.CIDDOCUMENTO CIDDOCUM01,M10.CIDMOVIMIENTO CIDMOVIM01, M10.CIDMOVTOORIGEN CIDMOVTO02,M5.CIDPRODUCTO CIDPRODU01,M5.CNOMBREPRODUCTO CNOMBREP01, M5.CCODIGOPRODUCTO CCODIGOP01, M8.CFECHA, M8.CSERIEDOCUMENTO CSERIEDO01, M8.CFOLIO, M6.CNOMBRECONCEPTO CNOMBREC01, M10.CIDALMACEN, M10.CMOVTOOCULTO CMOVTOOC01, M10.CMOVTOOCULTO CIDMOVTO01, M10.CAFECTAEXISTENCIA CAFECTAE01, M8.CIDDOCUMENTODE CIDDOCUM02, M6.CCODIGOCONCEPTO CCODIGOC01", "admMovimientos M10 LEFT JOIN admDocumentos M8 ON M10.CIDDOCUMENTO=M8.CIDDOCUMENTO AND M8.CCANCELADO=0 INNER JOIN admConceptos M6 ON M8.CIDCONCEPTODOCUMENTO=M6.CIDCONCEPTODOCUMENTO INNER JOIN admProductos M5 ON M10.CIDPRODUCTO=M5.CIDPRODUCTO AND M5.CTIPOPRODUCTO=1 AND M5.CIDPRODUCTO=" & Cidprodu01B, "WHERE Rtrim(LTRIM(M10.CTEXTOEXTRA2))='" & Replace(LoteEspecifico, "'", "''") & "' AND (M10.CAFECTAEXISTENCIA=1 OR M10.CAFECTAEXISTENCIA=2) AND " & SFiltroAlm & " AND (M8.CIDCONCEPTODOCUMENTO!=3 AND (Rtrim(LTRIM(M6.CCODIGOCONCEPTO))!='" & CancelaVta & "' and Rtrim(LTRIM(M6.CCODIGOCONCEPTO))!='" & Cconceptoajuste & "')) ORDER BY M8.CIDDOCUMENTODE ASC").Tables(0)
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Dts_MovCompras = ICLSdevuelveDts.DevuelveDTS("TRIM(UPPER(CTEXTOEX02)) AS CTEXTOEX02, CUNIDADES, CIDMOVIM01, CIDMOVTO02, CIDPRODU01, 'TRASPASOS' AS CNOMBREC01, CIDALMACEN, CMOVTOOC01, CIDMOVTO01, CAFECTAE01,  32 AS CIDDOCUM02", "mgw10010", "WHERE " & SFiltroAlm & " AND CMOVTOOC01=1 AND CIDPRODU01=" & Cidprodu01B & " AND alltrim(CTEXTOEX02)='" & Replace(LoteEspecifico, "'", "''") & "'").Tables(0)
            Else
                Dts_MovCompras = ICLSdevuelveDts.DevuelveDTS("RTRIM(LTRIM(UPPER(CTEXTOEXTRA2))) AS CTEXTOEX02,CUNIDADES,CIDMOVIMIENTO,CIDMOVTOORIGEN CIDMOVTO02,CIDPRODUCTO,'TRASPASOS' AS CNOMBREC01,CIDALMACEN,CMOVTOOCULTO CMOVTOOC01,CIDMOVTOOWNER CIDMOVTO01,CAFECTAEXISTENCIA CAFECTAE01,32 AS CIDDOCUM02", "admMovimientos", "WHERE " & SFiltroAlm & " AND CMOVTOOCULTO=1 AND CIDPRODUCTO=" & Cidprodu01B & " AND Rtrim(LTRIM(CTEXTOEXTRA2))='" & Replace(LoteEspecifico, "'", "''") & "'").Tables(0)
            End If

            ' Unlike the all-lots branch, this one applies SFiltroAlm to MOV_EMBARQUE too, so the
            ' condition must also be valid against that table.
            Dts_MovEmbarcados = ICLSdevuelveDts.DevuelveDTS("TRIM(LOTE) AS CTEXTOEX02, CANTIDAD AS CUNIDADES, MOVORIGEN AS CIDMOVIM01, CIDPRODU01, 'EMBARQUES' AS CNOMBREC01, 0 AS CIDALMACEN, FOLIO, 2 AS CAFECTAE01, 33 AS CIDDOCUM02", "MOV_EMBARQUE", "WHERE " & SFiltroAlm & " AND CIDPRODU01=" & Cidprodu01B & " AND alltrim(LOTE)='" & Replace(LoteEspecifico, "'", "''") & "'").Tables(0)
        End If

        ' The secondary queries use the main query's column aliases, so the imported rows fill the
        ' same columns of DtsMovtos2.
        Dim PosIniFinC As Integer = Dts_MovCompras.Rows.Count - 1
        For I As Integer = 0 To PosIniFinC
            DtsMovtos2.ImportRow(Dts_MovCompras.Rows(I))
        Next
        Dim PosIniFinE As Integer = Dts_MovEmbarcados.Rows.Count - 1
        For I As Integer = 0 To PosIniFinE
            DtsMovtos2.ImportRow(Dts_MovEmbarcados.Rows(I))
        Next

        Dim EncabezadosB As New DataTable
        Dim MovimientosB As New DataTable
        ' Clone copies only the column schema, so both groups start empty but accept rows from
        ' DtsMovtos2.
        EncabezadosB = DtsMovtos2.Clone
        MovimientosB = DtsMovtos2.Clone

        Dim Entradas As Boolean
        Dim Salidas As Boolean
        Dim LoteET As String
        Dim FolioDoc As Integer
        Dim RowM As DataRow
        ' Rows with a blank lot are dropped. Rows tagged 33 become inflows, rows tagged 32 become
        ' outflows, and every other tag is discarded. Each row is deleted after sorting, so the
        ' table is emptied and reused to hold the totals.
        For Each RowM In DtsMovtos2.Rows
            FolioDoc = RowM("CIDDOCUM02")
            LoteET = Trim(RowM("CTEXTOEX02"))
            If LoteET <> "" Then
                Entradas = FolioDoc = 33
                If Entradas Then
                    EncabezadosB.ImportRow(RowM)
                Else
                    Salidas = FolioDoc = 32
                    If Salidas Then
                        MovimientosB.ImportRow(RowM)
                    End If
                End If
            End If
            RowM.Delete()
        Next
        ' Committing the deletions leaves DtsMovtos2 with no rows, which the inflow loop relies on
        ' for its first-row case.
        DtsMovtos2.AcceptChanges()

        Dim LoteE As String
        Dim ExistenciasL As Double
        Dim AlmacenMovE As Integer
        Dim RowE As DataRow
        ' Inflows are summed per lot: each row adds its units to the first total row with the same
        ' trimmed lot, or becomes a new total row. Matching ignores the warehouse. For example,
        ' lot A rows of 10 and 5 give one A row of 15.
        For Each RowE In EncabezadosB.Rows
            LoteE = Trim(RowE("CTEXTOEX02"))
            ExistenciasL = RowE("CUNIDADES")
            AlmacenMovE = RowE("cidalmacen")
            If DtsMovtos2.Rows.Count = 0 Then
                DtsMovtos2.ImportRow(RowE)
            Else
                Dim No_if_Salidas As Byte = 0
                Dim RowS As DataRow
                Dim Lote As String
                Dim Unidades As Double
                Dim AlmacenMovEnt As Integer
                For Each RowS In DtsMovtos2.Rows
                    ' CUNIDADES goes through Trim and is converted back to Double.
                    Lote = Trim(RowS("CTEXTOEX02")) : Unidades = Trim(RowS("CUNIDADES")) : AlmacenMovEnt = RowS("Cidalmacen")
                    If Lote = LoteE Then
                        RowS("CUNIDADES") = Unidades + ExistenciasL
                        No_if_Salidas = 1
                        Exit For
                    End If
                Next
                ' A flag of 0 means no total row exists for this lot yet, so the inflow row itself
                ' becomes that lot's total.
                Dim Actualizado As Byte = No_if_Salidas
                If Actualizado = 0 Then
                    DtsMovtos2.ImportRow(RowE)
                End If
            End If
        Next

        LoteE = "" : ExistenciasL = 0.0 : AlmacenMovE = 0
        Dim RowE1 As DataRow
        Dim RowS1 As DataRow
        Dim LoteS As String
        Dim AlmacenMovS As Integer
        ' Outflows are applied after all inflows, so the order of rows never matters. Lot A at 15
        ' minus an outflow of 4 ends at 11.
        For Each RowE1 In MovimientosB.Rows
            LoteE = Trim(RowE1("CTEXTOEX02"))
            ExistenciasL = RowE1("CUNIDADES")
            AlmacenMovE = RowE1("cidalmacen")
            ' If no entry rows exist, the outflow row is added with its units taken from zero, so a
            ' lot with only outflows of 4 and 3 ends at -7.
            If DtsMovtos2.Rows.Count = 0 Then
                DtsMovtos2.ImportRow(RowE1)
                DtsMovtos2.Rows(0)("CUNIDADES") = -ExistenciasL
            Else
                Dim UnidadesS As Double = 0.0
                Dim No_if_Salidas As Byte = 0
                ' Only the first matching row is reduced, and the match uses trimmed lot text
                ' alone, as in the inflow loop.
                For Each RowS1 In DtsMovtos2.Rows
                    LoteS = Trim(RowS1("CTEXTOEX02")) : UnidadesS = Trim(RowS1("CUNIDADES")) : AlmacenMovS = RowS1("Cidalmacen")
                    If LoteS = LoteE Then
                        RowS1("CUNIDADES") = UnidadesS - ExistenciasL : No_if_Salidas = 1
                        Exit For
                    End If
                Next
                Dim ActualizadoS As Byte = No_if_Salidas
                ' An outflow whose lot has no total row shows one modal message per row and
                ' changes nothing, so its units are dropped from the result.
                If ActualizadoS = 0 Then
                    MessageBox.Show("Movimiento de salida sin Entradas")
                    ExistenciasL = 0.0 : LoteS = ""
                End If
            End If
        Next

        If LotesCeroB = 1 Then
            For Each RowL1 As DataRow In DtsMovtos2.Rows
                ' The Integer conversion rounds before the zero test, so 0.4 units is removed as
                ' zero, while -0.6 becomes -1 and is kept.
                Dim ExistenciasT As Integer = RowL1("CUNIDADES")
                If ExistenciasT = 0 Then
                    RowL1.Delete()
                End If
            Next
        End If

        ' This commits the deletions before the customer pass, because reading a field of a
        ' deleted row that is still in the collection throws.
        DtsMovtos2.AcceptChanges()

        If RequiereCliB = 1 Then
            For Each RowL1 As DataRow In DtsMovtos2.Rows
                Dim NoRng As Integer
                Dim LongitudL As Integer = Len(Trim(RowL1("CTEXTOEX02")))
                ' The folio is everything from the ninth character of the trimmed lot, because the
                ' requested length always reaches the end. For example, "ABCDEFGH1234" gives 1234,
                ' which is converted to Integer for the lookup.
                NoRng = Mid(Trim(RowL1("CTEXTOEX02")), 9, LongitudL - 3)
                Dim ClienteT As String
                ' The folio is looked up in concept-2 documents, and that document's business name
                ' becomes the lot's CRAZONSO01.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ClienteT = ICLSdevuelveDts.DevuelveValor("CRAZONSO01", "mgw10008", " Where CIDCONCE01=2 and cFolio=" & NoRng, "S")
                Else
                    ClienteT = ICLSdevuelveDts.DevuelveValor("CRAZONSOCIAL", "admDocumentos", " Where CIDCONCEPTODOCUMENTO=2 and cFolio=" & NoRng, "S")
                End If
                ' A lookup with no match comes back as the text "NULL", which is replaced by a
                ' visible marker so the row is not left blank.
                If ClienteT = "NULL" Then ClienteT = " =>  - Revisar periodos anteriores <= "
                RowL1("CRAZONSO01") = Trim(ClienteT)
            Next
        End If

        ' The result has one row per lot with its net units. Its other columns come from the first
        ' inflow row seen for that lot, or from the first outflow row if the table was empty when
        ' outflows started.
        Return DtsMovtos2

    End Function


End Class
End Namespace
