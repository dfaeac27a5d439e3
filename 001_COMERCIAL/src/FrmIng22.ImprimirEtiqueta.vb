' Builds coupon labels for a production document and records them in a DBF table. tsbPrint_Click
' checks the grid and password, then loads the document's active coupons of types 1, 2 and 3 from
' one of two database layouts and sorts them by barcode. For each coupon it fills the lblColN
' labels of pnlEtiqueta from the tblEtiqueta layout for that coupon type, stores a copy in
' lstEtiqueta and inserts a row into the emptied DBF cupon table. It then raises the Impreso
' counter, logs each grid row, reloads the grid and resets the shared print state. convert_barcode
' is called during label filling and leaves a barcode image on lblCol5.
Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

#Region "Imprimir Etiqueta"

    ''' <summary>
    ''' The label layout is read first so the panel has a size before any row is drawn. If
    ''' tblEtiqueta has no row for Tipo = 1, indexing row 0 throws inside the Try, and the user sees
    ''' only the message box.
    ''' </summary>
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        ' Declared outside the Try so the Catch block can close the DBF connection if any later
        ' step fails.
        Dim dbfConn As OleDb.OleDbConnection = Nothing
        Try

            Dim dtEtiqueta As New DataTable, _
                dt As New DataTable, _
                dt1 As New DataTable, _
                dt2 As New DataTable
            Dim barcode_input As Byte()

            ''Obtener datos de la etiqueta
            dtEtiqueta = iClsDevuelveDts.DevuelveDTS("*", "tblEtiqueta", "Where Tipo = 1").Tables(0)
            ' The panel starts with the type-1 layout's Ancho and Alto. Later rows can switch it
            ' to another layout.
            pnlEtiqueta.Width = dtEtiqueta(0).Item("Ancho")
            pnlEtiqueta.Height = dtEtiqueta(0).Item("Alto")
            resize_control(pnlEtiqueta)


            If DgvCupones.Rows.Count > 0 Then
                ' Nothing is queried, written or logged unless the typed text equals claveUser
                ' exactly.
                If txtPwd.Text = claveUser Then
                    ''Obtener datos de la etiqueta
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' AdminPAQ branch: uses IIF, product codes from mgw10005 and the raw
                        ' Fecha_crea value. Type 1 and type 3 queries fill the
                        ' unproductive-concept columns with '' and 0, so all three tables have the
                        ' same column names for the merge.
                        dt = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                           "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 1").Tables(0)

                        ' Type 2 coupons use inner joins to tblConceptos_Improductivos and
                        ' tblDepartamentos. A type 2 coupon without a matching concept or
                        ' department therefore gets no label and no DBF row.
                        dt1 = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, ci.codigo as codigo_min_imp, ci.nombre as nombre_min_imp, c.Min_CI as duracion, d.nombre as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                            "tblCupones c inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 2").Tables(0)

                        dt2 = iClsDevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOP01 as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, c.Fecha_crea as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                           "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01 left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 3").Tables(0)

                    Else
                        ' Other branch: CASE treats a NULL seriedoc the same as '', and style 120
                        ' turns the date into yyyy-mm-dd text. Example: orden 12, folio "A",
                        ' tipodoc "OP", seriedoc "X" gives "12A->OP_X", or "12A->OP" when seriedoc
                        ' is empty.
                        dt = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                           "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 1").Tables(0)

                        dt1 = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, ci.codigo as codigo_min_imp, ci.nombre as nombre_min_imp, c.Min_CI as duracion, d.nombre as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                            "tblCupones c inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 2").Tables(0)

                        dt2 = iClsDevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as orden_de_produccion, c.cod_barra as codigo_de_barras, pr.CCODIGOPRODUCTO as codigo_del_producto, a.codactiv as codigo_actividad, rtrim(ltrim(a.nomactiv)) as nombre_actividad, c.num_piezas as piezas, c.num_bulto as bultos, CONVERT(varchar(10),c.Fecha_crea, 120) as fecha, '' as codigo_min_imp, '' as nombre_min_imp, 0 as duracion, '' as depto_responsable, p.clave as proceso, e.Tipo as id_tipo_cupon, e.Abrevia as tipo_de_cupon", _
                                                           "tblCupones c inner join tblActividades a on c.id_act = a.idactivid inner join procesos p on c.id_proceso = p.id_pross inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO left join tblEtiqueta e on c.Tipo_cupon = e.Tipo", "Where c.id_docto = " & CInt(TxtIdDocto.Text) & " and c.estatus = 1 and c.Tipo_cupon = 3").Tables(0)

                    End If

                    ' Merge appends the type 2 and type 3 rows under the shared column aliases, so
                    ' dt holds all three coupon types.
                    dt.Merge(dt1)
                    dt.Merge(dt2)
                    ' ToTable copies the rows in barcode order, so iFila walks the coupons by
                    ' ascending codigo_de_barras rather than by type.
                    dt.DefaultView.Sort = "codigo_de_barras asc"
                    dt = dt.DefaultView.ToTable()

                    ''Obtenemos el numero de impresiones que tiene el documento
                    Dim sFolioImpresion As String = iClsDevuelveDts.DevuelveValor("max(impreso) + 1", "tblCupones", "where Id_docto = " & CInt(TxtIdDocto.Text), "S")

                    ''Limpiar el listado de la etiqueta
                    lstEtiqueta.Clear()

                    ' The DBF folder sits on the client's C drive as seen through the remote
                    ' session share.
                    ''Conexión al DBF
                    dbfConn = New OleDb.OleDbConnection("Provider=VFPOLEDB.1;Data Source=\\tsclient\C\cuponprod;mode=share deny Read;BackGroudFetch=Yes")
                    ' Opened before the delete because the delete and every insert below run on
                    ' this same connection.
                    dbfConn.Open()

                    ''Borramos todos los cupones antes de realizar la impresión
                    Dim dbfComBorrado As OleDb.OleDbCommand
                    ' Emptying cupon first means the DBF afterwards holds only the coupons of this
                    ' run.
                    dbfComBorrado = New OleDb.OleDbCommand("delete from cupon", dbfConn)
                    dbfComBorrado.ExecuteNonQuery()

                    ''Recorremos los datos, los agregamos a la etiqueta y a la lista
                    For iFila = 0 To dt.Rows.Count - 1

                        ''Variables temporales para guardar cosas
                        Dim dCodBarra As Double = 0
                        ' bultos and piezas are filled only when the layout names those columns.
                        ' Otherwise 0 is inserted.
                        Dim insertDBF As String, bultos As Integer = 0, piezas As Integer = 0
                        Dim dFecha As Date

                        ''Agregamos el codigo de todos los cupones
                        ''Buscamos el tipo de cupon para agregar el nombre, actividad y orden de produccion
                        If dtEtiqueta(0).Item("Tipo") <> dt(iFila).Item("id_tipo_cupon") Then
                            ' The layout is reloaded whenever a row's coupon type differs from the
                            ' loaded one. Because rows are sorted by barcode, mixed types can
                            ' reload it many times.
                            dtEtiqueta = iClsDevuelveDts.DevuelveDTS("*", "tblEtiqueta", "Where Tipo = " & dt(iFila).Item("id_tipo_cupon")).Tables(0)
                            pnlEtiqueta.Width = dtEtiqueta(0).Item("Ancho")
                            pnlEtiqueta.Height = dtEtiqueta(0).Item("Alto")
                            resize_control(pnlEtiqueta)
                        End If

                        ''--------------------------------------------
                        ''   Llenado de la etiqueta en pantalla
                        ''--------------------------------------------
                        For i = 0 To dtEtiqueta.Columns.Count - 1
                            ' Column i of the layout row drives the label named lblCol & i,
                            ' searched through nested controls. Layout columns with no such label
                            ' are skipped.
                            Dim lbl As Label = CType(pnlEtiqueta.Controls.Find("lblCol" & i, True).FirstOrDefault, Label)
                            If Not (IsNothing(lbl)) Then

                                ' The layout cell holds the display name of a data column, for
                                ' example "Codigo de barras". It is re-encoded and lowercased
                                ' before the name match.
                                barcode_input = System.Text.Encoding.GetEncoding("ISO-8859-8").GetBytes(dtEtiqueta(0)(i).ToString.Trim)
                                ' Convertimos los bytes (codificados con formato ISO-8859-8) a texto UTF-8
                                Dim var As String = System.Text.Encoding.UTF8.GetString(barcode_input).ToLower
                                ' col ends as the index of the first dt column whose name,
                                ' lowercased and with underscores turned into spaces, equals var.
                                ' For example, "codigo de barras" matches codigo_de_barras at
                                ' index 1. An empty var stops at 0, and a name with no match
                                ' leaves col equal to the column count.
                                Dim col As Integer = 0
                                For Each colum As DataColumn In dt.Columns
                                    Dim str As String = colum.ColumnName.Trim.ToLower
                                    str = str.Replace("_", " ")
                                    If var.Equals(str) Or var = "" Then
                                        Exit For
                                    End If
                                    col += 1
                                Next
                                ' dCodBarra is reset to 0 on every row. lblCol5 therefore gets
                                ' this row's barcode only if the barcode column is found at a
                                ' layout index before 5.
                                If var = "codigo de barras" Then
                                    dCodBarra = dt(iFila)(col)
                                End If

                                ' lblCol5 always shows the barcode image, whatever column its
                                ' layout cell names.
                                If lbl.Name = "lblCol5" Then
                                    convert_barcode(dCodBarra)
                                ElseIf var = "" Then
                                    lbl.Text = ""
                                ElseIf var = "bultos" Then
                                    lbl.Text = "Bulto: " & dt(iFila)(col).ToString.Trim
                                    ' The integer values are kept for the DBF insert, separate
                                    ' from the prefixed label text.
                                    bultos = dt(iFila)(col)
                                ElseIf var = "piezas" Then
                                    lbl.Text = "Pzas : " & dt(iFila)(col).ToString.Trim
                                    piezas = dt(iFila)(col)
                                ElseIf var = "duracion" Then
                                    lbl.Text = "Min : " & dt(iFila)(col).ToString.Trim
                                Else
                                    lbl.Text = dt(iFila)(col).ToString.Trim
                                End If
                            End If
                        Next

                        ''Agregramos la informacion a la lista de impresión
                        Dim strEti As New strEtiqueta
                        ' The copy is taken after the loop. Labels not matched by the current
                        ' layout keep the text they had from an earlier row.
                        strEti.sLbl01 = lblCol1.Text
                        strEti.sLbl02 = lblCol2.Text
                        strEti.sLbl03 = lblCol3.Text
                        strEti.sLbl04 = lblCol4.Text
                        ' Each convert_barcode call gives lblCol5 a new bitmap, so each stored
                        ' entry keeps its own image.
                        strEti.bLbl05 = lblCol5.Image
                        strEti.sLbl06 = lblCol6.Text
                        strEti.sLbl07 = lblCol7.Text
                        strEti.sLbl08 = lblCol8.Text
                        strEti.sLbl09 = lblCol9.Text
                        strEti.sLbl10 = lblCol10.Text
                        strEti.sLbl11 = lblCol11.Text
                        lstEtiqueta.Add(strEti)

                        ''Agregamos la información de la impresión al archivo DBF
                        Dim dbfCommand As OleDb.OleDbCommand

                        ''Convertir fecha
                        dFecha = CDate(lblCol3.Text)

                        ''Guardamos la inserccion de datos en un string para el insert
                        insertDBF = "INSERT INTO cupon (TIKET,Qm,N3,N_operacio,descripcio,bulto,piezas,N8,N9,N10,Fecha,Modelo) VALUES(" & _
                                    "?,?,'VISTAS',?,?,?,?,0,'N.E.',0,?,?)"

                        ' OLE DB binds ? placeholders by position, so the Add calls must follow
                        ' the order TIKET, Qm, N_operacio, descripcio, bulto, piezas, Fecha,
                        ' Modelo. N3, N8, N9 and N10 are fixed values written in the SQL.
                        dbfCommand = New OleDb.OleDbCommand(insertDBF, dbfConn)
                        ' lblCol2's text must parse as a number, or the conversion throws and the
                        ' Catch ends the run.
                        dbfCommand.Parameters.AddWithValue("@tiket", CDbl(lblCol2.Text))
                        dbfCommand.Parameters.AddWithValue("@qm", lblCol1.Text)
                        dbfCommand.Parameters.AddWithValue("@n_operacio", lblCol6.Text)
                        dbfCommand.Parameters.AddWithValue("@descripcio", lblCol7.Text)
                        dbfCommand.Parameters.AddWithValue("@bulto", bultos)
                        dbfCommand.Parameters.AddWithValue("@piezas", piezas)
                        ' Typed explicitly as a date with the time part dropped, unlike the other
                        ' parameters, whose types are inferred from their values.
                        dbfCommand.Parameters.Add("@fecha", OleDb.OleDbType.Date).Value = dFecha.Date
                        dbfCommand.Parameters.AddWithValue("@modelo", lblCol8.Text)
                        dbfCommand.ExecuteNonQuery()

                    Next

                    ''Cerramos la conexión con la base de datos

                    dbfConn.Close()
                    ' Shown before the counter update and the log, so a failure after this point
                    ' still follows a success message.
                    MsgBox("El proceso concluyo de froma correcta!!!", MsgBoxStyle.OkOnly)

                    ''Actualiza el numero de impresiones
                    IClsManttoTablas.operacion("update tblCupones set Impreso = " & sFolioImpresion & " where Id_docto = " & CInt(TxtIdDocto.Text) & " and Estatus = 1")

                    ''Generar Bitacora de Impresión
                    Dim MOV As String = ""
                    ' sFolioImpresion is max(impreso)+1 read before the update. A document last at
                    ' Impreso 0 gives 1 and logs a print, while one at 1 gives 2 and logs a
                    ' reprint.
                    If sFolioImpresion > 1 Then
                        MOV = "REIMPRESIÓN DE CUPÓN"
                    Else
                        MOV = "IMPRESIÓN DE CUPÓN"
                    End If

                    ' One log entry is written per grid row, using the grid's ids, not per merged
                    ' DBF row.
                    For jBi = 0 To DgvCupones.Rows.Count - 1

                        Generar_Bitacora(TxtIdDocto.Text.Trim, TxtFolio.Text.Trim, IdUser, DgvCupones.Item("id_act", jBi).Value, DgvCupones.Item("cod_barra", jBi).Value, DgvCupones.Item("id_cupon", jBi).Value, MOV, DgvCupones.Item("id_proceso", jBi).Value, DgvCupones.Item("id_conimp", jBi).Value)

                    Next


                    ''Actualizamos la tabla de impresion en la pantalla

                    llenar_grid()
                    ''Limpiamos las listas de etiquetas
                    MyBitmaps.Clear()
                    ' These resets run only on success. After a failure, lstEtiqueta, MyBitmaps
                    ' and the page counters keep their earlier contents.
                    lstEtiqueta.Clear()
                    mPageNumber = 0
                    imgNumber = 0
                Else
                    ' A wrong password clears the box and puts focus back on it without touching
                    ' either database.
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", 0)
                    txtPwd.Text = ""
                    txtPwd.Focus()
                End If
            Else
                ' The message appears when the coupon grid is empty, before the password is
                ' checked.
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Selecciona una Orden de Producción válida", 2)
            End If


        Catch ex As Exception
            ' Rows inserted before the failure stay in the DBF. Impreso is not updated because
            ' that update comes after the loop.
            If dbfConn IsNot Nothing Then dbfConn.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a Code 128 UCC image with no checksum for the given number and puts it on lblCol5.
    ''' The function has no Return statement, so it returns 0, and the call site ignores the result.
    ''' </summary>
    Private Function convert_barcode(ByVal codigo As Double) As Double
        Try
            Dim codigo_barra As New iTextSharp.text.pdf.Barcode128()
            codigo_barra.BarHeight = 50
            ' Code is a string, so the Double passes through VB's implicit number-to-text
            ' conversion.
            codigo_barra.Code = codigo
            codigo_barra.GenerateChecksum = False
            codigo_barra.CodeType = iTextSharp.text.pdf.Barcode.CODE128_UCC

            'Con Barcode se Crea un mapa de Bits
            Dim barImg As System.Drawing.Image = codigo_barra.CreateDrawingImage(System.Drawing.Color.Black, System.Drawing.Color.White)
            ' Copies the drawing image into a Bitmap so its width and height size the final image.
            Dim bmp As New System.Drawing.Bitmap(barImg)
            'Convertimos el bitmat a un formato Image
            Dim imagen As System.Drawing.Image = New System.Drawing.Bitmap(bmp.Width, bmp.Height)

            ' The white fill comes before DrawImage, so any area the barcode leaves uncovered
            ' stays white.
            Dim graphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(imagen)
            Dim brocha As New System.Drawing.SolidBrush(System.Drawing.Color.White)
            graphic.FillRectangle(brocha, 0, 0, bmp.Width, bmp.Height)
            graphic.DrawImage(bmp, 0, 0)

            '' Ponemos la imagen en el control
            lblCol5.Text = ""
            lblCol5.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            ' imagen is not disposed because lblCol5 and the lstEtiqueta entries go on using it.
            lblCol5.Image = imagen

            '' Liberamos recursos
            graphic.Dispose()
            ' Only the intermediate graphic, brush and bitmaps are freed here.
            brocha.Dispose()
            bmp.Dispose()
            barImg.Dispose()

        Catch ex As Exception
            ' A barcode failure shows a message but does not stop the caller, so the row continues
            ' with the image lblCol5 already had.
            MessageBox.Show(ex.Message)
        End Try

    End Function

#End Region

End Class
End Namespace
