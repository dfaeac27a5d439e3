' Lets the user pick a product from either of two lists and see related rows in a shared grid. On
' load the form opens the company connection and starts a BackgroundWorker whose DoWork fills two
' DataTables, production plans and product structures. It uses one of two SQL dialects, chosen by
' OdbConnection.sTipoSistema. RunWorkerCompleted then fills both combo boxes from those tables on
' the UI thread. After that, choosing or entering a product in either list rebinds dgvProdPadres
' to the rows sharing a parent code with it and clears the other list's text. Both tables are
' loaded once, and each later search filters them in memory.
Namespace COMERCIAL
Public Class FrmIng15

    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Filled on the worker thread by CargarTodosDatos and read by the UI only from
    ''' RunWorkerCompleted onward. It stays Nothing if its query throws, which the completion
    ''' handler checks.
    ''' </summary>
    Dim dttDatosProduccion As DataTable
    ''' <summary>
    ''' Follows the same lifecycle as dttDatosProduccion. Its rows carry only codigo, nombre,
    ''' IDPRODU01, padre, codPad and cmb_producto.
    ''' </summary>
    Dim dttDatosEstructura As DataTable
    Dim rutactual As String
    ''' <summary>
    ''' Set in Load either from rutactual or to a fixed name, depending on the system type.
    ''' </summary>
    Dim rutatemp As String

    ''' <summary>
    ''' Disposes the worker when the window handle is destroyed.
    ''' </summary>
    Private Sub FRMING15_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FRMING15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Mid is 1-based, and its length here is the zero-based index of the last backslash,
            ' so the result is the path up to but not including that backslash. For "C:\Emp\Demo"
            ' the index is 6, giving "C:\Emp".
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = "CompacWAdmin"
        End If

        ' Runs before RunWorkerAsync, so whatever it sets up is in place when the DoWork queries
        ' run.
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Consulta de MP de Estructuras")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 3)
        ' Called with True here and with False in RunWorkerCompleted, bracketing the background
        ' load. The lists only receive data after completion.
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each branch reads its system's product table (MGW10005 or
    ''' admProductos) but aliases the columns to the same names, so every later method works with
    ''' one column set. An exception from either query is caught and shown, and any table not yet
    ''' assigned stays Nothing.
    ''' </summary>
    Private Sub CargarTodosDatos()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' This AdminPAQ dialect uses ALLTRIM and the .T. literal. orden_prod joins the
                ' trimmed order number and folio, so ORDEN 125 with FOLIO "A" gives "125A".
                ' cmb_producto joins code and name with "  |  " to form the list text. The LEFT
                ' JOIN keeps plans that have no SEGUIMIENTO row, leaving ESTADO null for them. The
                ' INNER JOIN drops plans whose IDPRODU01 has no product.
                dttDatosProduccion = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, PP.seccion, " & _
                                                               "ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO) AS orden_prod, " & _
                                                               "PP.IDPRODU01, PP.padre, PP.codigo AS codPad, PP.cancel_vir, " & _
                                                               "ALLTRIM(M5.CCODIGOP01)+'  |  '+ALLTRIM(M5.CNOMBREP01) AS cmb_producto, Seg.ESTADO, " & _
                                                               "PP.molde, PP.maquina, PP.finicial, PP.ffinal", _
                                                               "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg " & _
                                                               "ON PP.ORDEN = Seg.CFOLIO INNER JOIN MGW10005 M5 " & _
                                                               "ON M5.CIDPRODU01 = PP.IDPRODU01", _
                                                               "WHERE PP.cancel_vir != .T.ORDER BY M5.CCODIGOP01", 3).Tables(0)


            Else
                ' Produces the same columns for the other system type, using RTRIM(LTRIM()) in
                ' place of ALLTRIM and comparing cancel_vir with 0. The name half of cmb_producto
                ' is only right-trimmed here.
                dttDatosProduccion = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS codigo," & _
                                                               "M5.CNOMBREPRODUCTO AS nombre," & _
                                                               "PP.seccion," & _
                                                               "RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)) AS orden_prod," & _
                                                               "PP.IDPRODU01,PP.padre,PP.codigo AS codPad," & _
                                                               "PP.cancel_vir,RTRIM(LTRIM(M5.CCODIGOPRODUCTO))+'  |  '+RTRIM((M5.CNOMBREPRODUCTO)) AS cmb_producto," & _
                                                               "Seg.ESTADO," & _
                                                               "PP.molde,PP.maquina,PP.finicial,PP.ffinal", _
                                                               "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg " & _
                                                               "ON PP.ORDEN = Seg.CFOLIO INNER JOIN admProductos M5 " & _
                                                               "ON M5.CIDPRODUCTO = PP.IDPRODU01", _
                                                               "WHERE PP.cancel_vir = 0 ORDER BY M5.CCODIGOPRODUCTO", 8).Tables(0)


            End If

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Structure rows carry no dates or plan fields, so this query has no WHERE clause,
                ' only the sort.
                dttDatosEstructura = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, EP.IDPRODU01, EP.padre, EP.codigo AS codPad, " & _
                                                                 "ALLTRIM(M5.CCODIGOP01)+'  |  '+ALLTRIM(M5.CNOMBREP01) AS cmb_producto", _
                                                                 "estruc_producto EP INNER JOIN MGW10005 M5 ON M5.CIDPRODU01 = EP.IDPRODU01", _
                                                                 "ORDER BY M5.CCODIGOP01", 1).Tables(0)

            Else
                dttDatosEstructura = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS codigo, M5.CNOMBREPRODUCTO AS nombre,EP.IDPRODU01,EP.padre,EP.codigo AS codPad," & _
                                                                 "RTRIM(LTRIM(M5.CCODIGOPRODUCTO))+'  |  '+RTRIM(LTRIM(M5.CNOMBREPRODUCTO)) AS cmb_producto", _
                                                                 "estruc_producto EP INNER JOIN admProductos M5 ON M5.CIDPRODUCTO = EP.IDPRODU01", _
                                                                 "ORDER BY M5.CCODIGOPRODUCTO", 2).Tables(0)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarTodosDatos()
    End Sub


    ''' <summary>
    ''' Runs after DoWork returns, on the thread that started the worker, so it can touch controls.
    ''' The tables are read here only once the load has finished or failed.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        CargarProduccion(dttDatosProduccion, cmbProduccion)
        CargarEstructura(dttDatosEstructura, cmbEstructura)
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 3)
        ICLSLlenaControl.BloqueaControl(Me, False)
        ' A list whose table failed to load stays disabled, so Enter never reaches a missing table.
        cmbProduccion.Enabled = dttDatosProduccion IsNot Nothing
        cmbEstructura.Enabled = dttDatosEstructura IsNot Nothing
        cmbEstructura.Focus()
    End Sub


    ''' <summary>
    ''' Builds the production list from plans that are still current relative to the server date,
    ''' with one entry per product.
    ''' </summary>
    Private Sub CargarProduccion(ByVal dttDatos As DataTable, ByRef cmbProdYComp As ComboBox)

        Try

            ' .Date drops the time part, so a plan dated today still passes the >= tests.
            Dim fechatemp As DateTime = ICLSLlenaControl.FechaServer.Date

            ' And binds tighter than Or, so a row passes when finicial is today or later, or when
            ' ffinal is today or later and maquina is blank. For example, finicial yesterday,
            ' ffinal tomorrow and maquina "M1" is excluded. A null date makes Field(Of DateTime)
            ' throw, which lands in the Catch. Grouping on text and id yields one entry per
            ' product even when it has several plans. Sorting before grouping keeps text order,
            ' because each group sits where its first row did.
            Dim query = From c In dttDatos.Copy
                Where c.Field(Of DateTime)("finicial") >= fechatemp Or _
                      c.Field(Of DateTime)("ffinal") >= fechatemp And _
                      Trim(c.Field(Of String)("maquina")) = ""
                Order By c.Field(Of String)("cmb_producto") _
                Group c By cmb_producto_x = c.Field(Of String)("cmb_producto"), IDPRODU01_x = c.Field(Of Object)("IDPRODU01") Into g = Group _
                Select cmb_producto = Trim(cmb_producto_x), IDPRODU01 = IDPRODU01_x

            Dim bsComboBoxSource As New BindingSource
            ' ToList runs the query once, so the BindingSource holds a fixed list of the anonymous
            ' rows instead of re-running the query.
            bsComboBoxSource.DataSource = query.ToList()
            cmbProdYComp.DataSource = bsComboBoxSource
            cmbProdYComp.SelectedValue = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the same shaping as CargarProduccion but without the date filter, so each structure
    ''' product appears once.
    ''' </summary>
    Private Sub CargarEstructura(ByVal dttDatos As DataTable, ByRef cmbEstructuras As ComboBox)

        Try
            Dim query = From c In dttDatos.Copy
                    Order By c.Field(Of String)("cmb_producto") _
                    Group c By cmb_producto_x = c.Field(Of String)("cmb_producto"), IDPRODU01_x = c.Field(Of Object)("IDPRODU01") Into g = Group _
                    Select cmb_producto = Trim(cmb_producto_x), IDPRODU01 = IDPRODU01_x
            Dim bsComboBoxSource1 As New BindingSource
            bsComboBoxSource1.DataSource = query.ToList()
            cmbEstructuras.DataSource = bsComboBoxSource1
            cmbEstructuras.SelectedValue = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' KeyUp fires for every key, but only Enter starts a search. The message is still cleared and
    ''' cmbEstructura's text emptied on every key.
    ''' </summary>
    Private Sub cmbProduccion_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProduccion.KeyUp

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' FindStringExact compares the whole typed text with each item's text, ignoring case,
            ' and returns -1 when nothing matches.
            Dim intIndice As Integer = cmbProduccion.FindStringExact(cmbProduccion.Text)

            If intIndice < 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 2)
                ' Binding an empty Clone keeps the production columns in the grid, so the column
                ' setup below finds them while no rows show.
                Dim dttDatosTemp1 As DataTable = dttDatosProduccion.Clone

                dgvProdPadres.DataSource = dttDatosTemp1

                dgvProdPadres.Columns("seccion").Visible = False
                dgvProdPadres.Columns("orden_prod").HeaderText = "Orden Producción"
                dgvProdPadres.Columns("orden_prod").Resizable = DataGridViewTriState.False
                dgvProdPadres.Columns("IDPRODU01").Visible = False
                dgvProdPadres.Columns("padre").Visible = False
                dgvProdPadres.Columns("codPad").Visible = False
                dgvProdPadres.Columns("cancel_vir").Visible = False
                dgvProdPadres.Columns("cmb_producto").Visible = False
                dgvProdPadres.Columns("ESTADO").Visible = False
                dgvProdPadres.Columns("molde").HeaderText = "Molde"
                dgvProdPadres.Columns("molde").Resizable = DataGridViewTriState.True
                dgvProdPadres.Columns("maquina").HeaderText = "Máquina"
                dgvProdPadres.Columns("maquina").Width = 280
                dgvProdPadres.Columns("maquina").Resizable = DataGridViewTriState.False
                dgvProdPadres.Columns("finicial").HeaderText = "Fecha Inicial"
                dgvProdPadres.Columns("finicial").Width = 92
                dgvProdPadres.Columns("finicial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvProdPadres.Columns("finicial").Resizable = DataGridViewTriState.NotSet
                dgvProdPadres.Columns("ffinal").HeaderText = "Fecha Final"
                dgvProdPadres.Columns("ffinal").Width = 85
                dgvProdPadres.Columns("ffinal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvProdPadres.Columns("ffinal").Resizable = DataGridViewTriState.False
                ICLSLlenaControl.TrimDataGridView(dgvProdPadres)
            Else
                ' ObtenerComponentes works from the list's SelectedIndex and SelectedValue, not
                ' from intIndice.
                ObtenerComponentes()
            End If

        End If
        ' Clearing the other list's text leaves only this search reflected in the grid.
        cmbEstructura.Text = ""

    End Sub

    ''' <summary>
    ''' Fires only when the user commits a choice from the list, not when code changes the
    ''' selection, and runs the search at once.
    ''' </summary>
    Private Sub cmbProduccion_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProduccion.SelectionChangeCommitted

        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 2)
        Call ObtenerComponentes()
        cmbEstructura.Text = ""
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)

    End Sub

    ''' <summary>
    ''' Shows the plans that share a parent code with the selected product. For each plan row of the
    ''' selected IDPRODU01, it fetches every row whose codPad equals that row's trimmed padre. Each
    ''' fetched row is added unless a row with the same IDPRODU01 is already in the result, so every
    ''' product appears once with its first-found plan. For example, if id 40 has padre "PX1" and
    ''' the rows with codPad 'PX1' have ids 40, 41 and 41, the grid gets one row for 40 and the
    ''' first row for 41.
    ''' </summary>
    Private Sub ObtenerComponentes()

        Try
            If cmbProduccion.SelectedIndex > -1 Then
                Dim dttDatosTemp1 As DataTable = dttDatosProduccion.Clone
                ' When nothing matches, Select returns an empty array, the loops do nothing, and
                ' the grid shows the columns with no rows.
                Dim drwTemp1() As DataRow = dttDatosProduccion.Select("IDPRODU01 = " & cmbProduccion.SelectedValue)
                Dim dttDatosTemp2 As DataTable = dttDatosProduccion.Clone
                Dim intContador1 As Integer
                For intContador1 = 0 To drwTemp1.Count - 1
                    dttDatosTemp1.ImportRow(drwTemp1(intContador1))
                    ' padre is quoted because codPad is compared as text, and Trim strips
                    ' surrounding spaces so the value can equal codPad.
                    Dim drwTemp2() As DataRow = dttDatosProduccion.Select("codPad = '" & Trim(drwTemp1(intContador1)("padre")) & "'")
                    Dim intContador2 As Integer
                    For intContador2 = 0 To drwTemp2.Count - 1
                        Dim drwTemp3() As DataRow = dttDatosTemp2.Select("IDPRODU01 = " & drwTemp2(intContador2)("IDPRODU01"))
                        If drwTemp3.Any = False Then
                            dttDatosTemp2.ImportRow(drwTemp2(intContador2))
                        End If
                    Next
                Next

                dgvProdPadres.DataSource = dttDatosTemp2

                ' After this setup only codigo, nombre, orden_prod, molde, maquina, finicial and
                ' ffinal stay visible. The hidden columns remain in the bound table.
                dgvProdPadres.Columns("seccion").Visible = False
                dgvProdPadres.Columns("orden_prod").HeaderText = "Orden Producción"
                dgvProdPadres.Columns("orden_prod").Resizable = DataGridViewTriState.NotSet
                dgvProdPadres.Columns("IDPRODU01").Visible = False
                dgvProdPadres.Columns("padre").Visible = False
                dgvProdPadres.Columns("codPad").Visible = False
                dgvProdPadres.Columns("cancel_vir").Visible = False
                dgvProdPadres.Columns("cmb_producto").Visible = False
                dgvProdPadres.Columns("ESTADO").Visible = False
                dgvProdPadres.Columns("molde").HeaderText = "Molde"
                dgvProdPadres.Columns("molde").Resizable = DataGridViewTriState.False
                dgvProdPadres.Columns("maquina").HeaderText = "Máquina"
                dgvProdPadres.Columns("maquina").Width = 260
                dgvProdPadres.Columns("maquina").Resizable = DataGridViewTriState.True
                dgvProdPadres.Columns("finicial").HeaderText = "Fecha Inicial"
                dgvProdPadres.Columns("finicial").Width = 90
                dgvProdPadres.Columns("finicial").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvProdPadres.Columns("finicial").Resizable = DataGridViewTriState.True
                dgvProdPadres.Columns("ffinal").HeaderText = "Fecha Final"
                dgvProdPadres.Columns("ffinal").Width = 83
                dgvProdPadres.Columns("ffinal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvProdPadres.Columns("ffinal").Resizable = DataGridViewTriState.False
                ICLSLlenaControl.TrimDataGridView(dgvProdPadres)
            Else
                ' Reached when the list has no current item at the moment of the search.
                MessageBox.Show("Ha ocurrido un error, favor de volver a seleccionar un componente. ")
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors cmbProduccion_KeyUp on the structure table. The empty grid here hides only the id
    ''' and code columns, leaving codigo and nombre visible.
    ''' </summary>
    Private Sub cmbEstructura_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbEstructura.KeyUp

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Dim intIndice As Integer = cmbEstructura.FindStringExact(cmbEstructura.Text)
            If intIndice < 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                Dim dttDatosTemp1 As DataTable = dttDatosEstructura.Clone
                dgvProdPadres.DataSource = dttDatosTemp1
                dgvProdPadres.Columns("IDPRODU01").Visible = False
                dgvProdPadres.Columns("padre").Visible = False
                dgvProdPadres.Columns("codPad").Visible = False
                dgvProdPadres.Columns("cmb_producto").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvProdPadres)
            Else
                ObtenerEstructuras()
            End If
        End If
        cmbProduccion.Text = ""
    End Sub

    ''' <summary>
    ''' Mirrors cmbProduccion_SelectionChangeCommitted for structures, clearing the production
    ''' list's text instead.
    ''' </summary>
    Private Sub cmbEstructura_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstructura.SelectionChangeCommitted
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        Call ObtenerEstructuras()
        cmbProduccion.Text = ""
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 4)
    End Sub


    ''' <summary>
    ''' Runs the same parent-sharing search as ObtenerComponentes, including the de-duplication by
    ''' IDPRODU01, but over dttDatosEstructura. It applies no date filter, matching
    ''' CargarEstructura.
    ''' </summary>
    Private Sub ObtenerEstructuras()

        Try
            If cmbEstructura.SelectedIndex > -1 Then
                Dim dttDatosTemp1 As DataTable = dttDatosEstructura.Clone
                Dim drwTemp1() As DataRow = dttDatosEstructura.Select("IDPRODU01 = " & cmbEstructura.SelectedValue)
                Dim dttDatosTemp2 As DataTable = dttDatosEstructura.Clone
                Dim intContador1 As Integer
                For intContador1 = 0 To drwTemp1.Count - 1
                    dttDatosTemp1.ImportRow(drwTemp1(intContador1))
                    Dim drwTemp2() As DataRow = dttDatosEstructura.Select("codPad = '" & Trim(drwTemp1(intContador1)("padre")) & "'")
                    Dim intContador2 As Integer
                    For intContador2 = 0 To drwTemp2.Count - 1
                        Dim drwTemp3() As DataRow = dttDatosTemp2.Select("IDPRODU01 = " & drwTemp2(intContador2)("IDPRODU01"))
                        If drwTemp3.Any = False Then
                            dttDatosTemp2.ImportRow(drwTemp2(intContador2))
                        End If
                    Next
                Next
                ' The structure grid shows only codigo and nombre. The other columns are hidden
                ' but stay in the bound table.
                dgvProdPadres.DataSource = dttDatosTemp2
                dgvProdPadres.Columns("IDPRODU01").Visible = False
                dgvProdPadres.Columns("padre").Visible = False
                dgvProdPadres.Columns("codPad").Visible = False
                dgvProdPadres.Columns("cmb_producto").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvProdPadres)
            Else
                MessageBox.Show("Ha ocurrido un error, favor de volver a seleccionar una estructura. ")
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking either list clears the message bar before a new search begins.
    ''' </summary>
    Private Sub cmbEstructura_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEstructura.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 4)
    End Sub

    Private Sub cmbProduccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProduccion.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
    End Sub

End Class
End Namespace
