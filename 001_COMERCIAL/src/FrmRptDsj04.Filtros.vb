' Sets up the filters of a coupon log report form. On load every filter input starts disabled, and
' each range is then filled with defaults read from the database: the first and last folio, user
' and coupon type, plus the week lists. Check boxes switch each filter group on or off. Unchecking
' the folio, user or type box re-enables its inputs, reloads its defaults through the same fill
' routine, and sets the shared field incidencia to a code for that group. The user fill points the
' ODBC connection at another target for its queries and then back at the company path.
Namespace COMERCIAL
Partial Class FrmRptDsj04
    Inherits System.Windows.Forms.Form

    Private WithEvents gbSemana As System.Windows.Forms.GroupBox
    Private WithEvents Panel1 As System.Windows.Forms.Panel

    Private Sub FrmRptDsj04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Call ICLSConfiguraControl.InicializaForm(Me, "Bitacora de cupones")
            Me.BackColor = SystemColors.Control
            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", MsgCodes.A_PrintCLIENTES)

            PnlRango.Visible = True
            ' The end picker cannot go earlier than the start date as it stands at load time. This
            ' is set only here, so later changes to dtpFechaIni leave the minimum where it is.
            dtpFechaFin.MinDate = dtpFechaIni.Value

            'Controles
            Dim opc1, opc2, opc3, opc4, opc5, opc6, opc7, opc8,
            opc9, opc10, opc11, opc12, opc13, opc14, opc15, opc16 As Boolean

            ' All sixteen flags start False, so every range control begins disabled. opc15 and
            ' opc16 map to the two week combos.
            opc1 = False    'Folio I
            opc2 = False    'Folio F
            opc3 = False    'boton
            opc4 = False    'boton
            opc5 = False    'Usuario I
            opc6 = False    'Usuario F
            opc7 = False    'boton
            opc8 = False    'boton
            opc9 = False    'Fecha I
            opc10 = False    'Fecha F
            opc11 = False   'TxtTipoIni
            opc12 = False   'TxtTipoFin
            opc13 = False   'btnTipoIni
            opc14 = False   'btnTipoFin
            opc15 = False
            opc16 = False

            ' The flags are passed ByRef, but estadoControl only reads them.
            Call estadoControl(opc1, opc2, opc3, opc4, opc5, opc6, opc7, opc8, opc9, opc10, opc11, opc12, opc13, opc14, opc15, opc16)

            ' Each fill routine has its own Try/Catch, so one failing query shows its message and
            ' the following fills still run.
            Call llenaFiltroOP()
            Call llenaFiltroUsuario()
            Call llenaFiltroTipoCupon()
            Call llenaFiltroSemanas()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Maps each flag, in argument order, to the Enabled state of one control: folio, user, dates,
    ''' type, then weeks.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean,
                              ByRef opc3 As Boolean, ByRef opc4 As Boolean,
                              ByRef opc5 As Boolean, ByRef opc6 As Boolean,
                              ByRef opc7 As Boolean, ByRef opc8 As Boolean,
                              ByRef opc9 As Boolean, ByRef opc10 As Boolean,
                              ByRef opc11 As Boolean, ByRef opc12 As Boolean,
                              ByRef opc13 As Boolean, ByRef opc14 As Boolean,
                              ByRef opc15 As Boolean, ByRef opc16 As Boolean)

        txtFolioIni.Enabled = opc1
        txtFolioFin.Enabled = opc2
        btnFolioIni.Enabled = opc3
        btnFolioFin.Enabled = opc4

        txtUsuarioIni.Enabled = opc5
        txtUsuarioFin.Enabled = opc6
        btnUsuarioIni.Enabled = opc7
        btnUsuarioFin.Enabled = opc8

        dtpFechaIni.Enabled = opc9
        dtpFechaFin.Enabled = opc10

        txtTipoIni.Enabled = opc11
        txtTipoFin.Enabled = opc12
        btnTipoIni.Enabled = opc13
        btnTipoFin.Enabled = opc14

        cbSemanaIni.Enabled = opc15
        cbSemanaFin.Enabled = opc16

    End Sub

    ''' <summary>
    ''' Gets the lowest and highest id_doc rows with two top 1 queries sorted opposite ways. For
    ''' example, with id_doc values 1 to 50, the start boxes get row 1 and the end boxes get row 50.
    ''' </summary>
    Private Sub llenaFiltroOP()

        Dim dtsFolios As DataSet
        Dim dtFolios, dtFolioFin As DataTable

        Try
            dtFolios = New DataTable
            dtFolioFin = New DataTable
            ' DevuelveDTS is given the select list, the table and a trailing clause as separate
            ' strings.
            dtsFolios = iCLSdevuelveDts.DevuelveDTS("top 1 id_doc, folio_doc", "tblBitacora_Cupones",
                                                     "order by id_doc asc")
            dtFolios = dtsFolios.Tables(0)

            dtsFolios = iCLSdevuelveDts.DevuelveDTS("top 1 id_doc, folio_doc", "tblBitacora_Cupones",
                                                     "order by id_doc desc")
            dtFolioFin = dtsFolios.Tables(0)

            ' Column 0 (the id) goes into the Id box and column 1 (the folio) into the visible
            ' box. These writes run only after both queries succeed, so an error in either one
            ' leaves the previous values in place.
            txtFolioIniId.Text = dtFolios(0)(0).ToString
            txtFolioIni.Text = dtFolios(0)(1).ToString

            txtFolioFinId.Text = dtFolioFin(0)(0).ToString
            txtFolioFin.Text = dtFolioFin(0)(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenaFiltroUsuario()

        Dim dtsUsuarios As DataSet
        Dim dtUsuarios, dtUsuariosFin As DataTable

        Try
            dtUsuarios = New DataTable
            dtUsuariosFin = New DataTable
            Dim rutaEmpresa As String = FrmPrincipal.PRutaEmpresa
            Dim lsCompaniCortada As String
            ' For the first system type, Mid keeps everything before the last backslash. For
            ' "C:\Datos\Empresa1", LastIndexOf gives 8 and Mid(…, 1, 8) gives "C:\Datos". A path
            ' with no backslash gives -1, Mid throws, and the Catch shows the message.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                lsCompaniCortada = Mid(rutaEmpresa, 1, rutaEmpresa.LastIndexOf("\"))
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                lsCompaniCortada = "CompacWAdmin"
            Else
                lsCompaniCortada = rutaEmpresa
            End If
            ' The user table is read through this connection, so it must be opened before the
            ' queries below.
            OdbConnection.CreaConnection(lsCompaniCortada, OdbConnection.sTipoSistema)
            ' Both branches return the id and a trimmed name. The second branch also turns a null
            ' name into an empty string.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtsUsuarios = iCLSdevuelveDts.DevuelveDTS("top 1 iduser, ALLTRIM(nombre) as nombre", "tbl00001tk",
                                                         "order by iduser asc")
                dtUsuarios = dtsUsuarios.Tables(0)

                dtsUsuarios = iCLSdevuelveDts.DevuelveDTS("top 1 iduser, ALLTRIM(nombre) as nombre", "tbl00001tk",
                                                             "order by iduser desc")
                dtUsuariosFin = dtsUsuarios.Tables(0)
            Else
                dtsUsuarios = iCLSdevuelveDts.DevuelveDTS("top 1 iduser, RTRIM(LTRIM(ISNULL(nombre, ''))) as nombre", "tbl00001tk",
                                                         "order by iduser asc")
                dtUsuarios = dtsUsuarios.Tables(0)

                dtsUsuarios = iCLSdevuelveDts.DevuelveDTS("top 1 iduser, RTRIM(LTRIM(ISNULL(nombre, ''))) as nombre", "tbl00001tk",
                                                             "order by iduser desc")
                dtUsuariosFin = dtsUsuarios.Tables(0)
            End If

            ' Puts the connection back on the full company path. This line is reached only when
            ' both queries succeed. On an exception the Catch runs instead, and the connection
            ' stays on the target opened above.
            OdbConnection.CreaConnection(rutaEmpresa, OdbConnection.sTipoSistema)

            ' The DataTables are already filled, so reading them after switching the connection
            ' back is fine.
            txtUsuarioIniId.Text = dtUsuarios(0)(0).ToString
            txtUsuarioIni.Text = dtUsuarios(0)(1).ToString

            txtUsuarioFinId.Text = dtUsuariosFin(0)(0).ToString
            txtUsuarioFin.Text = dtUsuariosFin(0)(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same first/last pattern as the folio fill, applied to tblEtiqueta ordered by tipo.
    ''' </summary>
    Private Sub llenaFiltroTipoCupon()
        Dim dts As DataSet
        Dim dt, dtFin As DataTable

        Try
            dt = New DataTable
            dtFin = New DataTable
            dts = iCLSdevuelveDts.DevuelveDTS("top 1 tipo, Abrevia", "tblEtiqueta", "order by tipo asc")
            dt = dts.Tables(0)

            dts = iCLSdevuelveDts.DevuelveDTS("top 1 tipo, Abrevia", "tblEtiqueta", "order by tipo desc")
            dtFin = dts.Tables(0)

            txtTipoIniId.Text = dt(0)(0).ToString
            txtTipoIni.Text = dt(0)(1).ToString

            txtTipoFinId.Text = dtFin(0)(0).ToString
            txtTipoFin.Text = dtFin(0)(1).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Both combos are bound to the full week list, sorted by id in opposite directions. Each combo
    ''' shows its first row by default, which is the earliest week for the start combo and the
    ''' latest for the end combo.
    ''' </summary>
    Private Sub llenaFiltroSemanas()

        Try
            ' "where 1 = 1" lets the trailing clause begin with where while adding no condition.
            cbSemanaIni.DataSource = iCLSdevuelveDts.DevuelveDTS("numsemana", "tblcalendario", "where 1 = 1 order by id asc").Tables(0)
            cbSemanaIni.ValueMember = "numsemana"
            cbSemanaIni.DisplayMember = "numsemana"

            cbSemanaFin.DataSource = iCLSdevuelveDts.DevuelveDTS("numsemana", "tblcalendario", "where 1 = 1 order by id desc").Tables(0)
            cbSemanaFin.ValueMember = "numsemana"
            cbSemanaFin.DisplayMember = "numsemana"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box disables the folio range inputs; unchecking re-enables them.
    ''' </summary>
    Private Sub chkOP_CheckedChanged(sender As Object, e As EventArgs) Handles chkOP.CheckedChanged

        If chkOP.Checked Then
            txtFolioIni.Enabled = False
            txtFolioFin.Enabled = False
            btnFolioIni.Enabled = False
            btnFolioFin.Enabled = False
        Else
            txtFolioIni.Enabled = True
            txtFolioFin.Enabled = True
            btnFolioIni.Enabled = True
            btnFolioFin.Enabled = True
            ' Unchecking also resets the range to the full first-to-last span and sets incidencia
            ' to 0.
            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", MsgCodes.A_FiltroFOLIO)
            Call llenaFiltroOP()
            incidencia = 0
        End If

    End Sub

    Private Sub chkUsuario_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsuario.CheckedChanged

        If chkUsuario.Checked Then
            txtUsuarioIni.Enabled = False
            txtUsuarioFin.Enabled = False
            btnUsuarioIni.Enabled = False
            btnUsuarioFin.Enabled = False
        Else
            txtUsuarioIni.Enabled = True
            txtUsuarioFin.Enabled = True
            btnUsuarioIni.Enabled = True
            btnUsuarioFin.Enabled = True
            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", MsgCodes.A_FiltroALMACEN)
            Call llenaFiltroUsuario()
            ' Sets the user group's incidencia code, 8.
            incidencia = 8
        End If

    End Sub

    ''' <summary>
    ''' This filter works the other way round: checking it enables the dates and clears chkSemana.
    ''' Unchecking disables the pickers and resets both to the current moment, which is always later
    ''' than the MinDate set at load.
    ''' </summary>
    Private Sub chkFecha_CheckedChanged(sender As Object, e As EventArgs) Handles chkFecha.CheckedChanged

        If chkFecha.Checked Then
            dtpFechaIni.Enabled = True
            dtpFechaFin.Enabled = True
            chkSemana.Checked = False
        Else
            dtpFechaIni.Enabled = False
            dtpFechaFin.Enabled = False
            dtpFechaIni.Value = Date.Now
            dtpFechaFin.Value = Date.Now
        End If

    End Sub

    Private Sub chkTipo_CheckedChanged(sender As Object, e As EventArgs) Handles chkTipo.CheckedChanged

        If chkTipo.Checked Then
            txtTipoIni.Enabled = False
            txtTipoFin.Enabled = False
            btnTipoIni.Enabled = False
            btnTipoFin.Enabled = False
        Else
            txtTipoIni.Enabled = True
            txtTipoFin.Enabled = True
            btnTipoIni.Enabled = True
            btnTipoFin.Enabled = True
            Call iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", MsgCodes.A_FiltroTipoCupon)
            Call llenaFiltroTipoCupon()
            ' Sets the coupon-type group's incidencia code, 10.
            incidencia = 10
        End If
    End Sub

    ''' <summary>
    ''' Closes the form and then disposes it explicitly.
    ''' </summary>
    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Close()
        Dispose()
    End Sub

    Private Sub FrmRptDsj04_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub
End Class
End Namespace
