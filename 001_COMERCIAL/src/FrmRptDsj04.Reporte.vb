' When the accept button is clicked, the code checks the chosen filters and loads the user list
' and the coupon log rows of types 1, 2 and 3 from the database. It joins the log rows to the
' users, filters the joined rows in memory, shows them in DgvReporte and exports the grid to
' Excel. The form-level field incidencia is state shared by the handlers. The week combo and week
' checkbox handlers set or clear it, and the click handler refuses to query while it is nonzero.
' The click handler also sets it when a checked filter lacks a bound. The three queries filter
' only by coupon type, so every range filter acts on rows already loaded.
Namespace COMERCIAL
Partial Public Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' filtro_aplicado is a DataTable.Select expression, not SQL, so the bounds apply to the joined
    ''' in-memory table. Any exception is caught at the end and only its message is shown, including
    ''' a non-numeric week text in Convert.ToInt32 or a failing query.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Dim dtInfoDestajo As New DataTable
        Dim dtInfoSubDestajo As New DataTable
        Dim dtInfoUtilidad As New DataTable
        Dim dtUsuarios As New DataTable
        Dim dtFinal As DataTable
        Dim dtResultado As New DataTable
        Dim dRowsFiltro As DataRow()
        Dim FechaIni As New Date
        Dim FechaFin As New Date
        Try
            'verificamos que se haya seleccionado por lo menos un filtro
            Dim SinFiltro As Boolean = chkOP.Checked = 0 And chkUsuario.Checked = 0 And chkFecha.Checked = 0 And _
                                       chkTipo.Checked = 0 And chkSemana.Checked = 0
            ' Checked = 0 is True for an unchecked box, so SinFiltro is True only when all five
            ' boxes are unchecked.
            If SinFiltro = True Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Elije por lo menos un filtro para completar la operación", 1)
                Exit Sub
            Else
                'comprobamos que los valores a validar sean correctos
                Dim InvalidFilter As Boolean = incidencia <> 0
                If InvalidFilter = False Then
                    ' FormatDateTime returns a short date string that converts back to a Date at
                    ' midnight. This drops the picker's time, so the bounds compare whole days.
                    FechaIni = FormatDateTime(dtpFechaIni.Value, DateFormat.ShortDate)
                    FechaFin = FormatDateTime(dtpFechaFin.Value, DateFormat.ShortDate)
                    Dim cad As String = ""
                    Dim Periodo As String = ""
                    ' Starting at "1 = 1" lets each filter be appended with " And ", and it makes
                    ' Select return every row when no range adds a condition. Example: OP 10 to 20
                    ' and user 3 to 5 give "1 = 1 And id_doc >= 10 And id_doc <=20 And id_usuario
                    ' >= 3 And id_usuario <=5".
                    Dim filtro_aplicado As String = "1 = 1"
                    'filtrado por folio_op, si es que se seleccionó
                    If chkOP.Checked = True Then
                        If txtFolioIniId.Text <> "" And txtFolioFinId.Text <> "" Then
                            filtro_aplicado = filtro_aplicado + " And id_doc >= " & txtFolioIniId.Text.Trim + " And id_doc <=" & txtFolioFinId.Text.Trim
                        Else
                            ' Only one incidencia value survives, because a later missing bound
                            ' (user, then type) overwrites this one. Any nonzero value skips all
                            ' the queries below.
                            incidencia = 3      'mandamos una incidencia por falta de folio_op
                        End If
                    End If
                    'filtrando por usuarios, si es que se seleccionó
                    If chkUsuario.Checked = True Then
                        If txtUsuarioIniId.Text <> "" And txtUsuarioFinId.Text <> "" Then
                            filtro_aplicado = filtro_aplicado + " And id_usuario >= " & txtUsuarioIniId.Text.Trim + " And id_usuario <=" & txtUsuarioFinId.Text.Trim
                        Else
                            incidencia = 1      'mandamos una incidencia por falta de usuario
                        End If
                    End If
                    'filtrando por rango de fechas, si es que se seleccionó
                    If chkFecha.Checked = True Then
                        ' These literals are compared in memory against dtFinal's Date column
                        ' fecha; they are never sent to the database.
                        filtro_aplicado = filtro_aplicado + " And fecha >= '" & FechaIni.ToString("dd/MM/yyyy") + "' And fecha <= '" & FechaFin.ToString("dd/MM/yyyy") + "'"
                        Periodo = "Periodo por fecha: " & FechaIni.ToString("dd/MM/yyyy") & " a " & FechaFin.ToString("dd/MM/yyyy")
                    End If
                    'filtrando por rando de semanas, si es que se seleccionó
                    If chkSemana.Checked = True Then
                        ' Each selected week number is looked up in tblcalendario for its first
                        ' day (diaini) and last day (diafin), and that range becomes the date
                        ' bound. Checking chkSemana unchecks chkFecha, so normally only one of the
                        ' two date conditions is appended.
                        Dim fecha_iniciosemana As String = iCLSdevuelveDts.DevuelveValor("diaini", "tblcalendario", "where numsemana = " & Convert.ToInt32(cbSemanaIni.Text), "S")
                        Dim fecha_finsemana As String = iCLSdevuelveDts.DevuelveValor("diafin", "tblcalendario", "where numsemana = " & Convert.ToInt32(cbSemanaFin.Text), "S")
                        Dim fecini As Date = FormatDateTime(CDate(fecha_iniciosemana), DateFormat.ShortDate)
                        Dim fecfin As Date = FormatDateTime(CDate(fecha_finsemana), DateFormat.ShortDate)
                        filtro_aplicado = filtro_aplicado + " And fecha >= '" & fecini.ToString("dd/MM/yyyy") + "' And fecha <= '" & fecfin.ToString("dd/MM/yyyy") + "'"
                        ' If both date boxes were checked, both ranges would have to hold, and
                        ' Periodo would keep this week text because it is assigned last.
                        Periodo = "Periodo por semana: " & Convert.ToInt32(cbSemanaIni.Text) & " a " & Convert.ToInt32(cbSemanaFin.Text)
                    End If
                    'filtrando por tipo, si es que se seleccionó
                    If chkTipo.Checked = True Then
                        If txtTipoIniId.Text <> "" And txtTipoFinId.Text <> "" Then
                            filtro_aplicado = filtro_aplicado + " And tipo >= " & txtTipoIniId.Text.Trim + " And tipo <=" & txtTipoFinId.Text.Trim
                        Else
                            incidencia = 5      'mandamos una incidencia por falta de tipo
                        End If
                    End If
                    'revisamos si llega alguna incidecia antes de hacer las consultas
                    If incidencia = 0 Then
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Ejecutando reporte, por favor espere...", 2)
                        Dim sCadenaConexEnlTmp As String = FrmPrincipal.PRutaEmpresa
                        Dim sCadenaConexEnl As String
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' For AdminPAQ the users are read from the folder above the company
                            ' path. Mid with length LastIndexOf("\") keeps the text before the
                            ' last backslash, so "C:\Datos\Emp01" (last backslash at index 8)
                            ' gives "C:\Datos".
                            sCadenaConexEnl = Mid(sCadenaConexEnlTmp, 1, sCadenaConexEnlTmp.LastIndexOf("\"))
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            sCadenaConexEnl = "CompacWAdmin"
                        Else
                            sCadenaConexEnl = sCadenaConexEnlTmp
                        End If
                        ' Only the user query runs on this connection. The connection is switched
                        ' back to the company path before the coupon log queries, so this order
                        ' must be kept.
                        OdbConnection.CreaConnection(sCadenaConexEnl, OdbConnection.sTipoSistema)
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Both branches select the same two columns. They differ only in the
                            ' trimming and null-handling functions each back end accepts.
                            dtUsuarios = iCLSdevuelveDts.DevuelveDTS("distinct iduser as id_usuario, ALLTRIM(nombre) + ' ' + ALLTRIM(paterno) as nombre", _
                                                                     "tbl00001tk", "order by iduser asc", 4).Tables(0)
                        Else
                            dtUsuarios = iCLSdevuelveDts.DevuelveDTS("distinct iduser as id_usuario, RTRIM(LTRIM(ISNULL(nombre, ''))) + ' ' + RTRIM(LTRIM(ISNULL(paterno, ''))) as nombre", _
                                                                     "tbl00001tk", "order by iduser asc", 4).Tables(0)
                        End If
                        ' Restores the company connection used by the three tblBitacora_Cupones
                        ' queries below.
                        OdbConnection.CreaConnection(sCadenaConexEnlTmp, OdbConnection.sTipoSistema)
                        '###### CONSULTAS A TABLAS ENLACE ######'
                        dtInfoDestajo = iCLSdevuelveDts.DevuelveDTS("bc.id, bc.id_usuario as id_usuario, bc.id_doc as id_doc, bc.folio_doc as folio, " & _
                                                                    "RTRIM(LTRIM(p.nombre)) as proceso,RTRIM(LTRIM(a.codactiv)) as codAct, " & _
                                                                    "RTRIM(LTRIM(a.nomactiv)) as actividad, bc.cod_barra as ticket, " & _
                                                                    "bc.concepto as concepto, bc.fecha, e.tipo, e.Abrevia as abreviacion",
                                                                    "tblBitacora_Cupones bc inner join tblActividades a on bc.id_activ = a.idactivid " & _
                                                                    "inner join procesos p on bc.id_proceso = p.id_pross " & _
                                                                    "left join tblEtiqueta e on bc.tipo_cupon = e.Tipo", _
                                                                    "where bc.Tipo_cupon = 1", 80).Tables(0)

                        ' This query selects the same column list as the type 1 query, so the rows
                        ' can be merged into one table. The Tipo_cupon condition selects type 2
                        ' here and type 3 in the next query.
                        dtInfoSubDestajo = iCLSdevuelveDts.DevuelveDTS("bc.id, bc.id_usuario as id_usuario, bc.id_doc as id_doc, bc.folio_doc as folio, " & _
                                                            "RTRIM(LTRIM(p.nombre)) as proceso,RTRIM(LTRIM(a.codactiv)) as codAct, " & _
                                                            "RTRIM(LTRIM(a.nomactiv)) as actividad, bc.cod_barra as ticket, " & _
                                                            "bc.concepto as concepto, bc.fecha, e.tipo, e.Abrevia as abreviacion",
                                                            "tblBitacora_Cupones bc inner join tblActividades ci on bc.id_activ = ci.idactivid " &
                                                            "inner join tblActividades a on bc.id_activ= a.idactivid " & _
                                                            "inner join procesos p on bc.id_proceso = p.id_pross " & _
                                                            "left join tblEtiqueta e on bc.tipo_cupon = e.Tipo", _
                                                            "where bc.Tipo_cupon = 2", 103).Tables(0)

                        dtInfoUtilidad = iCLSdevuelveDts.DevuelveDTS("bc.id, bc.id_usuario as id_usuario, bc.id_doc as id_doc, bc.folio_doc as folio, " & _
                                                            "RTRIM(LTRIM(p.nombre)) as proceso,RTRIM(LTRIM(a.codactiv)) as codAct, " & _
                                                            "RTRIM(LTRIM(a.nomactiv)) as actividad, bc.cod_barra as ticket, " & _
                                                            "bc.concepto as concepto, bc.fecha, e.tipo, e.Abrevia as abreviacion",
                                                            "tblBitacora_Cupones bc inner join tblActividades a on bc.id_activ = a.idactivid " &
                                                            "inner join procesos p on bc.id_proceso = p.id_pross " & _
                                                            "left join tblEtiqueta e on bc.tipo_cupon = e.Tipo", _
                                                            "where bc.Tipo_cupon = 3", 103).Tables(0)

                        '#### Hacemos merge a las tablas que extrajimos ##############
                        dtInfoDestajo.Merge(dtInfoSubDestajo)
                        ' These tables have no primary key, so Merge appends the type 2 and type 3
                        ' rows after the type 1 rows. The result is one table holding all three
                        ' coupon types.
                        dtInfoDestajo.Merge(dtInfoUtilidad)
                        '#### Checamos que haya información en la tabla ####
                        If dtInfoDestajo.Rows.Count > 0 Then
                            'Miramos que usuarios traen movimientos de destajo
                            'Porque solo ellos se mostraran en el reporte
                            Dim rUsuarios = From r In dtInfoDestajo
                                        Join u In dtUsuarios
                                        On r("id_usuario").ToString().Trim() Equals u("id_usuario").ToString().Trim()
                                        Select New With {.id = r.Field(Of Object)("id"),
                                                        .id_usuario = u.Field(Of Object)("id_usuario"),
                                                        .nombre = u.Field(Of Object)("nombre"),
                                                        .id_doc = r.Field(Of Object)("id_doc"),
                                                        .folio = r.Field(Of Object)("folio"),
                                                        .proceso = r.Field(Of Object)("proceso"),
                                                        .codact = r.Field(Of Object)("codact"),
                                                        .actividad = r.Field(Of Object)("actividad"),
                                                        .ticket = r.Field(Of Object)("ticket"),
                                                        .concepto = r.Field(Of Object)("concepto"),
                                                        .fecha = If(r Is Nothing, String.Empty, FormatDateTime(CDate(r.Field(Of Object)("fecha")), DateFormat.ShortDate)),
                                                        .tipo = r.Field(Of Object)("tipo"),
                                                        .abreviacion = r.Field(Of Object)("abreviacion")}
                            ' The join above is an inner join on trimmed id_usuario text. Log rows
                            ' whose user is missing from dtUsuarios are dropped, and a user id
                            ' listed more than once yields one row per listing. fecha was reduced
                            ' to a short date string; storing it in the Date column below makes it
                            ' midnight of that day, so a record late on the end day still passes
                            ' fecha <= FechaFin.
                            dtFinal = New DataTable()
                            ' id and fecha are typed, so Select compares and sorts them as numbers
                            ' and dates. Every other column defaults to String.
                            dtFinal.Columns.Add("id", GetType(Integer))
                            dtFinal.Columns.Add("id_usuario")
                            dtFinal.Columns.Add("nombre")
                            dtFinal.Columns.Add("id_doc")
                            dtFinal.Columns.Add("folio")
                            dtFinal.Columns.Add("proceso")
                            dtFinal.Columns.Add("codact")
                            dtFinal.Columns.Add("actividad")
                            dtFinal.Columns.Add("ticket")
                            dtFinal.Columns.Add("concepto")
                            dtFinal.Columns.Add("fecha", GetType(Date))
                            dtFinal.Columns.Add("tipo")
                            dtFinal.Columns.Add("abreviacion")
                            'Recorremos el resultado del query linq
                            For Each r In rUsuarios
                                ' Each field is trimmed as text before it is stored, so the
                                ' in-memory filter and the grid see values without padding.
                                Dim rowTmp As DataRow = dtFinal.NewRow()
                                rowTmp("id") = r.id
                                rowTmp("id_usuario") = r.id_usuario.ToString().Trim()
                                rowTmp("nombre") = r.nombre.ToString().Trim()
                                rowTmp("id_doc") = r.id_doc.ToString().Trim()
                                rowTmp("folio") = r.folio.ToString().Trim()
                                rowTmp("proceso") = r.proceso.ToString().Trim()
                                rowTmp("codact") = r.codact.ToString().Trim()
                                rowTmp("actividad") = r.actividad.ToString().Trim()
                                rowTmp("ticket") = r.ticket.ToString().Trim()
                                rowTmp("concepto") = r.concepto.ToString().Trim()
                                rowTmp("fecha") = r.fecha.ToString().Trim()
                                rowTmp("tipo") = r.tipo.ToString().Trim()
                                rowTmp("abreviacion") = r.abreviacion.ToString().Trim()
                                dtFinal.Rows.Add(rowTmp)
                            Next
                            '################################################
                            'Comprobamos si hay filtros impuestos
                            'y aplicamos los filtros que se hayan seleccionado
                            dtResultado = dtFinal.Clone
                            ' Clone copies the columns only. ImportRow then copies each matching
                            ' row in numeric id order. The filter runs before the columns below
                            ' are removed, so conditions on id_usuario, id_doc and tipo still
                            ' work.
                            dRowsFiltro = dtFinal.Select(filtro_aplicado, "id asc")
                            For Each row In dRowsFiltro
                                dtResultado.ImportRow(row)
                            Next
                            ' Removing these four columns leaves nine, in the order nombre, folio,
                            ' proceso, codact, actividad, ticket, concepto, fecha, abreviacion.
                            ' The header indexes 0 to 8 below depend on that order, and adding or
                            ' reordering dtFinal columns shifts them.
                            dtResultado.Columns.Remove("id")
                            dtResultado.Columns.Remove("id_usuario")
                            dtResultado.Columns.Remove("id_doc")
                            dtResultado.Columns.Remove("tipo")

                            DgvReporte.DataSource = dtResultado
                            DgvReporte.Columns(0).HeaderText = "Usuario"
                            DgvReporte.Columns(1).HeaderText = "Folio de OP"
                            DgvReporte.Columns(2).HeaderText = "Nombre de proceso"
                            DgvReporte.Columns(3).HeaderText = "Código de Actividad"
                            DgvReporte.Columns(4).HeaderText = "Nombre de actividad"
                            DgvReporte.Columns(5).HeaderText = "Ticket"
                            DgvReporte.Columns(6).HeaderText = "Concepto"
                            DgvReporte.Columns(7).HeaderText = "Fecha"
                            DgvReporte.Columns(8).HeaderText = "Tipo de cupón"

                            ' cad and Periodo go to the export as extra header text. Periodo stays
                            ' empty when neither date filter is checked.
                            cad = "Fecha de impresión: " & System.DateTime.Now.ToString("dd/MM/yyyy")

                            ' The grid holds only rows that passed the filter. A filter matching
                            ' nothing therefore reaches the "no elements" message even when the
                            ' log had rows.
                            If DgvReporte.RowCount > 0 Then
                                'Creamos una instancia de la clase
                                Dim oFunciones As New ClsAutomatizacionOffice
                                'Llamamos el método para exportar a excel
                                Dim retorno As Integer = oFunciones.ExportarGridAExcel(DgvReporte, _
                                                                                       "Reporte Bitácora de Movimientos de Destajo", _
                                                                                       "", cad, Periodo)
                                'Validamos los posibles retornos del método
                                If retorno <> CLSAutomatizacionOffice.ERR_SUCCESS Then
                                    ' Any failure code other than ERR_NO_INSTALBLED gets the
                                    ' generic export error message.
                                    If retorno <> CLSAutomatizacionOffice.ERR_NO_INSTALBLED Then
                                        MsgBox("Error al tratar de exportar a MS Excel", MsgBoxStyle.OkOnly) 'Ocurrio un error al tratar de exportar el GridView a Excel...

                                    Else
                                        MsgBox("Esta computadora no tiene instalado MS Excel", 48)  'No hay MS-Excel instalado en this PC...

                                    End If
                                End If
                            Else
                                MsgBox("No hay elemntos que mostrar", MsgBoxStyle.OkOnly)   'No hay datos en el GridView...

                            End If
                            ' The status label is reset whether or not the export succeeded.
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                        Else
                            ' Reached when none of the three coupon queries returned a row with a
                            ' matching user, before any range filter is applied.
                            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 4)
                            'lanzamos un mensaje de "al momento no hay información que mostrar"
                            MsgBox("No hay información que mostrar")
                        End If
                    Else
                        'lanzamos un mensaje de "No se puede ejecutar el reporte, corrija los parámetros"
                        iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 5)
                        ' Clearing incidencia here lets the next click validate again from scratch
                        ' once the missing bounds are filled in.
                        incidencia = 0
                        Exit Sub
                    End If
                Else
                    'lanzamos un mensaje de "No se puede ejecutar el reporte, corrija los parámetros"
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 6)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Both week handlers test the same condition, final week below initial week, so whichever
    ''' combo changes last decides incidencia.
    ''' </summary>
    Private Sub cbSemanaIni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSemanaIni.SelectedIndexChanged
        ' While the combo is being bound, SelectedValue can be the bound DataRowView itself, whose
        ' ToString is its type name. Those events are skipped.
        If cbSemanaIni.SelectedValue.ToString <> "System.Data.DataRowView" Then
            ' Both combos' Text is read here, so a non-numeric entry in either one makes
            ' Convert.ToInt32 throw a FormatException.
            Dim iniSem As Integer = Convert.ToInt32(cbSemanaIni.Text)
            Dim finSem As Integer = Convert.ToInt32(cbSemanaFin.Text)
            If finSem < iniSem Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La semana final no puede ser menor a la inicial", 61)
                ' Any nonzero value blocks the report. A valid start week sets 0 here.
                incidencia = 3
                Exit Sub
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 63)
                incidencia = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same check as the initial-week handler, triggered from the other combo. It sets its own
    ''' nonzero code when the range is reversed.
    ''' </summary>
    Private Sub cbSemanaFin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSemanaFin.SelectedIndexChanged
        If cbSemanaFin.SelectedValue.ToString <> "System.Data.DataRowView" Then
            Dim iniSem As Integer = Convert.ToInt32(cbSemanaIni.Text)
            Dim finSem As Integer = Convert.ToInt32(cbSemanaFin.Text)
            If finSem < iniSem Then
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La semana final no puede ser menor a la inicial", 3)
                incidencia = 6
                Exit Sub
            Else
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 6)
                ' A valid week range sets incidencia back to 0. Any nonzero value blocks the next
                ' run at the InvalidFilter check.
                incidencia = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the week filter unchecks chkFecha so the two date ranges are not both appended.
    ''' Unchecking it disables both week combos.
    ''' </summary>
    Private Sub chkSemana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSemana.CheckedChanged
        If chkSemana.Checked = True Then
            cbSemanaIni.Enabled = True
            cbSemanaFin.Enabled = True
            chkFecha.Checked = False
        Else
            cbSemanaIni.Enabled = False
            cbSemanaFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 5)
            ' llenaFiltroSemanas runs before incidencia is cleared. If it raises the week combos'
            ' change handlers, whatever value they set is overwritten by the reset that follows.
            llenaFiltroSemanas()
            ' Unchecking the week filter clears incidencia, since the week range no longer
            ' applies.
            incidencia = 0
        End If
    End Sub

End Class
End Namespace
