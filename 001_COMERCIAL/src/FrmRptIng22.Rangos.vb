' Gathers the range filters for a global kardex report: production order folio, order date, parent
' product, production lot, purchase lot, raw material and movement date. Load disables every range
' input through estadoControl and fills the filter lists. Each checkbox handler then enables or
' disables its own group of inputs. The F3 buttons open a lookup built from planea_produccion,
' using SQL shaped for the connection type. They copy the chosen code and identifier back, then
' check that the final identifier is not below the initial one, reporting through LblInfo and the
' form-level incidencia value.
Namespace COMERCIAL
Partial Public Class FrmRptIng22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. Any exception from setup or from the filter fills is shown in
    ''' a message box instead of propagating, so the form can still open partly initialized.
    ''' </summary>
    Private Sub FrmRptIng22_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CAMBIOS_TEMPORALES_USUARIOS()
        Try
            ' The title text passed here is the caption the shared configurator applies to this
            ' form.
            ICLSConfiguraControl.InicializaForm(Me, "Reporte Kardex Global")
            Me.BackColor = System.Drawing.SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            PnlRango.Visible = True
            ' The end pickers may not go earlier than the start pickers' values at load time. This
            ' bound is set only here and is not updated when a start date changes later.
            Me.dtpFechaOpFin.MinDate = Me.dtpFechaOPIni.Value
            Me.dtpFechaMovFin.MinDate = Me.dtpfechamovini.Value
            ' All 24 flags start False, so every range input begins disabled until its checkbox is
            ' ticked.
            Dim opcfoliooact As Boolean = False
            Dim opcfoliooact2 As Boolean = False
            Dim opcfechaact As Boolean = False
            Dim opcfechaact2 As Boolean = False
            Dim opcprodpadreact As Boolean = False
            Dim opcprodpadreact2 As Boolean = False
            Dim opcLoteProdact As Boolean = False
            Dim opcLoteProdact2 As Boolean = False
            Dim opcLoteComact As Boolean = False
            Dim opcLoteComact2 As Boolean = False
            Dim opcMpact As Boolean = False
            Dim opcMpact2 As Boolean = False
            Dim opcFechaMovact As Boolean = False
            Dim opcFechaMovact2 As Boolean = False
            Dim opc1 As Boolean = False
            Dim opc2 As Boolean = False
            Dim opc3 As Boolean = False
            Dim opc4 As Boolean = False
            Dim opc5 As Boolean = False
            Dim opc6 As Boolean = False
            Dim opc7 As Boolean = False
            Dim opc8 As Boolean = False
            Dim opc9 As Boolean = False
            Dim opc10 As Boolean = False

            ' The arguments map by position to estadoControl's opc1..opc24. Because every value is
            ' False, how the local names line up with the controls does not matter here.
            estadoControl(opcfoliooact, opcfoliooact2, opcfechaact, opcfechaact2, opcprodpadreact, opcprodpadreact2, opcLoteProdact, opcLoteProdact2, opcLoteComact, opcLoteComact2, _
                          opcMpact, opcMpact2, opcFechaMovact, opcFechaMovact2, opc1, opc2, opc3, opc4, opc5, opc6, opc7, opc8, opc9, opc10)

            ' These are the same fill calls the checkbox handlers repeat when a group is unticked,
            ' so unticking brings that group back to its load-time fill.
            llenaFiltroOP()
            llenaFiltroProdPadre()
            llenaFiltroMp()
            llenaFiltroLoteProd()
            llenaFiltroLoteCom()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Enabled on 24 controls in a fixed order: folio text and buttons, order dates, parent
    ''' product, production lot, purchase lot, raw material, then movement dates. The parameters are
    ''' ByRef but are only read, so callers' variables are left unchanged.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean, _
                              ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean, _
                              ByRef opc9 As Boolean, ByRef opc10 As Boolean, ByRef opc11 As Boolean, ByRef opc12 As Boolean, _
                              ByRef opc13 As Boolean, ByRef opc14 As Boolean, ByRef opc15 As Boolean, ByRef opc16 As Boolean, _
                              ByRef opc17 As Boolean, ByRef opc18 As Boolean, ByRef opc19 As Boolean, ByRef opc20 As Boolean, _
                              ByRef opc21 As Boolean, ByRef opc22 As Boolean, ByRef opc23 As Boolean, ByRef opc24 As Boolean)
        CAMBIOS_TEMPORALES_USUARIOS()
        txtFolioIni.Enabled = opc1
        txtFolioFin.Enabled = opc2
        btnFolioIni.Enabled = opc3
        btnFolioFin.Enabled = opc4
        dtpFechaOPIni.Enabled = opc5
        dtpFechaOpFin.Enabled = opc6
        txtProdPadreIni.Enabled = opc7
        txtProdPadreFin.Enabled = opc8
        btnProdPadreIni.Enabled = opc9
        btnProdPadreFin.Enabled = opc10
        txtLoteProdIni.Enabled = opc11
        txtLoteProdFin.Enabled = opc12
        btnLoteProdIni.Enabled = opc13
        btnLoteProdFin.Enabled = opc14
        txtLoteComIni.Enabled = opc15
        txtLoteComFin.Enabled = opc16
        btnLoteComIni.Enabled = opc17
        btnLoteComFin.Enabled = opc18
        txtMPIni.Enabled = opc19
        txtMPFin.Enabled = opc20
        btnMPIni.Enabled = opc21
        btnMPFin.Enabled = opc22
        dtpFechaMovIni.Enabled = opc23
        dtpFechaMovFin.Enabled = opc24
    End Sub
    ''' <summary>
    ''' Closes the form and then disposes it, so this instance cannot be shown again after cancel.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        CAMBIOS_TEMPORALES_USUARIOS()
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub FrmRptIng22_HandleDestroyed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        CAMBIOS_TEMPORALES_USUARIOS()
    End Sub
    ''' <summary>
    ''' Ticking only enables the folio inputs. Unticking also clears any pending validation message,
    ''' refills the folio filter and resets incidencia to NoControl, so a stale "final below
    ''' initial" error cannot survive once the filter is off.
    ''' </summary>
    Private Sub chkFolioOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFolioOP.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkFolioOP.Checked Then
            Me.txtFolioIni.Enabled = True
            Me.txtFolioFin.Enabled = True
            Me.btnFolioIni.Enabled = True
            Me.btnFolioFin.Enabled = True
        Else
            Me.txtFolioIni.Enabled = False
            Me.txtFolioFin.Enabled = False
            Me.btnFolioIni.Enabled = False
            Me.btnFolioFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            llenaFiltroOP()
            incidencia = TipoIncidencia.NoControl
        End If
    End Sub
    ''' <summary>
    ''' Date groups have no message or incidencia to reset. Unticking instead sets both pickers to
    ''' the current date and time.
    ''' </summary>
    Private Sub chkFechaOP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFechaOP.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkFechaOP.Checked Then
            Me.dtpFechaOPIni.Enabled = True
            Me.dtpFechaOpFin.Enabled = True
        Else
            Me.dtpFechaOPIni.Enabled = False
            Me.dtpFechaOpFin.Enabled = False
            ' Start and end are both set to now, so a disabled order-date range is always a
            ' zero-width range at the current moment.
            Me.dtpFechaOPIni.Value = DateTime.Now
            Me.dtpFechaOpFin.Value = DateTime.Now
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the folio checkbox: unticking clears the message, refills the parent-product
    ''' filter and resets incidencia.
    ''' </summary>
    Private Sub chkProdPadre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProdPadre.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkProdPadre.Checked Then
            Me.txtProdPadreIni.Enabled = True
            Me.txtProdPadreFin.Enabled = True
            Me.btnProdPadreIni.Enabled = True
            Me.btnProdPadreFin.Enabled = True
        Else
            Me.txtProdPadreIni.Enabled = False
            Me.txtProdPadreFin.Enabled = False
            Me.btnProdPadreIni.Enabled = False
            Me.btnProdPadreFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            llenaFiltroProdPadre()
            incidencia = TipoIncidencia.NoControl
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the production-lot group: disable the inputs, clear the message, refill via
    ''' llenaFiltroLoteProd and reset incidencia.
    ''' </summary>
    Private Sub chkLoteProd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoteProd.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkLoteProd.Checked Then
            txtLoteProdIni.Enabled = True
            txtLoteProdFin.Enabled = True
            btnLoteProdIni.Enabled = True
            btnLoteProdFin.Enabled = True
        Else
            txtLoteProdIni.Enabled = False
            txtLoteProdFin.Enabled = False
            btnLoteProdIni.Enabled = False
            btnLoteProdFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            llenaFiltroLoteProd()
            incidencia = TipoIncidencia.NoControl
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the purchase-lot group, refilled by llenaFiltroLoteCom.
    ''' </summary>
    Private Sub chkLoteCom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoteCom.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkLoteCom.Checked Then
            txtLoteComIni.Enabled = True
            txtLoteComFin.Enabled = True
            btnLoteComIni.Enabled = True
            btnLoteComFin.Enabled = True
        Else
            txtLoteComIni.Enabled = False
            txtLoteComFin.Enabled = False
            btnLoteComIni.Enabled = False
            btnLoteComFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            llenaFiltroLoteCom()
            incidencia = TipoIncidencia.NoControl
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the raw-material group, refilled by llenaFiltroMp.
    ''' </summary>
    Private Sub chkMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMP.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkMP.Checked Then
            txtMPIni.Enabled = True
            txtMPFin.Enabled = True
            btnMPIni.Enabled = True
            btnMPFin.Enabled = True
        Else
            txtMPIni.Enabled = False
            txtMPFin.Enabled = False
            btnMPIni.Enabled = False
            btnMPFin.Enabled = False
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
            llenaFiltroMp()
            incidencia = TipoIncidencia.NoControl
        End If
    End Sub
    ''' <summary>
    ''' Like the order-date checkbox, unticking resets both movement pickers to the current date and
    ''' time.
    ''' </summary>
    Private Sub chkFechaMov_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFechaMov.CheckedChanged
        CAMBIOS_TEMPORALES_USUARIOS()
        If chkFechaMov.Checked Then
            Me.dtpFechaMovIni.Enabled = True
            Me.dtpFechaMovFin.Enabled = True
        Else
            Me.dtpFechaMovIni.Enabled = False
            Me.dtpFechaMovFin.Enabled = False
            Me.dtpFechaMovIni.Value = DateTime.Now
            Me.dtpFechaMovFin.Value = DateTime.Now
        End If
    End Sub

#Region "Busquedas F3"
    ''' <summary>
    ''' Lists top-level rows (seccion 1, padre '0') of planea_produccion as lookup entries and puts
    ''' the chosen folio into the start box.
    ''' </summary>
    Private Sub btnFolioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioIni.Click
        CAMBIOS_TEMPORALES_USUARIOS()
        Dim folioSelId As String = Nothing
        Dim folioSel As String = Nothing
        Dim dtBusqueda As New DataTable
        ' The two branches build the same Codigo column. The AdminPAQ branch uses IIF, and the
        ' other uses CASE, which also treats a NULL seriedoc like an empty one.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Codigo is the trimmed orden number joined to folio, then "->" and tipodoc, plus "_"
            ' and seriedoc when a series exists. For example, orden 3, folio "A1", tipodoc "OP"
            ' and seriedoc "X" give "3A1->OP_X". An empty series gives "3A1->OP".
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", "planea_produccion pp", "where pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 0).Tables(0)
        Else
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", "planea_produccion pp", "where pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 0).Tables(0)
        End If
        ' The results are read right after BuscaF3 returns, from FrmGen002_Busquedas, so they must
        ' be taken before any other lookup runs.
        ICLSConfiguraControl.BuscaF3(txtFolioIni, 0, 1, dtBusqueda)
        folioSel = Trim(FrmGen002_Busquedas.GCodigo)
        folioSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        ' An empty code leaves both the visible text and the hidden identifier box unchanged.
        If folioSel <> "" Then
            txtFolioIni.Text = folioSel
            txtFolioIniId.Text = folioSelId
            ' The order check runs only when the opposite end is already filled. It compares the
            ' numeric Id boxes, not the displayed codes.
            If txtFolioFin.Text <> "" Then
                ' An empty final Id counts as 10000000 and an empty initial Id counts as 0. With
                ' initial Id 15 and final Id 12, 12 < 15 shows the error and sets incidencia to
                ' Validacion. With final Id 20, the message is cleared and incidencia becomes
                ' NoControl.
                If CInt(IIf(txtFolioFinId.Text <> "", txtFolioFinId.Text, 10000000)) < CInt(IIf(txtFolioIniId.Text <> "", txtFolioIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", TipoMensaje.Validacion)
                    incidencia = TipoIncidencia.Validacion
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
                    incidencia = TipoIncidencia.NoControl
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnFolioIni_Click for the end of the folio range. It fills txtFolioFin and
    ''' txtFolioFinId and runs the same order check.
    ''' </summary>
    Private Sub btnFolioFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolioFin.Click
        CAMBIOS_TEMPORALES_USUARIOS()
        Dim folioSelId As String = Nothing
        Dim folioSel As String = Nothing
        Dim dtBusqueda As New DataTable
        ' The query text matches the start button's. Only the last argument to DevuelveDTS differs
        ' between the branches here.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", "planea_produccion pp", "where pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 1).Tables(0)
        Else
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as Codigo, pp.cnombrep01 as Descripcion, pp.ident as Identificador", "planea_produccion pp", "where pp.seccion=1 AND pp.padre='0' order by pp.ident asc", 0).Tables(0)
        End If
        ICLSConfiguraControl.BuscaF3(txtFolioFin, 0, 1, dtBusqueda)
        folioSel = Trim(FrmGen002_Busquedas.GCodigo)
        folioSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If folioSel <> "" Then
            txtFolioFin.Text = folioSel
            txtFolioFinId.Text = folioSelId
            If txtFolioIni.Text <> "" Then
                ' Same comparison as the start button, with the same empty-value substitutes of
                ' 10000000 for the final Id and 0 for the initial Id.
                If CInt(IIf(txtFolioFinId.Text <> "", txtFolioFinId.Text, 10000000)) < CInt(IIf(txtFolioIniId.Text <> "", txtFolioIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El folio final no puede ser menor al inicial", TipoMensaje.Validacion)
                    incidencia = TipoIncidencia.Validacion
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
                    incidencia = TipoIncidencia.NoControl
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the distinct products linked to top-level planning rows and puts the chosen one into
    ''' the parent-product start box.
    ''' </summary>
    Private Sub btnProdPadreIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdPadreIni.Click
        CAMBIOS_TEMPORALES_USUARIOS()
        Dim vlsCveProdPadreSelId As String = Nothing
        Dim vlsCveProdSel As String = Nothing
        Dim dtBusqueda As New DataTable
        ' The AdminPAQ branch joins the mgw10005 table and uses its CCODIGOP01, CNOMBREP01 and
        ' CIDPRODU01 columns.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOP01 as Codigo, p.CNOMBREP01 as Descripcion, p.CIDPRODU01 as Identificador", "planea_produccion pp inner join mgw10005 p on pp.idprodu01 = p.CIDPRODU01", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODU01 asc", 1).Tables(0)
        Else
            ' The other branch joins admProductos, with the columns CCODIGOPRODUCTO,
            ' CNOMBREPRODUCTO and CIDPRODUCTO in the same roles.
            dtBusqueda = iCLSdevuelveDts.DevuelveDTS("distinct p.CCODIGOPRODUCTO as Codigo, p.CNOMBREPRODUCTO as Descripcion, p.CIDPRODUCTO as Identificador", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO", "where pp.seccion = 1 and pp.padre='0' order by p.CIDPRODUCTO asc", 0).Tables(0)
        End If

        ICLSConfiguraControl.BuscaF3(txtProdPadreIni, 0, 1, dtBusqueda)
        vlsCveProdSel = Trim(FrmGen002_Busquedas.GCodigo)
        vlsCveProdPadreSelId = Trim(FrmGen002_Busquedas.Gidentificador)
        If vlsCveProdSel <> "" Then
            txtProdPadreIni.Text = vlsCveProdSel
            txtProdPadreIniId.Text = vlsCveProdPadreSelId
            If txtProdPadreFin.Text <> "" Then
                ' Here an empty final Id counts as 0, not 10000000. With initial Id 5 and a blank
                ' final Id, 0 < 5 shows the message and sets incidencia to Validacion. That
                ' message is shown with TipoMensaje.Alerta.
                If CInt(IIf(txtProdPadreFinId.Text <> "", txtProdPadreFinId.Text, 0)) < CInt(IIf(txtProdPadreIniId.Text <> "", txtProdPadreIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El producto final no puede ser menor al inicial", TipoMensaje.Alerta)
                    incidencia = TipoIncidencia.Validacion
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", TipoMensaje.Alerta)
                    incidencia = TipoIncidencia.NoControl
                End If
            End If
        End If
    End Sub

#End Region
End Class
End Namespace
