' Creates coupons for a production document in tblCupones and logs each one through
' Generar_Bitacora into tblBitacora_Cupones. The save handler first checks the folio, pieces per
' bundle and password, then branches on the coupon type label. Productive coupons (1) are allowed
' only while the document has no active coupons. Unproductive (2) and extraordinary (3) coupons
' require that it already has some. Barcodes start at the value from max_barcode and rise by one
' per inserted row, and the same number goes into the log, after which grid edits marked as
' checked are written back as piece counts.
Imports LORLEREL.Distribuidores

Namespace COMERCIAL
Partial Public Class FrmIng22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Messages go through ICLSLlenaControl.Mensaje. Any exception is only shown in a message box,
    ''' and rows inserted before it are not removed here.
    ''' </summary>
    Private Sub tsbGuardar_Click(sender As System.Object, e As System.EventArgs) Handles tsbGuardar.Click
        Try
            If TxtFolio.Text <> "" And
               TxtPzaxBulto.Text <> "" Then

                ' A mismatch skips every insert and the piece update below, clears the field and
                ' refocuses it.
                Dim pwd As Boolean = txtPwd.Text = claveUser

                If pwd = True Then
                    ' id_ord is empty or the text "NULL" when the document has no active coupons,
                    ' and each branch tests it to tell whether coupons already exist.
                    Dim id_ord As String = iClsDevuelveDts.DevuelveValor("distinct id_docto", "tblCupones", "where id_docto = " & TxtIdDocto.Text & " and estatus = 1", "S")

                    ' Every insert below takes the current codBarra and then adds one, so a single
                    ' save produces a consecutive run of barcodes.
                    Dim codBarra As Integer = max_barcode()

                    If lblIdTipoCupon.Text = "1" Then 'Productivos
                        If id_ord = "" Or id_ord = "NULL" Then
                            ' The bundle count is read as a Double and then narrowed to Integer,
                            ' so a fractional entry is rounded by the conversion.
                            Dim totalBul As Integer = Convert.ToDouble(txtTotalBultos.Text)
                            ' Activities come in secuencia order, so each bundle's coupons follow
                            ' the product's activity order.
                            Dim dtsActDocto As DataTable = iClsDevuelveDts.DevuelveDTS("ag.idactivida as id_actividad, a.idProce as id_proceso", "tblasignacion ag inner join tblActividades a on ag.idactivida = a.idactivid", "where ag.IDPRODU01 = " & TxtIdProd.Text & " order by ag.secuencia").Tables(0)

                            ' residuo is the pieces left after full bundles. For example, 105 at
                            ' 10 per bundle gives 5, so with 11 bundles entered, bundles 1 to 10
                            ' carry 10 and bundle 11 carries 5.
                            Dim residuo As Double = Convert.ToDouble(TxtTotalProducir.Text) Mod Convert.ToDouble(TxtPzaxBulto.Text)
                            Dim noPiezas As Double = Convert.ToDouble(TxtPzaxBulto.Text)

                            If dtsActDocto.Rows.Count > 0 Then
                                ' One coupon is inserted per bundle and activity. For example, 11
                                ' bundles with 3 activities give 33 rows and 33 consecutive
                                ' barcodes.
                                For k As Integer = 1 To totalBul Step 1
                                    For m As Integer = 0 To dtsActDocto.Rows.Count - 1 Step 1

                                        ' Only the last bundle takes the remainder, with the
                                        ' bundle count text converted to a number for the
                                        ' comparison. When the total divides evenly, residuo is 0
                                        ' and every bundle keeps the full count.
                                        If residuo > 0 And k = txtTotalBultos.Text Then
                                            noPiezas = residuo
                                        End If

                                        IClsManttoTablas.operacion("Insert Into tblCupones (Id_docto, Id_prod, Id_act, Num_bulto, Num_piezas, Total_bult, Total_prod, Cod_barra, Fecha_crea, Id_user, Impreso, Estatus, Tipo_cupon, Id_ConImp, Min_CI, Id_proceso) 
                                                        values (" & TxtIdDocto.Text & ", " & TxtIdProd.Text & ", " & dtsActDocto(m)("id_actividad") & ", " & k & ", " & noPiezas & ", " & txtTotalBultos.Text & ", " & TxtTotalProducir.Text & ", " & codBarra & ", '" & Date.Now.ToString("yyyy-MM-dd") & "', " & IdUser & ", 0, 1, " & lblIdTipoCupon.Text & ", 0, 0, " & dtsActDocto(m)("id_proceso") & ")")
                                        Generar_Bitacora(TxtIdDocto.Text.Trim, TxtFolio.Text.Trim, IdUser, dtsActDocto(m)("id_actividad"), codBarra, lblIdTipoCupon.Text, "CREACIÓN DE CUPÓN PRODUCTIVO", dtsActDocto(m)("id_proceso"))
                                        codBarra += 1
                                    Next
                                Next

                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proceso realizado correctamente", TipoMensaje.Informacion)
                                llenar_grid()

                            Else
                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El producto no tiene actividades asignadas", TipoMensaje.An_Error)
                            End If
                        Else
                            'Error, ya marcó un bulto para un número de pago
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Esta Orden de Producción ya esta registrada", TipoMensaje.Alerta)
                        End If
                    ElseIf lblIdTipoCupon.Text = "2" Then 'Improductivos
                        ' Unproductive coupons need a document that already has coupons, and the
                        ' four code fields must be filled and not "0".
                        If id_ord <> "" And id_ord <> "NULL" Then
                            If txtCodProceso.Text <> "" And txtCodProceso.Text <> "0" And
                               txtCodActividad.Text <> "" And txtCodActividad.Text <> "0" And
                               txtCodTiempoImp.Text <> "" And txtCodTiempoImp.Text <> "0" And
                               txtNoCupones.Text <> "" And txtMinutosImp.Text <> "" Then

                                ' The coupon count text becomes the loop bound. A value of 3
                                ' inserts three coupons, while 0 inserts none but still reports
                                ' success.
                                For k As Integer = 0 To txtNoCupones.Text - 1 Step 1

                                    ' These rows have bundle and pieces set to 0, store the
                                    ' minutes in Min_CI and the unproductive time id in Id_ConImp.
                                    ' The ids come from the txtId fields, while the check above
                                    ' reads the txtCod fields.
                                    IClsManttoTablas.operacion("Insert Into tblCupones (Id_docto, Id_prod, Id_act, Num_bulto, Num_piezas, Total_bult, Total_prod, Cod_barra, Fecha_crea, Id_user, Impreso, Estatus, Tipo_cupon, Id_ConImp, Min_CI, Id_proceso) 
                                                         values (" & ValorNumerico(TxtIdDocto.Text) & ", " & ValorNumerico(TxtIdProd.Text) & ", " & ValorNumerico(txtIdActividad.Text) & ", 0, 0, " & ValorNumerico(txtTotalBultos.Text) & ", " & ValorNumerico(TxtTotalProducir.Text) & ", " & codBarra & ", '" & Date.Now.ToString("yyyy-MM-dd") & "', " & IdUser & ", 0, 1, " & ValorNumerico(lblIdTipoCupon.Text) & ", " & ValorNumerico(txtIdTiempoImp.Text) & ", " & ValorNumerico(txtMinutosImp.Text) & ", " & ValorNumerico(txtIdProceso.Text) & ")")
                                    Generar_Bitacora(TxtIdDocto.Text.Trim, TxtFolio.Text.Trim, IdUser, txtIdActividad.Text, codBarra, lblIdTipoCupon.Text,
                                                     "CREACIÓN DE CUPÓN IMPRODUCTIVO", txtIdProceso.Text, txtIdTiempoImp.Text)
                                    codBarra += 1
                                Next

                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proceso realizado correctamente", TipoMensaje.Guardado)
                                llenar_grid()
                            Else
                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos necesarios para la operación", TipoMensaje.An_Error)
                            End If
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Elige una OP válida", TipoMensaje.Actualizar)
                        End If
                    ElseIf lblIdTipoCupon.Text = "3" Then 'Extraordinarios
                        If id_ord <> "" And id_ord <> "NULL" Then
                            If txtCodigoProcesoCE.Text <> "" And txtCodActExt.Text <> "" Then
                                ' Distinct bundle and pieces pairs collapse the per-activity
                                ' productive rows into one row per bundle. For example, 11 bundles
                                ' with 3 activities give 11 rows.
                                Dim dts As DataTable = iClsDevuelveDts.DevuelveDTS("distinct num_bulto, num_piezas", "tblCupones", "where Id_docto = " & TxtIdDocto.Text & " and Tipo_cupon = 1 and Estatus = 1 order by Num_bulto asc").Tables(0)
                                ' One extraordinary coupon is inserted per bundle, copying its
                                ' number and piece count. If there are no productive coupons,
                                ' nothing is inserted but success is still shown.
                                For k As Integer = 0 To dts.Rows.Count - 1 Step 1

                                    IClsManttoTablas.operacion("Insert Into tblCupones (Id_docto, Id_prod, Id_act, Num_bulto, Num_piezas, Total_bult, Total_prod, Cod_barra, Fecha_crea, Id_user, Impreso, Estatus, Tipo_cupon, Id_ConImp, Min_CI, Id_proceso) 
                                                        values (" & TxtIdDocto.Text & ", " & TxtIdProd.Text & ", " & txtIdActExt.Text & ", " & dts.Rows(k)("num_bulto") & ", " & dts.Rows(k)("num_piezas") & ", " & txtTotalBultos.Text & ", " & TxtTotalProducir.Text & ", " & codBarra & ", '" & Date.Now.ToString("yyyy-MM-dd") & "', " & IdUser & ", 0, 1, " & lblIdTipoCupon.Text & ", 0, 0, " & txtIdProcesoCE.Text & ")")

                                    Generar_Bitacora(TxtIdDocto.Text.Trim, TxtFolio.Text.Trim, IdUser, txtIdActExt.Text.Trim, codBarra, lblIdTipoCupon.Text, "CREACIÓN DE CUPÓN EXTRAORDINARIO", txtIdProcesoCE.Text)
                                    codBarra += 1

                                Next

                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proceso realizado correctamente", TipoMensaje.Informacion)
                                llenar_grid()
                            Else
                                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos necesarios para la operación", TipoMensaje.An_Error)
                            End If
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Elige una OP válida", TipoMensaje.Actualizar)
                        End If

                    End If

                    ' This runs after whichever branch ran, even one that only showed an error, as
                    ' long as the grid was edited and marked CORRECTO.
                    If lblEdicion.Text = "CORRECTO" And seEdito = True Then
                        For Each registro As DataGridViewRow In DgvCupones.Rows

                            ' Grid column 5 gives the new piece count and column 0 gives the
                            ' barcode that selects the row.
                            IClsManttoTablas.operacion("update tblCupones set Num_piezas=" & registro.Cells(5).Value & "WHERE Cod_barra=" & registro.Cells(0).Value)
                        Next
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Actualización Correcta", TipoMensaje.Informacion)

                    ElseIf seEdito = True And lblEdicion.Text <> "CORRECTO" Then
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Acutalize las cantidades hasta que indique CORRECTO", TipoMensaje.Actualizar)

                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", TipoMensaje.Precaucion)
                    txtPwd.Text = ""
                    txtPwd.Focus()
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos necesarios para la operación", TipoMensaje.Requerido)
                limpiar()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Callers pass ids as text, which are converted to Integer at the call, so non-numeric text
    ''' raises an error in the caller before anything is logged.
    ''' </summary>
    Private Sub Generar_Bitacora(ByVal id_docto As Integer, ByVal folio_docto As String, ByVal id_usuario As Integer,
                                 ByVal id_actividad As Integer, ByVal cod_barra As Integer, ByVal tipo_cupon As Integer,
                                 ByVal concepto As String, Optional ByVal id_proceso As Integer = 0, Optional ByVal id_conImp As Integer = 0)
        Try
            Dim fecha_bitacora As String = Date.Now.ToString("yyyy-MM-dd")

            ' Folio and concept are the only quoted text values, and their apostrophes are
            ' doubled. The date is stored as yyyy-MM-dd text.
            IClsManttoTablas.operacion("Insert into tblBitacora_Cupones (id_doc, folio_doc, id_usuario, id_activ, cod_barra, tipo_cupon, concepto, fecha, id_proceso, id_conImp) 
                                        values (" & id_docto & ", '" & Replace(folio_docto, "'", "''") & "', " & id_usuario & ", " & id_actividad & ", " & cod_barra & ", " & tipo_cupon & ", '" & Replace(concepto, "'", "''") & "', '" & fecha_bitacora & "', " & id_proceso & ", " & id_conImp & ")")
        Catch ex As Exception
            ' A failed log write is shown and swallowed, so the caller's loop continues and its
            ' coupon row stays.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub TsbNuevo_Click(sender As System.Object, e As System.EventArgs) Handles TsbNuevo.Click
        Try
            nuevo()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hovering over the header replaces the current message with empty text.
    ''' </summary>
    Private Sub grbEncabezado_MouseHover(sender As Object, e As EventArgs) Handles grbEncabezado.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", TipoMensaje.Informacion)
    End Sub

End Class
End Namespace
