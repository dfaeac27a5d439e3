' Loads the raw materials of production orders from planea_produccion into two form-level
' DataTables, then folds one into the other. dttMateriasPrimas receives section 3 rows that hang
' directly from a parent row. dttMateriasPrimasM receives section 3 rows reached through an
' intermediate section 4 row, which the code's own comments call despiece.
' OdbConnection.sTipoSistema chooses between two query dialects and table sets, and the rdbFecha
' and rdbFolio options choose a date-range or an ident-range filter. Every query goes through
' ICLSdevuelveDTS, and the procesos, iIdentIni and iIdentFin fields must be set before the call.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Inventarios

Namespace COMERCIAL
Partial Public Class FrmCmp02
    Inherits Form

    ''' <summary>
    ''' Reassigns dttMateriasPrimas and dttMateriasPrimasM on each run that reaches a query, then
    ''' appends the breakdown rows to dttMateriasPrimas. After a successful run, dttMateriasPrimas
    ''' holds both kinds of row and dttMateriasPrimasM holds the breakdown rows alone. Nothing is
    ''' returned; callers read those two fields.
    ''' </summary>
    Private Sub getMateriasPrimas()
        ' Any exception from a query or a merge is shown in a message box and swallowed. Work done
        ' before the failure stays: if the breakdown query fails, dttMateriasPrimas already points
        ' at the new table while dttMateriasPrimasM keeps its previous one, and the final merge is
        ' skipped.
        Try
            ' Formatting to short-date text and converting back to Date drops the time of day from
            ' each picker, so the non-AdminPAQ branch compares whole days. dt1 and dt2 are used
            ' only by that branch; the AdminPAQ queries build their dates from dtp1 and dtp2
            ' directly.
            Dim dt1 As Date = FormatDateTime(dtp1.Value, DateFormat.ShortDate)
            Dim dt2 As Date = FormatDateTime(dtp2.Value, DateFormat.ShortDate)

            ' The AdminPAQ branch uses an xBase dialect (== for exact string comparison, the
            ' BETWEEN() and DATE() functions, ALLTRIM, CTOD) against the MGW10005, MGW10026 and
            ' mgw10008 tables. The other branch uses T-SQL against admproductos,
            ' admUnidadesMedidaPeso and admDocumentos. Both produce the same aliases for codigo,
            ' Materia, cantidad, idmat, Componente, idcomp and Orden.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' With rdbFecha the filter is the dtp1 to dtp2 range; with rdbFolio it is
                ' PP1.ident between iIdentIni and iIdentFin. If neither option is checked, no
                ' query runs in this branch and the final merge works on whatever the fields
                ' already hold.
                If rdbFecha.Checked Then
                    ' Reads the validar column of the tblconfiguraciontk row with ident=44 and
                    ' ctipodoc=102, passing "S" as the fourth argument. The resulting flag decides
                    ' where the date range is applied: to the planning start date PP1.Finicial, or
                    ' to the date of a linked document.
                    Dim blnValidarMoMostrar As Boolean = ICLSdevuelveDTS.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S")

                    ' With the flag set, the range goes inside the PP1–PP2 join condition on
                    ' PP1.Finicial, using DATE(year, month, day) built from the picker parts. The
                    ' text in procesos is spliced right after that condition inside the
                    ' parenthesised join, so it must be empty or begin with a connector such as
                    ' AND. It narrows only this direct query, not the breakdown query below.
                    If blnValidarMoMostrar = True Then
                        'Obtener materias primas solo de aquellas OP donde 1º existan todas las clases y materias primas y así sacar el costo promedio necesario

                        dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                        ",PP1.idprodu01 idcomp,ALLTRIM(STR(PP2.orden)+PP2.folio) Orden, PP2.unidad,CNOMBREU01,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                        "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " +
                                                                        "(PP1.codigo==PP2.padre AND PP2.seccion=3 AND PP1.orden=pp2.orden AND " +
                                                                        "BETWEEN(PP1.Finicial,DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))" & procesos & ") " &
                                                                        "INNER JOIN MGW10005 M51 ON(PP1.idprodu01=M51.cidprodu01) " &
                                                                        "INNER JOIN MGW10005 M52 ON(PP2.idprodu01=M52.cidprodu01) " &
                                                                        "INNER JOIN MGW10026 M26 ON (PP2.unidad=M26.cidunidad)",
                                                                        " ORDER BY PP1.Orden,PP2.ident", 3).Tables(0)
                        ' Breakdown query: PP1 is the top row, PP2 its section 4 child, and PP3
                        ' the section 3 child of PP2, so each result is a raw material one level
                        ' deeper. The three rows are tied by the trimmed text of STR(orden)+folio,
                        ' compared with == for an exact match. STR pads the number on the left and
                        ' ALLTRIM removes it, so orden 15 with folio A gives 15A on every side.
                        ' Componente and idcomp come from the intermediate PP2 row, and no ORDER
                        ' BY is applied.
                        dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                         ",PP2.idprodu01 idcomp,ALLTRIM(STR(PP3.orden)+PP3.folio) Orden, PP3.unidad,CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                         "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " +
                                                                         "(PP1.codigo==PP2.padre AND PP2.seccion=4 AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP2.orden)+PP2.folio) AND " +
                                                                         "BETWEEN(PP1.Finicial,DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))) " &
                                                                         "INNER JOIN planea_produccion PP3 ON " +
                                                                         "(PP2.codigo==PP3.padre AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP3.orden)+PP3.folio) AND PP3.seccion=3) " &
                                                                         "INNER JOIN MGW10005 M51 ON(PP2.idprodu01=M51.cidprodu01) " &
                                                                         "INNER JOIN MGW10005 M52 ON(PP3.idprodu01=M52.cidprodu01) " &
                                                                         "INNER JOIN MGW10026 M26 ON (PP3.unidad=M26.cidunidad)",
                                                                         "", 4).Tables(0)
                    Else
                        ' With the flag not set, the date range moves to the order document.
                        ' PP1.orden must match the cfolio of an mgw10008 row whose CFECHA lies in
                        ' the range and whose ciddocum02 is 2, and only planning rows with tipodoc
                        ' 'P' are kept. PP1.Finicial is not tested in this query.
                        dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                        ",PP1.idprodu01 idcomp,ALLTRIM(STR(PP2.orden)+PP2.folio) Orden, PP2.unidad,CNOMBREU01,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                        "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " & "(PP1.codigo==PP2.padre AND PP2.seccion=3 " & "AND PP1.orden=pp2.orden " & procesos & ") " &
                                                                        "INNER JOIN MGW10005 M51 ON(PP1.idprodu01=M51.cidprodu01) " &
                                                                        "INNER JOIN MGW10005 M52 ON(PP2.idprodu01=M52.cidprodu01) " &
                                                                        "INNER JOIN MGW10026 M26 ON (PP2.unidad=M26.cidunidad) " &
                                                                        "INNER JOIN mgw10008 M08 ON PP1.orden=M08.cfolio AND " & "BETWEEN(M08.CFECHA,DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), " & "DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))",
                                                                        "WHERE M08.ciddocum02=2 AND PP1.tipodoc='P' ORDER BY PP1.Orden,PP2.ident", 12).Tables(0)
                        ' Same three-level breakdown as above, joined to mgw10008 on PP1.orden
                        ' with ciddocum02 2 and tipodoc 'P'. Here, however, the date range is
                        ' tested on PP1.Finicial rather than on the document date.
                        dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                         ",PP2.idprodu01 idcomp,ALLTRIM(STR(PP3.orden)+PP3.folio) Orden, PP3.unidad,CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                         "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                         "(PP1.codigo==PP2.padre AND PP2.seccion=4 AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP2.orden)+PP2.folio)) " &
                                                                         "INNER JOIN planea_produccion PP3 ON " &
                                                                         "(PP2.codigo==PP3.padre AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP3.orden)+PP3.folio) AND PP3.seccion=3) " &
                                                                         "INNER JOIN MGW10005 M51 ON(PP2.idprodu01=M51.cidprodu01) " &
                                                                         "INNER JOIN MGW10005 M52 ON(PP3.idprodu01=M52.cidprodu01) " &
                                                                         "INNER JOIN MGW10026 M26 ON (PP3.unidad=M26.cidunidad) " &
                                                                         "INNER JOIN mgw10008 M08 ON " &
                                                                         "(PP1.orden=M08.cfolio) AND " &
                                                                         "BETWEEN(PP1.Finicial,DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), " &
                                                                         "DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))",
                                                                         "WHERE M08.ciddocum02=2 AND PP1.tipodoc='P'", 13).Tables(0)

                        'Obtener materias primas solo de aquellas OP donde 1º existan todas las clases y materias primas y así sacar el costo promedio necesario
                        Dim dttTemp1 As DataTable = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                                ",PP1.idprodu01 idcomp,ALLTRIM(STR(PP2.orden)+PP2.folio) Orden, PP2.unidad,CNOMBREU01,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                                "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " & "(PP1.codigo==PP2.padre AND PP2.seccion=3 " & "AND PP1.orden=pp2.orden " & procesos & ") " &
                                                                                "INNER JOIN MGW10005 M51 ON(PP1.idprodu01=M51.cidprodu01) " &
                                                                                "INNER JOIN MGW10005 M52 ON(PP2.idprodu01=M52.cidprodu01) " &
                                                                                "INNER JOIN MGW10026 M26 ON (PP2.unidad=M26.cidunidad) " &
                                                                                "INNER JOIN transacciodocto TD ON PP1.orden=TD.folio AND BETWEEN(CTOD(SUBSTR(fecha,4,2)+'/'+SUBSTR(fecha,1,2)+'/'+SUBSTR(fecha,7,4)),DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))",
                                                                                "WHERE TD.concep='OP' AND PP1.tipodoc='P' ORDER BY PP1.Orden,PP2.ident", 12).Tables(0)

                        'Obtener materias primas de despiece
                        Dim dttTemp2 As DataTable = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                                ",PP2.idprodu01 idcomp,ALLTRIM(STR(PP3.orden)+PP3.folio) Orden, PP3.unidad,CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                                "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                                "(PP1.codigo==PP2.padre AND PP2.seccion=4 AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP2.orden)+PP2.folio)) " &
                                                                                "INNER JOIN planea_produccion PP3 ON " &
                                                                                "(PP2.codigo==PP3.padre AND ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP3.orden)+PP3.folio) AND PP3.seccion=3) " &
                                                                                "INNER JOIN MGW10005 M51 ON(PP2.idprodu01=M51.cidprodu01) " &
                                                                                "INNER JOIN MGW10005 M52 ON(PP3.idprodu01=M52.cidprodu01) " &
                                                                                "INNER JOIN MGW10026 M26 ON (PP3.unidad=M26.cidunidad) " &
                                                                                "INNER JOIN transacciodocto TD ON " &
                                                                                "(PP1.orden=TD.folio) AND BETWEEN(CTOD(SUBSTR(fecha,4,2)+'/'+SUBSTR(fecha,1,2)+'/'+SUBSTR(fecha,7,4)),DATE(" & dtp1.Value.Year & "," & dtp1.Value.Month & "," & dtp1.Value.Day & "), " &
                                                                                "DATE(" & dtp2.Value.Year & "," & dtp2.Value.Month & "," & dtp2.Value.Day & "))",
                                                                                "WHERE TD.concep='OP' AND PP1.tipodoc='P'", 13).Tables(0)

                        'Agregar las materias primas de las OP sin despiece a las que si tuvieron
                        dttMateriasPrimas.Merge(dttTemp1)
                        ' Together with the Merge just before it, adds the rows of dttTemp1 and
                        ' dttTemp2 to the document-based results. Those two queries repeat the
                        ' direct and breakdown lookups but match PP1.orden to transacciodocto rows
                        ' with concep 'OP' instead of mgw10008 documents. Their fecha text is
                        ' rebuilt by swapping the first two two-character fields and keeping the
                        ' four-digit year, and CTOD then turns it into a date for BETWEEN.
                        dttMateriasPrimasM.Merge(dttTemp2)
                    End If
                ElseIf rdbFolio.Checked Then
                    ' Folio mode ignores the dates and the configuration flag. The filter is
                    ' PP1.ident between iIdentIni and iIdentFin, inclusive at both ends, with the
                    ' numbers concatenated into the WHERE text. procesos still narrows the PP1–PP2
                    ' join, and rows come ordered by PP1.Orden, then PP2.ident.
                    dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCodigoP01 codigo,M52.cnombrep01 Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.cnombrep01 Componente" +
                                                                    ",PP1.idprodu01 idcomp,ALLTRIM(STR(PP2.orden)+PP2.folio) Orden, PP2.unidad,CNOMBREU01,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                    "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " & "(PP1.codigo==PP2.padre AND PP2.seccion=3 " & "AND PP1.orden=pp2.orden " & procesos & ") " &
                                                                    "INNER JOIN MGW10005 M51 ON(PP1.idprodu01=M51.cidprodu01) " &
                                                                    "INNER JOIN MGW10005 M52 ON(PP2.idprodu01=M52.cidprodu01) " & "INNER JOIN MGW10026 M26 ON (PP2.unidad=M26.cidunidad)",
                                                                    "where PP1.ident between " & iIdentIni & " and " & iIdentFin & " ORDER BY PP1.Orden, PP2.ident", 3).Tables(0)

                    ' Breakdown counterpart of the folio query, filtered on the same PP1.ident
                    ' range. procesos does not apply, and no ORDER BY is given.
                    dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident, PP2.cidmovim01, M52.CCodigoP01 codigo, M52.cnombrep01 Materia, PP3.cantidad cantidad, PP3.idprodu01 idmat, M51.cnombrep01 Componente" +
                                                                     ", PP2.idprodu01 idcomp, ALLTRIM(Str(PP3.orden) + PP3.folio) Orden, PP3.unidad, CNOMBREU01, PP2.proceso, PP1.finicial, PP1.salida_act",
                                                                     "planea_produccion PP1 INNER JOIN planea_produccion PP2 On (PP1.codigo==PP2.padre And PP2.seccion=4 And ALLTRIM(STR(PP1.orden) + PP1.folio)==ALLTRIM(STR(PP2.orden)+PP2.folio) ) " &
                                                                     "INNER JOIN planea_produccion PP3 On (PP2.codigo==PP3.padre And ALLTRIM(STR(PP1.orden)+PP1.folio)==ALLTRIM(STR(PP3.orden)+PP3.folio) " &
                                                                     "And PP3.seccion=3) INNER JOIN MGW10005 M51 On(PP2.idprodu01=M51.cidprodu01) " &
                                                                     "INNER JOIN MGW10005 M52 On(PP3.idprodu01=M52.cidprodu01) " &
                                                                     "INNER JOIN MGW10026 M26 On (PP3.unidad=M26.cidunidad)",
                                                                     "where PP1.ident between " & iIdentIni & " and " & iIdentFin, 4).Tables(0)
                End If
            Else
                ' Non-AdminPAQ branch, with the same structure in T-SQL. Orden now also appends
                ' '->' and the tipodoc, trimmed with RTRIM(LTRIM()), so orden 15, folio A and
                ' tipodoc P give 15A->P. Because the tipodoc is part of that text, the breakdown
                ' joins link only rows of the same order, folio and type.
                If rdbFecha.Checked Then
                    ' Same configuration lookup as in the AdminPAQ branch, repeated because each
                    ' branch declares its own local.
                    Dim blnValidarMoMostrar As Boolean = ICLSdevuelveDTS.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S")

                    ' With the flag set, PP1.Finicial is compared with dt1 and dt2 formatted as
                    ' yyyy/MM/dd text inside the PP1–PP2 join, and procesos follows the date
                    ' condition. The direct query builds Orden with PP1.tipodoc, while the
                    ' breakdown query below builds it with PP3.tipodoc.
                    If blnValidarMoMostrar = True Then
                        'Obtener materias primas solo de aquellas OP donde 1º existan todas las clases y materias primas y así sacar el costo promedio necesario

                        dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" +
                                                                        ",PP1.idprodu01 idcomp,RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP1.tipodoc)) Orden, PP2.unidad,CNOMBREUNIDAD,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                        "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                        "(PP1.codigo=PP2.padre AND PP2.seccion=3 AND PP1.orden=pp2.orden AND " &
                                                                        "PP1.Finicial BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "'" &
                                                                        procesos & ") " &
                                                                        "INNER JOIN admproductos M51 ON(PP1.idprodu01=M51.CIDPRODUCTO) " &
                                                                        "INNER JOIN admproductos M52 ON(PP2.idprodu01=M52.CIDPRODUCTO) " &
                                                                        "INNER JOIN admUnidadesMedidaPeso M26 ON (PP2.unidad=M26.cidunidad)", " ORDER BY PP1.Orden,PP2.ident", 81).Tables(0)
                        ' Breakdown rows through a section 4 intermediate, where PP1–PP2 and
                        ' PP1–PP3 compare the full order-folio-type text. The unit name is aliased
                        ' CNOMBREU01 here, while the direct query above keeps the name
                        ' CNOMBREUNIDAD.
                        dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP3.cantidad cantidad" & ",PP3.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" &
                                                                         ",PP2.idprodu01 idcomp,RTRIM(LTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) Orden, PP3.unidad,CNOMBREUNIDAD CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                         "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                         "(PP1.codigo=PP2.padre AND PP2.seccion=4 AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP2.tipodoc)) AND " &
                                                                         "PP1.Finicial BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "') " &
                                                                         "INNER JOIN planea_produccion PP3 ON " &
                                                                         "(PP2.codigo=PP3.padre AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=LTRIM(RTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) AND PP3.seccion=3) " &
                                                                         "INNER JOIN admproductos M51 ON(PP2.idprodu01=M51.CIDPRODUCTO) " &
                                                                         "INNER JOIN admproductos M52 ON(PP3.idprodu01=M52.CIDPRODUCTO) " &
                                                                         "INNER JOIN admUnidadesMedidaPeso M26 ON (PP3.unidad=M26.cidunidad)",
                                                                         "", 80).Tables(0)
                    Else
                        ' With the flag not set, PP1.orden must match the CFOLIO of an
                        ' admDocumentos row whose CIDDOCUMENTODE is 2. That row's CFECHA, read
                        ' with CONVERT style 103 (dd/mm/yyyy), must lie between dt1 and dt2, and
                        ' only planning rows with tipodoc 'P' are kept.
                        dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente,PP1.idprodu01 idcomp" &
                                                                        ",RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP1.tipodoc)) Orden, PP2.unidad,CNOMBREUNIDAD,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                        "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                        "(PP1.codigo=PP2.padre AND PP2.seccion=3 AND PP1.orden=pp2.orden " &
                                                                        procesos & ") " &
                                                                        "INNER JOIN admproductos M51 ON(PP1.idprodu01=M51.CIDPRODUCTO) " &
                                                                        "INNER JOIN admproductos M52 ON(PP2.idprodu01=M52.CIDPRODUCTO) " &
                                                                        "INNER JOIN admUnidadesMedidaPeso M26 ON (PP2.unidad=M26.cidunidad) " &
                                                                        "inner join admDocumentos M08 on PP1.orden=M08.CFOLIO AND CONVERT(date, M08.CFECHA,103) BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "'",
                                                                        "WHERE M08.CIDDOCUMENTODE=2 AND PP1.tipodoc='P' ORDER BY PP1.Orden,PP2.ident", 13).Tables(0)
                        ' Breakdown counterpart using the same admDocumentos filter, with the
                        ' range tested on the document's CFECHA rather than on PP1.Finicial.
                        dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" &
                                                                         ",PP2.idprodu01 idcomp,RTRIM(LTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) Orden, PP3.unidad,CNOMBREUNIDAD CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                         "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                         "(PP1.codigo=PP2.padre AND PP2.seccion=4 AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP2.tipodoc))) " &
                                                                         "INNER JOIN planea_produccion PP3 ON " &
                                                                         "(PP2.codigo=PP3.padre AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=LTRIM(RTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) AND PP3.seccion=3) " &
                                                                         "INNER JOIN admproductos M51 ON(PP2.idprodu01=M51.CIDPRODUCTO) " &
                                                                         "INNER JOIN admproductos M52 ON(PP3.idprodu01=M52.CIDPRODUCTO) " &
                                                                         "INNER JOIN admUnidadesMedidaPeso M26 ON (PP3.unidad=M26.cidunidad) " &
                                                                         "inner join admDocumentos M08 on PP1.orden=M08.CFOLIO AND CONVERT(date, M08.CFECHA,103) BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "'",
                                                                         "WHERE M08.CIDDOCUMENTODE=2 AND PP1.tipodoc='P'", 77).Tables(0)

                        'Obtener materias primas solo de aquellas OP donde 1º existan todas las clases y materias primas y así sacar el costo promedio necesario
                        Dim dttTemp1 As DataTable = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" +
                                                                                ",PP1.idprodu01 idcomp,RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP1.tipodoc)) Orden, PP2.unidad,CNOMBREUNIDAD,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                                "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                                "(PP1.codigo=PP2.padre AND PP2.seccion=3 AND PP1.orden=pp2.orden " &
                                                                                procesos & ") " &
                                                                                "INNER JOIN admproductos M51 ON(PP1.idprodu01=M51.CIDPRODUCTO) " &
                                                                                "INNER JOIN admproductos M52 ON(PP2.idprodu01=M52.CIDPRODUCTO) " &
                                                                                "INNER JOIN admUnidadesMedidaPeso M26 ON (PP2.unidad=M26.cidunidad) " &
                                                                                "inner join transacciodocto TD on PP1.orden=TD.FOLIO AND convert(date,TD.fecha,103) BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "'",
                                                                                "WHERE TD.concep='OP' AND PP1.tipodoc='OP' ORDER BY PP1.Orden,PP2.ident", 26).Tables(0)
                        'Obtener materias primas de despiece
                        Dim dttTemp2 As DataTable = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" &
                                                                        ",PP2.idprodu01 idcomp,RTRIM(LTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) Orden, PP3.unidad,CNOMBREUNIDAD CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                        "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                        "(PP1.codigo=PP2.padre AND PP2.seccion=4 AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP2.tipodoc))) " &
                                                                        "INNER JOIN planea_produccion PP3 ON " &
                                                                        "(PP2.codigo=PP3.padre AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=LTRIM(RTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) AND PP3.seccion=3) " &
                                                                        "INNER JOIN admproductos M51 ON(PP2.idprodu01=M51.CIDPRODUCTO) " &
                                                                        "INNER JOIN admproductos M52 ON(PP3.idprodu01=M52.CIDPRODUCTO) " &
                                                                        "INNER JOIN admUnidadesMedidaPeso M26 ON (PP3.unidad=M26.cidunidad) " &
                                                                        "inner join transacciodocto TD on PP1.orden=TD.FOLIO AND convert(date,TD.fecha,103) BETWEEN '" & dt1.ToString("yyyy/MM/dd") & "' and '" & dt2.ToString("yyyy/MM/dd") & "'",
                                                                        "WHERE TD.concep='OP' AND PP1.tipodoc='OP'", 224).Tables(0)
                        'Agregar las materias primas de las OP sin despiece a las que si tuvieron
                        dttMateriasPrimas.Merge(dttTemp1)
                        ' As in the AdminPAQ branch, this and the preceding Merge add rows matched
                        ' through transacciodocto rows with concep 'OP', whose fecha is read with
                        ' CONVERT style 103. Here the planning rows must have tipodoc 'OP' rather
                        ' than 'P', so the two sources select different planning rows.
                        dttMateriasPrimasM.Merge(dttTemp2)
                    End If
                ElseIf rdbFolio.Checked Then
                    ' Folio mode for this branch: PP1.ident between iIdentIni and iIdentFin,
                    ' inclusive, with procesos inside the PP1–PP2 join. Results are ordered by
                    ' PP1.Orden, then PP2.ident.
                    dttMateriasPrimas = ICLSdevuelveDTS.DevuelveDTS("PP2.ident,PP1.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP2.cantidad cantidad,PP2.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente,PP1.idprodu01 idcomp" &
                                                                    ",RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP1.tipodoc)) Orden, PP2.unidad,CNOMBREUNIDAD,PP1.proceso,PP1.finicial,PP1.salida_act",
                                                                    "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                    "(PP1.codigo=PP2.padre AND PP2.seccion=3 AND PP1.orden=pp2.orden " &
                                                                    procesos & ") " &
                                                                    "INNER JOIN admproductos M51 ON(PP1.idprodu01=M51.CIDPRODUCTO) " &
                                                                    "INNER JOIN admproductos M52 ON(PP2.idprodu01=M52.CIDPRODUCTO) " &
                                                                    "INNER JOIN admUnidadesMedidaPeso M26 ON (PP2.unidad=M26.cidunidad)",
                                                                    "where PP1.ident between " & iIdentIni & " and " & iIdentFin & " ORDER BY PP1.Orden,PP2.ident", 3).Tables(0)
                    ' Breakdown counterpart filtered on the same ident range, without procesos and
                    ' without ordering.
                    dttMateriasPrimasM = ICLSdevuelveDTS.DevuelveDTS("PP3.ident,PP2.cidmovim01,M52.CCODIGOPRODUCTO codigo,M52.CNOMBREPRODUCTO Materia,PP3.cantidad cantidad,PP3.idprodu01 idmat,M51.CNOMBREPRODUCTO Componente" &
                                                                     ",PP2.idprodu01 idcomp,RTRIM(LTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) Orden, PP3.unidad,CNOMBREUNIDAD CNOMBREU01,PP2.proceso,PP1.finicial,PP1.salida_act",
                                                                     "planea_produccion PP1 INNER JOIN planea_produccion PP2 ON " &
                                                                     "(PP1.codigo=PP2.padre AND PP2.seccion=4 AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=RTRIM(LTRIM(STR(PP2.orden)+PP2.folio+'->'+PP2.tipodoc))) " &
                                                                     "INNER JOIN planea_produccion PP3 ON " &
                                                                     "(PP2.codigo=PP3.padre AND RTRIM(LTRIM(STR(PP1.orden)+PP1.folio+'->'+PP1.tipodoc))=LTRIM(RTRIM(STR(PP3.orden)+PP3.folio+'->'+PP3.tipodoc)) AND PP3.seccion=3) " &
                                                                     "INNER JOIN admproductos M51 ON(PP2.idprodu01=M51.CIDPRODUCTO) " &
                                                                     "INNER JOIN admproductos M52 ON(PP3.idprodu01=M52.CIDPRODUCTO) " &
                                                                     "INNER JOIN admUnidadesMedidaPeso M26 ON (PP3.unidad=M26.cidunidad)",
                                                                     "where PP1.ident between " & iIdentIni & " and " & iIdentFin, 80).Tables(0)
                End If
            End If
            ' Appends the breakdown rows to the direct rows on every path that reaches here, so
            ' afterwards dttMateriasPrimas is the combined list. DataTable.Merge lines up columns
            ' by name, and a source column whose name the target lacks is added to the target. If
            ' either field is still Nothing, for instance when neither option is checked on the
            ' first call, the call raises an exception that ends in the Catch below.
            dttMateriasPrimas.Merge(dttMateriasPrimasM)
        Catch ex As Exception
            ' Only the exception text is shown and nothing is rethrown. Callers cannot tell that
            ' the load failed and will read whatever the two fields hold.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
