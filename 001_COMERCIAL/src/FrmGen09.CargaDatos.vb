' Loads production planning data in the background and prepares it for the form. CargarTodosDatos
' runs from the BackgroundWorker's DoWork handler. It fills dtDatosProduccion, dtseries and
' dtDatosPlaneacion, using one of two query sets chosen by OdbConnection.sTipoSistema. When the
' worker completes, the distinct order keys are bound to cmbOrdenesProd, BuscarXBitacora runs, and
' datCargados is set to 1. cmbProcesos waits for that flag before it refreshes.
' VerificarIntercalados marks overlapping runs on the same machine within a table passed to it.
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the worker thread. Each query is passed as a column list, then the tables and joins,
    ''' then an ORDER BY clause. Both branches give their columns the same aliases, so the rest of
    ''' the form reads one set of names whatever the system type.
    ''' </summary>
    Private Sub CargarTodosDatos()
        Try
            Dim oDts As New DataSet
            ' The "AdminPAQ" branch reads the MGW10005/MGW10008 tables and uses IIF and TRIM. The
            ' other branch reads admProductos/admDocumentos, uses CASE, and formats the series and
            ' times with sFormato.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' orden_prod joins order and folio, then "->", then tipodoc, adding "_" and
                ' seriedoc when seriedoc is not empty. For example, orden 15, folio "A", tipodoc
                ' "OP" and seriedoc "B" give "15A->OP_B". LTRIM removes the padding STR puts
                ' before the number. The DIAS_NO_LABORALES join yields one row per matching day in
                ' the run's span, so one plan row can appear several times.
                oDts = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, M8.CRAZONSO01 AS cliente, DNL.FECHA AS fecha_manto, DNL.turno AS turno_manto, IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) AS orden_prod,PP.SERIE serie , FC.CFECHAEX01 AS fecha_cli, PP.CFECHAEX01 AS fecha_ent, PP.totalprod as totalprodPP, PP.salida_act, TRIM(PP.proceso) AS proceso , PP.PRODUCIR AS total_prod, PP.DURHORAS AS horas, PP.FINICIAL AS fecha_ini, PP.TINICIAL AS t_ini, PP.FFINAL AS fecha_fin, PP.TFINAL AS t_fin, TRIM(PP.MAQUINA) AS maquina, TRIM(PP.MOLDE) AS molde, mol.Nombre AS nombreMolde, PP.RECHUMANO AS rh, '' AS observa, PP.cancel_vir, '' AS intercalado, PP.orden AS ordenPP, TRIM(PP.folio) AS folioPP, TRIM(PP.padre) AS padrePP, TRIM(PP.codigo) AS codigoPP, PP.ident, PP.seccion, PP.mpreserva, PP.statord", "PLANEA_PRODUCCION PP LEFT JOIN MGW10005 M5 ON M5.CIDPRODU01 = PP.IDPRODU01 LEFT JOIN MGW10008 M8 ON PP.ORDEN = M8.CFOLIO AND M8.CIDCONCE01 = 2 LEFT JOIN FECHA_CLIENTE FC ON PP.CIDMOVIM01 = FC.CIDMOVIM01 LEFT JOIN DIAS_NO_LABORALES DNL ON DNL.MAQUINA = PP.MAQUINA AND (DNL.fecha between PP.FINICIAL AND PP.FFINAL) AND DNL.idtblconce = 2 left join moldes mol on mol.codigo_m=pp.molde", "ORDER BY PP.MAQUINA, PP.FINICIAL, PP.FFINAL, PP.TINICIAL", 0)

            Else

                ' This branch also treats a NULL SERIEDOC as empty, so such orders get "15A->OP"
                ' rather than a NULL key.
                oDts = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS codigo, M5.CNOMBREPRODUCTO AS nombre," _
                                                        & "M8.CRAZONSOCIAL AS cliente,DNL.FECHA AS fecha_manto,DNL.turno AS turno_manto,CASE WHEN(SERIEDOC='' or SERIEDOC IS NULL) THEN LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(tipodoc)) ELSE LTRIM(RTRIM(STR(orden)+folio))+'->'+LTRIM(RTRIM(tipodoc+'_'+SERIEDOC)) END as orden_prod, format(PP.SERIE,'" & sFormato & "') as Serie," _
                                                        & "FC.CFECHAEX01 AS fecha_cli,PP.CFECHAEX01 AS fecha_ent,PP.totalprod as totalprodPP,PP.salida_act,RTRIM(LTRIM(PP.proceso)) AS proceso,PP.PRODUCIR AS total_prod,PP.DURHORAS AS horas,PP.FINICIAL AS fecha_ini,format(PP.TINICIAL,'" & sFormato & "') AS t_ini,PP.FFINAL AS fecha_fin,format(PP.TFINAL,'" & sFormato & "') AS t_fin,RTRIM(LTRIM(PP.MAQUINA)) AS maquina,RTRIM(LTRIM(PP.MOLDE)) AS molde,mol.Nombre AS nombreMolde,PP.RECHUMANO AS rh,'' AS observa,PP.cancel_vir,'' AS intercalado,PP.orden AS ordenPP,RTRIM(LTRIM(PP.folio)) AS folioPP,RTRIM(LTRIM(PP.padre)) AS padrePP,RTRIM(LTRIM(PP.codigo)) AS codigoPP,PP.ident,PP.seccion,PP.mpreserva,PP.statord", "PLANEA_PRODUCCION PP LEFT JOIN admProductos M5 ON M5.CIDPRODUCTO=PP.IDPRODU01 LEFT JOIN admDocumentos M8 ON PP.ORDEN=M8.CFOLIO AND M8.CIDCONCEPTODOCUMENTO=2 LEFT JOIN FECHA_CLIENTE FC ON PP.CIDMOVIM01=FC.CIDMOVIM01 LEFT JOIN DIAS_NO_LABORALES DNL ON DNL.MAQUINA=PP.MAQUINA AND (DNL.fecha between PP.FINICIAL AND PP.FFINAL) AND DNL.idtblconce=2 left join moldes mol on mol.codigo_m=pp.molde", "ORDER BY PP.MAQUINA, PP.FINICIAL, PP.FFINAL, PP.TINICIAL", 0)

            End If
            ' Only the first table of the returned DataSet is kept. The ORDER BY by machine and
            ' start is what VerificarIntercalados relies on.
            dtDatosProduccion = oDts.Tables(0)
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Series rows are tied to their parent plan through Identpp with an inner join, so
                ' a series without a matching PLANEA_PRODUCCION row is dropped. The product
                ' columns come from the series' own IDPRODU01, not the parent's.
                dtseries = ICLSDevuelveDts.DevuelveDTS("PS.Ident, PS.Identpp, PS.seccion, M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, M8.CRAZONSO01 AS cliente,  DNL.FECHA AS fecha_manto,  TRIM(PS.padre) AS padrePP, TRIM(PS.codigo) AS codigoPP, FC.CFECHAEX01 AS fecha_cli, PP.CFECHAEX01 AS fecha_ent, DNL.turno AS turno_manto,IIF(seriedoc='',RTRIM(LTRIM(STR(PP.orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(PP.orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) AS orden_prod, PP.SERIE serie , PS.totalprod as totalprodPP, PP.salida_act, TRIM(PP.proceso) AS proceso , PP.PRODUCIR AS total_prod, PP.DURHORAS AS horas, PP.FINICIAL AS fecha_ini, PP.TINICIAL AS t_ini, PP.FFINAL AS fecha_fin, PP.TFINAL AS t_fin, TRIM(PP.MAQUINA) AS maquina, TRIM(PP.MOLDE) AS molde, PP.RECHUMANO AS rh, '' AS observa, PP.cancel_vir, '' AS intercalado, PS.idprodu01, PS.unidad, PS.cantidad, PS.cantidad_u, PS.producto, PS.mrp, PS.salida_act, PS.bautor, PS.idprodu01b, PS.movdestino, PP.orden AS ordenPP, TRIM(PP.folio) AS folioPP, PP.mpreserva, PP.statord ",
                                 "planeaseries PS inner join PLANEA_PRODUCCION PP on pp.ident =ps.Identpp LEFT JOIN MGW10005 M5 ON M5.CIDPRODU01 = PS.IDPRODU01 LEFT JOIN MGW10008 M8 ON PP.ORDEN = M8.CFOLIO AND M8.CIDCONCE01 = 2 LEFT JOIN FECHA_CLIENTE FC ON PP.CIDMOVIM01 = FC.CIDMOVIM01 LEFT JOIN DIAS_NO_LABORALES DNL ON DNL.MAQUINA = PP.MAQUINA AND (DNL.fecha between PP.FINICIAL  AND PP.FFINAL) AND DNL.idtblconce = 2 ",
                                 "", 0).Tables(0)
            Else

                ' Same shape as the AdminPAQ series query, with no ordering requested. The rows
                ' come back in whatever order the database returns.
                dtseries = ICLSDevuelveDts.DevuelveDTS("PS.Ident,PS.Identpp,PS.seccion,M5.CCODIGOPRODUCTO AS codigo,M5.CNOMBREPRODUCTO AS nombre,M8.CRAZONSOCIAL AS cliente,DNL.FECHA AS fecha_manto,RTRIM(LTRIM(PS.padre)) AS padrePP,RTRIM(LTRIM(PS.codigo)) AS codigoPP, FC.CFECHAEX01 AS fecha_cli,PP.CFECHAEX01 AS fecha_ent,DNL.turno AS turno_manto,CASE WHEN(SERIEDOC='' or SERIEDOC IS NULL) THEN LTRIM(RTRIM(STR(PP.orden)+folio))+'->'+LTRIM(RTRIM(tipodoc)) ELSE LTRIM(RTRIM(STR(PP.orden)+folio))+'->'+LTRIM(RTRIM(tipodoc+'_'+SERIEDOC)) END as orden_prod,PP.SERIE serie,PS.totalprod as totalprodPP,PP.salida_act,RTRIM(LTRIM(PP.proceso)) AS proceso,PP.PRODUCIR AS total_prod,PP.DURHORAS AS horas,PP.FINICIAL AS fecha_ini,PP.TINICIAL AS t_ini,PP.FFINAL AS fecha_fin,PP.TFINAL AS t_fin,RTRIM(LTRIM(PP.MAQUINA)) AS maquina,RTRIM(LTRIM(PP.MOLDE)) AS molde,PP.RECHUMANO AS rh,'' AS observa, PP.cancel_vir,'' AS intercalado,PS.idprodu01,PS.unidad,PS.cantidad,PS.cantidad_u,PS.producto,PS.mrp,PS.salida_act,PS.bautor,PS.idprodu01b,PS.movdestino,PP.orden AS ordenPP,RTRIM(LTRIM(PP.folio)) AS folioPP,PP.mpreserva,PP.statord",
                                 "planeaseries PS inner join PLANEA_PRODUCCION PP on pp.ident =ps.Identpp LEFT JOIN admProductos M5 ON M5.CIDPRODUCTO = PS.IDPRODU01 LEFT JOIN admDocumentos M8 ON PP.ORDEN = M8.CFOLIO AND M8.CIDCONCEPTODOCUMENTO = 2 LEFT JOIN FECHA_CLIENTE FC ON PP.CIDMOVIM01 = FC.CIDMOVIM01 LEFT JOIN DIAS_NO_LABORALES DNL ON DNL.MAQUINA = PP.MAQUINA AND (DNL.fecha between PP.FINICIAL  AND PP.FFINAL) AND DNL.idtblconce = 2",
                                 "", 0).Tables(0)
            End If

            ' The check compares formatted text, so it only matches when the current culture
            ' prints dates exactly in this day/month/year "a.m." form.
            For i = 0 To dtDatosProduccion.Rows.Count - 1
                If dtDatosProduccion.Rows(i).Item("fecha_fin").ToString = "30/12/1899 12:00:00 a.m." Then
                    ' Clearing the end date makes the overlap checks in VerificarIntercalados skip
                    ' this row's range.
                    dtDatosProduccion.Rows(i).Item("fecha_fin") = DBNull.Value
                End If
            Next


            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The reprogramming log is inner-joined to products, so log entries whose product
                ' is not found are left out. The motive description stays optional through the
                ' left join.
                dtDatosPlaneacion = ICLSDevuelveDts.DevuelveDTS("LP.USUARIO, M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS producto, LP.ORDEN, MR.DESCRIP AS descrip_rep, LP.TIPO_REP, LP.ORDEN_MOV, LP.FECHA, LP.HORAS_EXT",
                                                                "LOG_REPROGRAMA LP INNER JOIN MGW10005 M5 ON LP.PRODUCTO = M5.CIDPRODU01 LEFT JOIN MOTIVO_REP MR ON LP.MOTIVO = MR.ident ", "", 0).Tables(0)
            Else
                dtDatosPlaneacion = ICLSDevuelveDts.DevuelveDTS("LP.USUARIO,M5.CCODIGOPRODUCTO AS codigo,M5.CNOMBREPRODUCTO AS producto,LP.ORDEN,MR.DESCRIP AS descrip_rep,LP.TIPO_REP,LP.ORDEN_MOV,LP.FECHA,LP.HORAS_EXT",
                                                                "LOG_REPROGRAMA LP INNER JOIN admProductos M5 ON LP.PRODUCTO = M5.CIDPRODUCTO LEFT JOIN MOTIVO_REP MR ON LP.MOTIVO = MR.ident", "", 0).Tables(0)
            End If


        Catch ex As Exception
            ' The error is shown and swallowed, so the worker still completes normally.
            ' RunWorkerCompleted then works with whatever tables were assigned before the failure.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each row is compared only with the rows after it. For the result to be meaningful the table
    ''' should be ordered by machine and start, as the production query's ORDER BY does. Codes on
    ''' both rows of a pair mark how they overlap. A row marked "8" is skipped on both sides of the
    ''' comparison. An end date left empty (DBNull) by the load matches no date range.
    ''' </summary>
    Private Sub VerificarIntercalados(ByRef dtDatos As DataTable)
        ' j is always one past the index of the current outer row, so the inner loop starts at the
        ' next row and each pair is examined once.
        Dim i As Integer = 0
        Dim j As Integer = 1
        For Each row As DataRow In dtDatos.Rows
            ' The maintenance columns are cleared on every row the outer loop reaches, before any
            ' comparison.
            row.Item("turno_manto") = DBNull.Value
            row.Item("fecha_manto") = DBNull.Value

            For i = j To dtDatos.Rows.Count - 1
                ' A later row with the same ident as the current one is marked 8 and then ignored
                ' in every further comparison. Such repeats can come from the maintenance join
                ' listing several days for one run.
                If row.Item("intercalado") <> "8" Then
                    If row.Item("ident") = dtDatos.Rows(i).Item("ident") Then
                        dtDatos.Rows(i).Item("intercalado") = 8
                    End If

                    ' Rows with different ident values on the same trimmed machine are compared.
                    ' Codes written by a later pair overwrite those from an earlier one, so the
                    ' last matching comparison wins.
                    If ((row.Item("ident") <> dtDatos.Rows(i).Item("ident"))) And (Trim(row.Item("maquina")) = Trim(dtDatos.Rows(i).Item("maquina"))) And dtDatos.Rows(i).Item("intercalado") <> "8" Then
                        '---FECHA INICIO---
                        If Not IsDBNull(row.Item("fecha_fin")) AndAlso dtDatos.Rows(i).Item("fecha_ini") >= row.Item("fecha_ini") And dtDatos.Rows(i).Item("fecha_ini") <= row.Item("fecha_fin") Then
                            ' The later row starts on the day this row ends. It is only an overlap
                            ' if it starts no later than this row's end time.
                            If dtDatos.Rows(i).Item("fecha_ini") = row.Item("fecha_fin") Then
                                If dtDatos.Rows(i).Item("t_ini") <= row.Item("t_fin") Then
                                    row.Item("intercalado") = "1"
                                    dtDatos.Rows(i).Item("intercalado") = 2
                                End If
                            Else
                                If dtDatos.Rows(i).Item("fecha_ini") = row.Item("fecha_ini") Then
                                    If dtDatos.Rows(i).Item("t_ini") <= row.Item("t_ini") Then
                                        row.Item("intercalado") = "2"
                                        dtDatos.Rows(i).Item("intercalado") = 1
                                    End If
                                Else
                                    ' Example: this row runs from day 1 to day 3 and the later row
                                    ' starts on day 2. The start lies strictly inside the span,
                                    ' giving 5 here and 6 on the other row.
                                    row.Item("intercalado") = "5"
                                    dtDatos.Rows(i).Item("intercalado") = 6
                                End If
                            End If
                        End If
                        '---FECHA FIN---
                        If Not IsDBNull(row.Item("fecha_fin")) AndAlso Not IsDBNull(dtDatos.Rows(i).Item("fecha_fin")) AndAlso dtDatos.Rows(i).Item("fecha_fin") >= row.Item("fecha_ini") And dtDatos.Rows(i).Item("fecha_fin") <= row.Item("fecha_fin") Then
                            ' This block can overwrite the codes just set by the start check. If
                            ' the later row above also ended on day 3 no later than this row's end
                            ' time, the pair becomes 6 and 3.
                            If dtDatos.Rows(i).Item("fecha_fin") = row.Item("fecha_ini") Then
                                If dtDatos.Rows(i).Item("t_fin") >= row.Item("t_ini") And dtDatos.Rows(i).Item("t_fin") <= row.Item("t_fin") Then
                                    row.Item("intercalado") = "3"
                                    dtDatos.Rows(i).Item("intercalado") = 4
                                End If
                            Else
                                If dtDatos.Rows(i).Item("fecha_fin") = row.Item("fecha_fin") Then

                                    If dtDatos.Rows(i).Item("t_fin") <= row.Item("t_fin") Then
                                        row.Item("intercalado") = "6"
                                        dtDatos.Rows(i).Item("intercalado") = 3
                                    End If
                                Else
                                    ' The later row ends strictly inside this row's span on a
                                    ' different day from both ends. It gets 0 while this row gets
                                    ' 7.
                                    row.Item("intercalado") = "7"
                                    dtDatos.Rows(i).Item("intercalado") = 0
                                End If
                            End If
                        End If

                    End If
                End If

            Next
            ' Advancing j keeps the inner start aligned with the next outer row.
            j += 1
        Next
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarTodosDatos()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs after the worker finishes. The combo is filled from dtDatosProduccion here, not
        ' inside DoWork.
        CargarOrdenesProd(dtDatosProduccion, cmbOrdenesProd)
        BuscarXBitacora()
        ' Set last, so cmbProcesos changes made during the load do not trigger BuscarXBitacora.
        datCargados = 1
    End Sub

    Private Sub CargarOrdenesProd(ByVal dtDatosProd As DataTable, ByRef cmbOrdenesProd As ComboBox)
        Try
            ' A copy is trimmed, so dtDatosProd keeps all its columns for the other methods.
            Dim dtDatosProdAux As DataTable = dtDatosProd.Copy
            For i As Integer = 0 To dtDatosProd.Columns.Count - 1
                ' Columns are walked on the original table and removed from the copy by name.
                ' Removing from the copy never shifts the indexes being looped over.
                If dtDatosProd.Columns(i).ColumnName <> "orden_prod" Then
                    dtDatosProdAux.Columns.Remove(dtDatosProd.Columns(i).ColumnName)
                End If

            Next

            ' Grouping by orden_prod gives one entry per distinct key, sorted and trimmed. Repeats
            ' such as several maintenance-day rows for one order appear once.
            Dim query = From c In dtDatosProdAux _
               Order By c.Field(Of String)("orden_prod") _
               Group c By orden_prod = c.Field(Of String)("orden_prod") Into g = Group _
               Select New With {.orden_prod = Trim(orden_prod)}

            '**********CREAMOS UN BINDINGSOURCE PARA GUARDAR ESE ALIAS***************
            Dim dtSource As New BindingSource
            ' The anonymous results are wrapped in a BindingSource before being assigned, so the
            ' combo gets a list it can bind to.
            dtSource.DataSource = query.ToList()
            cmbOrdenesProd.DataSource = dtSource
            ' Me.cmbOrdenesProd is the form's own field, which is the same control the caller
            ' passes as the ByRef parameter.
            Me.cmbOrdenesProd.SelectedValue = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cmbProcesos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProcesos.SelectedIndexChanged
        ' Nothing happens until the background load has finished and set datCargados. Before that,
        ' the tables BuscarXBitacora uses may not be filled.
        If datCargados = 1 Then
            ' The message area is cleared before the new search, so an earlier message does not
            ' stay next to the refreshed results.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
            BuscarXBitacora()

        End If

    End Sub

End Class
End Namespace
