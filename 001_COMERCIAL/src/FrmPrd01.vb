' Lists the planned production orders in PLANEA_PRODUCCION, each joined to its product, and lets a
' user with an access key close or cancel the selected order. Load locks the form and starts a
' BackgroundWorker, which reads every eligible order once into dttOProduccion. When the worker
' finishes, the grid is filled from a filtered, sorted copy of that table and the form is
' unlocked. The two check boxes and both actions rebuild the grid from the in-memory table and do
' not query again. Closing or cancelling checks the key and sends a notice; when the notice is
' sent or has no recipient, the status and closing date are written to the database and copied
' into dttOProduccion.
Namespace COMERCIAL
Public Class FrmPrd01
    Inherits System.Windows.Forms.Form

#Region " Variables "
    ''' <summary>
    ''' The helpers live as long as the form. ICLSLlenaControl serves messages, control locking, the
    ''' server date and the key check.
    ''' </summary>
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice

    ''' <summary>
    ''' Holds every order read at load and is the source of every filter. A close or cancel patches
    ''' it in place, so the grid can be rebuilt without reading the database again. It is Nothing
    ''' until a load succeeds.
    ''' </summary>
    Dim dttOProduccion As DataTable
    ''' <summary>
    ''' Holds the last filtered copy bound to the grid and is replaced on each
    ''' ObtenerOrdenesFiltradas call. When a handler binds an empty clone instead, this table keeps
    ''' its previous rows.
    ''' </summary>
    Dim dttOProduccionFiltrada As DataTable = Nothing
    ''' <summary>
    ''' Stays 0 until RunWorkerCompleted finishes, and after it when the load failed. The check box
    ''' handlers do nothing while it is 0, because dttOProduccion may still be Nothing.
    ''' </summary>
    Dim datCargados As Byte = 0
#End Region

