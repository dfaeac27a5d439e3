' Lists top-level production orders (section 1, padre '0') whose bcierrecos flag is false, and
' lets the user pick them by folio range, date range or free selection, or reopen a range. On
' load, llenarFiltros fills the start combo and the source list. The radio buttons then enable
' only the controls of the chosen mode through estadoControl. The start combo rebinds the end
' combo, and the four move buttons shuttle folios between lsbFuente and lsbDestino. Button1 sets
' bcierrecos to false for a range of folios and then refills the filters. Every query checks
' OdbConnection.sTipoSistema, because AdminPAQ needs the literal .F. and IIF while the other
' backend uses 0 and CASE.
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Namespace COMERCIAL
Partial Public Class frmCos09
    Inherits System.Windows.Forms.Form

    Private WithEvents Panel1 As System.Windows.Forms.Panel

    Private Sub frmCos09_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub frmCos09_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Initialisation comes first, so that the message area and the lists are filled on a
            ' prepared form.
            iclsConfiguraControl.InicializaForm(Me, "Cierre de Ordenes de Producción por recosteo")

            Me.BackColor = System.Drawing.SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", icoCNFG)

            llenarFiltros()

            Dim toolTip1 As New ToolTip()
            With toolTip1
                .IsBalloon = True
                .ToolTipIcon = ToolTipIcon.Info
                .ToolTipTitle = "LORLEREL i® Producción"
                ' Setting AutomaticDelay also resets InitialDelay, AutoPopDelay and ReshowDelay,
                ' so InitialDelay has to be assigned after it for the 800 ms value to stick.
                .AutomaticDelay = 10000
                .InitialDelay = 800

                .SetToolTip(btnTerminar, "Terminar O.P sin realizar cálculo de recosteo")
                .SetToolTip(btnCerrar, "Cerrar la O.P. realizando cálculo de recosteo")
                .SetToolTip(btnActivar, "Activa las O.P terminadas y cerradas")

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the start combo and the source list from scratch and empties the destination list,
    ''' which discards any free selection made so far.
    ''' </summary>
    Private Sub llenarFiltros()
        Dim cierre As String
        ' The false literal depends on the backend: .F. for AdminPAQ, 0 otherwise.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            cierre = ".F."
        Else
            cierre = "0"
        End If
        Dim dtwtmp As DataTable
        ' Both branches build the same display key, orden+folio, then '->', then tipodoc, with
        ' '_'+seriedoc appended when a series exists. For example, orden 15, folio "A", tipodoc
        ' "OP" and seriedoc "X" give "15A->OP_X". LTRIM strips the padding that STR adds to orden.
        If (OdbConnection.sTipoSistema = "AdminPAQ") = True Then
            dtwtmp = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and bcierrecos=" & cierre & " order by ident", eTipoBase.Comercial).Tables(0)
        Else
            ' Unlike the IIF branch, this branch also treats a NULL seriedoc as having no series.
            dtwtmp = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END as folio,ident", "planea_produccion", "WHERE seccion=1 AND padre='0' and bcierrecos=" & cierre & " order by ident", eTipoBase.Comercial).Tables(0)
        End If

        ' The lists are cleared before filling so that calling this again after a reopen does not
        ' duplicate entries.
        Me.lsbDestino.Items.Clear()
        Me.lsbFuente.Items.Clear()
        Me.cmbFolioInicio.Items.Clear()

        ' With no rows, the lists stay empty and neither row 0 nor a selection is touched, since
        ' either would fail on an empty table.
        If dtwtmp.Rows.Count > 0 Then

            For itr As Integer = 0 To dtwtmp.Rows.Count - 1 Step 1
                Me.cmbFolioInicio.Items.Add(dtwtmp(itr).Item(0).ToString.Trim)
                Me.lsbFuente.Items.Add(dtwtmp(itr).Item(0).ToString.Trim)
            Next
            Me.cmbFolioInicio.Text = dtwtmp(0).Item(0).ToString.Trim
            Me.lsbFuente.SelectedIndex = 0

        End If
    End Sub

    ''' <summary>
    ''' Bound to tsbCerrar despite its name, and simply delegates to cerrar.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCerrar.Click
        cerrar()
    End Sub

    ''' <summary>
    ''' The ten flags map in order to start folio, end folio, start date, end date, source list,
    ''' destination list, add one, add all, return one and return all.
    ''' </summary>
    Private Sub estadoControl(ByRef opc1 As Boolean, ByRef opc2 As Boolean, ByRef opc3 As Boolean, ByRef opc4 As Boolean, ByRef opc5 As Boolean, ByRef opc6 As Boolean, ByRef opc7 As Boolean, ByRef opc8 As Boolean, ByRef opc9 As Boolean, ByRef opc10 As Boolean)
        Try
            Me.cmbFolioInicio.Enabled = opc1
            Me.cmbFolioFin.Enabled = opc2
            Me.dtpFechaI.Enabled = opc3
            Me.dtpFechaF.Enabled = opc4
            Me.lsbFuente.Enabled = opc5
            Me.lsbDestino.Enabled = opc6
            Me.btnAgregaUno.Enabled = opc7
            Me.btnAgregaTodo.Enabled = opc8
            Me.btnRegresaUno.Enabled = opc9
            Me.btnRegresaTodo.Enabled = opc10
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub rdbFecha_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbFecha.CheckedChanged

    End Sub

    ''' <summary>
    ''' The mode is picked by the button caption, so renaming a caption silently disables its
    ''' branch. The other two buttons are unchecked by hand so that only one mode stays active.
    ''' </summary>
    Private Sub rdbFolio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbLibre.Click, rdbFecha.Click, rdbFolio.Click
        Try
            Dim rdb As RadioButton = CType(sender, RadioButton)
            If rdb.Text = "Rango de folios" Then
                estadoControl(True, True, False, False, False, False, False, False, False, False)
                Me.rdbFecha.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rdb.Text = "Rango por Fecha" Then
                estadoControl(False, False, True, True, False, False, False, False, False, False)
                Me.rdbFolio.Checked = False
                Me.rdbLibre.Checked = False
            ElseIf rdb.Text = "Selección libre" Then
                ' Free selection still enables the folio combos as well as both lists and all four
                ' move buttons.
                estadoControl(True, True, False, False, True, True, True, True, True, True)
                Me.rdbFecha.Checked = False
                Me.rdbFolio.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the ident of the chosen start folio and binds the end combo only to folios with
    ''' ident at or above it, so the end of a range cannot precede its start in ident order.
    ''' </summary>
    Private Sub cmbFolioInicio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFolioInicio.SelectedIndexChanged
        Try
            Dim cadena As String = cmbFolioInicio.Text
            Dim cierre As String = "0"
            Dim presin As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                cierre = ".F."
            End If
            ' An underscore in the displayed key means it carries a series, so the lookup
            ' expression appends seriedoc to match the key that llenarFiltros built.
            If cadena.Contains("_") Then
                cadena = "+'_'+seriedoc"
            Else
                cadena = ""
            End If
            ' Single quotes in the folio are doubled so that the text can sit inside the SQL
            ' literal.
            presin = iCLSdevuelveDts.DevuelveValor("ident", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc" & cadena & "))='" & cmbFolioInicio.Text.Trim.Replace("'", "''") & "' AND padre='0' and bcierrecos=" & cierre, "S").Trim
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Me.cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("IIF(seriedoc='',RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc))) as folio", "planea_produccion", "WHERE seccion=1 AND ident>=" & presin & " AND padre='0' and bcierrecos=" & cierre & " order by ident", eTipoBase.Comercial).Tables(0)

            Else
                Me.cmbFolioFin.DataSource = iCLSdevuelveDts.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END as folio", "planea_produccion", "WHERE seccion=1 AND ident>=" & presin & " AND padre='0' and bcierrecos=" & cierre & " order by ident", eTipoBase.Comercial).Tables(0)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected source item to the destination and then selects the first remaining
    ''' source item, so the next click still has a selection.
    ''' </summary>
    Private Sub btnAgregaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaUno.Click
        If Me.lsbFuente.Items.Count > 0 Then
            Me.lsbDestino.Items.Add(Me.lsbFuente.SelectedItem)
            Me.lsbFuente.Items.RemoveAt(Me.lsbFuente.SelectedIndex)

            If Me.lsbFuente.Items.Count > 0 Then
                Me.lsbFuente.SelectedIndex = 0
            End If
            ' Index 0 always exists at this point because an item was just added.
            Me.lsbDestino.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Copies every item first and clears the source only afterwards, which avoids the index
    ''' shifting that removing items inside the loop would cause.
    ''' </summary>
    Private Sub btnAgregaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregaTodo.Click
        For fd As Integer = 0 To Me.lsbFuente.Items.Count - 1 Step 1
            Me.lsbDestino.Items.Add(lsbFuente.Items(fd))
        Next
        If Me.lsbDestino.Items.Count > 0 Then
            Me.lsbDestino.SelectedIndex = 0
        End If
        Me.lsbFuente.Items.Clear()
    End Sub
    'fin de agregar

    'inicio de quitar
    Private Sub btnRegresaUno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaUno.Click
        ' The mirror of btnAgregaUno: it returns the selected destination item to the source list.
        If Me.lsbDestino.Items.Count > 0 Then
            Me.lsbFuente.Items.Add(Me.lsbDestino.SelectedItem)
            Me.lsbDestino.Items.RemoveAt(Me.lsbDestino.SelectedIndex)
            If Me.lsbDestino.Items.Count > 0 Then
                Me.lsbDestino.SelectedIndex = 0
            End If
            Me.lsbFuente.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The mirror of btnAgregaTodo: it copies all destination items back and then clears the
    ''' destination list.
    ''' </summary>
    Private Sub btnRegresaTodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegresaTodo.Click
        For itr As Integer = 0 To lsbDestino.Items.Count - 1 Step 1
            Me.lsbFuente.Items.Add(lsbDestino.Items(itr))
        Next
        Me.lsbDestino.Items.Clear()
        If Me.lsbFuente.Items.Count > 0 Then
            Me.lsbFuente.SelectedIndex = 0
        End If
    End Sub
    'fin de quitar

    Private Sub ProgressBar1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

    End Sub

    ''' <summary>
    ''' Both combos must have text, otherwise nothing happens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If cmbAbrir1.Text <> "" And cmbAbrir2.Text <> "" Then
                Dim abrir1() As Char = cmbAbrir1.Text.ToCharArray()
                Dim abrir2() As Char = cmbAbrir2.Text.ToCharArray()

                Dim sncad1 As New StringBuilder
                Dim sncad2 As New StringBuilder
                Dim lstFolios As New List(Of String)

                Dim fin As String = cmbAbrir2.Text
                'Aqui se recupera el ident de las tablas maestras

                If cmbAbrir1.Text = fin Then
                    lstFolios.Add(fin)
                Else
                    ' Walks cmbAbrir1's items from its selected index, collecting each folio up to
                    ' and including the one equal to the end text. If no match is found, it
                    ' collects through the last index. For example, items A, B, C and D with B
                    ' selected and end C give [B, C].
                    For fd As Integer = cmbAbrir1.SelectedIndex To cmbAbrir2.Items.Count - 1

                        If fin <> cmbAbrir1.Items(fd).ToString Then
                            lstFolios.Add(cmbAbrir1.Items(fd).ToString.Trim)
                        Else
                            lstFolios.Add(cmbAbrir1.Items(fd).ToString.Trim)

                            Exit For
                        End If
                    Next
                End If

                ' Despite its name, padre holds the false literal written into bcierrecos for the
                ' current backend.
                Dim padre As String = "0"
                For criterio As Integer = 0 To lstFolios.Count - 1

                    ' Sends one UPDATE per folio and matches each row by rebuilding its display
                    ' key in the WHERE clause, with quotes doubled.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        padre = ".F."
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET bcierrecos=" & padre & " WHERE IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)))='" + lstFolios(criterio).Replace("'", "''") + "'")
                    Else
                        padre = "0"
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET bcierrecos=" & padre & " WHERE CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN LTRIM(RTRIM(str(orden)+folio+'->'+RTRIM(LTRIM(planea_produccion.tipodoc)))) ELSE LTRIM(RTRIM(str(orden)+folio+'->'+RTRIM(LTRIM(planea_produccion.tipodoc))+'_'+seriedoc)) END='" + lstFolios(criterio).Replace("'", "''") + "'")
                    End If

                Next criterio

                ' Closes the reopen panel and restores the menu and process group. The filters are
                ' then refilled, so the reopened orders, whose flag is now false, appear in the
                ' lists again.
                Me.pnlAbrir.Visible = False
                Me.pnlMenu.Enabled = True
                Me.grbproceso.Enabled = True

                Me.llenarFiltros()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
