' Records a standard raw-material cost for one product in a chosen currency and date, and keeps a
' history of every cost saved. A product is picked by typing a code or with an F3 search; either
' path fills the name and unit boxes and sets idProd, which keys every later query. Saving writes
' the current cost to tblcostosetks and a history row to tblsegcostoetks, while other buttons
' delete both or print the history as a report. Each query branches on OdbConnection.sTipoSistema
' between the mgw tables, with {^yyyy/MM/dd} date literals, and the adm tables, with quoted
' yyyyMMdd dates.
Namespace COMERCIAL
Public Class FrmCos02
    ''' <summary>
    ''' Shared helper instances: form setup, single-value and DataSet queries, control filling and
    ''' messages, and SQL commands.
    ''' </summary>
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim IClsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Set only by codProd and txtCodigoP_LostFocus, and reset to 0 when a typed code is not found;
    ''' saving requires it to be non-zero, and deleting and reporting filter by it.
    ''' </summary>
    Public idProd As Integer
    Private Sub FrmCos02_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmCos02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Costo Estándar de Producción (Materia Prima)")
        ' Starts the cost date at the date from FechaServer.
        dtpFecha.Value = ICLSLlenaControl.FechaServer
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' The mgw branch reads column names as they stand, while the adm branch aliases its
            ' name column to Cnombrem01, so both give the combo the same columns.
            cmbmonedas.DataSource = ICLSdevuelveDts.DevuelveDTS("Cidmoneda,Cnombrem01", "mgw10034", "", 0).Tables(0)
        Else
            cmbmonedas.DataSource = ICLSdevuelveDts.DevuelveDTS("Cidmoneda,CNOMBREMONEDA as Cnombrem01", "admMonedas", "", 1).Tables(0)
        End If

        Refresh()
    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        ' Dispose runs after Close, inside the same handler.
        Close()
        Dispose()
    End Sub
    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        Try
            ' Errors from the search or its lookups are shown in a message box and not rethrown.
            Me.codProd()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' F3 product search, reached from the button and from the F3 key in the code box.
    ''' </summary>
    Private Sub codProd()
        ' The OdbConnection G* fields are read by BuscaF3, so they must be set before it runs.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigop01"                 'Campo de la tabla que se requiere mostrar en la ayuda***
            OdbConnection.GCampo2 = "Cnombrep01"                 'Campo de la tabla que se requiere mostrar en la ayuda***
            OdbConnection.GCampo3 = "Cidprodu01"                 'Campo identificador de la tabla
            OdbConnection.Gtabla = "Mgw10005"                    'Tabla de donde se va a extraer los datos***
        Else
            OdbConnection.GCampo1 = "CCODIGOPRODUCTO"                 'Campo de la tabla que se requiere mostrar en la ayuda***
            OdbConnection.GCampo2 = "CNOMBREPRODUCTO"                 'Campo de la tabla que se requiere mostrar en la ayuda***
            OdbConnection.GCampo3 = "CIDPRODUCTO"                     'Campo identificador de la tabla
            OdbConnection.Gtabla = "admProductos"                    'Tabla de donde se va a extraer los datos***
        End If
        OdbConnection.GCondicion = "WHERE "                                  'Si se requiere alguna condici¢n en la ayuda
        ' The choice comes back through FrmGen002_Busquedas' shared fields, and an empty GCodigo
        ' means nothing was chosen, so the boxes are left unchanged.
        IClsConfiguraControl.BuscaF3(txtCodigoP, 3, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodigoP.Text = FrmGen002_Busquedas.GCodigo
            txtNombreP.Text = FrmGen002_Busquedas.GDescripcion.Trim
            idProd = FrmGen002_Busquedas.Gidentificador
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' This path shows the unit's display field (Cdesplie01 or CDESPLIEGUE), while
                ' LostFocus shows the unit name column.
                txtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("Cdesplie01", "mgw10005 INNER JOIN Mgw10026 ON  mgw10005.cidunida01 = mgw10026.cidunidad", "WHERE Cidprodu01=" & idProd, "S").Trim
            Else
                txtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CDESPLIEGUE", "admProductos M5 INNER JOIN admUnidadesMedidaPeso M26 ON  M5.CIDUNIDADBASE=M26.cidunidad", "WHERE CIDPRODUCTO=" & idProd, "S").Trim
            End If
        End If
    End Sub

    Private Sub txtCodigoP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.GotFocus
        ' Passes an empty message text when the code box gets focus.
        ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "", 2)
    End Sub

    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress

    End Sub
    Private Sub txtCodigoP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyUp
        ' F3 is handled on KeyUp, and its search does the same work as the button.
        If e.KeyCode = Keys.F3 Then
            codProd()
        End If
    End Sub
    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        ' An empty code does no lookup, so idProd keeps its last value.
        If txtCodigoP.Text <> "" Then
            Dim TEC As String
            ' Doubling apostrophes keeps the code inside the quoted SQL literal, so O'R is sent as
            ' O''R.
            Dim sCodigo As String = txtCodigoP.Text.Replace("'", "''")
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' A missing row comes back as the text "NULL", so that string is the test for
                ' existence.
                TEC = ICLSdevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Ccodigop01='" & sCodigo & "'", "S").Trim
            Else
                TEC = ICLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & sCodigo & "'", "S").Trim
            End If

            ' "NULL" means no product has this code; the name and unit are left as they were
            ' and the id is cleared.
            If TEC <> "NULL" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    txtNombreP.Text = ICLSdevuelveDts.DevuelveValor("Cnombrep01", "Mgw10005", "WHERE Ccodigop01='" & sCodigo & "'", "S").Trim
                Else
                    txtNombreP.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & sCodigo & "'", "S").Trim
                End If
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The id comes back as text and is stored in the Integer field by implicit
                    ' conversion.
                    idProd = ICLSdevuelveDts.DevuelveValor("Cidprodu01", "Mgw10005", "WHERE Ccodigop01='" & sCodigo & "'", "S").Trim
                Else
                    idProd = ICLSdevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & sCodigo & "'", "S").Trim
                End If

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' idProd was just set above, so the unit lookup joins on this product's own
                    ' id.
                    txtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("Cnombreu01", "mgw10005 INNER JOIN Mgw10026 ON  mgw10005.cidunida01 = mgw10026.cidunidad", "WHERE Cidprodu01=" & idProd, "S").Trim
                Else
                    txtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admProductos M5 INNER JOIN admUnidadesMedidaPeso M26 ON  M5.CIDUNIDADBASE=M26.cidunidad", "WHERE CIDPRODUCTO=" & idProd, "S").Trim
                End If

            Else
                idProd = 0
                ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "El código de producto no existe", 5)
                ' Focus moves to the message picture, which leaves the code box.
                picMensajes.Focus()
            End If
        End If
    End Sub
    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        ' The code, name and amount boxes are reset, while idProd and the unit box keep their
        ' values.
        txtCodigoP.Text = ""
        txtNombreP.Text = ""
        txtCantidad.Text = "0"
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Keystroke filtering for the amount box is done by numeros.
        ICLSLlenaControl.numeros(e, txtCantidad, 7, 1)
    End Sub
    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try
            ' Needs a code, an amount whose text is not "0", and a product id found by F3 or by
            ' LostFocus.
            If txtCodigoP.Text <> "" And txtCantidad.Text <> "0" And idProd <> 0 Then

                Dim Monto As String
                Dim auxdate As Date
                ' Currency id 1 is treated as needing no exchange rate, and the report also shows
                ' 1.00 for it.
                If cmbmonedas.SelectedValue <> 1 Then
                    auxdate = dtpFecha.Value
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The rate is looked up for the selected currency on the exact date in
                        ' dtpFecha.
                        Monto = ICLSdevuelveDts.DevuelveValor("Cimporte", "mgw10035", "WHERE Cidmoneda=" & cmbmonedas.SelectedValue & " AND Cfecha=" & auxdate.ToString("{^yyyy/MM/dd}"), "S").Trim
                    Else
                        Monto = ICLSdevuelveDts.DevuelveValor("CIMPORTE", "admTiposCambio", "WHERE Cidmoneda=" & cmbmonedas.SelectedValue & " AND Cfecha='" & auxdate.ToString("yyyyMMdd") & "'", "S").Trim
                    End If
                    If Monto <> "NULL" Then
                        ' The box is overwritten with the amount divided by the rate, to two
                        ' decimals, so 1000 at a rate of 20 becomes "50.00".
                        txtCantidad.Text = FormatNumber((CDbl(txtCantidad.Text) / CDbl(Monto)), 2, TriState.True, TriState.False, TriState.True)
                    Else
                        ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "No se ha actualizado el tipo de cambio", 2)
                        ' With no rate for that date, nothing is written and the amount box keeps
                        ' what was typed.
                        Exit Sub
                    End If
                End If
                ' Formatting with the invariant culture always puts a point in the SQL number
                ' whatever the locale, so 1234.5 is sent as "1234.5".
                Dim sCosto As String = CDec(txtCantidad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' This handler inserts into tblcostosetks only when the product has no row there
                ' and otherwise updates it. Both branches use the column name Cidprodu01 for this
                ' table.
                If ICLSdevuelveDts.DevuelveValor("Cidprodu01", "tblcostosetks", "WHERE Cidprodu01=" & idProd, "S").Trim = "NULL" Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion("INSERT INTO tblcostosetks(Cidprodu01,Fechacos,costo,idmoneda)VALUES(" & idProd & ",{^" & dtpFecha.Value.ToString("yyyy/MM/dd") & "}," & sCosto & "," & cmbmonedas.SelectedValue & ")")
                    Else
                        IClsManttoTablas.operacion("INSERT INTO tblcostosetks(Cidprodu01,Fechacos,costo,idmoneda)VALUES(" & idProd & ",'" & dtpFecha.Value.ToString("yyyyMMdd") & "'," & sCosto & "," & cmbmonedas.SelectedValue & ")")
                    End If

                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The UPDATE filters only by product, so it replaces cost, currency and
                        ' date on every row for that product.
                        IClsManttoTablas.operacion("UPDATE tblcostosetks SET Costo=" & sCosto & ",idmoneda=" & cmbmonedas.SelectedValue & ",Fechacos={^" & dtpFecha.Value.ToString("yyyy/MM/dd") & "} WHERE Cidprodu01=" & idProd)
                    Else
                        IClsManttoTablas.operacion("UPDATE tblcostosetks SET Costo=" & sCosto & ",idmoneda=" & cmbmonedas.SelectedValue & ",Fechacos='" & dtpFecha.Value.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & idProd)
                    End If

                End If
                ' A history row is added on every save, whether the current cost was inserted or
                ' updated.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    IClsManttoTablas.operacion("INSERT INTO tblsegcostoetks(Cidprodu01,Fechacos,costo,idmoneda)VALUES(" & idProd & ",{^" & dtpFecha.Value.ToString("yyyy/MM/dd") & "}," & sCosto & "," & cmbmonedas.SelectedValue & ")")
                Else
                    IClsManttoTablas.operacion("INSERT INTO tblsegcostoetks(Cidprodu01,Fechacos,costo,idmoneda)VALUES(" & idProd & ",'" & dtpFecha.Value.ToString("yyyyMMdd") & "'," & sCosto & "," & cmbmonedas.SelectedValue & ")")
                End If

                ' The form clears only after all three SQL statements have run. An exception
                ' before this point is shown by the Catch and leaves the boxes as they were.
                txtCodigoP.Text = ""
                txtNombreP.Text = ""
                txtCantidad.Text = "0"
                txtCodigoP.Focus()
                MsgBox("Transacción exitosa", CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgBoxStyle))
            Else
                ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "Faltan datos por introducir", 4)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub tstGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        ' Removes the history rows and then the current-cost row for idProd after a Yes/No prompt.
        ' The guard checks the code text, but the DELETE uses idProd.
        If txtCodigoP.Text <> "" Then
            If MsgBox("Desea eliminar el registro seleccionado con todo su historial", CType(MsgBoxStyle.YesNo + MsgBoxStyle.ApplicationModal, MsgBoxStyle)) = MsgBoxResult.Yes Then
                IClsManttoTablas.operacion("DELETE FROM tblsegcostoetks WHERE Cidprodu01=" & idProd)
                IClsManttoTablas.operacion("DELETE FROM tblcostosetks WHERE Cidprodu01=" & idProd)
                txtCodigoP.Text = ""
                txtNombreP.Text = ""
                txtCantidad.Text = "0"
            End If
        Else
            ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "No existen registros por eliminar", 2)
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If txtCodigoP.Text <> "" Then

            Dim vDtsReportes As New DtsReportes
            Dim FilaDT As DataTable
            Dim vReporte As FrmReportes02
            ' Each history row becomes one report row, whose currency name and rate are looked up
            ' row by row.
            FilaDT = ICLSdevuelveDts.DevuelveDTS("Fechacos,Costo,Idmoneda", "tblsegcostoetks", "WHERE Cidprodu01=" & idProd, 3).Tables(0)
            For X As Integer = 0 To FilaDT.Rows.Count - 1

                Dim vRow9 As DtsReportes.dttReportesRow = vDtsReportes.dttReportes.NewdttReportesRow
                vRow9.Col1 = Convert.ToString(txtCodigoP.Text.Trim)
                vRow9.Col2 = Convert.ToString(txtNombreP.Text.Trim)
                ' The stored date is read back through its string form with CDate and shown in the
                ' short date format.
                vRow9.Col3 = Convert.ToString(FormatDateTime(CDate(FilaDT(X).Item(0).ToString), DateFormat.ShortDate))
                vRow9.Col4 = Convert.ToString(FilaDT(X).Item(1).ToString)
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    vRow9.Col5 = Convert.ToString(ICLSdevuelveDts.DevuelveValor("Cnombrem01", "mgw10034", "WHERE Cidmoneda=" & FilaDT(X).Item(2).ToString, "S").Trim)
                Else
                    vRow9.Col5 = Convert.ToString(ICLSdevuelveDts.DevuelveValor("CNOMBREMONEDA", "admMonedas", "WHERE CIDMONEDA=" & FilaDT(X).Item(2).ToString, "S").Trim)
                End If

                ' History rows saved in currency 1 get the fixed rate "1.00" and no lookup.
                If FilaDT(X).Item(2) = 1 Then
                    vRow9.Col6 = "1.00"
                Else
                    Dim fDate As Date = CDate(FilaDT(X).Item(0).ToString)
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The rate is taken for the row's own saved date, not for the date on the
                        ' form.
                        vRow9.Col6 = Convert.ToString(ICLSdevuelveDts.DevuelveValor("Cimporte", "mgw10035", "WHERE Cidmoneda=" & FilaDT(X).Item(2).ToString.Trim & " AND Cfecha=" & fDate.ToString("{^yyyy/MM/dd}"), "S").Trim)
                    Else
                        vRow9.Col6 = Convert.ToString(ICLSdevuelveDts.DevuelveValor("Cimporte", "admTiposCambio", "WHERE Cidmoneda=" & FilaDT(X).Item(2).ToString.Trim & " AND Cfecha='" & fDate.ToString("yyyyMMdd") & "'", "S").Trim)
                    End If

                End If
                vDtsReportes.dttReportes.AdddttReportesRow(vRow9)
            Next
            ' The report gets the filled table under the name dtsReportes_dttReportes, and Nothing
            ' for the image data source.
            vReporte = New FrmReportes02("rptCos02.rdlc", "dtsReportes_dttReportes", vDtsReportes.Tables(0), "DtsReportes_dttImagen", Nothing)

            ' activaReporte runs again each time it leaves bErrorRep at 3, with the flag reset to
            ' 0 before each retry. Any other value ends the loop.
            Do
                ICLSdevuelveDts.activaReporte(vReporte)
                If OdbConnection.bErrorRep = 3 Then
                    OdbConnection.bErrorRep = 0
                Else
                    Exit Do
                End If
            Loop
        Else
            ' Without a product code no report is built.
            ICLSLlenaControl.Mensaje(lblinfo, picMensajes, "No ha introducido el Código del producto consultar", 2)
            picMensajes.Focus()
        End If

    End Sub
End Class
End Namespace