#Region " Ordenes de producción "
    ''' <summary>
    ''' The process of the order control (closing and cancelling orders) among those a key's user is
    ''' granted in autoproces, and its one option. The file names them without a number; they are
    ''' numbered apart from the numbers the other screens pass to AutorizaProceso.
    ''' </summary>
    Private Const Modulo_Prd01 As Integer = 64
    ''' <summary>
    ''' Always 1, so the number fbValidaClaveAcceso checks is Modulo_Prd01 * 1 = 64.
    ''' </summary>
    Private Function Opcion() As Integer
        Return 1
    End Function

    ''' <summary>
    ''' Checks the access key against the users (tbl00001tk) with AutorizaProceso, for the option
    ''' iOpcion of the process iModulo: 0 the key's user holds it, 1 the user lacks it (or holds no
    ''' process at all), 2 no user has that key.
    ''' </summary>
    Private Function fbValidaClaveAcceso(ByVal sClave As String, ByVal iModulo As Integer, ByVal iOpcion As Integer) As Byte
        ' AutorizaProceso receives the product of process and option, which is 64 for this form.
        ' Its answers fold into three: 0 stays 0, -1 and 2 become 1, and any other value, such as
        ' 1 or 3, becomes 2.
        Select Case Me.ICLSLlenaControl.AutorizaProceso(sClave, iModulo * iOpcion)
            Case 0
                Return 0
            Case -1, 2
                Return 1
            Case Else
                Return 2
        End Select
    End Function

    ''' <summary>
    ''' Message numbers (tbl00002tk) of the notices of a closed and of a cancelled order.
    ''' </summary>
    Private Const EN_OP_CERRADA As Integer = 380
    Private Const EN_OP_CANCELADA As Integer = 381

    ''' <summary>
    ''' Sends the notice idMensaje with the date, movement and product of the order. The answers are
    ''' EnvioCorreoElectronico's: 0 sent, 1 failed, 2 no Outlook, 3 the notice has no recipient.
    ''' </summary>
    Private Function fbEnviaMensajeOutlook(ByVal idMensaje As Integer, ByVal fecha As Date, ByVal sMovimiento As String, ByVal sProducto As String) As Short
        ' The body puts date, movement and product on three lines. Trimming drops the spaces that
        ' callers append, so a movement passed as "125     " appears as "125". The trimmed
        ' movement is also passed as the third argument.
        Return Me.IClsAutomatizacionOffice.EnvioCorreoElectronico(idMensaje, "Fecha: " & fecha.ToShortDateString() & vbCrLf & "Movimiento: " & sMovimiento.Trim() & vbCrLf & "Producto: " & sProducto.Trim(), sMovimiento.Trim())
    End Function

    Private Sub FRMPRD01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Disposes the worker together with the window handle.
        Me.BackgroundWorker1.Dispose()
    End Sub

    Private Sub FRMPRD01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ICLSConfiguraControl.InicializaForm(Me, "Control de Ordenes de Producción")
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Espere un momento... Proceso activo", 20)
        ' Controls are locked before the worker starts, so neither check box nor action can run
        ' against a table that is still loading. RunWorkerCompleted unlocks them.
        Me.ICLSLlenaControl.BloqueaControl(Me, True)
        ' Returns at once; CargarDatos runs on a pool thread through DoWork.
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Function ValorNumerico(ByVal valor As Object) As String
        ' Writes the cell value with a period as decimal separator in any culture: 12.5 becomes
        ' "12.5" even where the culture prints "12,5". A DBNull or non-numeric value throws, and
        ' the calling handler's Catch shows the error.
        Return Convert.ToDecimal(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The date as a literal of the company's database: FoxPro's strict date {^yyyy/MM/dd} for AdminPAQ,
    ''' 'yyyyMMdd' text, read alike under any language, for the other system.
    ''' </summary>
    Private Function FechaSQL(ByVal fecha As Date) As String
        ' Only the date is written; both callers pass a value already cut to midnight.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then Return "{^" & fecha.ToString("yyyy/MM/dd") & "}"
        Return "'" & fecha.ToString("yyyyMMdd") & "'"
    End Function

    ''' <summary>
    ''' Reads the orders in one query and adds the product's code, name and an extra amount. Both
    ''' branches alias those columns to ccodigop01, cnombrep01 and cimporte01, so the grid and the
    ''' filters see the same names on either system. oproduccion joins the trimmed order number and
    ''' folio, so order 12 with folio "A" gives "12A". A row needs a start date and a non-zero
    ''' quantity, and products named 'Muestras de Ingenieria' are left out.
    ''' </summary>
    Private Sub CargarDatos()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Me.dttOProduccion = Me.ICLSDevuelveDts.DevuelveDTS("ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO) AS oproduccion, PP.*, M5.CCODIGOP01, M5.CNOMBREP01, M5.CIMPORTE01", "PLANEA_PRODUCCION PP, MGW10005 M5", "WHERE M5.CIDPRODU01 = PP.IDPRODU01 AND PP.FINICIAL != {} AND PP.PRODUCIR != 0 AND ALLTRIM(M5.CNOMBREP01) != 'Muestras de Ingenieria'", 0).Tables(0)
            Else
                Me.dttOProduccion = Me.ICLSDevuelveDts.DevuelveDTS("LTRIM(RTRIM(STR(PP.ORDEN)))+LTRIM(RTRIM(PP.FOLIO)) AS oproduccion, PP.*, M5.CCODIGOPRODUCTO AS ccodigop01, M5.CNOMBREPRODUCTO AS cnombrep01, M5.CIMPORTEEXTRA1 AS cimporte01", "PLANEA_PRODUCCION PP, admProductos M5", "WHERE M5.CIDPRODUCTO = PP.IDPRODU01 AND PP.FINICIAL IS NOT NULL AND PP.PRODUCIR != 0 AND LTRIM(RTRIM(M5.CNOMBREPRODUCTO)) != 'Muestras de Ingenieria'", 0).Tables(0)
            End If
        Catch ex As Exception
            ' On failure dttOProduccion keeps its earlier value, Nothing on the first load, and
            ' RunWorkerCompleted then leaves datCargados at 0.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs off the UI thread; it only fills dttOProduccion and touches no control.
        Me.CargarDatos()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs back on the UI thread. After a failed load, the Clone inside throws and its Catch
        ' shows the error; the form is still unlocked below.
        Me.ObtenerOrdenesFiltradas(1)
        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 0)
        Me.ICLSLlenaControl.BloqueaControl(Me, False)

        ' Set last, after the first fill, so that check box changes from here on refilter the
        ' loaded table.
        If Me.dttOProduccion IsNot Nothing Then Me.datCargados = 1
    End Sub

    ''' <summary>
    ''' tipoFiltro 2 keeps any statord. Every other value, including 1, 5 and 7, keeps
    ''' statord &gt;= 1. All cases also require producir &lt;&gt; 0, seccion &lt; 3 and
    ''' a start date on or before today, sorted by proceso then maquina.
    ''' </summary>
    Private Sub ObtenerOrdenesFiltradas(ByVal tipoFiltro As Byte)
        Try
            ' An empty clone is bound first, so if anything below throws, the grid shows the
            ' columns with no rows instead of the previous result.
            Dim dttTmporal As DataTable = Me.dttOProduccion.Clone
            Me.dgvOProduccion.DataSource = dttTmporal

            ' The time is dropped, so an order whose start date falls anywhere in today is
            ' included.
            Dim fecha As DateTime = Me.ICLSLlenaControl.FechaServer().Date

            Dim drrFiltro As DataRow()

            If tipoFiltro = 2 Then
                drrFiltro = Me.dttOProduccion.Select("producir <> 0 AND seccion < 3 AND finicial <= '" & fecha & "'", "proceso ASC, maquina ASC")
            Else
                drrFiltro = Me.dttOProduccion.Select("producir <> 0 AND seccion < 3 AND statord >= 1 AND finicial <= '" & fecha & "'", "proceso ASC, maquina ASC")
            End If

            ' Each call makes a fresh clone. ImportRow copies each selected row in the order
            ' Select sorted them, so the grid's table holds copies and not the rows of
            ' dttOProduccion.
            Me.dttOProduccionFiltrada = Me.dttOProduccion.Clone()

            For i As Integer = 0 To drrFiltro.Count - 1 Step 1
                Me.dttOProduccionFiltrada.ImportRow(drrFiltro(i))
            Next

            Me.dgvOProduccion.DataSource = Me.dttOProduccionFiltrada

            Me.ICLSLlenaControl.TrimDataGridView(Me.dgvOProduccion)

            ' Colours follow statord: 1 pale green, 2 khaki and 3 orange-red, while 0 and other
            ' values keep the default. The loop reads the grid's own cells, so it has to run after
            ' binding.
            For f As Integer = 0 To Me.dgvOProduccion.Rows.Count - 1 Step 1
                If Me.dgvOProduccion("STATORD", f).Value = 1 Then
                    Me.dgvOProduccion.Rows(f).DefaultCellStyle.BackColor = Color.PaleGreen
                End If

                If Me.dgvOProduccion("STATORD", f).Value = 2 Then
                    Me.dgvOProduccion.Rows(f).DefaultCellStyle.BackColor = Color.Khaki
                End If

                If Me.dgvOProduccion("STATORD", f).Value = 3 Then
                    Me.dgvOProduccion.Rows(f).DefaultCellStyle.BackColor = Color.OrangeRed
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same mapping as chkOCerradas_CheckedChanged, except that chkOCerradas checked alone
    ''' passes 5 instead of 7. Both values reach the statord &gt;= 1 branch of
    ''' ObtenerOrdenesFiltradas.
    ''' </summary>
    Private Sub chkOProgramadas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOProgramadas.CheckedChanged
        If Me.datCargados = 1 Then
            If Me.chkOProgramadas.Checked = True Then
                If Me.chkOCerradas.Checked = True Then
                    Me.ObtenerOrdenesFiltradas(2)
                Else
                    Me.ObtenerOrdenesFiltradas(1)
                End If
            Else
                If Me.chkOCerradas.Checked = True Then
                    Me.ObtenerOrdenesFiltradas(5)
                Else
                    ' With neither box checked, the grid gets an empty clone while
                    ' dttOProduccionFiltrada keeps the last filtered rows.
                    Dim dttTmporal As DataTable = Me.dttOProduccion.Clone
                    Me.dgvOProduccion.DataSource = dttTmporal
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both boxes checked map to filter 2 and only chkOProgramadas checked maps to filter 1. Neither
    ''' checked shows an empty grid.
    ''' </summary>
    Private Sub chkOCerradas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOCerradas.CheckedChanged
        If Me.datCargados = 0 Then Exit Sub
        If Me.chkOCerradas.Checked = True Then
            If Me.chkOProgramadas.Checked = True Then
                Me.ObtenerOrdenesFiltradas(2)
            Else
                Me.ObtenerOrdenesFiltradas(7)
            End If
        Else
            If Me.chkOProgramadas.Checked = True Then
                Me.ObtenerOrdenesFiltradas(1)
            Else
                Dim dttTmporal As DataTable = Me.dttOProduccion.Clone
                Me.dgvOProduccion.DataSource = dttTmporal
            End If
        End If
    End Sub

    Private Sub tstCerrarOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstCerrarOP.Click
        ' The guard keeps CurrentRow from being read on an empty grid.
        If Me.dgvOProduccion.RowCount > 0 Then
            Try
                ' Checks run in order: confirmation, a non-empty key, the key's rights, then the
                ' notice. A change is written only when all of them pass.
                If MsgBox("¿Desea Cerrar de la Orden: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("folio").Value)) & ", Serie: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("serie").Value)) & ", Producto: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("ccodigop01").Value)) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If Me.mskAcceso.Text <> "" Then
                        ' Checks the key for process 64 (Modulo_Prd01 * Opcion()). The answer 0
                        ' allows the change, 1 means no rights and 2 means a wrong key.
                        Select Case fbValidaClaveAcceso(Me.mskAcceso.Text, Modulo_Prd01, Opcion())

                            Case 0
                                ' The closing date comes from the server, not the workstation. The
                                ' time is dropped, so FCIERRE and the in-memory copy hold the same
                                ' day.
                                Dim fechaActual As DateTime = Me.ICLSLlenaControl.FechaServer()
                                Dim fecha As Date = fechaActual.Date

                                ' The notice goes out before the update, so answers 1 and 2 leave
                                ' the order unchanged. The spaces appended to movement and product
                                ' are trimmed again inside fbEnviaMensajeOutlook.
                                Select Case fbEnviaMensajeOutlook(EN_OP_CERRADA, fecha, Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value & "     ", Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value & "   ")

                                    ' Answer 3, a notice with no recipient, counts as sent, and
                                    ' the close still goes ahead.
                                    Case 0, 3
                                        ' FCIERRE is written as the company's database reads a
                                        ' date (FechaSQL). Key values go through ValorNumerico so
                                        ' their decimal separator does not depend on the user's
                                        ' culture.
                                        Me.ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET STATORD = 1, FCIERRE = " & Me.FechaSQL(fecha) & " WHERE cidmovim01 = " & Me.ValorNumerico(Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value) & " AND idprodu01 = " & Me.ValorNumerico(Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value) & " AND serie = " & Me.ValorNumerico(Me.dgvOProduccion.CurrentRow.Cells("serie").Value))

                                        ' The same change is made to the loaded row, matched on
                                        ' movement, product and serie as in the UPDATE, so the
                                        ' refilter below shows the new status without a reload. If
                                        ' no loaded row matches, (0) throws after the database is
                                        ' already written, and the Catch shows the error.
                                        With Me.dttOProduccion.Select("cidmovim01 = " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value)) & " AND idprodu01 = " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value)) & " AND serie = " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("serie").Value)))(0)
                                            .Item("STATORD") = 1
                                            .Item("FCIERRE") = fecha
                                        End With

                                        ' Refilters to keep the current check box view; with
                                        ' neither box checked, the grid is left as it is.
                                        If Me.chkOProgramadas.Checked = True Then
                                            If Me.chkOCerradas.Checked = True Then
                                                Me.ObtenerOrdenesFiltradas(2)
                                            Else
                                                Me.ObtenerOrdenesFiltradas(1)
                                            End If
                                        Else
                                            If Me.chkOCerradas.Checked = True Then
                                                Me.ObtenerOrdenesFiltradas(5)
                                            End If
                                        End If

                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Se modificó correctamente la fecha de entrega de la partida", 19)
                                    Case 1
                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Error durante el envío del mensaje, la operación solicitada no se realizará, favor de intentarlo nuevamente", 22)
                                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                        Me.tstMenu.Focus()
                                        Exit Sub

                                    Case 2
                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "La operación solicitada no se realizará, no tiene instalado MS Outlook", 20)
                                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                        Me.tstMenu.Focus()
                                        Exit Sub
                                End Select

                            Case 1
                                ' Focus returns to the key box so that another key can be typed.
                                Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "El usuario no tiene privilegios para realizar esta acción", 38)
                                Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                Me.mskAcceso.Focus()
                                Exit Sub

                            Case 2
                                Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Contraseña incorrecta", 27)
                                Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                Me.mskAcceso.Focus()
                                Exit Sub
                        End Select
                    Else
                        ' An empty key is rejected before AutorizaProceso is called.
                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Se necesita clave de acceso", 29)
                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                        Me.mskAcceso.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as tstCerrarOP_Click, with notice 381 and status 2.
    ''' </summary>
    Private Sub tstCancelarOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstCancelarOP.Click
        If Me.dgvOProduccion.RowCount > 0 Then
            Try
                If MsgBox("¿Desea Cancelar de la Orden: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("folio").Value)) & ", Serie: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("serie").Value)) & ", Producto: " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("ccodigop01").Value)) & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If Me.mskAcceso.Text <> "" Then
                        Select Case fbValidaClaveAcceso(Me.mskAcceso.Text, Modulo_Prd01, Opcion())

                            Case 0
                                Dim fechaActual As DateTime = Me.ICLSLlenaControl.FechaServer()
                                Dim fecha As Date = fechaActual.Date

                                Select Case fbEnviaMensajeOutlook(EN_OP_CANCELADA, fecha, Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value & "     ", Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value & "   ")

                                    Case 0, 3
                                        ' This WHERE matches on movement and product only, without
                                        ' serie, so every serie of that movement and product gets
                                        ' status 2 and the date.
                                        Me.ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET STATORD = 2, FCIERRE = " & Me.FechaSQL(fecha) & " WHERE cidmovim01 = " & Me.ValorNumerico(Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value) & " AND idprodu01 = " & Me.ValorNumerico(Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value))

                                        ' The loaded copy is found by the same two columns, so the
                                        ' refilter shows status 2 without a reload.
                                        With Me.dttOProduccion.Select("cidmovim01 = " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("cidmovim01").Value)) & " AND idprodu01 = " & LTrim(Trim(Me.dgvOProduccion.CurrentRow.Cells("idprodu01").Value)))(0)
                                            .Item("STATORD") = 2
                                            .Item("FCIERRE") = fecha
                                        End With

                                        ' Here chkOProgramadas checked alone passes 5, which
                                        ' ObtenerOrdenesFiltradas treats the same as 1.
                                        If Me.chkOProgramadas.Checked = True Then
                                            If Me.chkOCerradas.Checked = True Then
                                                Me.ObtenerOrdenesFiltradas(2)
                                            Else
                                                Me.ObtenerOrdenesFiltradas(5)
                                            End If
                                        Else
                                            If Me.chkOCerradas.Checked = True Then
                                                Me.ObtenerOrdenesFiltradas(5)
                                            End If
                                        End If

                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Se modificó correctamente la fecha de entrega de la partida", 20)

                                    Case 1
                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Error durante el envío del mensaje, la operación solicitada no se realizará, favor de intentarlo nuevamente", 3)
                                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                        Me.tstMenu.Focus()
                                        Exit Sub

                                    Case 2
                                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "La operación solicitada no se realizará, no tiene instalado MS Outlook", 15)
                                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                        Me.tstMenu.Focus()
                                        Exit Sub
                                End Select

                            Case 1
                                Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "El usuario no tiene privilegios para realizar esta acción", 37)
                                Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                Me.mskAcceso.Focus()
                                Exit Sub

                            Case 2
                                Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Contraseña incorrecta", 24)
                                Me.ICLSLlenaControl.BloqueaControl(Me, False)
                                Me.mskAcceso.Focus()
                                Exit Sub
                        End Select
                    Else
                        Me.ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Se necesita clave de acceso", 29)
                        Me.ICLSLlenaControl.BloqueaControl(Me, False)
                        Me.mskAcceso.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
#End Region

End Class
End Namespace
