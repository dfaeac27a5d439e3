' Prints the coupons selected in DgvCupones after a password check. It gathers their barcodes and
' coupon types, loads the matching label templates from tblEtiqueta, and reads coupon details from
' SQL in three queries, one per coupon type. For each resulting row it fills the lblCol labels on
' pnlEtiqueta according to the template, keeps a strEtiqueta snapshot in lstEtiqueta, and writes a
' row into the FoxPro table cupon over OLE DB. Only after that table is written does it raise each
' selected coupon's Impreso counter, log a print or reprint through Generar_Bitacora, refill the
' grid and reset lstEtiqueta, mPageNumber and imgNumber.
Imports System.Data
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Globalization

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

#Region "Variables Globales"

    ''' <summary>
    ''' Snapshot of one rendered label. It holds the texts of lblCol1 to lblCol11 by matching
    ''' number, except the fifth, which keeps lblCol5's image instead of text. One instance per
    ''' printed row is added to lstEtiqueta.
    ''' </summary>
    Private Structure strEtiqueta
        Dim sLbl01 As String
        Dim sLbl02 As String
        Dim sLbl03 As String
        Dim sLbl04 As String

        Dim bLbl05 As Bitmap

        Dim sLbl06 As String
        Dim sLbl07 As String
        Dim sLbl08 As String
        Dim sLbl09 As String
        Dim sLbl10 As String
        Dim sLbl11 As String
    End Structure
#End Region

#Region "Eventos"
    ''' <summary>
    ''' Any exception from the queries, the label filling or the FoxPro writes reaches the final
    ''' Catch and is only shown in a message box. In that case none of the Impreso updates or log
    ''' entries run.
    ''' </summary>
    Private Sub btnImpInd_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirPartida.Click
        Cursor.Current = Cursors.WaitCursor

        ' codigo_etiqueta and id_cupon become comma-separated lists for SQL IN clauses; z holds
        ' the current grid row index.
        Dim z As Integer, codigo_etiqueta As String = "", id_cupon As String = ""
        Dim ThisMarshal As Byte(), otroString As String
        Dim DT As New DataTable, DT1 As New DataTable, DT2 As New DataTable, Det As New DataTable
        Try
            If DgvCupones.SelectedCells.Count > 0 Then

                ' The typed password must equal claveUser. Otherwise the box is cleared and
                ' nothing is printed.
                If txtPwd.Text = claveUser Then
                    If MsgBox("Deseas imprimir los cupones seleccionados", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Dim _celda As Integer
                        ' Several selected cells can belong to the same row, so a row's values may
                        ' appear more than once in these lists. The IN clauses and DISTINCT
                        ' queries absorb the repeats.
                        For cont = 0 To DgvCupones.SelectedCells.Count - 1
                            _celda = DgvCupones.SelectedCells(cont).RowIndex
                            z = _celda.ToString
                            codigo_etiqueta = codigo_etiqueta & ValorNumerico(DgvCupones.Rows(z).Cells("cod_barra").Value) & ","
                            id_cupon = id_cupon & ValorNumerico(DgvCupones.Rows(z).Cells("id_cupon").Value) & ","
                        Next
                        ' Drops the trailing comma, so "1001,1002," becomes "1001,1002". The
                        ' SelectedCells.Count check above ensures at least one comma exists.
                        codigo_etiqueta = codigo_etiqueta.Substring(0, codigo_etiqueta.LastIndexOf(","))
                        id_cupon = id_cupon.Substring(0, id_cupon.LastIndexOf(","))

                        'consultamos los datos de la etiqueta de etiqueta, si existe
                        Det = iClsDevuelveDts.DevuelveDTS("*", "tblEtiqueta", "Where Tipo in ( " & id_cupon & " ) order by Tipo").Tables(0)

                        ' Det(0) is the first template ordered by Tipo. If no template exists for
                        ' the selected types, Det(0) throws and the outer Catch reports it. The
                        ' panel is sized to that template before any label is filled.
                        pnlEtiqueta.Width = Det(0)("Ancho")
                        pnlEtiqueta.Height = Det(0)("Alto")
                        resize_control(pnlEtiqueta)

                        'Hago la consulta de materiales a imprimir
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' In the first system-type branch the queries use IIF and the mgw10005
                            ' product table. The else branch uses CASE, treats a NULL seriedoc
                            ' like an empty one, formats the date as yyyy-mm-dd and uses
                            ' admProductos. All six queries return the same fifteen columns in the
                            ' same order so they can be merged, and only rows with estatus 1 are
                            ' read. Types 1 and 3 fill the unproductive-time columns with blanks
                            ' and 0; type 2 inner-joins tblConceptos_Improductivos and
                            ' tblDepartamentos, so a type 2 coupon without a matching concept or
                            ' department is left out.
                            DT = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 1").Tables(0)
                            DT1 = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, ci.codigo as codigo_min_imp, ci.nombre as nombre_min_imp, c.Min_CI as duracion, d.nombre as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 2").Tables(0)
                            DT2 = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 3").Tables(0)
                        Else
                            DT = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 1").Tables(0)
                            DT1 = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, ci.codigo as codigo_min_imp, ci.nombre as nombre_min_imp, c.Min_CI as duracion, d.nombre as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 2").Tables(0)
                            DT2 = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.Cod_barra in ( " & codigo_etiqueta & ") and c.estatus = 1 and c.Tipo_cupon = 3").Tables(0)
                        End If

                        ' DT has no primary key, so Merge appends the rows of DT1 and DT2 instead
                        ' of matching them.
                        DT.Merge(DT1)
                        DT.Merge(DT2)

                        ' Copying the sorted view back makes the output order follow the barcode
                        ' ascending, whatever the coupon type.
                        DT.DefaultView.Sort = "codigo_de_barras asc"
                        DT = DT.DefaultView.ToTable()

                        Dim dbConexion As New OleDb.OleDbConnection
                        Dim cmd As OleDb.OleDbCommand

                        ' Opens the FoxPro data through the VFP OLE DB provider. The Finally below
                        ' closes the connection even when a row fails.
                        dbConexion = New OleDb.OleDbConnection("Provider=VFPOLEDB.1;Data Source=\\tsclient\C\cuponprod;mode=share deny Read;BackGroudFetch=Yes")

                        dbConexion.Open()
                        Try
                        ' The cupon table is emptied first, so after a successful run it holds
                        ' only this batch.
                        cmd = New OleDb.OleDbCommand("delete from cupon", dbConexion)
                        cmd.ExecuteNonQuery()

                        Dim insertCadena As String
                        For vuelta = 0 To DT.Rows.Count - 1
                            'validamos que la platilla no sea la misma para no hacer consulta
                            Dim b As Double = 0, anchoActual As Integer = 0, AltoActual As Integer = 0
                            ' The template is re-read only when the row's coupon type differs from
                            ' the loaded one. Consecutive rows of the same type reuse Det and the
                            ' panel size.
                            If Det(0)("Tipo") <> DT(vuelta)("id_tipo_cupon") Then
                                Det = iClsDevuelveDts.DevuelveDTS("*", "tblEtiqueta", "Where Tipo = " & DT(vuelta)("id_tipo_cupon")).Tables(0)
                                pnlEtiqueta.Width = Det(0)("Ancho")
                                pnlEtiqueta.Height = Det(0)("Alto")
                                resize_control(pnlEtiqueta)
                            End If

                            ' These defaults go into the bulto and piezas columns of the insert
                            ' unless the template maps a label to bultos or piezas.
                            anchoActual = 181
                            AltoActual = 131

                            ' Template column 0 is skipped, and column t names the field shown in
                            ' lblColt. For example, a template value "Codigo de barras" becomes
                            ' "codigo de barras", which matches DT's codigo_de_barras once
                            ' underscores are replaced by spaces.
                            For t = 1 To Det.Columns.Count - 1
                                Dim xLabel As Label = pnlEtiqueta.Controls.Find("lblCol" & t, True).FirstOrDefault()
                                If IsNothing(xLabel) = False Then
                                    ' The template text is encoded with the ISO-8859-8 code page,
                                    ' decoded as UTF-8 and lowercased before it is compared with
                                    ' the column names.
                                    ThisMarshal = System.Text.Encoding.GetEncoding("ISO-8859-8").GetBytes(Det(0)(t).ToString.Trim())
                                    otroString = System.Text.Encoding.UTF8.GetString(ThisMarshal).ToLower

                                    Dim nColumnIndex As Integer = 0
                                    ' nColumnIndex stops at the position of the matching DT
                                    ' column. An empty template value stops at 0, and that label
                                    ' is then cleared.
                                    For Each c As DataColumn In DT.Columns
                                        Dim str1 As String = c.ColumnName.Trim.ToLower
                                        str1 = str1.Replace("_", " ")
                                        If otroString.Equals(str1) Or otroString = "" Then
                                            Exit For
                                        End If
                                        nColumnIndex = nColumnIndex + 1
                                    Next
                                    ' b holds the current row's barcode only once the label bound
                                    ' to "codigo de barras" has been processed. Because b restarts
                                    ' at 0 for each row, that label's number must be 5 or lower
                                    ' for lblCol5 to get this row's barcode.
                                    If otroString = "codigo de barras" Then
                                        b = DT(vuelta)(nColumnIndex)
                                    End If

                                    ' lblCol5 never receives text here, whatever its template
                                    ' says. It is handled by convert_barcode with b, and its Image
                                    ' is what the snapshot keeps.
                                    If xLabel.Name = "lblCol5" Then
                                        Call convert_barcode(b)
                                    ElseIf otroString = "" Then
                                        xLabel.Text = ""
                                    ElseIf otroString = "bultos" Then
                                        ' The bulto and piece counts are also kept in anchoActual
                                        ' and AltoActual for the insert. For example, a row with 3
                                        ' bultos and 24 piezas inserts bulto 3 and piezas 24.
                                        xLabel.Text = "Bulto: " & DT(vuelta)(nColumnIndex).ToString.Trim
                                        anchoActual = DT(vuelta)(nColumnIndex)
                                    ElseIf otroString = "piezas" Then
                                        xLabel.Text = "Pzas : " & DT(vuelta)(nColumnIndex).ToString.Trim
                                        AltoActual = DT(vuelta)(nColumnIndex)
                                    ElseIf otroString = "duracion" Then
                                        xLabel.Text = "Min : " & DT(vuelta)(nColumnIndex).ToString.Trim
                                    Else
                                        xLabel.Text = DT(vuelta)(nColumnIndex).ToString.Trim
                                    End If
                                End If
                            Next

                            ' The snapshot is taken after every label of this row is set.
                            ' lstEtiqueta gains one entry per row until it is cleared at the end.
                            Dim etiquet As New strEtiqueta
                            With etiquet
                                .sLbl01 = lblCol1.Text
                                .sLbl02 = lblCol2.Text
                                .sLbl03 = lblCol3.Text
                                .sLbl04 = lblCol4.Text
                                .bLbl05 = lblCol5.Image
                                .sLbl06 = lblCol6.Text
                                .sLbl07 = lblCol7.Text
                                .sLbl08 = lblCol8.Text
                                .sLbl09 = lblCol9.Text
                                .sLbl10 = lblCol10.Text
                                .sLbl11 = lblCol11.Text
                            End With
                            lstEtiqueta.Add(etiquet)

                            Dim fecha As Date
                            ' lblCol3 must hold text convertible to Date under the current
                            ' culture, which ties the template's third column to a date field.
                            ' Otherwise the conversion throws and processing stops.
                            fecha = lblCol3.Text

                            ' bulto, piezas and the date are written straight into the SQL text,
                            ' the date as a FoxPro strict date literal {^...}. N3, N8, N9 and N10
                            ' get fixed values.
                            insertCadena = "INSERT INTO cupon (TIKET,Qm,N3,N_operacio,descripcio,bulto,piezas,N8,N9,N10,Fecha,Modelo) VALUES(?,?,'VISTAS',?,?," & anchoActual & "," & AltoActual & ",0,'N.E.',0,{^" & fecha.ToString("yyyy/MM/dd") & "},?)"
                            cmd = New OleDb.OleDbCommand(insertCadena, dbConexion)
                            ' OLE DB binds ? placeholders by position, not by name. These
                            ' AddWithValue calls must therefore stay in the order TIKET, Qm,
                            ' N_operacio, descripcio, Modelo. lblCol2 must parse as an
                            ' invariant-culture decimal.
                            cmd.Parameters.AddWithValue("TIKET", Convert.ToDecimal(lblCol2.Text.Trim, CultureInfo.InvariantCulture))
                            cmd.Parameters.AddWithValue("Qm", lblCol1.Text)
                            cmd.Parameters.AddWithValue("N_operacio", lblCol6.Text)
                            cmd.Parameters.AddWithValue("descripcio", lblCol7.Text)
                            cmd.Parameters.AddWithValue("Modelo", lblCol8.Text)
                            cmd.ExecuteNonQuery()

                        Next
                        Finally
                            dbConexion.Close()
                        End Try
                        ' Shown once every row is inserted. The SQL updates and log entries below
                        ' happen only after this point.
                        MsgBox("El proceso concluyo de froma correcta!!!", MsgBoxStyle.Exclamation)

                        'Actualizamos la impresión de cada etiqueta seleccionada 
                        Dim CadReimp As String = ""
                        ' filasImp keeps each grid row once, so a row with several selected cells
                        ' has Impreso raised and a log entry written only once.
                        Dim filasImp As New List(Of Integer)
                        For cont = 0 To DgvCupones.SelectedCells.Count - 1
                            _celda = DgvCupones.SelectedCells(cont).RowIndex
                            z = _celda.ToString
                            If filasImp.Contains(z) Then Continue For
                            filasImp.Add(z)
                            'verificamos si ya se realizo una impresión anterior
                            CadReimp = iClsDevuelveDts.DevuelveValor("max(impreso) + 1", "tblCupones", "where Cod_barra = " & ValorNumerico(DgvCupones("cod_barra", z).Value) & " and Estatus = 1", "S")

                            ' CadReimp is the coupon's highest Impreso plus one, read before this
                            ' update. For example, a coupon never printed (Impreso 0) gets 1 and
                            ' is logged as a print, while one printed once gets 2 and is logged as
                            ' a reprint.
                            IClsManttoTablas.operacion("update tblCupones set Impreso = " & ValorNumerico(CadReimp) & " where cod_barra = " & ValorNumerico(DgvCupones("cod_barra", z).Value) & " and Estatus = 1")

                            'Generamos la bitácora de la impresión de la etiqueta
                            Dim cadenaImp As String = ""
                            ' CadReimp is a string compared with an Integer, so Visual Basic
                            ' converts it to a number for the test.
                            If CadReimp > 1 Then
                                cadenaImp = "REIMPRESIÓN DE CUPÓN"
                            Else
                                cadenaImp = "IMPRESIÓN DE CUPÓN"
                            End If
                            ' The log entry takes the document id and folio from the form, the
                            ' current user, and the row's activity, barcode, coupon id, process
                            ' and unproductive-concept values.
                            Call Generar_Bitacora(TxtIdDocto.Text.Trim, TxtFolio.Text.Trim, IdUser, DgvCupones("id_act", z).Value, DgvCupones("cod_barra", z).Value, DgvCupones("id_cupon", z).Value, cadenaImp, DgvCupones("id_proceso", z).Value, DgvCupones("id_conimp", z).Value)
                        Next

                        ' The grid is refilled so the new Impreso values show. lstEtiqueta,
                        ' mPageNumber and imgNumber are reset so the next run starts empty.
                        Call llenar_grid()
                        lstEtiqueta.Clear()
                        mPageNumber = 0
                        imgNumber = 0

                    End If
                Else
                    Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", 2)
                    txtPwd.Text = ""
                    txtPwd.Focus()
                End If
            Else
                Call ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", 3)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Converts a grid or query value to Decimal and back to text with the invariant culture, so
    ''' the result uses a dot and no group separators; for example, "00123" yields "123". A
    ''' non-numeric value or DBNull throws, which the caller's Catch reports, so every value placed
    ''' into these SQL conditions is a plain number.
    ''' </summary>
    Private Function ValorNumerico(valor As Object) As String
        Return Convert.ToDecimal(valor, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function
#End Region


End Class
End Namespace
