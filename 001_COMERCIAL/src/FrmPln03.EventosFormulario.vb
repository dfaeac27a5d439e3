' Event handlers for a form that draws a time map of production orders in DgvMapa, with a date
' header grid dgvFechas. The user picks a start and an end folio through lookup dialogs. Writing a
' code into either folio box fires its TextChanged handler, which looks up the matching ident; the
' two idents are then compared to set incidencia. TstEmbarque and the context-menu operations
' rebuild the map through LlenarTablas and iniciaProceso only when incidencia equals
' eTablas3.Guardar, while Timer1 calls iniciaProceso directly. Both grids scroll together through
' scroll1 arithmetic, and a right-click on a coloured map cell stores that cell's text in sOrden
' for the context menu.
Option Explicit On

Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Colour picker shared by the three legend panels in Panel3_DoubleClick.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Panel9 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Trimmed text of the last coloured cell right-clicked in DgvMapa; operacion parses the order
    ''' ident out of it.
    ''' </summary>
    Dim sOrden As String
    'Semáforo de incidencias
    Dim incidencia As Integer

#Region "Eventos Formulario"
    ''' <summary>
    ''' Runs the report: both combos must have text, and the folio range must have passed
    ''' validation.
    ''' </summary>
    Private Sub TstEmbarque_Click(sender As System.Object, e As System.EventArgs) Handles TstEmbarque.Click
        Dim Proceso As Boolean
        ' Or evaluates both sides, so an empty process or an empty shift alone blocks the run.
        Proceso = cmbProceso.Text = "" Or CmbTurno.Text = ""

        If Proceso = True Then
            MsgBox("Debe de seleccionar un Proceso y/o Turno", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' incidencia becomes Guardar only after a folio button finds end ident >= start ident, so
        ' a range left in warning state never reaches LlenarTablas.
        If incidencia = eTablas3.Guardar Then
            LlenarTablas()
            iniciaProceso()
        Else
            ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "No se puede ejecutar el reporte, corrija los parámetros", eMsg.Alerta)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the map: resets the drawing counters, creates the columns, adjusts Panel9, then
    ''' fills the cells; llenarMapa runs after columnas so the columns already exist when the cells
    ''' are filled.
    ''' </summary>
    Private Sub iniciaProceso()
        Dim numfilas As Integer
        largo = 674316002
        iniA = 1
        bandera = 0

        'Configura Mapa de Tiempos (Dibuja Columnas)
        numfilas = CmbTurno.Items.Count
        ' Column layout must come before the ScrollBars check and llenarMapa below.
        Call columnas()
        'Configurar la altura del panel
        If DgvMapa.ScrollBars = ScrollBars.Vertical Then
            ' When the map grid's ScrollBars setting is Vertical, Panel9 is given zero height.
            Panel9.Size = New Point(121, 0)
        End If

        'Llena todas las tablas
        Call llenarMapa()
    End Sub

    ''' <summary>
    ''' One handler for three legend panels; sender tells which panel was double-clicked.
    ''' </summary>
    Private Sub Panel3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.DoubleClick, Panel6.DoubleClick, Panel11.DoubleClick
        Dim oPanel As Panel = CType(sender, Panel)

        ' The dialog is seeded with the panel's current colour and its result is not checked, so
        ' Cancel writes the same colour back. Panel6 and Panel11 colours are also what
        ' DgvMapa_MouseDown compares cells against, so changing them changes which cells open the
        ' context menu.
        ColorDialog1.Color = oPanel.BackColor
        ColorDialog1.FullOpen = 0
        ColorDialog1.ShowHelp = 0
        ColorDialog1.ShowDialog()
        oPanel.BackColor = ColorDialog1.Color

    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Scrolls right by turno. DgvMapa takes scroll1 as its first column, and dgvFechas takes the
    ''' same value mapped through the formula also used by HScrollBar1_Scroll.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            scroll1 = scroll1 + turno
            ' Mapping example with SmallChange 20: scroll1 164 gives (164-124)/20+3 = 5, and 150
            ' gives 4.3, which CType rounds to 4.
            dgvFechas.FirstDisplayedScrollingColumnIndex = CType((scroll1 - 124) / HScrollBar1.SmallChange + 3, Integer)
            DgvMapa.FirstDisplayedScrollingColumnIndex = scroll1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Scrolls left by turno, but only while scroll1 is above 420; at or below it scroll1 is set to
    ''' 420 and neither grid moves.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If scroll1 > 420 Then
                scroll1 = scroll1 - turno
                dgvFechas.FirstDisplayedScrollingColumnIndex = CType((scroll1 - 124) / HScrollBar1.SmallChange + 3, Integer)
                DgvMapa.FirstDisplayedScrollingColumnIndex = scroll1
            Else
                scroll1 = 420
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvFechas_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvFechas.Scroll

    End Sub

    ''' <summary>
    ''' Keeps both grids aligned with the scrollbar. Any exception, such as an index past the last
    ''' column, is ignored, so a grid may just not move.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Try
            dgvFechas.FirstDisplayedScrollingColumnIndex = CType((e.NewValue - 124) / HScrollBar1.SmallChange + 3, Integer)
            DgvMapa.FirstDisplayedScrollingColumnIndex = e.NewValue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Disabling the timer while the map is rebuilt and enabling it afterwards restarts the
    ''' interval, so the next refresh is timed from the end of this one; 0 and 1 convert to False
    ''' and True.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = 0
        Call iniciaProceso()
        Timer1.Enabled = 1
    End Sub

    Private Sub DgvMapa_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMapa.CellContentClick

    End Sub

    Private Sub DgvMapa_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DgvMapa.CellPainting

    End Sub

#End Region

#Region "Eventos Bajar Datos"

    ''' <summary>
    ''' Opens the folio lookup for the start field, then revalidates the range if an end folio is
    ''' already present.
    ''' </summary>
    Private Sub btnFolioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioIni.Click
        Dim Cuenta1 As String
        Dim Cuenta2 As String
        ' Each row holds Codigo, built as trimmed STR(orden) plus folio, then "->" and tipodoc,
        ' plus "_" and seriedoc when a series exists. For example, orden 15, folio "A", tipodoc
        ' "OP" and no series give "15A->OP", and series "X" gives "15A->OP_X".
        Dim dtsF3Folios As New DataTable

        ' This branch uses IIF and .F. literals and filters parents by a subquery of codes. The
        ' other branch joins directly, treats NULL seriedoc like an empty series, and fetches
        ' Descripcion and Identificador through correlated subqueries limited to seccion=1 and
        ' padre='0'.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtsF3Folios = ICLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", _
                                                   "planea_produccion pp", _
                                                   "where IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) in (SELECT distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo from planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident where pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=.F. and pp.bcierrecos=.F.) AND pp.padre = '0' order by pp.ident asc", 0).Tables(0)
        Else
            dtsF3Folios = ICLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, " & _
                                                        "(select pp2.cnombrep01 from planea_produccion pp2 where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = CASE WHEN (pp2.seriedoc='' or pp2.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc)) ELSE RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc))+'_'+RTRIM(LTRIM(pp2.seriedoc)) END and pp2.seccion=1 and pp2.padre='0') as Descripcion, " & _
                                                        "(select pp2.ident from planea_produccion pp2 where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = CASE WHEN (pp2.seriedoc='' or pp2.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc)) ELSE RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc))+'_'+RTRIM(LTRIM(pp2.seriedoc)) END and pp2.seccion=1 and pp2.padre='0') as Identificador", _
                                                   "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", _
                                                   "where pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by Identificador asc", 0).Tables(0)
        End If

        ' The lookup dialog is shown here; the chosen code is read back from
        ' FrmGen002_Busquedas.GCodigo right after.
        ICLSConfiguraControl.BuscaF3(txtFolioIni, F3CVEGRUPOF, F3FOLIOS, dtsF3Folios)

        Cuenta2 = Trim(FrmGen002_Busquedas.GCodigo)
        ' An empty selection leaves the text boxes and incidencia untouched.
        If Cuenta2 > "" Then
            ' Setting Text fires txtFolioIni_TextChanged, which refreshes txtFolioIniId before the
            ' comparison below reads it.
            txtFolioIni.Text = Cuenta2
            ' Both folios must be present before the range is judged; an empty Id box counts as 0.
            If txtFolioFin.Text > "" Then
                'Validar si el Folio Final es mayor que el inicial
                If CInt(IIf(txtFolioFinId.Text > "", txtFolioFinId.Text, 0)) < CInt(IIf(txtFolioIniId.Text > "", txtFolioIniId.Text, 0)) Then
                    ' End ident below start ident: warn and block the run.
                    ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "El folio final no puede ser menor al inicial", eMsg.Alerta)
                    'Semáforo de incidencias
                    incidencia = eTablas3.Advertencia
                Else
                    ' A valid range clears the message line and allows the run.
                    ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "")
                    'Semáforo de incidencias
                    incidencia = eTablas3.Guardar
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnFolioIni_Click for the end field; the same query, the same Codigo format and
    ''' the same range check.
    ''' </summary>
    Private Sub btnFolioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioFin.Click
        Dim Cuenta1 As String
        Dim Cuenta2 As String
        Dim dtsF3Folios As New DataTable

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtsF3Folios = ICLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", _
                                                   "planea_produccion pp", _
                                                   "where IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) in (SELECT distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo from planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident where pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=.F. and pp.bcierrecos=.F.) AND pp.padre = '0' order by pp.ident asc", 0).Tables(0)
        Else
            dtsF3Folios = ICLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, " & _
                                                        "(select pp2.cnombrep01 from planea_produccion pp2 where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = CASE WHEN (pp2.seriedoc='' or pp2.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc)) ELSE RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc))+'_'+RTRIM(LTRIM(pp2.seriedoc)) END and pp2.seccion=1 and pp2.padre='0') as Descripcion, " & _
                                                        "(select pp2.ident from planea_produccion pp2 where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = CASE WHEN (pp2.seriedoc='' or pp2.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc)) ELSE RTRIM(LTRIM(STR(pp2.orden)+pp2.folio))+'->'+RTRIM(LTRIM(pp2.tipodoc))+'_'+RTRIM(LTRIM(pp2.seriedoc)) END and pp2.seccion=1 and pp2.padre='0') as Identificador", _
                                                   "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.tipodoc = s.tipodoc and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk c ON s.estado = c.ident", _
                                                   "where pp.seccion=1 and s.estado >= 21 and pp.producir > 0 and pp.cancel_vir=0 and pp.bcierrecos=0 order by Identificador asc", 0).Tables(0)
        End If

        ICLSConfiguraControl.BuscaF3(txtFolioFin, F3CVEGRUPOF, F3FOLIOS, dtsF3Folios)

        Cuenta2 = Trim(FrmGen002_Busquedas.GCodigo)
        If Cuenta2 > "" Then
            ' Fires txtFolioFin_TextChanged, so txtFolioFinId is current before the comparison.
            txtFolioFin.Text = Cuenta2
            If txtFolioIni.Text > "" Then
                'Validar si el Folio Final es mayor que el inicial
                If CInt(IIf(txtFolioFinId.Text > "", txtFolioFinId.Text, 0)) < CInt(IIf(txtFolioIniId.Text > "", txtFolioIniId.Text, 0)) Then
                    ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "El folio final no puede ser menor al inicial", eMsg.Alerta)
                    'Semáforo de incidencias
                    incidencia = eTablas3.Advertencia
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, PictureBox2, "")
                    'Semáforo de incidencias
                    incidencia = eTablas3.Guardar
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed or chosen start code to the smallest ident with that code, so a code
    ''' shared by several rows starts the range at its first row.
    ''' </summary>
    Private Sub txtFolioIni_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolioIni.TextChanged
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Single quotes in the code are doubled so the text stays inside the SQL string
            ' literal.
            txtFolioIniId.Text = ICLSdevuelveDts.DevuelveValor("min(pp.ident)", "planea_produccion pp", "where IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = '" & Replace(txtFolioIni.Text.Trim, "'", "''") & "'", "S")
        Else
            txtFolioIniId.Text = ICLSdevuelveDts.DevuelveValor("min(pp.ident)", "planea_produccion pp", "where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = '" & Replace(txtFolioIni.Text.Trim, "'", "''") & "'", "S")
        End If
    End Sub

    ''' <summary>
    ''' Resolves the end code to the largest ident with that code, so the range covers every row of
    ''' the end folio.
    ''' </summary>
    Private Sub txtFolioFin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolioFin.TextChanged
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            txtFolioFinId.Text = ICLSdevuelveDts.DevuelveValor("max(pp.ident)", "planea_produccion pp", "where IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) = '" & Replace(txtFolioFin.Text.Trim, "'", "''") & "'", "S")
        Else
            txtFolioFinId.Text = ICLSdevuelveDts.DevuelveValor("max(pp.ident)", "planea_produccion pp", "where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END = '" & Replace(txtFolioFin.Text.Trim, "'", "''") & "'", "S")
        End If
    End Sub

#End Region


    Private Sub DgvMapa_Paint(sender As Object, e As PaintEventArgs) Handles DgvMapa.Paint

    End Sub

#Region "Menú Reparto"

    ''' <summary>
    ''' Passes "Agregar" to operacion; any exception, including one from a missing or malformed
    ''' sOrden, is shown in a message box.
    ''' </summary>
    Private Sub mnuNuevo_Click(sender As System.Object, e As System.EventArgs) Handles mnuNuevo.Click
        Try
            operacion("Agregar")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected order's planning row and the current shift's turnodiari and diacomplet
    ''' values, then rebuilds the map when incidencia is Guardar.
    ''' </summary>
    Private Sub operacion(sOperacion)
        Dim suorden As String
        Dim drwMapa As DataTable
        Dim sTurno As String
        Dim diacomplet As String

        ' Keeps the text from two characters after the first "-"; "OP- 57" gives "57". With no
        ' "-", IndexOf is -1, so only the first character is dropped.
        suorden = sOrden.Substring(sOrden.IndexOf("-") + 2)

        'Ordenes de produccion y partidas
        drwMapa = ICLSdevuelveDts.DevuelveDTS("finicial,ffinal,idprodu01,maquina,molde,tinicial,tfinal,pxhora", "planea_produccion", "WHERE ident=" + suorden, 0).Tables(0)

        ' The shift is looked up by its group name taken from CmbTurno, with quotes doubled.
        sTurno = ICLSdevuelveDts.DevuelveValor("turnodiari", "tblturnos", "where nombregrup='" & Replace(CmbTurno.Text.Trim, "'", "''") & "'",
                                              "S").Trim
        diacomplet = ICLSdevuelveDts.DevuelveValor("diacomplet", "tblturnos", "where nombregrup='" & Replace(CmbTurno.Text.Trim, "'", "''") & "'",
                                              "S").Trim

        Select Case sOperacion
            Case "Agregar"

            Case Else


        End Select

        'Semáforo de incidencias
        If incidencia = eTablas3.Guardar Then
            LlenarTablas()
            iniciaProceso()
        End If

    End Sub

    ''' <summary>
    ''' Passes "Quitar" to operacion, with the same error display as mnuNuevo_Click.
    ''' </summary>
    Private Sub mnuEliminar_Click(sender As System.Object, e As System.EventArgs) Handles mnuEliminar.Click
        Try
            operacion("Quitar")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' In detail mode only, a right-click on a cell selects it and decides whether the context menu
    ''' appears.
    ''' </summary>
    Private Sub DgvMapa_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvMapa.MouseDown
        Try
            If rdbDetalle.Checked Then
                If e.Button = MouseButtons.Right Then

                    Dim oCell As DataGridView.HitTestInfo
                    oCell = DgvMapa.HitTest(e.X, e.Y)

                    If oCell.Type = DataGridViewHitTestType.Cell Then
                        DgvMapa.CurrentCell = DgvMapa.Rows(oCell.RowIndex).Cells(oCell.ColumnIndex)

                        'Si es celda de color
                        If DgvMapa.Rows(oCell.RowIndex).Cells(oCell.ColumnIndex).Style.BackColor = Panel11.BackColor Or DgvMapa.Rows(oCell.RowIndex).Cells(oCell.ColumnIndex).Style.BackColor = Panel6.BackColor Then
                            ContextMenuStrip1.Visible = 1
                            ContextMenuStrip1.Location = New Point(e.X - 10, e.Y + 123)
                            ' Stored for operacion, which expects a "-" in this text before the
                            ' order ident.
                            sOrden = Trim(CStr(DgvMapa.CurrentCell.Value))
                        Else
                            ContextMenuStrip1.Visible = 0
                        End If


                    End If

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region



End Class
End Namespace
