' Prepares the filter panel for a report titled either "Reporte Nómina General" or "Reporte Nómina
' por Operario". On load it sets the enabled state of every range control, loads the default
' concept with document-concept id 2, and calls the four filter-fill methods. Each check box turns
' its start/end text boxes and browse buttons on or off; unchecking also posts a message code,
' calls that filter's fill method again and resets the shared incidencia flag. The operator-start
' browse button reads the pick from the lookup form's shared fields and compares start and end
' identifiers, raising incidencia when the range is inverted. Option Compare Text makes string
' comparisons here ignore case.
Option Compare Text

Imports ReportesAdmin3.SDK
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Xml.XPath
Imports System.XML.Serialization
Namespace COMERCIAL
Partial Public Class FrmRptDsj01
    Inherits System.Windows.Forms.Form

    Private WithEvents gb0 As System.Windows.Forms.GroupBox
    Private WithEvents Panel17 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Everything runs inside one Try, so the first exception shows its message and skips every
    ''' later step, including the remaining filter-fill calls.
    ''' </summary>
    Private Sub FrmRptDsj01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim blnOpcion1 As Boolean
            Dim blnOpcion2 As Boolean
            Dim blnOpcion3 As Boolean
            Dim blnOpcion4 As Boolean
            Dim blnOpcion5 As Boolean
            Dim blnOpcion6 As Boolean
            Dim blnOpcion7 As Boolean
            Dim blnOpcion8 As Boolean
            Dim blnOpcion9 As Boolean
            Dim blnOpcion10 As Boolean
            Dim blnOpcion11 As Boolean
            Dim blnOpcion12 As Boolean
            Dim blnOpcion13 As Boolean
            Dim blnOpcion14 As Boolean
            Dim blnOpcion15 As Boolean
            Dim blnOpcion16 As Boolean
            Dim blnOpcion17 As Boolean
            Dim blnOpcion18 As Boolean

            ' The title test decides only the caption given to InicializaForm; because of Option
            ' Compare Text, a label reading "NÓMINA GENERAL" also matches.
            If lblTitulo.Text = "Nómina General" Then
                ICLSConfiguraControl.InicializaForm(Me, "Reporte Nómina General")
            Else
                ICLSConfiguraControl.InicializaForm(Me, "Reporte Nómina por Operario")
            End If

            Me.BackColor = System.Drawing.SystemColors.Control

            ' Passes empty text with code 0 to the shared message routine, which also receives the
            ' picture box it writes to.
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
            PnlRango.Visible = True
            ' MinDate is set once, from the start date's value at this moment; a later change to
            ' dtpFechaIni does not move this limit.
            dtpFechaFin.MinDate = dtpFechaIni.Value

            ' Every flag is True except blnOpcion4, so txtOperarioFin starts disabled while its
            ' browse button btnOperarioFin (flag 6) stays enabled.
            blnOpcion1 = True
            blnOpcion2 = True
            blnOpcion3 = True
            blnOpcion4 = False
            blnOpcion5 = True
            blnOpcion6 = True
            blnOpcion7 = True
            blnOpcion8 = True
            blnOpcion9 = True
            blnOpcion10 = True
            blnOpcion11 = True
            blnOpcion12 = True
            blnOpcion13 = True
            blnOpcion14 = True
            blnOpcion15 = True
            blnOpcion16 = True
            blnOpcion17 = True
            blnOpcion18 = True

            estadoControl(blnOpcion1, blnOpcion2, blnOpcion3, blnOpcion4, blnOpcion5, blnOpcion6, blnOpcion7, _
                blnOpcion8, blnOpcion9, blnOpcion10, blnOpcion11, blnOpcion12, blnOpcion13, blnOpcion14, blnOpcion15, blnOpcion16, _
                blnOpcion17, blnOpcion18)

            Dim dtsConcep As DataTable
            ' The two branches read the same three values (code, name, concept id) from two table
            ' layouts, chosen by the connection's system type.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dtsConcep = iCLSdevuelveDts.DevuelveDTS("ccodigoc01, cnombrec01, cidconce01", "mgw10006", "WHERE cidconce01=2", 0).Tables(0)
            Else
                dtsConcep = iCLSdevuelveDts.DevuelveDTS("CCODIGOCONCEPTO, CNOMBRECONCEPTO, CIDCONCEPTODOCUMENTO", "admConceptos", "where CIDCONCEPTODOCUMENTO=2", 0).Tables(0)
            End If

            ' ElementAtOrDefault(0) returns Nothing on an empty table, so indexing it throws and
            ' the Catch shows the error before any filter is filled.
            txtCodConcep.Text = dtsConcep.AsEnumerable.ElementAtOrDefault(0)(0).ToString.Trim
            txtDesConcep.Text = dtsConcep.AsEnumerable.ElementAtOrDefault(0)(1).ToString.Trim
            ' CInt throws if the third column is not numeric; sIdConcep keeps the concept id for
            ' use elsewhere in the class.
            sIdConcep = CInt(dtsConcep.AsEnumerable.ElementAtOrDefault(0)(2).ToString.Trim)

            llenaFiltroOperario()
            llenaFiltroActividad()
            llenaFiltroProceso()
            llenaFiltroOP()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The flags are declared ByRef but only read. Each one sets one control's Enabled, in this
    ''' order: the two dates, then the operator, activity, process and folio groups, each as start
    ''' text, end text, start button, end button. Callers must pass the flags in that same order.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean, ByRef opc5 As Boolean, ByRef opc6 As Boolean, _
    ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, ByRef opc10 As Boolean, ByRef opc11 As Boolean, ByRef opc12 As Boolean, _
    ByRef opc13 As Boolean, ByRef opc14 As Boolean, ByRef opc15 As Boolean, ByRef opc16 As Boolean, ByRef opc17 As Boolean, ByRef opc18 As Boolean)
        dtpFechaIni.Enabled = opc1
        dtpFechaFin.Enabled = opc2
        txtOperarioIni.Enabled = opc3
        txtOperarioFin.Enabled = opc4
        btnOperarioIni.Enabled = opc5
        btnOperarioFin.Enabled = opc6
        txtActividadIni.Enabled = opc7
        txtActividadFin.Enabled = opc8
        btnActividadIni.Enabled = opc9
        btnActividadFin.Enabled = opc10
        txtProcesoIni.Enabled = opc11
        txtProcesoFin.Enabled = opc12
        btnProcesoIni.Enabled = opc13
        btnProcesoFin.Enabled = opc14
        txtFolioIni.Enabled = opc15
        txtFolioFin.Enabled = opc16
        btnFolioIni.Enabled = opc17
        btnFolioFin.Enabled = opc18
    End Sub

    ''' <summary>
    ''' Unchecking only disables the pickers; their values stay as they are.
    ''' </summary>
    Private Sub chkFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFecha.CheckedChanged
        Select Case chkFecha.Checked
            Case True
                dtpFechaIni.Enabled = True
                dtpFechaFin.Enabled = True
            Case Else
                dtpFechaIni.Enabled = False
                dtpFechaFin.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Checking also enables txtOperarioFin, which Load left disabled. Unchecking posts message
    ''' code 9, calls llenaFiltroOperario and clears the incidencia flag that btnOperarioIni_Click
    ''' may have set.
    ''' </summary>
    Private Sub chkOperario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOperario.CheckedChanged
        Select Case chkOperario.Checked
            Case True
                txtOperarioIni.Enabled = True
                txtOperarioFin.Enabled = True
                btnOperarioIni.Enabled = True
                btnOperarioFin.Enabled = True
            Case Else
                txtOperarioIni.Enabled = False
                txtOperarioFin.Enabled = False
                btnOperarioIni.Enabled = False
                btnOperarioFin.Enabled = False
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 9)
                llenaFiltroOperario()
                incidencia = False
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the operator box, with message code 8 and llenaFiltroActividad.
    ''' </summary>
    Private Sub chkActividad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActividad.CheckedChanged
        Select Case chkActividad.Checked
            Case True
                txtActividadIni.Enabled = True
                txtActividadFin.Enabled = True
                btnActividadIni.Enabled = True
                btnActividadFin.Enabled = True
            Case Else
                txtActividadIni.Enabled = False
                txtActividadFin.Enabled = False
                btnActividadIni.Enabled = False
                btnActividadFin.Enabled = False
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 8)
                llenaFiltroActividad()
                incidencia = False
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern, with message code 7 and llenaFiltroProceso.
    ''' </summary>
    Private Sub chkProceso_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProceso.CheckedChanged
        Select Case chkProceso.Checked
            Case True
                txtProcesoIni.Enabled = True
                txtProcesoFin.Enabled = True
                btnProcesoIni.Enabled = True
                btnProcesoFin.Enabled = True
            Case Else
                txtProcesoIni.Enabled = False
                txtProcesoFin.Enabled = False
                btnProcesoIni.Enabled = False
                btnProcesoFin.Enabled = False
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 7)
                llenaFiltroProceso()
                incidencia = False
        End Select
    End Sub


    ''' <summary>
    ''' Same pattern for the folio range, with message code 6 and llenaFiltroOP.
    ''' </summary>
    Private Sub chkOP_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles chkOP.CheckedChanged
        Select Case chkOP.Checked
            Case True
                txtFolioIni.Enabled = True
                txtFolioFin.Enabled = True
                btnFolioIni.Enabled = True
                btnFolioFin.Enabled = True
            Case Else
                txtFolioIni.Enabled = False
                txtFolioFin.Enabled = False
                btnFolioIni.Enabled = False
                btnFolioFin.Enabled = False
                iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 6)
                llenaFiltroOP()
                incidencia = False
        End Select
    End Sub

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub FrmRptDsj01_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Loads distinct operators ordered by idoperario, with the columns aliased Codigo, Descripcion
    ''' and Identificador for the lookup grid. It then reads the selection back from
    ''' FrmGen002_Busquedas' shared GCodigo and Gidentificador fields.
    ''' </summary>
    Private Sub btnOperarioIni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperarioIni.Click
        Dim SIdentificador As String = Nothing
        Dim SCodigo As String = Nothing
        Dim DtsOperario As New DataTable
        DtsOperario = iCLSdevuelveDts.DevuelveDTS("distinct codoper as Codigo, nomoper as Descripcion, idoperario as Identificador", "tbloperarios", "order by idoperario asc", 0).Tables(0)

        ICLSConfiguraControl.BuscaF3(txtOperarioIni, 30, 100, DtsOperario)

        SCodigo = Trim(FrmGen002_Busquedas.GCodigo)
        SIdentificador = Trim(FrmGen002_Busquedas.Gidentificador)

        ' An empty code means nothing was picked, so both text boxes and incidencia keep their
        ' previous values.
        If SCodigo <> "" Then
            txtOperarioIni.Text = SCodigo
            txtOperarioIniId.Text = SIdentificador
            ' The range check runs only when an end operator is already filled in, and it compares
            ' the hidden identifiers, not the visible codes.
            If txtOperarioFin.Text <> "" Then
                ' An empty identifier counts as 0. For example, start id 7 and end id 5 gives 5 <
                ' 7, so error code 1 is shown and incidencia is set. End id 9 instead clears the
                ' message with code 12 and resets the flag.
                If CInt(IIf(txtOperarioFinId.Text <> "", txtOperarioFinId.Text, 0)) < CInt(IIf(txtOperarioIniId.Text <> "", txtOperarioIniId.Text, 0)) Then
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "El operario final no puede ser menor al inicial", 1)
                    incidencia = True
                Else
                    iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 12)
                    incidencia = False
                End If
            End If
        End If
    End Sub
End Class
End Namespace
