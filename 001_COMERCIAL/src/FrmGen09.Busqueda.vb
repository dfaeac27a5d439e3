' Filters a production table by report mode and date range and shows the result in the grid. A
' mode radio click, or the component checkbox in that mode, calls BuscarXBitacora, which builds
' the shared filtro string, blocks the form and starts BackgroundWorker2. DoWork applies filtro to
' dtDatosProduccion, using VerificarIntercalados or ObtenerMPsMZC in two modes, and leaves its
' result in dttDatosFiltrados. RunWorkerCompleted binds that table, sets column visibility and
' order for the mode and unblocks the form. The datCargados flag gates the handlers, and export
' clears it before starting BackgroundWorker3.
Imports System.Linq
Namespace COMERCIAL
Partial Public Class FrmGen09
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the filter for the checked mode into the shared filtro field, then starts the search.
    ''' The worker reads filtro, so it must be set before RunWorkerAsync. If no mode radio is
    ''' checked, filtro keeps its previous value.
    ''' </summary>
    Private Sub BuscarXBitacora()
        Try

            If rdoProdMaq.Checked = True Then

                ' A row matches when its start or its end falls inside the range. A job that
                ' starts before the range and ends after it is matched by the third test.
                filtro = "((fecha_ini >= '" & dtpFechaIniProd.Text & "' AND fecha_ini <= '" & dtpFechaFinProd.Text & "') OR (fecha_fin >= '" & dtpFechaIniProd.Text & "' AND fecha_fin <= '" & dtpFechaFinProd.Text & "') OR (fecha_ini <= '" & dtpFechaIniProd.Text & "' AND fecha_fin >= '" & dtpFechaFinProd.Text & "')) AND maquina <> '' AND molde <> '' AND (seccion = 1 OR seccion = 2) AND statord = 0 AND cancel_vir <> True"
                ' Checked is a Boolean, so comparing it to 0 is true when the box is clear. Only
                ' then is the search narrowed to the process selected in the combo.
                If chkTodosProcesos.Checked = 0 Then
                    filtro = filtro & " AND proceso = '" & Trim(cmbProcesos.SelectedValue) & "'"
                End If
            End If
            ' Same filter as the machine mode. The two modes differ only in the sort order DoWork
            ' applies.
            If rdoProdMol.Checked = True Then

                filtro = "((fecha_ini >= '" & dtpFechaIniProd.Text & "' AND fecha_ini <= '" & dtpFechaFinProd.Text & "') OR (fecha_fin >= '" & dtpFechaIniProd.Text & "' AND fecha_fin <= '" & dtpFechaFinProd.Text & "') OR (fecha_ini <= '" & dtpFechaIniProd.Text & "' AND fecha_fin >= '" & dtpFechaFinProd.Text & "')) AND maquina <> '' AND molde <> '' AND (seccion = 1 OR seccion = 2) AND statord = 0 AND cancel_vir <> True"
                If chkTodosProcesos.Checked = 0 Then
                    filtro = filtro & " AND proceso = '" & Trim(cmbProcesos.SelectedValue) & "'"
                End If
            End If
            If rdoProdMaMd.Checked = True Then

                ' This mode has only a lower bound: a row matches when it starts or ends on or
                ' after the start date, so the end date is ignored. statord is not tested here.
                filtro = "(fecha_ini >= '" & dtpFechaIniProd.Text & "' OR fecha_fin >= '" & dtpFechaIniProd.Text & "') AND maquina <> '' AND molde <> '' AND (seccion = 1 OR seccion = 2) AND cancel_vir <> True"
                If chkTodosProcesos.Checked = 0 Then
                    filtro = filtro & " AND proceso = '" & Trim(cmbProcesos.SelectedValue) & "'"
                End If
            End If
            If rdoProdMP.Checked = True Then

                ' No machine or mold is required, but rows with a turno_manto value are left out.
                ' The section test keeps rows of sections 1 and 2, whose detail rows ObtenerMPsMZC
                ' gathers later.
                filtro = "((fecha_ini >= '" & dtpFechaIniProd.Text & "' AND fecha_ini <= '" & dtpFechaFinProd.Text & "') OR (fecha_fin >= '" & dtpFechaIniProd.Text & "' AND fecha_fin <= '" & dtpFechaFinProd.Text & "') OR (fecha_ini <= '" & dtpFechaIniProd.Text & "' AND fecha_fin >= '" & dtpFechaFinProd.Text & "')) AND cancel_vir <> True AND (seccion = 1 OR seccion = 2)AND Turno_Manto Is Null "
            End If

            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", TipoMensaje.msgError)
            Call ICLSLlenaControl.BloqueaControl(Me, True)
            ' Binding an empty clone of the last result clears the grid but keeps its columns, so
            ' old rows are not shown during the search. Before the first search dttDatosFiltrados
            ' is Nothing and the grid is left as it is.
            If Not dttDatosFiltrados Is Nothing Then
                Dim dttVacio As DataTable = dttDatosFiltrados.Clone
                dgvReporteProd.DataSource = dttVacio
            End If

            ' If BackgroundWorker2 is still running, RunWorkerAsync throws and the Catch shows the
            ' message.
            BackgroundWorker2.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a table with the schema of dtOrigenDatos in which each component row is followed by
    ''' its detail rows. Each detail row gets the component's fecha_fin and proceso. Components come
    ''' in the order of dtComponentes, so the caller's date sort carries over.
    ''' </summary>
    Private Function ObtenerMPsMZC(ByVal dtComponentes As DataTable, ByVal dtOrigenDatos As DataTable) As DataTable
        Dim ident As String = ""
        Dim dttDatosDetalle As DataTable = dtOrigenDatos.Clone
        For Each dtrComponente As DataRow In dtComponentes.Rows
            dttDatosDetalle.ImportRow(dtrComponente)
            Dim dtrDetalle() As DataRow
            Dim dttTemporalEstados As DataTable = dtOrigenDatos.Clone
            Dim dtrDatosTemporalesEstados() As DataRow
            Dim condicion1group As String
            ' Serie 1 components find their detail rows in dtOrigenDatos by key. All others look
            ' them up in the dtseries table by the component's Ident.
            If dtrComponente("serie") = 1 Then
                ' For a component with codigoPP 'A', ordenPP 5 and folioPP 'F', this selects rows
                ' with padrePP 'A', ordenPP 5, folioPP 'F' and a section from 3 to 6. ordenPP goes
                ' in unquoted, so it is compared as a number.
                ident = "padrePP = '" & dtrComponente("codigoPP") & "' AND ordenPP = " & dtrComponente("ordenPP") & " AND folioPP = '" & dtrComponente("folioPP") & "' AND (seccion = 3 OR seccion = 4  OR seccion = 5  OR seccion = 6)"
                dtrDetalle = dtOrigenDatos.Select(ident)
                condicion1group = " and serie=1 "
            Else
                dtrDetalle = dtseries.Select("Identpp= " & dtrComponente("Ident"))
                condicion1group = " and serie=2 "
            End If

            ' Select returns the tables' own rows, so these assignments change the rows in
            ' dtOrigenDatos or dtseries, not copies. They come before ImportRow so that the
            ' imported copy carries the new values.
            For i = 0 To dtrDetalle.Count - 1
                dtrDetalle(i)("fecha_fin") = dtrComponente("fecha_fin")
                dtrDetalle(i)("proceso") = dtrComponente("proceso")
                ' The serie 1 lookup allows only sections 3 to 6, so a section 1 row can arrive
                ' here only from dtseries. Such a row is not imported itself; its section 3 rows
                ' of the same serie are imported in its place.
                If dtrDetalle(i)("seccion") = 1 Then
                    ident = "padrePP = '" & dtrDetalle(i)("codigoPP") & "' AND ordenPP = " & dtrDetalle(i)("ordenPP") & " AND folioPP = '" & dtrDetalle(i)("folioPP") & "' AND seccion = 3 " & condicion1group
                    dtrDatosTemporalesEstados = dtOrigenDatos.Select(ident)
                    For j = 0 To dtrDatosTemporalesEstados.Count - 1
                        dtrDatosTemporalesEstados(j)("fecha_fin") = dtrComponente("fecha_fin")
                        dtrDatosTemporalesEstados(j)("proceso") = dtrComponente("proceso")
                        dttDatosDetalle.ImportRow(dtrDatosTemporalesEstados(j))
                    Next
                Else
                    ' A row that matches more than one component is imported once for each of
                    ' them.
                    dttDatosDetalle.ImportRow(dtrDetalle(i))
                End If
            Next
        Next
        Return dttDatosDetalle
    End Function

    ''' <summary>
    ''' Replaces dttDatosFiltrados with a table of the same schema holding the rows that match
    ''' condicion, in the order given by modOrdenacion. An empty sort string applies no sort. If
    ''' Select fails, the message is shown and dttDatosFiltrados stays an empty clone.
    ''' </summary>
    Private Sub FiltrarDatos(ByVal dttDatos As DataTable, ByVal condicion As String, Optional ByVal modOrdenacion As String = "")
        Try
            dttDatosFiltrados = New DataTable
            dttDatosFiltrados = dttDatos.Clone
            Dim dtrFiltro() As DataRow = dttDatos.Select(condicion, modOrdenacion)
            For i = 0 To dtrFiltro.Count - 1
                dttDatosFiltrados.ImportRow(dtrFiltro(i))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The component checkbox is usable only in the MP mode, and only once data is loaded. Before
    ''' that its enabled state is left as it is.
    ''' </summary>
    Private Sub rdoProdMP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoProdMP.CheckedChanged
        If datCargados = 1 Then
            If rdoProdMP.Checked = True Then
                chkMuestraComp.Enabled = True
            Else
                chkMuestraComp.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Export starts only if the grid has rows. fichaDatos records the active tab: 0 for the first
    ''' tab and 1 for any other.
    ''' </summary>
    Private Sub tstExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstExportar.Click
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
        If dgvReporteProd.RowCount > 0 Then
            datExportados = 0
            If TabControl1.SelectedIndex = 0 Then
                fichaDatos = 0
            Else
                fichaDatos = 1
            End If
            ' Clearing datCargados makes the mode and checkbox handlers here ignore user input
            ' while the export runs.
            datCargados = 0
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Exportando Datos", TipoMensaje.msgError)
            Call ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' The checkbox changes the MP report only, so a search runs again only in that mode.
    ''' </summary>
    Private Sub chkMuestraComp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMuestraComp.CheckedChanged
        If datCargados = 1 Then
            If rdoProdMP.Checked = True Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
                BuscarXBitacora()
            End If
        End If
    End Sub


    Private Sub ObtenerReporteSegPlan()
        Try
            Dim bndsrc As New BindingSource
            bndsrc.DataSource = dtDatosPlaneacion
            ' The orden column is matched as text against the trimmed selected value.
            bndsrc.Filter = "orden = '" & Trim(cmbOrdenesProd.SelectedValue) & "'"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It reads the mode radios, filtro and dtDatosProduccion, and its
    ''' only result is dttDatosFiltrados, which RunWorkerCompleted binds.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            If rdoProdMaq.Checked = True Then
                FiltrarDatos(dtDatosProduccion, filtro, "maquina ASC")
            End If
            If rdoProdMol.Checked = True Then
                FiltrarDatos(dtDatosProduccion, filtro, "molde ASC")
            End If
            If rdoProdMaMd.Checked = True Then
                ' This mode first copies all matching rows unsorted. VerificarIntercalados then
                ' gets the whole set, and only rows it leaves with intercalado '1' are kept.
                Dim dttFiltrados As DataTable = dtDatosProduccion.Clone
                Dim dtrFiltro() As DataRow = dtDatosProduccion.Select(filtro)
                For i = 0 To dtrFiltro.Count - 1
                    dttFiltrados.ImportRow(dtrFiltro(i))
                Next
                Call VerificarIntercalados(dttFiltrados)
                ' Overwrites the shared filtro. BuscarXBitacora builds it again before the next
                ' search, so the value does not leak into later runs.
                filtro = "intercalado = '1'"
                FiltrarDatos(dttFiltrados, filtro, "maquina ASC, fecha_ini ASC, fecha_fin ASC")
            End If
            If rdoProdMP.Checked = True Then
                Dim dttFiltrados As DataTable = dtDatosProduccion.Clone
                ' Components are sorted by start and end date here, and ObtenerMPsMZC keeps that
                ' order.
                Dim dtrFiltro() As DataRow = dtDatosProduccion.Select(filtro, "fecha_ini ASC, fecha_fin ASC")
                For i = 0 To dtrFiltro.Count - 1
                    dttFiltrados.ImportRow(dtrFiltro(i))
                Next
                Dim dttMPsMZC As DataTable = ObtenerMPsMZC(dttFiltrados, dtDatosProduccion)
                ' With the checkbox set, component rows stay mixed with their detail rows.
                ' Otherwise sections 1 and 2 are dropped and only the detail rows remain.
                If chkMuestraComp.Checked = True Then
                    dttDatosFiltrados = New DataTable
                    dttDatosFiltrados = dttMPsMZC.Copy
                Else
                    filtro = "seccion <> 1 AND seccion <> 2"
                    FiltrarDatos(dttMPsMZC, filtro)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork, so the grid is bound here rather than in DoWork.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Try
            dgvReporteProd.DataSource = dttDatosFiltrados
            ' Every column is shown first, so columns hidden by the previous mode do not stay
            ' hidden in the new one.
            For i = 0 To dgvReporteProd.Columns.Count - 1
                dgvReporteProd.Columns(i).Visible = True
            Next

            If rdoProdMaq.Checked = True Then
                ' Columns(name) throws if the bound table lacks that column. The exception skips
                ' the rest of the layout.
                dgvReporteProd.Columns("cancel_vir").Visible = False
                dgvReporteProd.Columns("intercalado").Visible = False
                dgvReporteProd.Columns("ident").Visible = False
                dgvReporteProd.Columns("seccion").Visible = False
                dgvReporteProd.Columns("mpreserva").Visible = False
                dgvReporteProd.Columns("statord").Visible = False
                dgvReporteProd.Columns("padrePP").Visible = False
                dgvReporteProd.Columns("codigoPP").Visible = False
                dgvReporteProd.Columns("ordenPP").Visible = False
                dgvReporteProd.Columns("folioPP").Visible = False
                dgvReporteProd.Columns("totalprodpp").Visible = False
                dgvReporteProd.Columns("proceso").Visible = False
                dgvReporteProd.Columns("salida_act").Visible = False
                ' Machine, mold and mold name come first in this mode; the mold mode puts the mold
                ' first instead.
                dgvReporteProd.Columns("maquina").DisplayIndex = 0
                dgvReporteProd.Columns("molde").DisplayIndex = 1
                dgvReporteProd.Columns("nombreMolde").DisplayIndex = 2
            End If

            If rdoProdMol.Checked = True Then
                dgvReporteProd.Columns("cancel_vir").Visible = False
                dgvReporteProd.Columns("intercalado").Visible = False
                dgvReporteProd.Columns("ident").Visible = False
                dgvReporteProd.Columns("seccion").Visible = False
                dgvReporteProd.Columns("mpreserva").Visible = False
                dgvReporteProd.Columns("statord").Visible = False
                dgvReporteProd.Columns("padrePP").Visible = False
                dgvReporteProd.Columns("codigoPP").Visible = False
                dgvReporteProd.Columns("ordenPP").Visible = False
                dgvReporteProd.Columns("folioPP").Visible = False
                dgvReporteProd.Columns("totalprodpp").Visible = False
                dgvReporteProd.Columns("proceso").Visible = False
                dgvReporteProd.Columns("salida_act").Visible = False
                dgvReporteProd.Columns("molde").DisplayIndex = 0
                dgvReporteProd.Columns("nombreMolde").DisplayIndex = 1
                dgvReporteProd.Columns("maquina").DisplayIndex = 2
            End If

            If rdoProdMaMd.Checked = True Then
                dgvReporteProd.Columns("cancel_vir").Visible = False
                dgvReporteProd.Columns("intercalado").Visible = False
                dgvReporteProd.Columns("ident").Visible = False
                dgvReporteProd.Columns("seccion").Visible = False
                dgvReporteProd.Columns("mpreserva").Visible = False
                dgvReporteProd.Columns("statord").Visible = False
                dgvReporteProd.Columns("padrePP").Visible = False
                dgvReporteProd.Columns("codigoPP").Visible = False
                dgvReporteProd.Columns("ordenPP").Visible = False
                dgvReporteProd.Columns("folioPP").Visible = False
                dgvReporteProd.Columns("totalprodpp").Visible = False
                dgvReporteProd.Columns("proceso").Visible = False
                dgvReporteProd.Columns("salida_act").Visible = False
                dgvReporteProd.Columns("maquina").DisplayIndex = 0
            End If

            ' The MP report hides the scheduling and machine columns and puts codigo first.
            If rdoProdMP.Checked = True Then
                dgvReporteProd.Columns("cliente").Visible = False
                dgvReporteProd.Columns("fecha_manto").Visible = False
                dgvReporteProd.Columns("turno_manto").Visible = False
                dgvReporteProd.Columns("fecha_cli").Visible = False
                dgvReporteProd.Columns("fecha_ent").Visible = False
                dgvReporteProd.Columns("ordenPP").Visible = False
                dgvReporteProd.Columns("folioPP").Visible = False
                dgvReporteProd.Columns("padrePP").Visible = False
                dgvReporteProd.Columns("codigoPP").Visible = False
                dgvReporteProd.Columns("total_prod").Visible = False
                dgvReporteProd.Columns("horas").Visible = False
                dgvReporteProd.Columns("t_ini").Visible = False
                dgvReporteProd.Columns("t_fin").Visible = False
                dgvReporteProd.Columns("maquina").Visible = False
                dgvReporteProd.Columns("molde").Visible = False
                dgvReporteProd.Columns("nombreMolde").Visible = False
                dgvReporteProd.Columns("rh").Visible = False
                dgvReporteProd.Columns("observa").Visible = False
                dgvReporteProd.Columns("cancel_vir").Visible = False
                dgvReporteProd.Columns("intercalado").Visible = False
                dgvReporteProd.Columns("ident").Visible = False
                dgvReporteProd.Columns("seccion").Visible = False
                dgvReporteProd.Columns("mpreserva").Visible = False
                dgvReporteProd.Columns("statord").Visible = False
                dgvReporteProd.Columns("codigo").DisplayIndex = 0
            End If

            ' Clears the wait message and unblocks the form only after the layout is done. In the
            ' Catch below the form is unblocked, but the wait message stays.
            Call ICLSLlenaControl.TrimDataGridView(dgvReporteProd)
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
            Call ICLSLlenaControl.BloqueaControl(Me, False)
            TabControl1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Call ICLSLlenaControl.BloqueaControl(Me, False)
        End Try

    End Sub


    ''' <summary>
    ''' Handling Click rather than CheckedChanged runs one search per click, because CheckedChanged
    ''' fires on both the newly checked and the cleared radio. Clicking the radio that is already
    ''' checked still runs the search again.
    ''' </summary>
    Private Sub rdoProdMaq_Click(sender As Object, e As EventArgs) Handles rdoProdMaq.Click
        If datCargados = 1 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
            BuscarXBitacora()
        End If
    End Sub
    Private Sub rdoProdMol_Click(sender As Object, e As EventArgs) Handles rdoProdMol.Click
        If datCargados = 1 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
            BuscarXBitacora()
        End If
    End Sub
    Private Sub rdoProdMaMd_Click(sender As Object, e As EventArgs) Handles rdoProdMaMd.Click
        If datCargados = 1 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
            BuscarXBitacora()
        End If
    End Sub
    Private Sub rdoProdMP_Click(sender As Object, e As EventArgs) Handles rdoProdMP.Click
        If datCargados = 1 Then
            Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", TipoMensaje.SinMensaje)
            BuscarXBitacora()
        End If
    End Sub

End Class
End Namespace
