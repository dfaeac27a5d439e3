' Loads two form-level tables from the database. dtMovimientos receives the production-planning
' lines joined to their product and unit rows. dtOrdProd receives a one-column list of lot keys.
' Each query is written three times, one version per back end chosen by
' OdbConnection.sTipoSistema, because table names, column names and SQL dialect differ between
' them. chkPlanea decides which tracking states qualify. Option Compare Text makes the
' sTipoSistema string tests below case-insensitive.
Option Compare Text

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces dtMovimientos and dtOrdProd with fresh tables on each call. dtOrdProd is filled in
    ''' three stages, in this order: 'P' document lots, then 'OP' lots, then 'X' folio lots. It
    ''' therefore keeps that order, with each query's own ordering inside its stage.
    ''' </summary>
    Private Sub llenarTablas()
        Try
            Dim s As String = Nothing
            ' Holds the 'OP' lots from the branch queries until they are appended to dtOrdProd
            ' after the branches finish.
            Dim dtOrdProd2 As DataTable

            ' This branch uses an xBase-style dialect (ALLTRIM, IIF, val, .F.). The other two
            ' branches use CASE, CAST, LEN and 0 for false.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Lot key is the trimmed orden followed by folio, for example orden 15 and folio
                ' 'A1' give '15A1'. All three versions return thirteen columns in the same order,
                ' but the product code, name, unit text and unit id columns have different names
                ' on each back end.
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("ALLTRIM(STR(orden))+ALLTRIM(folio) as lote,M.Ccodigop01,M.Cnombrep01,P.codigo,P.Cantidad,P.salida_act,U.Cdesplie01,P.ident,P.Idprodu01,P.Padre,M.Cidunida01,P.Unidad,P.Sufijo", "Planea_Produccion as P INNER JOIN MGW10005 as M ON P.Idprodu01=M.Cidprodu01 INNER JOIN Mgw10026 as U ON P.unidad=U.Cidunidad", "WHERE Ctipopro01 <> 2").Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("STR(orden)+folio as lote,Ccodigoproducto,Cnombreproducto,codigo,Cantidad,salida_act,CDESPLIEGUE,ident,Idprodu01,Padre,CIDUNIDADBASE,Unidad,Sufijo", "Planea_Produccion INNER JOIN admProductos ON Planea_Produccion.Idprodu01=admProductos.Cidproducto INNER JOIN admUnidadesMedidaPeso ON Planea_Produccion.unidad=admUnidadesMedidaPeso.Cidunidad", "WHERE CTIPOPRODUCTO != 2").Tables(0)
            Else
                ' This back end excludes product type 4 instead of type 2, and it takes the unit
                ' text from engRefCombo.
                dtMovimientos = iclsDevuelveDts.DevuelveDTS("STR(orden)+folio as lote,ProductKey,ProductName,codigo,Cantidad,salida_act,ItemValue,ident,Idprodu01,Padre,ComboID,Unidad,Sufijo", "Planea_Produccion INNER JOIN orgProduct ON Planea_Produccion.Idprodu01=orgProduct.ProductID INNER JOIN engRefCombo ON Planea_Produccion.unidad=engRefCombo.ComboID", "where ProductTypeID<>4").Tables(0)
            End If

            ' When checked, any tracking state of 21 or more qualifies for both 'P' and 'OP' rows.
            ' When unchecked, the first two back ends take states 20 or 22 for 'P' rows and 21 or
            ' 22 for 'OP' rows, while the third back end takes every state except 22.
            If chkPlanea.Checked Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Key format is orden+folio+'->'+tipodoc, with '_'+seriedoc added only when
                    ' seriedoc is non-empty. For example, 15, 'A1', 'P', 'B' gives '15A1->P_B'.
                    ' The tracking row is matched on partida equal to folio without its first
                    ' character read as a number, so folio 'A3' matches partida 3. Only root rows
                    ' (padre '0') not virtually cancelled or closed are kept, and the linked
                    ' document must carry concept sIdConcep, be uncanceled and have pending units.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='', allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + PP.tipodoc,allTRIM(STR(PP.orden)) + allTRIM(folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as lote ", "Planea_Produccion as PP INNER JOIN Mgw10008 ON (PP.orden =Mgw10008.cfolio AND pp.seriedoc=Mgw10008.cseriedo01) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and val(SUBSTR(folio,2))=seguimiento.partida)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=.F. and mgw10008.CIDCONCE01=" & sIdConcep & " AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and seguimiento.estado>=21 and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=.F. order by orden").Tables(0)
                    ' 'OP' rows are matched against seguimiento alone, with no document join, so
                    ' the concept and pending-units filters do not apply to them.
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("IIF(seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + allTRIM(PP.tipodoc)+'_'+allTRIM(seriedoc)) as lote ", "Planea_Produccion PP inner join seguimiento S on (PP.orden=s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and val(SUBSTR(PP.folio,2))=s.partida)", "WHERE PP.tipodoc='OP' and s.estado>=21 and padre='0' AND PP.serie=1 AND Cancel_vir=.F. and bcierrecos=.F. ").Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' STR pads the number with leading spaces, which is why the concatenation is
                    ' trimmed. A NULL seriedoc is treated the same as an empty one, so no suffix
                    ' is added.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote", "Planea_Produccion PP INNER JOIN admDocumentos ON (PP.orden =admDocumentos.CFOLIO and CSERIEDOCUMENTO=pp.SERIEDOC) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=seguimiento.PARTIDA )", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=0 and admDocumentos.CIDCONCEPTODOCUMENTO=" & sIdConcep & " AND admDocumentos.ccancelado =0 AND admDocumentos.CUNIDADESPENDIENTES > 0 and seguimiento.estado>=21 and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=0 order by orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote", "Planea_Produccion PP inner join seguimiento S on (PP.orden=s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado>=21 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                Else
                    ' This back end builds keys without any seriedoc suffix. It links the planning
                    ' row to docDocument by DocumentID, keeps only document type 40 with delivery
                    ' status 3 that is not cancelled and belongs to OdbConnection.iIdEmpresa, and
                    ' matches tipodoc in the WHERE clause instead of the join.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("LTRIM(RTRIM(STR(PP.orden)+PP.folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) as lote",
                                                            "Planea_Produccion PP INNER JOIN docDocument doc ON PP.orden = doc.DocumentID INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and cast(SUBSTRING(PP.folio,2,LEN(PP.folio)) as int)=seguimiento.PARTIDA)",
                                                            "WHERE PP.padre='0' AND PP.serie=1 AND PP.Cancel_vir=0 AND doc.DocumentTypeID = 40 AND " &
                                                            "doc.CancelledOn is NULL AND doc.StatusDeliveryID = 3 AND " &
                                                            "seguimiento.estado>=21 AND PP.tipodoc='P' AND PP.tipodoc=seguimiento.tipodoc AND PP.bcierrecos=0 AND " &
                                                            "doc.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " order by PP.orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) as lote", "Planea_Produccion PP inner join seguimiento S on (PP.orden = s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado>=21 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Same shape as the checked branch above, but tracking state is limited to 20
                    ' or 22 for these 'P' rows.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("IIF (seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + ALLTRIM(PP.tipodoc)+'_'+ALLTRIM(seriedoc)) as lote ", "Planea_Produccion as PP INNER JOIN Mgw10008 ON (PP.orden =Mgw10008.cfolio and PP.seriedoc=mgw10008.cseriedo01) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and val(SUBSTR(folio,2))=seguimiento.partida)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=.F. and mgw10008.CIDCONCE01 =" & sIdConcep & " AND mgw10008.ccancelado =0 AND mgw10008.cunidade01 > 0 and (seguimiento.estado=20 or seguimiento.estado=22) and PP.tipodoc='P' and PP.tipodoc=seguimiento.tipodoc and bcierrecos=.F. order by orden").Tables(0)
                    ' 'OP' rows here accept states 21 or 22, a different set from the 'P' rows
                    ' above.
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("IIF (seriedoc='', allTRIM(STR(orden)) + allTRIM(folio) + '->' + PP.tipodoc, allTRIM(STR(orden)) + allTRIM(folio) + '->' + ALLTRIM(PP.tipodoc)+'_'+ALLTRIM(seriedoc)) as lote ", "Planea_Produccion PP inner join seguimiento S on (PP.orden=S.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and val(SUBSTR(PP.folio,2))=s.partida)", "WHERE PP.tipodoc='OP' and (s.estado=21 or s.estado=22) and padre='0' AND PP.serie=1 AND Cancel_vir=.F. and bcierrecos=.F.").Tables(0)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' Unlike the checked variant, this join also repeats the serie match in the
                    ' WHERE clause. The result is unchanged because the join already requires it.
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(PP.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote", "Planea_Produccion PP INNER JOIN admDocumentos ON (PP.orden =admDocumentos.CFOLIO and PP.SERIEDOC=admDocumentos.CSERIEDOCUMENTO) INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and PP.tipodoc=seguimiento.tipodoc and PP.seriedoc=seguimiento.serie and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=seguimiento.PARTIDA)", "WHERE padre='0' AND PP.serie=1 AND Cancel_vir=0 and admDocumentos.CIDCONCEPTODOCUMENTO =" & sIdConcep & " AND admDocumentos.ccancelado =0 AND admDocumentos.CUNIDADESPENDIENTES > 0 and (seguimiento.estado=20 or seguimiento.estado=22) and PP.tipodoc='P' and (PP.tipodoc=seguimiento.tipodoc and PP.SERIEDOC=seguimiento.SERIE) and bcierrecos=0 order by orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc IS NULL or seriedoc='') THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) END as lote", "Planea_Produccion PP inner join seguimiento S on (PP.orden=S.cfolio and  PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)", "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and (s.estado=21 or s.estado=22) AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                Else
                    dtOrdProd = iclsDevuelveDts.DevuelveDTS("LTRIM(RTRIM(STR(PP.orden)+PP.folio))+'->'+LTRIM(RTRIM(PP.tipodoc)) as lote",
                                                            "Planea_Produccion PP INNER JOIN docDocument doc ON PP.orden = doc.DocumentID INNER JOIN seguimiento ON (PP.orden = seguimiento.cfolio and cast(SUBSTRING(PP.folio,2,LEN(PP.folio)) as int)=seguimiento.PARTIDA)",
                                                            "WHERE PP.padre='0' AND PP.serie=1 AND PP.Cancel_vir=0 AND doc.DocumentTypeID = 40 AND " &
                                                            "doc.CancelledOn is NULL AND doc.StatusDeliveryID = 3 AND " &
                                                            "seguimiento.estado<>22 AND PP.tipodoc='P' AND PP.tipodoc=seguimiento.tipodoc AND PP.bcierrecos=0 AND " &
                                                            "doc.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " order by PP.orden").Tables(0)
                    dtOrdProd2 = iclsDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(pp.tipodoc)) as lote",
                                                             "Planea_Produccion PP inner join seguimiento S on (PP.orden = s.cfolio and PP.tipodoc=s.tipodoc and PP.SERIEDOC=s.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=s.PARTIDA)",
                                                             "WHERE PP.tipodoc='OP' and padre='0' AND pp.serie=1 and s.estado<>22 AND Cancel_vir=0 and bcierrecos=0").Tables(0)
                End If
            End If

            ' Appending by ItemArray works because both tables have the single column lote. A
            ' second column in either query would make Rows.Add fail and drop into the catch.
            For i As Integer = 0 To dtOrdProd2.Rows.Count - 1
                dtOrdProd.Rows.Add(dtOrdProd2.Rows(i).ItemArray)
            Next

            ' Adds root planning rows whose folio starts with 'X' and whose estado is 0,
            ' regardless of back end or chkPlanea. Their keys carry no '->' suffix, for example
            ' '7X2', and DISTINCT removes repeats within this query only, not against keys already
            ' in dtOrdProd.
            Dim dtTemSC As DataTable = iclsDevuelveDts.DevuelveDTS("DISTINCT RTRIM(LTRIM(STR(orden))) + RTRIM(LTRIM(folio)) as lote", "Planea_Produccion", "WHERE folio like 'X%' AND padre='0' AND estado=0").Tables(0)
            For i As Integer = 0 To dtTemSC.Rows.Count - 1
                dtOrdProd.Rows.Add(dtTemSC.Rows(i).ItemArray)
            Next
        Catch ex As Exception
            ' An exception anywhere leaves whatever tables were already assigned. For example,
            ' dtMovimientos may be refreshed while dtOrdProd keeps its previous contents or is
            ' only partly filled.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
