' Builds and runs a production pay report from the filters chosen on the form, shows it in the
' grid and exports it to a new Excel workbook. The click handler validates the checkboxes, turns
' each enabled range into a condition on a SQL filter string, and then runs either a per-operator
' total query or a detailed query. The detailed query has one form per system type. The
' llenaFiltro methods fill each range pair with the lowest and highest id in the database. Each
' range pairs a display box, which is checked for blanks, with an Id box, whose number goes into
' the query.
Imports BRARORO.Tools
Imports BRARORO.Extensiones
Imports TelredexLibrerias.COMERCIAL

Namespace COMERCIAL
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
#End Region

    ''' <summary>
    ''' Runs the report only when at least one filter is checked and the shared field incidencia is
    ''' zero on entry. Each checked range that is missing an end sets incidencia and blocks the
    ''' query. Every error raised inside is caught and shown in a message box.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try

            ' Checked is a Boolean, so comparing it with 0 tests for False. With no box checked,
            ' nothing is queried.
            If chkFecha.Checked = 0 And chkOperario.Checked = 0 And chkActividad.Checked = 0 And chkProceso.Checked = 0 And chkOP.Checked = 0 Then
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Elije por lo menos un filtro para completar la operación", My.Resources.iExclamacion)
            Else
                ' A nonzero incidencia left from an earlier click stops this run at the last Else,
                ' before any filter is built.
                If incidencia = 0 Then
                    Dim Tbl As New DataTable
                    ' Converting to a short-date string and back to Date drops the time of day.
                    ' The range therefore covers whole days once it is formatted as year, month
                    ' and day digits with no separators.
                    Dim FechaIni As Date = FormatDateTime(dtpFechaIni.Value, DateFormat.ShortDate)
                    Dim FechaFin As Date = FormatDateTime(dtpFechaFin.Value, DateFormat.ShortDate)

                    ' The always-true start lets every later condition be appended as " and ...".
                    ' The group by and order by clauses are appended last, so all conditions must
                    ' be added before that point.
                    Dim Filtro As String = "Where 1 = 1"

                    If chkFecha.Checked = True Then
                        ' For this system type, the date check adds only a space, so the date
                        ' range has no effect on the query.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            Filtro = Filtro & " "
                        Else
                            ' The captured timestamp is converted to a date so that captures on
                            ' the end day still fall between the two bounds.
                            Filtro = Filtro & " and CONVERT(date,cao.fecha,103) between '" & FechaIni.ToString("yyyyMMdd") & "' and '" & FechaFin.ToString("yyyyMMdd") & "'"
                        End If
                    End If

                    If chkOperario.Checked = True Then
                        If txtOperarioIni.Text <> "" And txtOperarioFin.Text <> "" Then
                            ' Only the display boxes are checked for blanks; the numbers come from
                            ' the Id boxes. Val reads leading digits, so ids "3" and "17" give
                            ' "between 3 and 17", and an empty Id box gives 0.
                            Filtro = Filtro & " and cao.idoperador between " & CLng(Val(txtOperarioIniId.Text.Trim)) & " and " & CLng(Val(txtOperarioFinId.Text.Trim))

                        Else
                            ' The codes 1, 2 and 3 are overwritten in order, so when several
                            ' ranges are incomplete, the last failing one is kept. Any nonzero
                            ' value blocks the query.
                            incidencia = 1
                        End If
                    End If

                    If chkActividad.Checked = True Then
                        If txtActividadIni.Text <> "" And txtActividadFin.Text <> "" Then
                            Filtro = Filtro & " and cu.Id_act between " & CLng(Val(txtActividadIniId.Text.Trim)) & " and " & CLng(Val(txtActividadFinId.Text.Trim))
                        Else
                            incidencia = 2
                        End If
                    End If

                    If chkProceso.Checked = True Then
                        If txtProcesoIni.Text <> "" And txtProcesoFin.Text <> "" Then
                            Filtro = Filtro & " and pr.id_pross between " & CLng(Val(txtProcesoIniId.Text.Trim)) & " and " & CLng(Val(txtProcesoFinId.Text.Trim))
                        Else
                            incidencia = 3
                        End If
                    End If

                    ' The order range has no blank check. Two empty folio Id boxes become "between
                    ' 0 and 0".
                    If chkOP.Checked Then
                        Filtro = Filtro & " and cu.Id_docto between " & CLng(Val(txtFolioIniId.Text.Trim)) & " and " & CLng(Val(txtFolioFinId.Text.Trim))
                    End If

                    If incidencia = 0 Then
                        Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Ejecutando reporte, por favor espere...", My.Resources.iCargando)
                        ' The report type is picked by the exact title text. "Nómina General" sums
                        ' units and pay per operator; any other title gives detail rows per
                        ' activity, operator and order.
                        If lblTitulo.Text = "Nómina General" Then
                            Filtro = Filtro & " group by o.idoperario, o.codoper, o.nomoper order by o.codoper"
                            ' Pay is summed as pieces times the activity cost. The joins through
                            ' asignacion, moldes and procesos let the process filter apply here
                            ' even though no process column is selected.
                            Tbl = iCLSdevuelveDts.DevuelveDTS("o.idoperario, RTRIM(LTRIM(o.codoper)) as codoper, RTRIM(LTRIM(o.nomoper)) as nomoper, sum(cu.Num_piezas) as unidades, sum(cu.Num_piezas * ac.COSTACTIV) as Pago ", "tbloperarios o inner join tblcapturaoper cao on o.idoperario = cao.idoperador inner join tblCupones cu on cao.cupones = cu.Id inner join tblActividades ac on cu.Id_act = ac.idactivid inner join tblasignacion ag on cu.Id_act = ag.idactivida and cu.Id_prod = ag.IDPRODU01 inner join moldes mo on ag.idmolde = mo.id_molde inner join procesos pr on mo.proceso = pr.clave", Filtro, 0).Tables(0)
                        Else
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' The OP text joins the order number and folio, then "->" and the
                                ' document type, and adds "_" and the series only when the series
                                ' is not empty. This grouping also includes cu.Num_piezas, so rows
                                ' with different piece counts stay separate.
                                Filtro = Filtro & " group by o.idoperario, ac.codactiv, ac.nomactiv, o.codoper, o.nomoper, pp.seriedoc, pp.orden, pp.folio, pp.tipodoc, ac.COSTACTIV, cu.Num_piezas, cao.fecha, p.ccodigop01, pr.clave, cao.horacap order by o.codoper"
                                Tbl = iCLSdevuelveDts.DevuelveDTS("o.idoperario, RTRIM(LTRIM(ac.codactiv)) as codactiv, RTRIM(LTRIM(ac.nomactiv)) as nomactiv, RTRIM(LTRIM(o.codoper)) as codoper, RTRIM(LTRIM(o.nomoper)) as nomoper, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as OP, sum(cu.Num_piezas) as unidades, ac.COSTACTIV as precio, sum(cu.Num_piezas * ac.COSTACTIV) as Pago, cao.fecha as Producido, p.ccodigop01, cao.fecha as fecha_captura_ticket, pr.clave, cao.horacap as Hora_captura", "tbloperarios o inner join tblcapturaoper cao on o.idoperario = cao.idoperador inner join tblCupones cu on cao.cupones = cu.Id inner join planea_produccion pp on cu.Id_docto = pp.ident inner join mgw10005 p on cu.Id_prod = p.cidprodu01 inner join tblActividades ac on cu.Id_act = ac.idactivid inner join tblasignacion ag on cu.Id_act = ag.idactivida and cu.Id_prod = ag.IDPRODU01 inner join moldes mo on ag.idmolde = mo.id_molde inner join procesos pr on mo.proceso = pr.clave", Filtro, 0).Tables(0)
                            Else
                                ' Here the grouping repeats the whole CASE expression rather than
                                ' the OP alias. It also treats a NULL series like an empty one,
                                ' and product codes come from admProductos.
                                Filtro = Filtro & " group by o.idoperario, ac.codactiv, ac.nomactiv, o.codoper, o.nomoper, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END, ac.COSTACTIV, cao.fecha, p.CCODIGOPRODUCTO, pr.clave, cao.horacap order by o.codoper"
                                Tbl = iCLSdevuelveDts.DevuelveDTS("o.idoperario, RTRIM(LTRIM(ac.codactiv)) as codactiv, RTRIM(LTRIM(ac.nomactiv)) as nomactiv, RTRIM(LTRIM(o.codoper)) as codoper, RTRIM(LTRIM(o.nomoper)) as nomoper, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as OP, sum(cu.Num_piezas) as unidades, ac.COSTACTIV as precio, sum(cu.Num_piezas * ac.COSTACTIV) as Pago, cao.fecha as Producido, p.CCODIGOPRODUCTO, cao.fecha as fecha_captura_ticket, pr.clave, cao.horacap as Hora_captura", "tbloperarios o inner join tblcapturaoper cao on o.idoperario = cao.idoperador inner join tblCupones cu on cao.cupones = cu.Id inner join planea_produccion pp on cu.Id_docto = pp.ident inner join admProductos p on cu.Id_prod = p.CIDPRODUCTO inner join tblActividades ac on cu.Id_act = ac.idactivid inner join tblasignacion ag on cu.Id_act = ag.idactivida and cu.Id_prod = ag.IDPRODU01 inner join moldes mo on ag.idmolde = mo.id_molde inner join procesos pr on mo.proceso = pr.clave", Filtro, 0).Tables(0)
                            End If
                        End If

                        ' The header indexes follow the order of the selected columns. Column 0,
                        ' the operator id, keeps its database name. Reordering the select list
                        ' means renumbering these lines.
                        If Tbl.Rows.Count > 0 Then
                            DgvReporte.DataSource = Tbl
                            If lblTitulo.Text = "Nómina General" Then
                                DgvReporte.Columns(1).HeaderText = "Código del Operario"
                                DgvReporte.Columns(2).HeaderText = "Nombre del Operario"
                                DgvReporte.Columns(3).HeaderText = "Unidades"
                                DgvReporte.Columns(4).HeaderText = "Pago"
                                ' Starts a new Excel instance and workbook and hands them to
                                ' exportarExcel with an empty range string. Excel is only made
                                ' visible after the export returns.
                                Dim RptExcelX As New Microsoft.Office.Interop.Excel.Application
                                Dim libroX As Microsoft.Office.Interop.Excel.Workbook = RptExcelX.Workbooks.Add
                                Dim hojaX As New Microsoft.Office.Interop.Excel.Worksheet
                                Dim Rango As String = ""
                                Call exportarExcel(libroX, hojaX, Rango)
                                ' Clearing the three variables drops this method's references,
                                ' while the visible workbook stays open for the user.
                                RptExcelX.Application.Visible = True
                                hojaX = Nothing
                                libroX = Nothing
                                RptExcelX = Nothing
                            Else
                                ' Fourteen columns come back in the detail query, matching indexes
                                ' 0 to 13 here. Both the "Producido" and "Captura del Ticket"
                                ' columns come from the same cao.fecha value.
                                DgvReporte.Columns(1).HeaderText = "Código de Actividad"
                                DgvReporte.Columns(2).HeaderText = "Nombre de Actividad"
                                DgvReporte.Columns(3).HeaderText = "Código del Operario"
                                DgvReporte.Columns(4).HeaderText = "Nombre del Operario"
                                DgvReporte.Columns(5).HeaderText = "OP"
                                DgvReporte.Columns(6).HeaderText = "Unidades"
                                DgvReporte.Columns(7).HeaderText = "Precio"
                                DgvReporte.Columns(8).HeaderText = "Pago"
                                DgvReporte.Columns(9).HeaderText = "Producido"
                                DgvReporte.Columns(10).HeaderText = "Código del Producto"
                                DgvReporte.Columns(11).HeaderText = "Captura del Ticket"

                                DgvReporte.Columns(12).HeaderText = "Código del Proceso"
                                DgvReporte.Columns(13).HeaderText = "Hora de Captura"

                                Dim RptExcelX As New Microsoft.Office.Interop.Excel.Application
                                Dim libroX As Microsoft.Office.Interop.Excel.Workbook = RptExcelX.Workbooks.Add
                                Dim hojaX As New Microsoft.Office.Interop.Excel.Worksheet
                                Dim Rango As String = ""
                                Call exportarExcel(libroX, hojaX, Rango)
                                RptExcelX.Application.Visible = True
                                hojaX = Nothing
                                libroX = Nothing
                                RptExcelX = Nothing
                            End If

                        Else
                            ' An empty result still reaches this point without an exception, so
                            ' the status icon is reset before the information box opens.
                            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", My.Resources.iActualizando)
                            MsgBox("No hay información que mostrar", MsgBoxStyle.Information, Nothing)
                        End If

                        ' Runs after both a filled and an empty result, putting the status area
                        ' back to its idle icon.
                        Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", My.Resources.iInformacion)
                    Else
                        ' Reached when a checked range was incomplete. Exit Sub skips nothing
                        ' here, since the rest of the method is in other branches.
                        Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", My.Resources.iError)
                        Exit Sub
                    End If
                Else
                    ' The same message appears when incidencia was already nonzero on entry, even
                    ' though no filter was checked in this run.
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", My.Resources.iError)
                End If


            End If

        Catch ex As Exception
            ' Database, conversion and Excel errors all end here. The grid keeps whatever it
            ' showed before.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the operator range with the lowest and highest operator ids, so a checked operator
    ''' filter covers every operator by default.
    ''' </summary>
    Private Sub llenaFiltroOperario()
        Try
            Dim Dt1 As New DataTable
            Dim Dt2 As New DataTable
            ' Each query picks the single row whose id equals the min or max. If the table is
            ' empty, Dt1(0) raises an error, which the Catch shows.
            Dt1 = iCLSdevuelveDts.DevuelveDTS("idoperario, codoper", "tbloperarios", "where idoperario = (select min(idoperario) from tbloperarios)", 0).Tables(0)
            Dt2 = iCLSdevuelveDts.DevuelveDTS("idoperario, codoper", "tbloperarios", "where idoperario = (select max(idoperario) from tbloperarios)", 0).Tables(0)
            ' The Id boxes receive the numeric ids used in the report query, and the display boxes
            ' receive the operator codes that the blank check looks at.
            txtOperarioIniId.Text = Dt1(0).Item(0).ToString
            txtOperarioIni.Text = Dt1(0).Item(1).ToString
            txtOperarioFinId.Text = Dt2(0).Item(0).ToString
            txtOperarioFin.Text = Dt2(0).Item(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the activity range with the lowest and highest activity ids, showing the activity
    ''' codes and keeping the ids for the query.
    ''' </summary>
    Private Sub llenaFiltroActividad()
        Try
            Dim Dt1 As New DataTable
            Dim Dt2 As New DataTable
            Dt1 = iCLSdevuelveDts.DevuelveDTS("idactivid, codactiv", "tblActividades", "where idactivid = (select min(idactivid) from tblActividades)", 0).Tables(0)
            Dt2 = iCLSdevuelveDts.DevuelveDTS("idactivid, codactiv", "tblActividades", "where idactivid = (select max(idactivid) from tblActividades)", 0).Tables(0)
            txtActividadIniId.Text = Dt1(0).Item(0).ToString
            txtActividadIni.Text = Dt1(0).Item(1).ToString
            txtActividadFinId.Text = Dt2(0).Item(0).ToString
            txtActividadFin.Text = Dt2(0).Item(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the process range with the lowest and highest process ids, showing their clave values.
    ''' The report filters on pr.id_pross, not on clave.
    ''' </summary>
    Private Sub llenaFiltroProceso()
        Try
            Dim Dt1 As New DataTable
            Dim Dt2 As New DataTable
            Dt1 = iCLSdevuelveDts.DevuelveDTS("id_pross, clave", "procesos", "where id_pross = (select min(id_pross) from procesos)", 0).Tables(0)
            Dt2 = iCLSdevuelveDts.DevuelveDTS("id_pross, clave", "procesos", "where id_pross = (select max(id_pross) from procesos)", 0).Tables(0)
            txtProcesoIniId.Text = Dt1(0).Item(0).ToString
            txtProcesoIni.Text = Dt1(0).Item(1).ToString
            txtProcesoFinId.Text = Dt2(0).Item(0).ToString
            txtProcesoFin.Text = Dt2(0).Item(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
