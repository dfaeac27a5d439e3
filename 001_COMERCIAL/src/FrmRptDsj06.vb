' Builds a report of unproductive-time coupons (active coupons whose type is 2), shows it in
' DgvReporte and exports that grid to Excel. The report can be filtered by production-order range,
' operator range, concept range, and either a date range or a calendar-week range. On load, each
' range pair is preset to the lowest and highest IDs in its table, and the week combos are bound
' to the calendar. The search buttons open a lookup through BuscaF3 and read the choice back from
' FrmGen002_Busquedas. Each choice fills a visible code box and a paired hidden-ID box, and the
' start and end IDs are then compared. The shared field incidencia blocks the accept button
' whenever it is nonzero; the accept button fetches every coupon row and filters it in memory with
' DataTable.Select.
Imports Microsoft.Office.Interop


Namespace COMERCIAL
Public Class FrmRptDsj06
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iclsFuncionesTK As New ClsFuncionesTK
    Dim iCLSLlenaControl As New CLSLlenaControl

    ''' <summary>
    ''' Shared validation flag for every filter: 0 lets the report run and any other value blocks
    ''' it. Whichever range check or filter reset ran last decides its value, so a reset on one
    ''' filter can clear a flag raised by another.
    ''' </summary>
    Dim incidencia As Integer = 0
    ''' <summary>
    ''' Sets up the form, disables every filter input except the start-date picker, and then presets
    ''' each filter's start and end values from the database.
    ''' </summary>
    Private Sub FrmRptDsj06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ICLSConfiguraControl.InicializaForm(Me, "Reporte de tiempos improductivos")
            Me.BackColor = SystemColors.Control

            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
            PnlRango.Visible = False

            ' Keeps the end date from being earlier than the start date; dtpFechaIni_ValueChanged
            ' repeats this whenever the start date moves.
            dtpFechaFin.MinDate = dtpFechaIni.Value

            ' Each opc flag is a Boolean comparison: 1 = 1 and 0 = 0 give True, while 1 = 0 and 0
            ' = 1 give False. Of the sixteen flags that estadoControl applies to controls, only
            ' opc9 is True, so the start-date picker is the only filter input enabled at load.
            Dim opc1 As Boolean = 1 = 0 'txtfolioini 
            Dim opc2 As Boolean = 0 = 1 'txtfolfin
            Dim opc3 As Boolean = 0 = 1 'btnfolioini
            Dim opc4 As Boolean = 1 = 0 'btnfolfin

            Dim opc5 As Boolean = 0 = 1 'txtOperarioini 
            Dim opc6 As Boolean = 0 = 1 'txtOperariofin
            Dim opc7 As Boolean = 0 = 1 'btnOperarioini
            Dim opc8 As Boolean = 0 = 1 'btnOperariofin

            Dim opc9 As Boolean = 1 = 1 'fechaini
            Dim opc10 As Boolean = 1 = 0 'fechafin

            Dim opc11 As Boolean = 0 = 1 'txtConceptoini 
            Dim opc12 As Boolean = 0 = 1 'txtConceptoFin
            Dim opc13 As Boolean = 0 = 1 'btnConceptoini
            Dim opc14 As Boolean = 0 = 1 'btnConceptoFin

            Dim opc15 As Boolean = 0 = 1 'cbsemanaini
            Dim opc16 As Boolean = 0 = 1 'cbsemanafin

            Dim opc17 As Boolean = 0 = 1
            Dim opc18 As Boolean = 0 = 1

            ' This must run before the fill routines, but the order does not affect the text they
            ' write, because Enabled only controls user input.
            estadoControl(opc1, opc2, opc3, opc4, opc5, opc6, opc7, opc8, opc9, opc10, opc11, opc12, opc13, opc14, opc15, opc16, opc17, opc18)
            llenaFiltroOP()
            llenaFiltroOperarios()
            llenaFiltroConceptosImp()
            llenaFiltroSemanas()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the flags to the filter controls in groups of four (folio, operator, concept), then
    ''' two date pickers and two week combos. The opc17 and opc18 arguments are accepted but not
    ''' assigned to any control.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean _
                              , ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean _
                              , ByRef opc9 As Boolean, ByRef opc10 As Boolean, ByRef opc11 As Boolean, ByRef opc12 As Boolean _
                              , ByRef opc13 As Boolean, ByRef opc14 As Boolean, ByRef opc15 As Boolean, ByRef opc16 As Boolean _
                              , ByRef opc17 As Boolean, ByRef opc18 As Boolean)
        txtFolioIni.Enabled = opc1
        txtFolioFin.Enabled = opc2
        btnFolioIni.Enabled = opc3
        btnFolioFin.Enabled = opc4

        txtOperarioIni.Enabled = opc5
        txtOperarioFin.Enabled = opc6
        btnOperarioIni.Enabled = opc7
        btnOperarioFin.Enabled = opc8

        dtpFechaIni.Enabled = opc9
        dtpFechaFin.Enabled = opc10

        txtConceptoIni.Enabled = opc11
        txtConceptoFin.Enabled = opc12
        btnConceptoIni.Enabled = opc13
        btnConceptoFin.Enabled = opc14

        cbSemanaIni.Enabled = opc15
        cbSemanaFin.Enabled = opc16
    End Sub

    ''' <summary>
    ''' Presets the folio range to the first and last document IDs among active coupons of type 2.
    ''' It uses two TOP 1 queries, one ordered ascending and one descending, so by default the range
    ''' covers every eligible order.
    ''' </summary>
    Private Sub llenaFiltroOP()
        Try
            Dim dtsinicial As New DataTable
            Dim dtsfinal As New DataTable

            ' The two SQL dialects build the same display folio. One uses IIF and tests only for
            ' an empty series; the other uses CASE and also treats a NULL series as empty.
            ' Example: orden 3, folio "A12", tipodoc "OP" and an empty series give "3A12->OP";
            ' with series "X" the result is "3A12->OP_X".
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtsinicial = iCLSdevuelveDts.DevuelveDTS("top 1 c.Id_docto, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
                dtsfinal = iCLSdevuelveDts.DevuelveDTS("top 1 c.Id_docto, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto desc", 0).Tables(0)
            Else
                dtsinicial = iCLSdevuelveDts.DevuelveDTS("top 1 c.Id_docto, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
                dtsfinal = iCLSdevuelveDts.DevuelveDTS("top 1 c.Id_docto, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto desc", 0).Tables(0)
            End If

            ' Both ends are written only when both queries returned a row, so an empty coupon
            ' table leaves the boxes unchanged. Column 0 (the ID) goes to the hidden Id box and
            ' column 1 (the display text) goes to the visible box.
            If dtsinicial.Rows.Count > 0 And dtsfinal.Rows.Count > 0 Then
                Me.txtFolioIniId.Text = dtsinicial(0).Item(0).ToString
                Me.txtFolioIni.Text = dtsinicial(0).Item(1).ToString

                Me.txtFolioFinId.Text = dtsfinal(0).Item(0).ToString
                Me.txtFolioFin.Text = dtsfinal(0).Item(1).ToString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Presets the operator range to the lowest and highest idoperario, showing codoper in each
    ''' visible box and storing the ID in its Id box.
    ''' </summary>
    Private Sub llenaFiltroOperarios()
        Try
            Dim dtsinicial As New DataTable
            Dim dtsfinal As New DataTable

            dtsinicial = iCLSdevuelveDts.DevuelveDTS("top 1 idoperario, codoper", "tbloperarios", "order by idoperario asc", 0).Tables(0)
            dtsfinal = iCLSdevuelveDts.DevuelveDTS("top 1 idoperario, codoper", "tbloperarios", "order by idoperario desc", 0).Tables(0)

            If dtsinicial.Rows.Count > 0 And dtsfinal.Rows.Count > 0 Then
                Me.txtOperarioIniId.Text = dtsinicial(0).Item(0).ToString
                Me.txtOperarioIni.Text = dtsinicial(0).Item(1).ToString

                Me.txtOperarioFinId.Text = dtsfinal(0).Item(0).ToString
                Me.txtOperarioFin.Text = dtsfinal(0).Item(1).ToString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Presets the concept range to the lowest and highest concept id, showing codigo in each
    ''' visible box and storing the id in its Id box.
    ''' </summary>
    Private Sub llenaFiltroConceptosImp()
        Try
            Dim dtsinicial As New DataTable
            Dim dtsfinal As New DataTable

            dtsinicial = iCLSdevuelveDts.DevuelveDTS("top 1 id, codigo", "tblConceptos_Improductivos", "order by id asc", 0).Tables(0)
            dtsfinal = iCLSdevuelveDts.DevuelveDTS("top 1 id, codigo", "tblConceptos_Improductivos", "order by id desc", 0).Tables(0)

            If dtsinicial.Rows.Count > 0 And dtsfinal.Rows.Count > 0 Then
                Me.txtConceptoIniId.Text = dtsinicial(0).Item(0).ToString
                Me.txtConceptoIni.Text = dtsinicial(0).Item(1).ToString

                Me.txtConceptoFinId.Text = dtsfinal(0).Item(0).ToString
                Me.txtConceptoFin.Text = dtsfinal(0).Item(1).ToString
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds both week combos to the calendar's week numbers. The start list is ordered by id
    ''' ascending and the end list descending, so the first item of each, and therefore the default
    ''' pick, is the first and last calendar week.
    ''' </summary>
    Private Sub llenaFiltroSemanas()
        Try
            ' DataSource is set before ValueMember, so SelectedIndexChanged can fire while
            ' SelectedValue is still a DataRowView. The handlers below skip that case.
            cbSemanaIni.DataSource = iCLSdevuelveDts.DevuelveDTS("numsemana", "tblcalendario", "where 1 = 1 order by id asc", 0).Tables(0)
            cbSemanaIni.ValueMember = "numsemana"
            cbSemanaIni.DisplayMember = "numsemana"

            cbSemanaFin.DataSource = iCLSdevuelveDts.DevuelveDTS("numsemana", "tblcalendario", "where 1 = 1 order by id desc", 0).Tables(0)
            cbSemanaFin.ValueMember = "numsemana"
            cbSemanaFin.DisplayMember = "numsemana"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form and then disposes it explicitly.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FrmRptDsj06_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Enables the folio range inputs when checked. When unchecked, it disables them, reloads the
    ''' full default folio range and clears incidencia so a stale folio error no longer blocks the
    ''' report.
    ''' </summary>
    Private Sub chkOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOP.CheckedChanged
        If chkOP.Checked = True Then
            Dim opc1 As Boolean = 1 = 1 'txtfolioini 
            Dim opc2 As Boolean = 1 = 1 'txtfolfin
            Dim opc3 As Boolean = 1 = 1 'btnfolioini
            Dim opc4 As Boolean = 1 = 1 'btnfolfin
            txtFolioIni.Enabled = opc1
            txtFolioFin.Enabled = opc2
            btnFolioIni.Enabled = opc3
            btnFolioFin.Enabled = opc4
        Else
            Dim opc1 As Boolean = 0 = 1 'txtfolioini 
            Dim opc2 As Boolean = 0 = 1 'txtfolfin
            Dim opc3 As Boolean = 0 = 1 'btnfolioini
            Dim opc4 As Boolean = 0 = 1 'btnfolfin
            txtFolioIni.Enabled = opc1
            txtFolioFin.Enabled = opc2
            btnFolioIni.Enabled = opc3
            btnFolioFin.Enabled = opc4

            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
            llenaFiltroOP()
            incidencia = 0
        End If
    End Sub
    ''' <summary>
    ''' Date range and week range are mutually exclusive: checking this box unchecks chkSemana, and
    ''' chkSemana_CheckedChanged does the reverse.
    ''' </summary>
    Private Sub chkFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFecha.CheckedChanged
        If chkFecha.Checked = True Then
            Dim opc1 As Boolean = 1 = 1 'fechaini
            Dim opc2 As Boolean = 1 = 1 'fechafin
            dtpFechaIni.Enabled = opc1
            dtpFechaFin.Enabled = opc2
            chkSemana.Checked = False
        Else
            Dim opc1 As Boolean = 0 = 1 'fechaini
            Dim opc2 As Boolean = 0 = 1 'fechafin
            dtpFechaIni.Enabled = opc1
            dtpFechaFin.Enabled = opc2

            ' Resetting the start date to now raises dtpFechaIni_ValueChanged, which moves the end
            ' picker's MinDate to the same moment before the end value is reset.
            dtpFechaIni.Value = Date.Now
            dtpFechaFin.Value = Date.Now
        End If

    End Sub

    ''' <summary>
    ''' Mirrors chkOP_CheckedChanged for the operator range. When checked, the text boxes and search
    ''' buttons are enabled (0 = 0 and 1 = 1 are both True); when unchecked, the defaults are
    ''' reloaded and incidencia is cleared.
    ''' </summary>
    Private Sub chkOperario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOperario.CheckedChanged
        If chkOperario.Checked = True Then
            Dim opc1 As Boolean = 0 = 0 'txtoperarioini 
            Dim opc2 As Boolean = 0 = 0 'txtoperariofin
            Dim opc3 As Boolean = 1 = 1 'btnoperarioini
            Dim opc4 As Boolean = 1 = 1 'btnoperariofin
            txtOperarioIni.Enabled = opc1
            txtOperarioFin.Enabled = opc2
            btnOperarioIni.Enabled = opc3
            btnOperarioFin.Enabled = opc4
        Else
            Dim opc1 As Boolean = 0 = 1 'txtoperarioini 
            Dim opc2 As Boolean = 0 = 1 'txtoperariofin
            Dim opc3 As Boolean = 1 = 0 'btnoperarioini
            Dim opc4 As Boolean = 0 = 1 'btnoperariofin
            txtOperarioIni.Enabled = opc1
            txtOperarioFin.Enabled = opc2
            btnOperarioIni.Enabled = opc3
            btnOperarioFin.Enabled = opc4

            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 2)
            llenaFiltroOperarios()
            incidencia = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors chkOP_CheckedChanged for the concept range: enable on check, or disable, reload the
    ''' default range and clear incidencia on uncheck.
    ''' </summary>
    Private Sub chkConcepto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConcepto.CheckedChanged
        If chkConcepto.Checked = True Then
            Dim opc1 As Boolean = 1 = 1 'txtConceptoini 
            Dim opc2 As Boolean = 1 = 1 'txtConceptofin
            Dim opc3 As Boolean = 1 = 1 'btnConceptoini
            Dim opc4 As Boolean = 1 = 1 'btnConceptofin
            txtConceptoIni.Enabled = opc1
            txtConceptoFin.Enabled = opc2
            btnConceptoIni.Enabled = opc3
            btnConceptoFin.Enabled = opc4
        Else
            Dim opc1 As Boolean = 0 = 1 'txtConceptoini 
            Dim opc2 As Boolean = 0 = 1 'txtConceptofin
            Dim opc3 As Boolean = 0 = 1 'btnConceptoini
            Dim opc4 As Boolean = 0 = 1 'btnConceptofin
            txtConceptoIni.Enabled = opc1
            txtConceptoFin.Enabled = opc2
            btnConceptoIni.Enabled = opc3
            btnConceptoFin.Enabled = opc4

            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
            llenaFiltroConceptosImp()
            incidencia = 0
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the start folio from the active type-2 coupons joined with their product
    ''' name. The list gives each lookup row a Codigo (display folio), a Descripcion (product name)
    ''' and an Identificador (document ID).
    ''' </summary>
    Private Sub btnFolioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioIni.Click
        Dim folio As String = Nothing
        Dim nombre As String = Nothing

        Dim dtsFolios As New DataTable
        ' The product table and its column names depend on sTipoSistema. The folio expression
        ' matches the one built in llenaFiltroOP, so the lookup shows the same text as the preset.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pr.CNOMBREP01 as Descripcion, c.Id_docto as Identificador", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
        Else
            dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, pr.CNOMBREPRODUCTO as Descripcion, c.Id_docto as Identificador", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
        End If

        ICLSConfiguraControl.BuscaF3(Me.txtFolioIni, 0, 1, dtsFolios)

        ' The choice is read from the shared fields of FrmGen002_Busquedas after BuscaF3 returns.
        ' An empty GCodigo is treated as no choice, and the boxes keep their previous values.
        folio = Trim(FrmGen002_Busquedas.Gidentificador) : nombre = Trim(FrmGen002_Busquedas.GCodigo)

        If nombre <> "" Then
            Me.txtFolioIniId.Text = folio
            Me.txtFolioIni.Text = nombre

            If Me.txtFolioFin.Text <> "" Then
                ' IIf returns Object, so the Id text is converted to Integer on assignment, and an
                ' empty box counts as 0. Example: start ID 12 and end ID 9 give 9 < 12, which
                ' shows the error and sets incidencia to 1; start 9 and end 12 clear it.
                Dim folinifinal As Integer = IIf(Me.txtFolioFinId.Text <> "", Me.txtFolioFinId.Text, 0)
                Dim folinicinicial As Integer = IIf(Me.txtFolioIniId.Text <> "", Me.txtFolioIniId.Text, 0)

                If folinifinal < folinicinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", 3)
                    incidencia = 1
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                    incidencia = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as btnFolioIni_Click but fills the end folio. The range is compared only when a
    ''' start folio is already shown.
    ''' </summary>
    Private Sub btnFolioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioFin.Click
        Dim folio As String = Nothing
        Dim nombre As String = Nothing

        Dim dtsFolios As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pr.CNOMBREP01 as Descripcion, c.Id_docto as Identificador", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join mgw10005 pr on c.Id_prod = pr.CIDPRODU01", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
        Else
            dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, pr.CNOMBREPRODUCTO as Descripcion, c.Id_docto as Identificador", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join admProductos pr on c.Id_prod = pr.CIDPRODUCTO", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
        End If

        ICLSConfiguraControl.BuscaF3(Me.txtFolioFin, 0, 2, dtsFolios)

        folio = Trim(FrmGen002_Busquedas.Gidentificador) : nombre = Trim(FrmGen002_Busquedas.GCodigo)

        If nombre <> "" Then
            Me.txtFolioFin.Text = nombre
            Me.txtFolioFinId.Text = folio

            If Me.txtFolioIni.Text <> "" Then
                Dim folinifinal As Integer = IIf(Me.txtFolioFinId.Text <> "", Me.txtFolioFinId.Text, 0)
                Dim folinicinicial As Integer = IIf(Me.txtFolioIniId.Text <> "", Me.txtFolioIniId.Text, 0)

                If folinifinal < folinicinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", 3)
                    incidencia = 1
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the start operator from tbloperarios, showing codoper and storing
    ''' idoperario. The ranges are compared on the numeric ID, not on the operator code.
    ''' </summary>
    Private Sub btnOperarioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperarioIni.Click
        Dim fol As String = Nothing
        Dim nom As String = Nothing

        Dim dtsFolios As New DataTable
        dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct codoper as Codigo, nomoper as Descripcion, idoperario as Identificador", "tbloperarios", "order by idoperario asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(Me.txtOperarioIni, 0, 1, dtsFolios)

        fol = Trim(FrmGen002_Busquedas.Gidentificador) : nom = Trim(FrmGen002_Busquedas.GCodigo)

        If nom <> "" Then
            Me.txtOperarioIniId.Text = fol
            Me.txtOperarioIni.Text = nom

            If Me.txtOperarioFin.Text <> "" Then
                ' An empty Id box becomes 0 through IIf. An inverted range sets incidencia to 2,
                ' and any valid range resets it to 0.
                Dim idoperfinal As Integer = IIf(txtOperarioFinId.Text <> "", txtOperarioFinId.Text, 0)
                Dim idopercinicial As Integer = IIf(txtOperarioIniId.Text <> "", txtOperarioIniId.Text, 0)

                If idoperfinal < idopercinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El operario final no puede ser menor al inicial", 3)
                    incidencia = 2
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 6)
                    incidencia = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as btnOperarioIni_Click but fills the end operator, then compares the IDs if a
    ''' start operator is present.
    ''' </summary>
    Private Sub btnOperarioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperarioFin.Click
        Dim fol As String = Nothing
        Dim nom As String = Nothing

        Dim dtsFolios As New DataTable
        dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct codoper as Codigo, nomoper as Descripcion, idoperario as Identificador", "tbloperarios", "order by idoperario asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(Me.txtOperarioFin, 0, 6, dtsFolios)

        fol = Trim(FrmGen002_Busquedas.Gidentificador) : nom = Trim(FrmGen002_Busquedas.GCodigo)

        If nom <> "" Then
            Me.txtOperarioFin.Text = nom
            Me.txtOperarioFinId.Text = fol

            If Me.txtOperarioIni.Text <> "" Then
                Dim idoperfinal As Integer = IIf(txtOperarioFinId.Text <> "", txtOperarioFinId.Text, 0)
                Dim idopercinicial As Integer = IIf(txtOperarioIniId.Text <> "", txtOperarioIniId.Text, 0)

                If idoperfinal < idopercinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El operario final no puede ser menor al inicial", 6)
                    incidencia = 1
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 2)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the start unproductive-time concept, showing codigo and storing id. The
    ''' numeric ids decide whether the range is valid.
    ''' </summary>
    Private Sub btnConceptoIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConceptoIni.Click
        Dim cod As String = Nothing
        Dim nom As String = Nothing

        Dim dtsFolios As New DataTable
        dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct codigo as Codigo, nombre as Descripcion, id as Identificador", "tblConceptos_Improductivos", "order by id asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(Me.txtConceptoIni, 1, 4, dtsFolios)

        cod = Trim(FrmGen002_Busquedas.Gidentificador) : nom = Trim(FrmGen002_Busquedas.GCodigo)

        If nom <> "" Then
            Me.txtConceptoIniId.Text = cod
            Me.txtConceptoIni.Text = nom

            If Me.txtConceptoFin.Text <> "" Then
                ' Example: start id 7 and end id 4 give 4 < 7, which shows the error and sets
                ' incidencia to 1; an empty end Id counts as 0.
                Dim idconfinal As Integer = IIf(txtConceptoFinId.Text <> "", txtConceptoFinId.Text, 0)
                Dim idconinicial As Integer = IIf(txtConceptoIniId.Text <> "", txtConceptoIniId.Text, 0)

                If idconfinal < idconinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El concepto final no puede ser menor al inicial", 3)
                    incidencia = 1
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                    incidencia = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as btnConceptoIni_Click but fills the end concept. An inverted range sets
    ''' incidencia to 6.
    ''' </summary>
    Private Sub btnConceptoFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConceptoFin.Click
        Dim cod As String = Nothing
        Dim nom As String = Nothing

        Dim dtsFolios As New DataTable
        dtsFolios = iCLSdevuelveDts.DevuelveDTS("distinct codigo as Codigo, nombre as Descripcion, id as Identificador", "tblConceptos_Improductivos", "order by id asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(Me.txtConceptoFin, 1, 5, dtsFolios)

        cod = Trim(FrmGen002_Busquedas.Gidentificador) : nom = Trim(FrmGen002_Busquedas.GCodigo)

        If nom <> "" Then
            Me.txtConceptoFin.Text = nom
            Me.txtConceptoFinId.Text = cod

            If Me.txtConceptoFin.Text <> "" Then
                Dim idconfinal As Integer = IIf(txtConceptoFinId.Text <> "", txtConceptoFinId.Text, 0)
                Dim idconinicial As Integer = IIf(txtConceptoIniId.Text <> "", txtConceptoIniId.Text, 0)

                If idconfinal < idconinicial Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El concepto final no puede ser menor al inicial", 3)
                    incidencia = 6
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                    incidencia = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the report. At least one filter must be checked, and incidencia must be 0 on entry. It
    ''' then builds a DataTable.Select expression from the checked filters, fetches every active
    ''' type-2 coupon row and keeps only the matching rows before exporting the grid.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            ' Uses And rather than AndAlso, so every checkbox is read; the result is the same
            ' because all operands are plain Booleans.
            If chkOP.Checked = False And chkOperario.Checked = False And chkFecha.Checked = False And chkConcepto.Checked = False And chkSemana.Checked = False Then
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Elije por lo menos un filtro para completar la operación", 2)
            ElseIf incidencia = 0 Then
                Dim dtsAux As New DataTable
                Dim dtsResp As New DataTable
                ' Formatting to a short date and parsing back drops the time of day from both
                ' picker values.
                Dim fecha1 As Date = CDate(FormatDateTime(Me.dtpFechaIni.Value, vbShortDate))
                Dim fecha2 As Date = CDate(FormatDateTime(Me.dtpFechaFin.Value, vbShortDate))

                ' Starts from an always-true term so each checked filter can simply append " And
                ' ...". Example: folio IDs 5 and 9 with operator IDs 2 and 3 give "1 = 1 And
                ' id_doc >= 5 And id_doc <=9 And id_oper >= 2 And id_oper <=3".
                Dim filtroWhere As String = "1 = 1"

                If chkOP.Checked = True Then
                    If Me.txtFolioIniId.Text <> "" And Me.txtFolioFinId.Text <> "" Then
                        ' The column names here are the aliases given in the report query below
                        ' (id_doc, id_oper, id_concepto, fecha), because the filter runs on the
                        ' fetched DataTable, not in SQL.
                        filtroWhere += " And id_doc >= " + txtFolioIniId.Text.Trim + " And id_doc <=" + txtFolioFinId.Text.Trim
                    Else
                        ' A checked filter with a missing ID stores a nonzero code, which stops
                        ' the run at the incidencia check below. The code stays set, so later
                        ' clicks take the final else branch until a check or an uncheck writes 0
                        ' again.
                        incidencia = 11
                    End If
                End If

                If chkOperario.Checked = True Then
                    If Me.txtOperarioIniId.Text <> "" And Me.txtOperarioFinId.Text <> "" Then
                        filtroWhere += " And id_oper >= " + txtOperarioIniId.Text.Trim + " And id_oper <=" + txtOperarioFinId.Text.Trim
                    Else
                        incidencia = 1
                    End If
                End If

                If chkFecha.Checked = True Then
                    ' Both ends are inclusive, and the dates are written day/month/year inside
                    ' quotes for comparison with the fecha column.
                    filtroWhere += " And fecha >= '" + fecha1.ToString("dd/MM/yyyy") + "' And fecha <= '" + fecha2.ToString("dd/MM/yyyy") + "'"
                End If

                If chkConcepto.Checked = True Then
                    If Me.txtConceptoIniId.Text <> "" And Me.txtConceptoFinId.Text <> "" Then
                        filtroWhere += " And id_concepto >= " + txtConceptoIniId.Text.Trim + " And id_concepto <=" + txtConceptoFinId.Text.Trim
                    Else
                        incidencia = 13
                    End If
                End If


                ' Converts the chosen week numbers to dates by reading diaini of the start week
                ' and diafin of the end week from tblcalendario. The two values are parsed with
                ' CDate, trimmed to a date and appended as an inclusive date range, the same way
                ' as chkFecha.
                If chkSemana.Checked = True Then
                    Dim semanaini As String = iCLSdevuelveDts.DevuelveValor("diaini", "tblcalendario", "where numsemana = " & Convert.ToInt32(Me.cbSemanaIni.Text), "S")
                    Dim semanafin As String = iCLSdevuelveDts.DevuelveValor("diafin", "tblcalendario", "where numsemana = " & Convert.ToInt32(Me.cbSemanaFin.Text), "S")
                    Dim fechaini As Date = CDate(FormatDateTime(CDate(semanaini), vbShortDate))
                    Dim fechafin As Date = CDate(FormatDateTime(CDate(semanafin), vbShortDate))

                    filtroWhere += " And fecha >= '" + fechaini.ToString("dd/MM/yyyy") + "' And fecha <= '" + fechafin.ToString("dd/MM/yyyy") + "'"
                End If


                If incidencia = 0 Then
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "Ejecutando reporte, por favor espere...", 0)

                    ' Builds a numeric format mask with one zero per configured decimal place. For
                    ' example, iDecimalesUnidades = 2 gives "0.00", and 0 leaves "0.". The mask is
                    ' used only by the FORMAT branch; the other branch rounds with ROUND to the
                    ' same number of places.
                    Dim masceros As String = "0."
                    For cont As Integer = 1 To OdbConnection.iDecimalesUnidades
                        masceros += "0"
                    Next

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The query returns 16 columns. Minutes come from c.Min_CI and cost is
                        ' Min_CI multiplied by the activity cost. Operator and capture date come
                        ' through left joins, so coupons with no capture row still appear with
                        ' empty operator and date values. That also means any checked operator or
                        ' date filter excludes them.
                        dtsAux = iCLSdevuelveDts.DevuelveDTS("c.Id_docto as id_doc, IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as folio, pr.id_pross as id_proceso, RTRIM(LTRIM(pr.nombre)) as proceso, a.codactiv as cod_activ, RTRIM(LTRIM(a.nomactiv)) as nombre_activ, o.idoperario as id_oper, o.codoper as cod_oper, o.nomoper as nombre_oper, ci.id as id_concepto, ci.nombre as concepto, d.nombre as depto, co.fecha as fecha, round(c.Min_CI," & OdbConnection.iDecimalesUnidades & ") as minutos, round(c.Min_CI * a.COSTACTIV," & OdbConnection.iDecimalesUnidades & ") as costo,c.Cod_barra as NumCupon", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join tblActividades a on c.Id_act= a.idactivid inner join procesos pr on c.Id_proceso = pr.id_pross inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id left join tblcapturaoper co on c.Id = co.cupones left join tbloperarios o on co.idoperador = o.idoperario", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
                    Else
                        dtsAux = iCLSdevuelveDts.DevuelveDTS("c.Id_docto as id_doc, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as folio, pr.id_pross as id_proceso, RTRIM(LTRIM(pr.nombre)) as proceso, a.codactiv as cod_activ, RTRIM(LTRIM(a.nomactiv)) as nombre_activ, o.idoperario as id_oper, o.codoper as cod_oper, o.nomoper as nombre_oper, ci.id as id_concepto, ci.nombre as concepto, d.nombre as depto, co.fecha as fecha, FORMAT(c.Min_CI,'" + masceros + "') as minutos, FORMAT(c.Min_CI * a.COSTACTIV,'" + masceros + "') as costo,c.Cod_barra as NumCupon", "tblCupones c inner join planea_produccion pp on c.Id_docto = pp.ident inner join tblActividades a on c.Id_act= a.idactivid inner join procesos pr on c.Id_proceso = pr.id_pross inner join tblConceptos_Improductivos ci on c.Id_ConImp = ci.id inner join tblDepartamentos d on ci.id_depto = d.id left join tblcapturaoper co on c.Id = co.cupones left join tbloperarios o on co.idoperador = o.idoperario", "where c.estatus = 1 and c.Tipo_cupon = 2 order by c.Id_docto asc", 0).Tables(0)
                    End If

                    If dtsAux.Rows.Count > 0 Then
                        ' Clone copies only the schema, and ImportRow then copies each row that
                        ' matched the filter, sorted by id_doc ascending.
                        dtsResp = dtsAux.Clone
                        Dim arrStock() As DataRow = dtsAux.Select(filtroWhere, "id_doc asc")

                        For Each dr As DataRow In arrStock
                            dtsResp.ImportRow(dr)
                        Next

                        ' Removing these four ID columns leaves 12 columns, in this order: folio,
                        ' proceso, cod_activ, nombre_activ, cod_oper, nombre_oper, concepto,
                        ' depto, fecha, minutos, costo and NumCupon. The header indexes 0 to 11
                        ' below depend on that order, so adding or reordering selected columns
                        ' requires updating them.
                        dtsResp.Columns.Remove("id_proceso")
                        dtsResp.Columns.Remove("id_doc")
                        dtsResp.Columns.Remove("id_oper")
                        dtsResp.Columns.Remove("id_concepto")

                        DgvReporte.DataSource = dtsResp
                        DgvReporte.Columns(0).HeaderText = "Folio de OP"
                        DgvReporte.Columns(1).HeaderText = "Nombre de proceso"
                        DgvReporte.Columns(2).HeaderText = "Código de actividad"
                        DgvReporte.Columns(3).HeaderText = "Nombre de actividad"
                        DgvReporte.Columns(4).HeaderText = "Código del operario"
                        DgvReporte.Columns(5).HeaderText = "Nombre del operario"
                        DgvReporte.Columns(6).HeaderText = "Concepto de minuto improductivo"
                        DgvReporte.Columns(7).HeaderText = "Departamento"
                        DgvReporte.Columns(8).HeaderText = "Fecha"
                        DgvReporte.Columns(9).HeaderText = "Minutos"
                        DgvReporte.Columns(10).HeaderText = "Costo"
                        DgvReporte.Columns(11).HeaderText = "Número de Cupón"

                        ' The grid can be empty even when rows were fetched, because the filter
                        ' may match none of them; only a non-empty grid is exported.
                        If DgvReporte.RowCount > 0 Then
                            Dim obj As New ClsAutomatizacionOffice()
                            Dim respuesta As Integer = obj.ExportarGridAExcel(DgvReporte, "Reporte de Tiempos Improductivos", "", "Fecha de impresión de Reporte:" + vbTab + FormatDateTime(Now(), vbGeneralDate), "")
                            ' Only return codes 1 and 3 from the export produce a message; any
                            ' other value is taken as success and nothing is shown.
                            Select Case respuesta
                                Case 1
                                    MsgBox("Error al tratar de exportar a MS Excel")
                                Case 3
                                    MsgBox("Esta computadora no tiene instalado MS Excel")
                            End Select
                        Else
                            MsgBox("No hay elemntos que mostrar")
                        End If

                        Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 8)
                    Else
                        Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                        MsgBox("No hay información que mostrar")
                    End If
                Else
                    Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 9)
                End If
            Else
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "No se puede ejecutar el reporte, corrija los parámetros", 10)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the end picker's lower bound equal to the start date whenever the start date changes.
    ''' </summary>
    Private Sub dtpFechaIni_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaIni.ValueChanged
        dtpFechaFin.MinDate = dtpFechaIni.Value
    End Sub

    ''' <summary>
    ''' Enables the week combos and unchecks chkFecha so only one kind of date range is applied.
    ''' Unchecking rebinds both combos, which restores the first and last week as defaults, and
    ''' clears incidencia.
    ''' </summary>
    Private Sub chkSemana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSemana.CheckedChanged
        If chkSemana.Checked = True Then
            cbSemanaIni.Enabled = True
            cbSemanaFin.Enabled = True
            chkFecha.Checked = False
        Else
            cbSemanaIni.Enabled = False
            cbSemanaFin.Enabled = False

            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 16)
            llenaFiltroSemanas()
            incidencia = 0
        End If
    End Sub

    ''' <summary>
    ''' Skips the event raised during data binding, when SelectedValue is still a DataRowView. After
    ''' binding, week numbers are compared as integers: for example, start 10 and end 8 set
    ''' incidencia to 1, while start 8 and end 10 clear it.
    ''' </summary>
    Private Sub cbSemanaIni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSemanaIni.SelectedIndexChanged
        If cbSemanaIni.SelectedValue.ToString <> "System.Data.DataRowView" Then
            Dim semana1 As Integer = Convert.ToInt32(cbSemanaIni.Text)
            Dim semana2 As Integer = Convert.ToInt32(cbSemanaFin.Text)

            If semana2 < semana1 Then
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La semana final no puede ser menor a la inicial", 3)
                incidencia = 1
            Else
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 3)
                incidencia = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same comparison as cbSemanaIni_SelectedIndexChanged but triggered by the end week. An
    ''' inverted pair sets incidencia to 2.
    ''' </summary>
    Private Sub cbSemanaFin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSemanaFin.SelectedIndexChanged
        If cbSemanaFin.SelectedValue.ToString <> "System.Data.DataRowView" Then
            Dim semana1 As Integer = Convert.ToInt32(cbSemanaIni.Text)
            Dim semana2 As Integer = Convert.ToInt32(cbSemanaFin.Text)

            If semana2 < semana1 Then
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "La semana final no puede ser menor a la inicial", 1)
                incidencia = 2
            Else
                Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
                incidencia = 0
            End If
        End If
    End Sub

End Class
End Namespace
