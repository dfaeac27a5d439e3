' Lets a user pick a production order and one of its products, shows that product's material rows
' in dgvAutoMP, and saves the bautor check marks to PLANEA_PRODUCCION and PLANEASERIES. On load,
' BackgroundWorker1 caches every planning row in dtDatosProduccion; choosing an order filters that
' cache into cmbProductos; choosing a product builds the grid from the cache, or from a series
' query, expanding mixes recursively. Saving checks access, then BackgroundWorker2 writes the
' flags and its completion rebuilds the grid. The cache is edited in step with the database,
' datCargados records the load phase, and every query has variants chosen by
' OdbConnection.sTipoSistema.
Namespace COMERCIAL
Public Class FrmAmp04
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Every non-cancelled planning row with seccion up to 6, loaded once by CargarTodosDatos; all
    ''' filters read from it, its schema is cloned for every grid table, and GuardarModificaciones
    ''' edits its bautor values alongside the UPDATE statements.
    ''' </summary>
    Dim dtDatosProduccion As DataTable
    Dim bsDatosFiltrados As New BindingSource
    ''' <summary>
    ''' Phase marker: 0 while loading or after a failure, 1 once ObtenerProductos finishes, 3 once
    ''' ObtenerComponentes finishes, 2 after a save completes; only cmbOrdenesProd_Leave reads it,
    ''' and only the value 1 makes it act.
    ''' </summary>
    Dim datCargados As Byte = 0
    ''' <summary>
    ''' Captured from the selected product in tstGuardar_Click before BackgroundWorker2 starts, so
    ''' GuardarModificaciones works on the product chosen when Save was pressed.
    ''' </summary>
    Dim identProducto As Integer = 0
    Dim rutactual As String
    Dim rutatemp As String
    ''' <summary>
    ''' Minutes added to CurrentTime in tstGuardar_Click; 0.30 minutes is 18 seconds, the window in
    ''' which a new save skips the access key.
    ''' </summary>
    Dim dmin As Decimal = 0.30
    ''' <summary>
    ''' Keyed by a grid row's ident, holding the negation of its bautor cell at the moment it was
    ''' clicked; a second click on the same row removes the key, and every product change clears it
    ''' because the idents belong to the previous grid.
    ''' </summary>
    Dim componentes As New Dictionary(Of Integer, Boolean)

    Private Sub FRMAMP04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Company path, passed to CreaConnection below and trimmed to its parent folder for one
        ' backend.
        rutactual = FrmPrincipal.PRutaEmpresa

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Mid keeps the characters before the last backslash: for "a\b\c" LastIndexOf gives 3,
            ' and Mid(…, 1, 3) returns "a\b".
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                rutatemp = "CompacWAdmin"
            Else
                rutatemp = OdbConnection.sBaseDatos
            End If
        End If

        ' The connection has to exist before RunWorkerAsync, because CargarTodosDatos queries
        ' through it on the worker thread.
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Autorización de Materia Prima")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
        ' Controls stay locked until BackgroundWorker1_RunWorkerCompleted unlocks them, so nothing
        ' can read dtDatosProduccion while it is still being filled.
        Call ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on a thread-pool thread; it fills only dtDatosProduccion and touches no control
        ' except the error MessageBox.
        CargarTodosDatos()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Back on the UI thread; the order list comes from its own query, and the cached table is
        ' read only once an order is chosen.
        CargarOrdenesProd(dtDatosProduccion, cmbOrdenesProd)
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        Call ICLSLlenaControl.BloqueaControl(Me, False)
        ' Reset to 0 so the orders box's Leave handler ignores focus changes until
        ' ObtenerProductos has run.
        datCargados = 0
        cmbOrdenesProd.Focus()
    End Sub

    ''' <summary>
    ''' Fills dtDatosProduccion with one row per planning line, using the query dialect of the
    ''' active backend; on failure the message is shown and the field keeps its previous value.
    ''' </summary>
    Private Sub CargarTodosDatos()
        Try
            Dim dsDatos As New DataSet

            ' orden_prod joins ORDEN, FOLIO, "->" and tipodoc, plus "_" and seriedoc when seriedoc
            ' is not empty: ORDEN 15, FOLIO "P2", tipodoc "OP" gives "15P2->OP", or "15P2->OP_A"
            ' with seriedoc "A". cmb_producto ends in " | " and the serie, which
            ' ObtenerComponentes parses back; tabla 1 marks PLANEA_PRODUCCION rows, and saldo is
            ' totalprod minus salida_Act.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The SEGUIMIENTO join compares partida with FOLIO minus its first character, so
                ' folio "P2" matches partida 2; the LEFT JOINs keep rows that have no tracking or
                ' no product, leaving ESTADO or the product fields null.
                dsDatos = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, PP.totalprod as totalprod, PP.producir as producir, PP.bautor, PP.seccion,  PP.serie, IIF(PP.seriedoc='',ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO)+'->'+PP.Tipodoc,ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO+'->'+PP.Tipodoc+'_'+PP.seriedoc)) AS orden_prod, PP.ident, PP.FINICIAL, PP.FFINAL, PP.MAQUINA, PP.MOLDE, PP.padre, PP.codigo AS codPad, PP.cancel_vir, ALLTRIM(M5.CCODIGOP01)+'  |  '+ALLTRIM(M5.CNOMBREP01)  + ' | ' + ALLTRIM(STR(PP.serie)) AS cmb_producto, Seg.ESTADO,  1 as tabla, PP.totalprod - PP.salida_Act as saldo,PP.tipodoc", "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc and PP.SERIEDOC=Seg.SERIE and VAL(SUBSTR(PP.folio,2))=Seg.partida) LEFT JOIN MGW10005 M5 ON M5.CIDPRODU01 = PP.IDPRODU01", "WHERE PP.cancel_vir != .T. AND seccion <= 6 ORDER BY cfolio", 0)
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dsDatos = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS codigo, M5.CNOMBREPRODUCTO AS nombre,PP.totalprod as totalprod, PP.producir as producir, PP.bautor, PP.seccion,  PP.serie,CASE WHEN (PP.seriedoc='' or PP.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc) ELSE RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc+'_'+PP.seriedoc) END AS orden_prod, PP.ident,PP.FINICIAL, PP.FFINAL, PP.MAQUINA, PP.MOLDE, PP.padre, PP.codigo AS codPad, PP.cancel_vir, RTRIM(LTRIM(M5.CCODIGOPRODUCTO))+'  |  '+RTRIM(LTRIM(M5.CNOMBREPRODUCTO))  + ' | ' + RTRIM(LTRIM(STR(PP.serie))) AS cmb_producto, Seg.ESTADO,  1 as tabla, PP.totalprod - PP.salida_Act as saldo,PP.tipodoc", "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc and PP.SERIEDOC=Seg.SERIE and cast(SUBSTRING(pp.folio,2,LEN(pp.folio)) as int)=Seg.PARTIDA) LEFT JOIN admProductos M5 ON M5.CIDPRODUCTO = PP.IDPRODU01", "WHERE PP.cancel_vir!=1 AND seccion<=6 ORDER BY cfolio", 0)
                Else
                    ' In this variant SEGUIMIENTO is joined only on ORDEN and tipodoc, and
                    ' orden_prod never carries a seriedoc suffix.
                    dsDatos = ICLSDevuelveDts.DevuelveDTS("M5.ProductKey AS codigo, M5.ProductName AS nombre,PP.totalprod as totalprod, PP.producir as producir, PP.bautor, PP.seccion,  PP.serie, RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc) AS orden_prod, PP.ident,PP.FINICIAL, PP.FFINAL, PP.MAQUINA, PP.MOLDE, PP.padre, PP.codigo AS codPad, PP.cancel_vir, RTRIM(LTRIM(M5.ProductKey))+'  |  '+RTRIM(LTRIM(M5.ProductName))  + ' | ' + RTRIM(LTRIM(STR(PP.serie))) AS cmb_producto, Seg.ESTADO,  1 as tabla, PP.totalprod - PP.salida_Act as saldo,PP.tipodoc", "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc) LEFT JOIN orgProduct M5 ON M5.ProductID = PP.IDPRODU01", "WHERE PP.cancel_vir!=1 AND seccion<=6 ORDER BY cfolio", 0)
                End If
            End If

            dtDatosProduccion = dsDatos.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the order combo to the orders whose tracking estado is 21 or 22, grouped so each order
    ''' appears once and sorted by folio; it builds orden_prod with the same expression as
    ''' CargarTodosDatos because ObtenerProductos filters the cache on that column using this
    ''' combo's SelectedValue.
    ''' </summary>
    Private Sub CargarOrdenesProd(ByVal dtDatosProd As DataTable, ByRef cmbOrdenesProd As ComboBox)
        Try
            Dim dtOrdenesProd As DataTable

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtOrdenesProd = ICLSDevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc),RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc+'_'+PP.seriedoc)) AS orden_prod," &
                                                            "folio," &
                                                            "ORDEN,pp.Tipodoc",
                                                            "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc and PP.SERIEDOC=Seg.SERIE and VAL(SUBSTR(PP.folio,2))=Seg.partida) LEFT JOIN mgw10005 M5 ON M5.CIDPRODU01 = PP.IDPRODU01",
                                                            "WHERE (seg.estado=21 or seg.estado=22) and PP.cancel_vir!=.T. AND seccion<=6 group by folio,ORDEN,pp.Tipodoc,PP.seriedoc order by folio", 0).Tables(0)
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    dtOrdenesProd = ICLSDevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc) ELSE RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc+'_'+PP.seriedoc) END AS orden_prod," &
                                                            "folio," &
                                                            "ORDEN,pp.Tipodoc",
                                                            "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc) LEFT JOIN admProductos M5 ON M5.CIDPRODUCTO = PP.IDPRODU01",
                                                            "WHERE (seg.estado=21 or seg.estado=22) and PP.cancel_vir!=1 AND seccion<=6 group by folio,ORDEN,pp.Tipodoc,pp.seriedoc order by folio", 0).Tables(0)
                Else
                    dtOrdenesProd = ICLSDevuelveDts.DevuelveDTS("RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc) AS orden_prod," &
                                                           "folio," &
                                                           "ORDEN,pp.Tipodoc",
                                                           "PLANEA_PRODUCCION PP LEFT JOIN SEGUIMIENTO Seg ON (PP.ORDEN = Seg.CFOLIO and PP.tipodoc=Seg.tipodoc) LEFT JOIN orgProduct M5 ON M5.ProductID = PP.IDPRODU01",
                                                           "WHERE (seg.estado=21 or seg.estado=22) and PP.cancel_vir!=1 AND seccion<=6 group by folio,ORDEN,pp.Tipodoc order by folio", 0).Tables(0)
                End If
            End If

            ' Me. names the form's own field, which is the same control the caller passes in.
            Me.cmbOrdenesProd.DataSource = dtOrdenesProd
            ' A value no item holds leaves the combo with no selection, so nothing is loaded until
            ' the user commits a choice.
            Me.cmbOrdenesProd.SelectedValue = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FRMAMP04_HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.HandleDestroyed
        ' Both workers belong to this form, so they are disposed when its window handle goes away.
        Me.BackgroundWorker1.Dispose()
        Me.BackgroundWorker2.Dispose()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices, so the programmatic SelectedValue
    ''' change in CargarOrdenesProd does not load products.
    ''' </summary>
    Private Sub cmbOrdenesProd_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrdenesProd.SelectionChangeCommitted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ObtenerProductos()
    End Sub

    Private Sub cmbOrdenesProd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrdenesProd.Leave
        ' Acts only while products are loaded and no component grid or save has happened since.
        If datCargados = 1 Then
            If cmbOrdenesProd.Text <> "" Then
                Dim index As Integer
                index = cmbOrdenesProd.FindStringExact(cmbOrdenesProd.Text)

                ' Parsed as (index < 0) = False, meaning an exact match exists; the match is then
                ' selected without reloading the products.
                If index < 0 = False Then
                    cmbOrdenesProd.SelectedIndex = index
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                    ObtenerProductos()
                End If

            End If

        End If
    End Sub

    Private Sub cmbOrdenesProd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOrdenesProd.KeyUp
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")

        If e.KeyCode = Keys.Enter Then
            Dim index As Integer
            ' Enter checks the typed text for an exact match, clears the product box when there is
            ' none, and reloads products either way.
            index = cmbOrdenesProd.FindStringExact(cmbOrdenesProd.Text)

            If index < 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
                cmbProductos.Text = ""
            End If

            ObtenerProductos()
            ponFormato()
        End If
    End Sub

    Private Sub cmbProductos_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProductos.SelectionChangeCommitted
        ' The previous product's clicked idents no longer apply to the grid about to be rebuilt.
        componentes.Clear()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ObtenerComponentes()
        ponFormato()
    End Sub

    Private Sub cmbProductos_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProductos.Leave
        componentes.Clear()
        If cmbProductos.Text <> "" Then
            Dim index As Integer
            index = cmbProductos.FindStringExact(cmbProductos.Text)

            ' A miss only warns; ObtenerComponentes still runs with whatever item the combo holds.
            If index < 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)
            End If

            ObtenerComponentes()
            ponFormato()
        End If
    End Sub

    Private Sub cmbProductos_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProductos.KeyUp

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ' Cleared on every key, while the components are rebuilt only on Enter, and this path does
        ' not call ponFormato.
        componentes.Clear()

        If e.KeyCode = Keys.Enter Then
            Dim index As Integer
            index = cmbProductos.FindStringExact(cmbProductos.Text)

            If index < 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 2)
            End If

            ObtenerComponentes()
        End If
    End Sub

    ''' <summary>
    ''' Rounds totalprod and saldo in each grid row to OdbConnection.iDecimalesUnidades places:
    ''' 12.3456 with 2 places becomes "12.35" and then 12.35, and 1234.5 becomes "1,234.50", which
    ''' CDbl reads back as 1234.5 under a culture using those separators. The grid is bound to an
    ''' imported copy, so dtDatosProduccion keeps its unrounded values.
    ''' </summary>
    Private Sub ponFormato()

        For i As Integer = 0 To dgvAutoMP.RowCount - 1 Step 1
            dgvAutoMP.Item("totalprod", i).Value = CDbl(FormatNumber(dgvAutoMP.Item("totalprod", i).Value, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
            dgvAutoMP.Item("saldo", i).Value = CDbl(FormatNumber(dgvAutoMP.Item("saldo", i).Value, OdbConnection.iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault))
        Next
    End Sub

    Private Sub ObtenerProductos()
        ' Set to 0 first, so it stays 0 if anything below throws.
        datCargados = 0
        Try
            ' Works on a copy, so trimming cmb_producto for display and for FindStringExact leaves
            ' the cache unchanged.
            Dim dtClone As DataTable = dtDatosProduccion.Copy
            Dim bs As BindingSource
            Dim dtProductosCloned As DataTable

            For i As Integer = 0 To dtClone.Rows.Count - 1 Step 1
                If IsDBNull(dtClone.Rows(i)("cmb_producto")) = False Then
                    dtClone.Rows(i)("cmb_producto") = Trim(dtClone.Rows(i)("cmb_producto"))
                End If
            Next

            bs = New BindingSource
            bs.DataSource = dtClone
            ' Only rows of the chosen order with seccion up to 2 become product choices; with no
            ' order selected, SelectedValue is Nothing, ToString throws, and the Catch shows the
            ' message.
            bs.Filter = "orden_prod = '" & Trim(cmbOrdenesProd.SelectedValue.ToString().Trim()) & "' AND seccion <= 2"
            cmbProductos.DataSource = bs

            cmbProductos.Text = ""
            ' An empty clone keeps every column, so the grid shows no rows from the previous
            ' product while the visibility settings below still find their columns.
            dtProductosCloned = dtDatosProduccion.Clone
            dgvAutoMP.DataSource = dtProductosCloned
            Call ICLSLlenaControl.TrimDataGridView(dgvAutoMP)

            dgvAutoMP.Columns("seccion").Visible = 0
            dgvAutoMP.Columns("orden_prod").Visible = 0
            dgvAutoMP.Columns("ident").Visible = 0
            dgvAutoMP.Columns("padre").Visible = 0
            dgvAutoMP.Columns("codPad").Visible = 0
            dgvAutoMP.Columns("cancel_vir").Visible = 0
            dgvAutoMP.Columns("cmb_producto").Visible = 0
            dgvAutoMP.Columns("ESTADO").Visible = 1
            dgvAutoMP.Columns("MOLDE").Visible = 0
            ' Reached only when every step above succeeded, which is what enables
            ' cmbOrdenesProd_Leave.
            datCargados = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the component grid for the selected product. When the product's mold has integrador
    ''' "0", it lists that product's own components and their mixes, using serie to pick the source
    ''' tables; otherwise it lists the materials of the whole order through
    ''' ObtenerComponentesMPsMZC.
    ''' </summary>
    Private Sub ObtenerComponentes()
        datCargados = 0

        Try
            ' ValueMember is switched so that SelectedValue returns the row's MOLDE, then set back
            ' to codpad, the parent code that the filters below compare against padre.
            cmbProductos.ValueMember = "molde"
            Dim molde As String = ""
            molde = ICLSDevuelveDts.DevuelveValor("integrador", "moldes", "WHERE codigo_m = " & LiteralTexto(Trim(cmbProductos.SelectedValue)), "S")

            ' A "NULL" string from DevuelveValor is treated like integrador "0"; the Integer 0
            ' becomes the string "0" on assignment.
            If molde = "NULL" Then
                molde = 0
            End If

            cmbProductos.ValueMember = "codpad"

            If Trim(molde) = "0" Then
                Dim dtProductosCloned As DataTable
                dtProductosCloned = dtDatosProduccion.Clone
                Dim cmb_producto As String = cmbProductos.GetItemText(cmbProductos.SelectedItem)
                Dim orden_prod As String = Trim(cmbOrdenesProd.SelectedValue)
                ' serie is the number after the last "|" of the item text: "P01  |  Base | 3"
                ' gives 3; text without an integer there makes Parse throw, and the Catch reports
                ' it.
                Dim serie As Integer = Integer.Parse(Trim(cmb_producto.Substring(cmb_producto.LastIndexOf("|") + 1)))
                Dim ident As String = Trim(cmbProductos.SelectedValue)
                Dim filtroTotales As String

                ' Serie 1 reads its components and mixes only from the cached planning rows.
                If serie = 1 Then
                    Dim filtroComponentesMP() As DataRow
                    filtroTotales = "orden_prod = '" & orden_prod & "' AND padre = '" & Trim(cmbProductos.SelectedValue) & "' and serie=1"
                    filtroComponentesMP = dtDatosProduccion.Select(filtroTotales)
                    dtProductosCloned = ObtenerDatosTabla(orden_prod, filtroComponentesMP, dtDatosProduccion)
                Else
                    Dim filtroComponentesMP() As DataRow
                    Dim dttPlaneaSeries As DataTable

                    ' Series rows get tabla 2 so GuardarModificaciones updates PLANEASERIES for
                    ' them; producir repeats totalprod, and MAQUINA is blank. Every backend other
                    ' than the first uses the second query.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dttPlaneaSeries = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS nombre, PS.totalprod as totalprod, PS.totalprod as producir, PS.bautor, PS.seccion,  PP.serie, IIF(PP.seriedoc='',ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO)+'->'+PP.Tipodoc,ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO+'->'+PP.Tipodoc+'_'+PP.seriedoc)) AS orden_prod, PS.ident, PS.FINICIAL, PS.FFINAL, ' ' as MAQUINA, PP.MOLDE, PS.padre, PS.codigo AS codPad, PP.cancel_vir, ALLTRIM(M5.CCODIGOP01)+'  |  '+ALLTRIM(M5.CNOMBREP01)  + ' | ' + ALLTRIM(STR(PP.serie)) AS cmb_producto, Seg.ESTADO,  2 as tabla, PS.totalprod - PS.salida_Act as saldo",
                                                          "PLANEASERIES PS INNER JOIN  PLANEA_PRODUCCION PP ON PP.ident = PS.identpp LEFT JOIN SEGUIMIENTO Seg ON PP.ORDEN = Seg.CFOLIO LEFT JOIN MGW10005 M5 ON M5.CIDPRODU01 = PS.IDPRODU01",
                                                          "WHERE PP.cancel_vir != .T. AND PS.seccion <= 6 ORDER BY M5.CCODIGOP01", 0).Tables(0)
                    Else
                        dttPlaneaSeries = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO AS codigo, M5.CNOMBREPRODUCTO AS nombre,PS.totalprod as totalprod,PS.totalprod as producir,PS.bautor,PS.seccion,PP.serie,CASE WHEN (PP.seriedoc='' or PP.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc) ELSE RTRIM(LTRIM(STR(PP.ORDEN)))+RTRIM(LTRIM(PP.FOLIO)+'->'+PP.Tipodoc+'_'+PP.seriedoc) END AS orden_prod,PS.ident,PS.FINICIAL,PS.FFINAL,' ' as MAQUINA,PP.MOLDE,PS.padre,PS.codigo AS codPad,PP.cancel_vir,RTRIM(LTRIM(M5.CCODIGOPRODUCTO))+'  |  '+RTRIM(LTRIM(M5.CNOMBREPRODUCTO))  + ' | ' + RTRIM(LTRIM(STR(PP.serie))) AS cmb_producto,Seg.ESTADO,2 as tabla,PS.totalprod - PS.salida_Act as saldo",
                                                          "PLANEASERIES PS INNER JOIN  PLANEA_PRODUCCION PP ON PP.ident = PS.identpp LEFT JOIN SEGUIMIENTO Seg ON PP.ORDEN = Seg.CFOLIO LEFT JOIN admProductos M5 ON M5.CIDPRODUCTO = PS.IDPRODU01",
                                                          "WHERE PP.cancel_vir != 1 AND PS.seccion <= 6 ORDER BY M5.CCODIGOPRODUCTO", 0).Tables(0)

                    End If

                    ' First the cached planning rows with this serie, with their mixes looked up
                    ' in the series table.
                    filtroTotales = "orden_prod = '" & orden_prod & "' AND padre = '" & Trim(cmbProductos.SelectedValue) & "' and serie=" & serie
                    filtroComponentesMP = dtDatosProduccion.Select(filtroTotales)
                    dtProductosCloned = ObtenerDatosTabla(orden_prod, filtroComponentesMP, dttPlaneaSeries)

                    ' Then the series rows with the same order, parent and serie, expanded the
                    ' same way and appended after the planning rows.
                    filtroTotales = "orden_prod = '" & orden_prod & "' AND padre = '" & Trim(cmbProductos.SelectedValue) & "' and serie=" & serie
                    filtroComponentesMP = dttPlaneaSeries.Select(filtroTotales)

                    For Each row As DataRow In ObtenerDatosTabla(orden_prod, filtroComponentesMP, dttPlaneaSeries).Rows
                        dtProductosCloned.ImportRow(row)
                    Next
                End If

                dgvAutoMP.DataSource = dtProductosCloned
                Call ICLSLlenaControl.TrimDataGridView(dgvAutoMP)
            Else
                Call ObtenerComponentesMPsMZC()
            End If

            dgvAutoMP.Columns("seccion").Visible = 0
            dgvAutoMP.Columns("orden_prod").Visible = 0
            dgvAutoMP.Columns("ident").Visible = 0
            dgvAutoMP.Columns("padre").Visible = 0
            dgvAutoMP.Columns("codPad").Visible = 0
            dgvAutoMP.Columns("cancel_vir").Visible = 0
            dgvAutoMP.Columns("cmb_producto").Visible = 0
            dgvAutoMP.Columns("ESTADO").Visible = 0
            dgvAutoMP.Columns("MOLDE").Visible = 0
            ' 3 marks a built component grid, so cmbOrdenesProd_Leave stops reacting.
            datCargados = 3
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Quotes a value for the active backend's SQL: the first backend splices CHR(39) in for each
    ''' apostrophe ("a'b" becomes 'a'+CHR(39)+'b'), while the others double it ('a''b').
    ''' </summary>
    Private Function LiteralTexto(ByVal valor As String) As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Return "'" & valor.Replace("'", "'+CHR(39)+'") & "'"
        End If
        Return "'" & valor.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' For a product made in an integrating mold: the materials of every product of the order
    ''' (rows whose parent is not "0"), each with its mixes, as ObtenerDatosTabla gathers them.
    ''' </summary>
    Private Sub ObtenerComponentesMPsMZC()
        Dim orden_prod As String = Trim(cmbOrdenesProd.SelectedValue)
        ' Apostrophes are doubled because DataTable.Select delimits string literals with single
        ' quotes.
        Dim filtroComponentesMP() As DataRow = dtDatosProduccion.Select("orden_prod = '" & orden_prod.Replace("'", "''") & "' AND padre <> '0'")
        dgvAutoMP.DataSource = ObtenerDatosTabla(orden_prod, filtroComponentesMP, dtDatosProduccion)
        Call ICLSLlenaControl.TrimDataGridView(dgvAutoMP)
    End Sub

    ''' <summary>
    ''' Returns the given rows in order, with the schema of dtDatosProduccion whatever table
    ''' dttPlanea is. A row with seccion 7 is followed by its mixes from ObtenerMezclasEHijos,
    ''' searched in dttPlanea; rows of every other seccion are copied alone.
    ''' </summary>
    Private Function ObtenerDatosTabla(ByVal ordenProd As String, ByVal componentesRows() As DataRow, ByVal dttPlanea As DataTable) As DataTable
        Dim dtTodos As DataTable = dtDatosProduccion.Clone()

        For i As Integer = 0 To componentesRows.Count - 1 Step 1
            If componentesRows(i)("seccion") = 1 Or componentesRows(i)("seccion") = 16 Then
                dtTodos.ImportRow(componentesRows(i))
            Else
                dtTodos.ImportRow(componentesRows(i))
                ' Starts empty, so for a row that is not seccion 7 the Rows.Count check below adds
                ' nothing.
                Dim dttNuevo As DataTable = New DataTable()
                Dim codigoPadre As String = Trim(componentesRows(i)("codpad"))
                Dim seccion As Object = componentesRows(i)("seccion")
                If seccion = 7 Then
                    dttNuevo = ObtenerMezclasEHijos(ordenProd, codigoPadre, dttPlanea)
                End If

                If (dttNuevo.Rows.Count > 0) Then
                    For Each row As DataRow In dttNuevo.Rows
                        dtTodos.ImportRow(row)
                    Next
                End If
            End If
        Next

        Return dtTodos
    End Function

    ''' <summary>
    ''' Depth-first gather of the rows of the order whose padre is the given code, each followed by
    ''' its own children when its seccion is 6: a row with codpad "M2" and seccion 6 pulls in the
    ''' rows whose padre is "M2" directly after it. Recursion ends only at a level without seccion 6
    ''' rows, so padre and codpad links must not loop.
    ''' </summary>
    Private Function ObtenerMezclasEHijos(ByVal orden_x As String, ByVal codigoPadre_x As String, ByVal dtTodosDatos As DataTable) As DataTable
        Dim dtNuevoMezclas As DataTable = dtTodosDatos.Clone()
        Dim filtroComponentes As String = "orden_prod = '" & orden_x & "' AND padre = '" & codigoPadre_x & "'"
        Dim componentesFiltrados() As DataRow = dtTodosDatos.Select(filtroComponentes)

        For i As Integer = 0 To componentesFiltrados.Count - 1 Step 1
            dtNuevoMezclas.ImportRow(componentesFiltrados(i))
            Dim dttNuevo As DataTable = New DataTable()
            Dim codigoPadre As String = Trim(componentesFiltrados(i)("codpad"))
            Dim seccion As Object = componentesFiltrados(i)("seccion")

            If seccion = 6 Then
                dttNuevo = ObtenerMezclasEHijos(orden_x, codigoPadre, dtTodosDatos)
            End If

            If (dttNuevo.Rows.Count > 0) Then
                For Each row As DataRow In dttNuevo.Rows
                    dtNuevoMezclas.ImportRow(row)
                Next
            End If
        Next

        Return dtNuevoMezclas
    End Function

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            Dim dwRespuesta As Integer
            ' Requires an order text and a product text that exactly matches an item before any
            ' access check.
            If cmbOrdenesProd.Text <> "" Then
                tstMenu.Focus()
                ' 0 stops cmbOrdenesProd_Leave from reloading products while the save runs.
                datCargados = 0
                Dim index As Integer
                index = cmbProductos.FindStringExact(cmbProductos.Text)
                If index < 0 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de seleccionar un producto", 4)
                    cmbProductos.Focus()
                Else
                    Dim horaActual As DateTime = ICLSLlenaControl.CurrentTime
                    Dim horaLimite As DateTime = ICLSLlenaControl.CurrentTime.AddMinutes(dmin)
                    Dim fechaServidor As DateTime = ICLSLlenaControl.FechaServer()
                    ' The key is asked for when CurrentTime still holds the zero DateTime or is
                    ' more than 18 seconds behind the server: with CurrentTime 10:00:00, server
                    ' 10:00:10 skips the check (10:00:18 is not earlier), while server 10:00:20
                    ' asks for it.
                    If ICLSLlenaControl.CurrentTime = #12:00:00 AM# Or ICLSLlenaControl.CurrentTime.AddMinutes(dmin) < ICLSLlenaControl.FechaServer Then
                        ' After a check that succeeds the box is emptied, so the text typed for
                        ' that save is never passed to AutorizaProceso again.
                        dwRespuesta = ICLSLlenaControl.AutorizaProceso(mskAcceso.Text, 1)
                        If dwRespuesta = 0 Then
                            mskAcceso.Text = ""
                        End If
                    Else
                        dwRespuesta = 0
                        ICLSLlenaControl.Autorizationdate = ICLSLlenaControl.FechaServer()
                    End If

                    ' The messages tie 0 to proceeding, 1 to missing privileges, 2 to a wrong
                    ' password and 3 to a missing access key.
                    Select Case dwRespuesta
                        Case 0
                            ' MOLDE and ident are read through temporary ValueMember switches, and
                            ' the combo is left on codpad as ObtenerComponentes leaves it.
                            cmbProductos.ValueMember = "molde"
                            Dim molde As String = ""
                            molde = Trim(cmbProductos.SelectedValue)
                            cmbProductos.ValueMember = "ident"
                            identProducto = CInt(cmbProductos.SelectedValue)
                            cmbProductos.ValueMember = "codpad"
                            Dim SolicitaOper As Boolean
                            ' When this configuration value is true, a product must have a MOLDE
                            ' before it can be saved.
                            SolicitaOper = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S")
                            If SolicitaOper = True Then
                                If molde <> "" Then
                                    If dgvAutoMP.RowCount > 0 Then
                                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 8)
                                        ICLSLlenaControl.BloqueaControl(Me, True)
                                        ' Controls stay locked until
                                        ' BackgroundWorker2_RunWorkerCompleted, so the grid cannot
                                        ' change while GuardarModificaciones reads it.
                                        BackgroundWorker2.RunWorkerAsync()
                                    Else
                                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existen elementos para guardadr", 3)
                                    End If
                                Else
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto no cuenta con operaciones para su producción", 6)
                                End If
                            Else
                                If dgvAutoMP.RowCount > 0 Then
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 4)
                                    ICLSLlenaControl.BloqueaControl(Me, True)
                                    BackgroundWorker2.RunWorkerAsync()
                                Else
                                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existen elementos para guardadr", 0)
                                End If
                            End If
                        Case 1
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El usuario no tiene privilegios para realizar esta acción", 3)
                            mskAcceso.Focus()
                            mskAcceso.Text = ""
                        Case 2
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Contraseña incorrecta", 2)
                            mskAcceso.Text = ""
                            mskAcceso.Focus()
                        Case 3
                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se necesita clave de acceso", 3)
                            mskAcceso.Focus()
                    End Select
                End If
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione una orden de producción", 5)
                cmbOrdenesProd.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Runs the save off the UI thread; its errors show in a MessageBox from inside
        ' GuardarModificaciones.
        GuardarModificaciones()
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' Commits the bautor edits GuardarModificaciones made in the cache, so ObtenerComponentes
        ' rebuilds the grid from the saved values.
        dtDatosProduccion.AcceptChanges()
        ObtenerComponentes()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar")
        Call ICLSLlenaControl.BloqueaControl(Me, False)
        datCargados = 2
        cmbOrdenesProd.Focus()
    End Sub

    ''' <summary>
    ''' If any grid row is checked, the selected product's own row (identProducto) is marked
    ''' authorized, otherwise unmarked, in both the cache and PLANEA_PRODUCCION: three rows with one
    ''' checked gives bfirst 1 and sets it true. With more than one grid row, each row's flag is
    ''' then written, to PLANEA_PRODUCCION or by tabla to PLANEASERIES.
    ''' </summary>
    Private Sub GuardarModificaciones()
        Try
            Dim bfirst As Integer = 0
            For Each row As DataGridViewRow In dgvAutoMP.Rows
                If CBool(row.Cells("bautor").Value) Then
                    bfirst = bfirst + 1
                End If
            Next

            Dim dato As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The false literal of each dialect; the true literal is chosen inline below.
                dato = ".F."
            Else
                dato = "0"
            End If

            If bfirst > 0 Then
                ' An ident missing from the cache gives an empty array, so dr(0) throws and the
                ' Catch reports it before any UPDATE runs.
                Dim dr() As DataRow = dtDatosProduccion.Select("ident = " & identProducto)
                dr(0)("bautor") = True
                ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET bautor =" & If(OdbConnection.sTipoSistema = "AdminPAQ", ".T.", "1") & " WHERE ident = " & identProducto)
            Else
                Dim dr2() As DataRow = dtDatosProduccion.Select("ident = " & identProducto)
                dr2(0)("bautor") = False
                ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET bautor = " & dato & " WHERE ident = " & identProducto)
            End If

            If dgvAutoMP.RowCount > 1 Then
                Dim serie As String = ICLSDevuelveDts.DevuelveValor("serie", "PLANEA_PRODUCCION", " WHERE ident = " & identProducto, "S")

                ' serie is read back from the database for the saved product; comparing the string
                ' with 1 converts it to a number.
                If serie = 1 Then
                    For Each row As DataGridViewRow In dgvAutoMP.Rows
                        Dim bautor As Boolean = CBool(row.Cells("bautor").Value)
                        Dim filtroRows() As DataRow = dtDatosProduccion.Select("ident = " & row.Cells("ident").Value.ToString())
                        filtroRows(0)("bautor") = row.Cells("bautor").Value
                        ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET bautor = " & ValorFoxPro(bautor) & " WHERE ident = " & row.Cells("ident").Value)
                    Next
                Else
                    For Each row As DataGridViewRow In dgvAutoMP.Rows
                        Dim bautor As Boolean = CBool(row.Cells("bautor").Value)

                        ' Only tabla 1 rows exist in dtDatosProduccion; series rows (tabla 2) are
                        ' updated in PLANEASERIES alone.
                        If row.Cells("tabla").Value = 1 Then
                            Dim filtroRows() As DataRow = dtDatosProduccion.Select("ident = " & row.Cells("ident").Value.ToString())
                            filtroRows(0)("bautor") = row.Cells("bautor").Value
                            ICLSManttoTablas.operacion("UPDATE PLANEA_PRODUCCION SET bautor = " & ValorFoxPro(bautor) & " WHERE ident = " & row.Cells("ident").Value)
                        Else
                            ICLSManttoTablas.operacion("UPDATE PLANEASERIES SET bautor = " & ValorFoxPro(bautor) & " WHERE ident = " & row.Cells("ident").Value)
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles CellContentClick. Acts only for row indexes above 0 and only when the bautor cell is
    ''' selected; the check box's new state is not committed yet, so the negated value is the state
    ''' it is moving to.
    ''' </summary>
    Private Sub dgvAutoMP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAutoMP.CellContentClick
        Try
            If e.RowIndex > 0 Then
                If dgvAutoMP.Rows(e.RowIndex).Cells("bautor").Selected Then
                    Dim ObjetoIdent As Object = dgvAutoMP.Rows(e.RowIndex).Cells("ident").Value

                    If componentes.ContainsKey(ObjetoIdent) Then
                        componentes.Remove(ObjetoIdent)
                    Else
                        componentes.Add(ObjetoIdent, Not (dgvAutoMP.Rows(e.RowIndex).Cells("bautor").Value))
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub chkIntegrarMP_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Rebuilds the grid for the selected product.
        ObtenerComponentes()
    End Sub

    Private Sub mskAcceso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mskAcceso.KeyPress
        ' Clears the status message as soon as the user types in the access box.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 11)
    End Sub

    Private Sub cmbProductos_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbProductos.SelectedIndexChanged

    End Sub

    Private Sub cmbOrdenesProd_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOrdenesProd.SelectedIndexChanged

    End Sub
End Class
End Namespace
