' Loads the data behind a production-order planning form from one of three database layouts,
' chosen by the text in OdbConnection.sTipoSistema: "AdminPAQ", "LORLEREL I COMERCIAL", or a third
' schema in every Else branch. cargarDatos fills the form-level tables dttProductos,
' dttPlaneaProd, DTTM26 and dttProcesos. Each layout's columns are aliased to one shared set of
' names, so later code can read the tables the same way whatever the source. dttPlaneaProd
' collects the rows of three separate queries into one table. The background worker's completion
' handler unlocks the form, and the two radio buttons set iEstadoComp and then reload folios
' through CARGARFOLIOS.
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query branches on sTipoSistema because the table names, column names and literal
    ''' syntax differ per layout. The FoxPro-style branch uses ALLTRIM, .F. and {^date} literals,
    ''' while the others use RTRIM(LTRIM()), 0 and quoted dates.
    ''' </summary>
    Private Sub cargarDatos()
        Try
            ' FormatDateTime returns a short-date string, and assigning it back to a DateTime
            ' drops the time. A server time of 15:30 therefore becomes midnight of the previous
            ' day, which is the cutoff the order filters compare against.
            Dim dFechaIni As DateTime = FormatDateTime(ICLSLlenaControl.FechaServer().AddDays(-1), DateFormat.ShortDate)
            ' This configured client id is used in the order filters. Documents of any other
            ' client pass regardless of date, while this client's documents pass only from
            ' dFechaIni on. In the third schema, this client's documents are excluded outright.
            Dim sCliente As Integer = ICLSDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", "Where ctipodoc=101 and ident=25", "I")

            ' Only active products of type 1 are loaded. Each branch renames its columns to the
            ' AdminPAQ names (CIDPRODU01, Ccodigop01, and so on), so consumers see one layout.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODU01, M5.Ccodigop01, M5.Cnombrep01, M5.CIMPORTE01, M5.Cimporte02, M5.CTEXTOEX01, M5.CIDVALOR04, M5.CIDUNIDA01", "MGW10005 m5", " Where CTIPOPRO01=1 and CSTATUSP01=1", 1).Tables(0) 'tblproductosinventario
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.CIDPRODUCTO as CIDPRODU01, M5.Ccodigoproducto as Ccodigop01, M5.Cnombreproducto as Cnombrep01, M5.CIMPORTEEXTRA1 as CIMPORTE01, M5.CIMPORTEEXTRA2 Cimporte02, M5.CTEXTOEXTRA1 as CTEXTOEX01, M5.CIDVALORCLASIFICACION4 as CIDVALOR04, M5.CIDUNIDADBASE as CIDUNIDA01", "admProductos m5", " Where CTIPOPRODUCTO=1 and CSTATUSPRODUCTO=1", 0).Tables(0) 'tblproductosinventario
            Else
                ' This schema has no extra amounts, extra text or classification, so constants 0
                ' and '' fill those columns. Its unit id is the ComboID from the 'ProductUnits'
                ' combo group, the same key DTTM26 uses in this branch.
                dttProductos = ICLSDevuelveDts.DevuelveDTS("M5.ProductID as CIDPRODU01, M5.ProductKey as Ccodigop01, M5.ProductName as Cnombrep01, 0 as CIMPORTE01,0 Cimporte02,'' as CTEXTOEX01,0 as CIDVALOR04,ComboID as CIDUNIDA01", "orgProduct M5 inner join engRefCombo on M5.Unit=engRefCombo.ItemValue", "where CboGroupName='ProductUnits' and ProductTypeID<>4", 10).Tables(0) 'tblproductosinventario
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Dim dttCantidad As DataTable = ICLSDevuelveDts.DevuelveDTS("P.CANTIDAD", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON P.ORDEN=S.CFOLIO LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE (S.ESTADO=21 OR S.ESTADO=22) AND P.ORDEN IN (SELECT M8.CFOLIO FROM MGW10008 M8 LEFT JOIN MGW10010 M10 ON STR(M8.CIDDOCUM01,11,0)=STR(M10.CIDDOCUM01,11,0) WHERE M8.CIDDOCUM02=2 AND M8.CCANCELADO=0 AND (M8.CUNIDADE01>=0.001 OR M8.CIMPORTE02=1) AND (M10.CFECHAEX01>= " & dFechaIni.ToString("{^yyyy/MM/dd}") & " OR M8.CIDCLIEN01<> " & sCliente & "))", 0).Tables(0)
            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' These are planning rows for type 'P' orders whose tracking state is 21 or 22.
                ' The order must belong to a non-cancelled document of concept sIdConcep that has
                ' at least 0.001 pending units or an extra amount of 1, and that passes the
                ' date/client rule built from dFechaIni and sCliente.
                dttPlaneaProd = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,ALLTRIM(P.PADRE) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM, P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,(ALLTRIM(STR(P.ORDEN))+ALLTRIM(P.FOLIO)+'->'+ALLTRIM(P.tipodoc)) AS LOTE, .F. AS ASIGNA_T, S.ESTADO, PS.GOP, PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc,P.seriedoc,PARTIDA", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON (P.ORDEN=S.CFOLIO and P.seriedoc=S.serie) LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE (S.ESTADO=21 OR S.ESTADO=22) and (S.tipodoc=P.tipodoc and S.serie=P.seriedoc) and P.tipodoc='P'  AND P.ORDEN IN (SELECT M8.CFOLIO FROM MGW10008 M8 LEFT JOIN MGW10010 M10 ON STR(M8.CIDDOCUM01,11,0)=STR(M10.CIDDOCUM01,11,0) WHERE M8.CIDCONCE01=" & sIdConcep & " AND M8.CCANCELADO=0 AND (M8.CUNIDADE01>=0.001 OR M8.CIMPORTE02=1) AND (M10.CFECHAEX01>= " & dFechaIni.ToString("{^yyyy/MM/dd}") & " OR M8.CIDCLIEN01<> " & sCliente & "))", 0).Tables(0)
                ' These are planning rows whose folio starts with 'X' and whose own ESTADO is 0.
                ' They have no tracking row, so ESTADO is returned as the constant 22 and they
                ' appear alongside assignable orders. This select has no PARTIDA column.
                dttPlaneaProdOA = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,ALLTRIM(P.PADRE) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM,P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,(ALLTRIM(STR(P.ORDEN))+ALLTRIM(P.FOLIO)+'->'+ALLTRIM(P.tipodoc)) AS LOTE, .F. AS ASIGNA_T, 22 as ESTADO, PS.GOP, PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc,P.seriedoc", "PLANEA_PRODUCCION P LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE SUBSTR(Folio,1,1)='X' AND P.ESTADO=0", 4).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                ' This branch has the same filter as the AdminPAQ one. Here the date is sent as a
                ' quoted 'yyyyMMdd' string instead of a FoxPro date literal, and the
                ' document/movement join compares ids directly instead of through STR().
                dttPlaneaProd = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,RTRIM(LTRIM(P.PADRE)) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM, P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,RTRIM(LTRIM(STR(P.ORDEN)+P.FOLIO))+'->'+P.tipodoc AS LOTE,0 AS ASIGNA_T, S.ESTADO,PS.GOP, PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc,P.seriedoc,partida", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON (P.ORDEN=S.CFOLIO and P.seriedoc=S.serie) LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE (S.ESTADO=21 OR S.ESTADO=22) and S.tipodoc=P.tipodoc and S.serie=P.seriedoc and P.tipodoc='P' AND P.ORDEN IN (SELECT M8.CFOLIO FROM admDocumentos M8 LEFT JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO WHERE M8.CIDCONCEPTODOCUMENTO=" & sIdConcep & " AND M8.CCANCELADO=0 AND (M8.CUNIDADESPENDIENTES>=0.001 OR M8.CIMPORTEEXTRA2=1) AND (M10.CFECHAEXTRA>= '" & dFechaIni.ToString("yyyyMMdd") & "' OR M8.CIDCLIENTEPROVEEDOR<> " & sCliente & "))", 1).Tables(0)
                dttPlaneaProdOA = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,P.PADRE AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM,P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,RTRIM(LTRIM(STR(P.ORDEN)+P.FOLIO))+'->'+P.tipodoc AS LOTE,'FALSE' AS ASIGNA_T,22 as ESTADO,PS.GOP,PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc,P.seriedoc", "PLANEA_PRODUCCION P LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE folio like 'X%' AND P.ESTADO=0", 4).Tables(0)
            Else
                ' Orders are selected by document type 40, module 967 and the current company id
                ' rather than by pending units or date. The tracking join here matches only on
                ' folio, and seriedoc is not selected.
                dttPlaneaProd = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,RTRIM(LTRIM(P.PADRE)) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM, P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,RTRIM(LTRIM(STR(P.ORDEN)+P.FOLIO))+'->'+P.tipodoc AS LOTE,0 AS ASIGNA_T, S.ESTADO,PS.GOP, PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc,partida", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON (P.ORDEN=S.CFOLIO) LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE (S.ESTADO=21 OR S.ESTADO=22) and S.tipodoc=P.tipodoc and S.serie=P.seriedoc and P.tipodoc='P'  AND P.ORDEN IN (SELECT M8.FOLIO FROM docDocument M8 LEFT JOIN docDocumentItem M10 ON M8.DocumentID=M10.DocumentID WHERE DocumentTypeID=40 and ModuleID=967 and OwnedBusinessEntityID=" & OdbConnection.iIdEmpresa & " AND M8.BusinessEntityID <>" & sCliente & ")", 2).Tables(0)
                ' This branch returns the same 'X' folio rows as the other layouts, again with
                ' ESTADO fixed at 22.
                dttPlaneaProdOA = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,P.PADRE AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM,P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,RTRIM(LTRIM(STR(P.ORDEN)+P.FOLIO))+'->'+P.tipodoc AS LOTE,'FALSE' AS ASIGNA_T,22 as ESTADO,PS.GOP,PS.SECUENCIA as ZSecuencia, P.MOVDESTINO, P.TMUERTO,P.tipodoc", "PLANEA_PRODUCCION P LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE", "WHERE folio like 'X%' AND P.ESTADO=0", 4).Tables(0)
            End If

            ' Rows are copied by position through ItemArray, so the column order of both selects
            ' must match. Trailing columns the added row lacks, such as partida, take the column
            ' defaults.
            For i = 0 To dttPlaneaProdOA.Rows.Count - 1
                dttPlaneaProd.Rows.Add(dttPlaneaProdOA.Rows(i).ItemArray)
            Next

            Dim spOpActi As DataTable
            Dim sAsignado As String
            ' The constant for the unassigned flag must use each engine's boolean literal, because
            ' it is spliced into the select text below.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                sAsignado = ".F."
            Else
                sAsignado = "0"
            End If
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The join matches folio after its first character, read as a number, to PARTIDA. For
                ' example, folio "A07" joins partida 7.
                spOpActi = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,RTRIM(LTRIM(P.PADRE)) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM, P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,(RTRIM(LTRIM(STR(P.ORDEN)))+RTRIM(LTRIM(P.FOLIO))+'->'+RTRIM(LTRIM(P.tipodoc))) AS LOTE," & sAsignado & " AS ASIGNA_T,S.ESTADO,PS.GOP,PS.SECUENCIA as ZSecuencia,P.MOVDESTINO,P.TMUERTO,P.tipodoc,P.seriedoc,partida", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON (P.ORDEN=S.CFOLIO and P.seriedoc=S.serie and VAL(SUBSTR(P.folio,2))=PARTIDA) LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE INNER JOIN transacciodocto TD on (P.orden=TD.folio and P.Tipodoc=TD.concep and P.seriedoc=TD.serie)", "WHERE (S.ESTADO=21 OR S.ESTADO=22) and S.tipodoc='OP' and (S.tipodoc=P.tipodoc and S.serie=P.seriedoc and P.seriedoc=TD.serie)", 12).Tables(0)
            Else
                ' This branch has the same OP-row query for the SQL layouts. Here the folio suffix
                ' is compared to PARTIDA as a substring without numeric conversion, and the rows
                ' come back ordered by process sequence, suffix and series.
                spOpActi = ICLSDevuelveDts.DevuelveDTS("P.IDENT,P.CIDMOVIM01,P.ORDEN,P.FOLIO,P.CFECHAEX01,P.SERIE,P.SUFIJO,P.IDPRODU01,P.CNOMBREP01,P.PROCESO,P.SECCION,P.UNIDAD,P.CANTIDAD,P.CANTIDAD_U,P.RESERVADO,P.TOTALPROD,P.PRODUCIR,P.PXHORA,P.DURHORAS,P.HORAS_EXT,P.RECHUMANO,RTRIM(LTRIM(P.PADRE)) AS PADRE,P.CODIGO,P.PRODUCTO,P.FINICIAL,P.TINICIAL,P.FFINAL,P.TFINAL,P.FECH_PROD,P.MOLDE,P.MAQUINA,P.BTCAMBIOM, P.BNOLABORAL,P.BMANTO,P.DIAS,P.TURNOS,P.TURNO_EX,P.MRP,P.SALIDA_ACT,P.BAUTOR,P.ENT_PROD,P.MPRESERVA,P.CANCEL_VIR,P.STATORD,P.FCIERRE,P.IDPRODU01B,(RTRIM(LTRIM(STR(P.ORDEN)))+RTRIM(LTRIM(P.FOLIO))+'->'+RTRIM(LTRIM(P.tipodoc))) AS LOTE," & sAsignado & " AS ASIGNA_T,S.ESTADO,PS.GOP,PS.SECUENCIA as ZSecuencia,P.MOVDESTINO,P.TMUERTO,P.tipodoc,P.seriedoc,partida", "PLANEA_PRODUCCION P INNER JOIN SEGUIMIENTO S ON (P.ORDEN=S.CFOLIO and P.seriedoc=S.serie and SUBSTRING(P.folio,2,LEN(P.folio))=PARTIDA) LEFT JOIN Procesos PS ON P.PROCESO = PS.CLAVE INNER JOIN transacciodocto TD on (P.orden=TD.folio and P.Tipodoc=TD.concep and P.seriedoc=TD.serie)", "WHERE (S.ESTADO=21 OR S.ESTADO=22) and S.tipodoc='OP' and (S.tipodoc=P.tipodoc and S.serie=P.seriedoc and P.seriedoc=TD.serie) order by ZSecuencia,sufijo,serie", 0).Tables(0)
            End If

            ' The OP rows are appended after the 'P' and 'X' rows, so dttPlaneaProd ends up
            ' holding three groups in that order.
            For i = 0 To spOpActi.Rows.Count - 1
                dttPlaneaProd.Rows.Add(spOpActi.Rows(i).ItemArray)
            Next

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' This loads units of measure, with the name aliased to CNOMBREU01 in every
                ' layout. The id column keeps its own name per layout: CIDUNIDAD in the first two
                ' and ComboID in the third.
                DTTM26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD, CNOMBREU01", "MGW10026", "", 3).Tables(0)  'tblunidadmedida
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                DTTM26 = ICLSDevuelveDts.DevuelveDTS("CIDUNIDAD,CNOMBREUNIDAD as CNOMBREU01", "admUnidadesMedidaPeso", "", 0).Tables(0)  'tblunidadmedida
            Else
                DTTM26 = ICLSDevuelveDts.DevuelveDTS("ComboID,ItemValue as CNOMBREU01", "engRefCombo", "where CboGroupName='ProductUnits'", 11).Tables(0)  'tblunidadmedida
            End If


            ' The process catalog is read the same way for all layouts. Its GOP value is also
            ' joined into the planning rows above as PS.GOP.
            dttProcesos = ICLSDevuelveDts.DevuelveDTS("CLAVE, GOP", "PROCESOS", "", 9).Tables(0)
        Catch ex As Exception
            ' A failure only shows the message. Tables assigned before the failing query keep
            ' their new contents, and the later ones keep whatever they held before.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' When the order worker finishes, the form's controls are unlocked and message code 7 is shown
    ''' in the status controls.
    ''' </summary>
    Private Sub bgwPedidos_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwPedidos.RunWorkerCompleted
        ICLSLlenaControl.BloqueaControl(Me, CBool(0))
        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 7)
    End Sub

    Private Sub rbtAsignar_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtAsignar.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so this guard lets only the
        ' newly selected button set the state and reload. The state set here is 22.
        If rbtAsignar.Checked = True Then
            iEstadoComp = 22
            CARGARFOLIOS(1)
        End If
    End Sub

    ''' <summary>
    ''' The same pattern applies as for rbtAsignar, but with state 21, so exactly one reload happens
    ''' per switch between the two buttons.
    ''' </summary>
    Private Sub rbtAceptado_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtAceptado.CheckedChanged
        If rbtAceptado.Checked = True Then
            iEstadoComp = 21
            CARGARFOLIOS(1)
        End If
    End Sub
End Class
End Namespace
