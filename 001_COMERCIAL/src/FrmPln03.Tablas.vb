' Loads production planning rows into the form-level table dtPlanea by running three queries and
' merging their results into one table sorted by ident. The first query brings plan rows tied to
' customer documents. The second adds stock orders labelled 'Cliente Stock', and the third adds
' grouped orders whose folio starts with X, labelled 'Pedido agrupado'. OdbConnection.sTipoSistema
' picks one of two forms of each query; the forms differ in table names and trim functions. All
' queries select the same columns in the same order, which the row-copy loops rely on.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Math

Namespace COMERCIAL

Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LlenarTablas replaces this table with a new one on each successful run.
    ''' </summary>
    Dim dtPlanea As DataTable
	
	''' <summary>
	''' On failure the message is shown and dtPlanea keeps its state at the failing step: its prior
	''' value, or a partly merged, unsorted table.
	''' </summary>
	Private Sub LlenarTablas()

        Try
            Dim sSelect As String
            Dim sFrom As String
            Dim sWhere As String

            ' "AdminPAQ" uses the mgw10005/mgw10008 tables and ALLTRIM; any other value uses
            ' admProductos/admDocumentos and RTRIM(LTRIM(...)).
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                ' OP joins order, folio and ident; for Orden 15, folio 'A' and ident 3 it gives
                ' '15A-3'. The trims strip the padding STR adds to numbers.
                sSelect = "M5.Cnombrep01,M5.Ccodigop01,M8.Crazonso01,M8.Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, ALLTRIM(STR(P1.ORDEN))+ALLTRIM(P1.FOLIO)+'-'+ALLTRIM(STR(P1.IDENT))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod"
                sFrom = "planea_produccion as P1 INNER JOIN mgw10005 as M5 ON P1.idprodu01=M5.Cidprodu01 INNER JOIN mgw10008 as M8 ON P1.Orden=M8.Cfolio INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)"
                ' Keeps sections 1 and 2, document type 2 and plan rows with tipodoc 'P'. The
                ' inner joins drop plan rows lacking a matching product, document, mold or
                ' mold-machine entry.
                sWhere = "WHERE (seccion=1 OR seccion=2)and M8.Ciddocum02=2 and tipodoc='P'"
            Else

                ' Columns are aliased to the AdminPAQ names so both branches give the same column
                ' names for the merge and the sort.
                sSelect = "M5.CNOMBREPRODUCTO Cnombrep01,M5.CCODIGOPRODUCTO Ccodigop01,M8.CRAZONSOCIAL Crazonso01,M8.CTEXTOEXTRA1 Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, RTRIM(LTRIM(STR(P1.ORDEN)))+RTRIM(LTRIM(P1.FOLIO))+'-'+RTRIM(LTRIM(STR(P1.IDENT)))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod"
                sFrom = "planea_produccion as P1 INNER JOIN admProductos as M5 ON P1.idprodu01=M5.CIDPRODUCTO INNER JOIN admDocumentos as M8 ON P1.Orden=M8.Cfolio INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)"
                sWhere = "WHERE (seccion=1 OR seccion=2)and M8.ciddocumentode=2 and tipodoc='P'"


            End If

            ' This result becomes the base table that the other two results are appended to.
            dtPlanea = ICLSdevuelveDts.DevuelveDTS(sSelect, sFrom, sWhere, 1).Tables(0)


            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                ' Customer name and extra text are constants because stock orders join
                ' transacciodocto instead of a customer document.
                sSelect = "M5.Cnombrep01,M5.Ccodigop01,'Cliente Stock' Crazonso01,'' Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, ALLTRIM(STR(P1.ORDEN))+ALLTRIM(P1.FOLIO)+'-'+ALLTRIM(STR(P1.IDENT))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod"
                sFrom = "planea_produccion as P1 INNER JOIN mgw10005 as M5 ON P1.idprodu01=M5.Cidprodu01 INNER JOIN transacciodocto as M8 ON P1.Orden=M8.folio INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)"
                sWhere = "WHERE (seccion=1 OR seccion=2) and tipodoc='OP' and concep='OP'"

            Else

                sSelect = "M5.CNOMBREPRODUCTO Cnombrep01,M5.CCODIGOPRODUCTO Ccodigop01,'Cliente Stock' Crazonso01,'' Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, RTRIM(LTRIM(STR(P1.ORDEN)))+RTRIM(LTRIM(P1.FOLIO))+'-'+RTRIM(LTRIM(STR(P1.IDENT)))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod"
                sFrom = "planea_produccion as P1 INNER JOIN admProductos as M5 ON P1.idprodu01=M5.CIDPRODUCTO INNER JOIN transacciodocto as M8 ON P1.Orden=M8.folio INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)"
                sWhere = "WHERE (seccion=1 OR seccion=2) and tipodoc='OP' and concep='OP'"

            End If

            Dim dtStock As DataTable
            dtStock = ICLSdevuelveDts.DevuelveDTS(sSelect, sFrom, sWhere, 1).Tables(0)

            ' ItemArray copies values by position, so a result whose column count differs from
            ' dtPlanea makes Rows.Add throw into the Catch.
            For stock As Integer = 0 To dtStock.Rows.Count - 1
                dtPlanea.Rows.Add(dtStock.Rows(stock).ItemArray)
            Next

            'Para cuando es AdminPAQ
            Dim dtOrdAgrup As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                ' With no document join, grouped orders are picked only by a folio starting with
                ' X.
                dtOrdAgrup = ICLSdevuelveDts.DevuelveDTS("M5.Cnombrep01,M5.Ccodigop01,'Pedido agrupado' as Crazonso01,'' as Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, ALLTRIM(STR(P1.ORDEN))+ALLTRIM(P1.FOLIO)+'-'+ALLTRIM(STR(P1.IDENT))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod", "planea_produccion as P1 INNER JOIN mgw10005 as M5 ON P1.idprodu01=M5.Cidprodu01 INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)", "WHERE (seccion=1 OR seccion=2) AND folio like 'X%'", 1).Tables(0)

            Else

                dtOrdAgrup = ICLSdevuelveDts.DevuelveDTS("M5.CNOMBREPRODUCTO Cnombrep01,M5.CCODIGOPRODUCTO Ccodigop01,'Pedido agrupado' as Crazonso01,'' as Ctextoex01,P1.Orden,P1.FOLIO,P1.MAQUINA, P1.MOLDE, P1.PROCESO, RTRIM(LTRIM(STR(P1.ORDEN)))+RTRIM(LTRIM(P1.FOLIO))+'-'+RTRIM(LTRIM(STR(P1.IDENT)))as OP, P1.FINICIAL, P1.FFINAL, P1.TINICIAL, P1.TFINAL, P1.DIAS, P1.TURNOS, P1.TURNO_EX, P1.BNOLABORAL, P1.BMANTO,P1.Serie,P1.Producir,P1.Idturno,L_ensamble,P1.tipodoc,P1.SERIEDOC, P1.ident,P1.ent_prod", "planea_produccion as P1 INNER JOIN admProductos as M5 ON P1.idprodu01=M5.CIDPRODUCTO INNER JOIN Moldes ON P1.molde=Moldes.Codigo_m INNER JOIN moldes_maquina as Mm ON (P1.MAQUINA=Mm.Cve_maq AND P1.idprodu01=Mm.idprodu01 AND moldes.id_molde=Mm.cve_molde)", "WHERE (seccion=1 OR seccion=2) AND folio like 'X%'", 1).Tables(0)

            End If

            For Ordagrp As Integer = 0 To dtOrdAgrup.Rows.Count - 1

                dtPlanea.Rows.Add(dtOrdAgrup.Rows(Ordagrp).ItemArray)

            Next

            ' Sorting the default view leaves the underlying rows in place; ToTable on the next
            ' line builds a table in the sorted order.
            dtPlanea.DefaultView.Sort = "ident asc"

            ' dtPlanea now refers to a new table, so any earlier reference to the old one still
            ' sees the unsorted rows.
            dtPlanea = dtPlanea.DefaultView.ToTable

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

End Class
End Namespace
