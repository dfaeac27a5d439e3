' Lists product, mold and machine rows in dgvMolMaq through bsDatosMolMaq, filters them from a
' search box, and shows the selected row in a detail panel. When the cycle time is edited, it
' recomputes pieces per hour. MostrarDatos fills the panel, and the filter routines and the
' selection handler call it. The form field datosCargados makes SelectionChanged ignore grid
' events while a filter is being applied. frmCargado stops recalculation until the form is loaded.
' MostrarDatos stores the form fields n_cav and v_inef, and txtCiclo_TextChanged reads them.
Imports System.IO.File
Imports cnComercial
Imports Interop.SDK_XEngine.ThreelCtrlCL
Namespace COMERCIAL
Partial Public Class FrmIng09
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the detail panel from one grid row passed as strings. An empty product, mold or
    ''' machine name means there is nothing to edit, so saving and the panel are disabled and the
    ''' fields are cleared. The mold and machine codes and the mold name are read from
    ''' dgvMolMaq.CurrentRow, not from the parameters, so the filled branch needs a current row. Any
    ''' exception ends in a message box.
    ''' </summary>
    Private Sub MostrarDatos(ByVal producto As String, ByVal molde As String, ByVal maquina As String, ByVal ciclo As String, ByVal p_hora As String, ByVal l_ensamble As String, ByVal n_cav_x As String, ByVal v_inef_x As String, ByVal ftrabajo As String, ByVal activo As Boolean, ByVal pzas_fabricar As String)
        Try


            If producto = "" Or molde = "" Or maquina = "" Then
                tstGuardar.Enabled = False
                pnlDatos.Enabled = False
                txtProducto.Text = ""
                txtMolde.Text = ""
                txtMaquina.Text = ""
                txtCMolde.Text = ""
                txtCMaq.Text = ""
                txtPzaFab.Text = ""
                ' Clearing the shared cavity and inefficiency fields keeps a later cycle
                ' recalculation from reusing the previously shown row's values.
                n_cav = Nothing
                v_inef = Nothing

                ' The mold name still comes from the current row when the grid has rows; with an
                ' empty grid there is no CurrentRow to read.
                If dgvMolMaq.RowCount > 0 Then
                    txtNM.Text = Me.dgvMolMaq.Item("nmol", Me.dgvMolMaq.CurrentRow.Index).Value.ToString
                Else
                    txtNM.Text = ""
                End If

                txtCiclo.Text = ciclo
                txtPxH.Text = p_hora
                ' l_ensamble arrives as text such as "False" and becomes a Boolean on assignment.
                chkLEnsam.Checked = l_ensamble
                txtCav.Text = ""
            Else
                tstGuardar.Enabled = True
                pnlDatos.Enabled = True
                txtProducto.Text = producto
                txtMolde.Text = molde
                txtMaquina.Text = maquina

                txtCMolde.Text = Me.dgvMolMaq.Item("cmol", Me.dgvMolMaq.CurrentRow.Index).Value.ToString
                txtCMaq.Text = Me.dgvMolMaq.Item("cmaq", Me.dgvMolMaq.CurrentRow.Index).Value.ToString

                txtNM.Text = Me.dgvMolMaq.Item("nmol", Me.dgvMolMaq.CurrentRow.Index).Value.ToString

                ' ftrabajo picks the calculation mode: "1" means cycles, "2" means fixed time, and
                ' any other value means user time. The radio is set before txtCiclo is assigned,
                ' so the recalculation triggered by that assignment sees the new mode.
                If ftrabajo = "1" Then
                    Me.rdoCiclos.Checked = True
                ElseIf ftrabajo = "2" Then
                    Me.rdoTiempoFijo.Checked = True
                Else
                    Me.rdoTiempoUser.Checked = True
                End If

                ' Blank cavity or inefficiency values become "0", so the CDec and CDbl conversions
                ' in txtCiclo_TextChanged get a number.
                If n_cav_x.Trim = "" Then
                    n_cav_x = "0"
                End If

                If v_inef_x.Trim = "" Then
                    v_inef_x = "0"
                End If

                ' These are stored before txtCiclo.Text is assigned, so the recalculation that
                ' assignment triggers uses this row's values.
                n_cav = n_cav_x
                v_inef = v_inef_x

                txtCiclo.Text = ciclo
                txtPzaFab.Text = pzas_fabricar
                ' txtPxH is assigned after txtCiclo, so the stored pieces-per-hour value replaces
                ' whatever the triggered recalculation wrote.
                txtPxH.Text = p_hora
                chkLEnsam.Checked = l_ensamble
                txtCav.Text = n_cav_x

            End If


            ' The Baja and Activar buttons are exclusive: an active row offers deactivation, and
            ' an inactive one offers activation.
            If (activo) Then
                tstBaja.Visible = True
                tstActivar.Visible = False
            Else
                tstBaja.Visible = False
                tstActivar.Visible = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(sender As Object, e As EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub dgvMolMaq_SelectionChanged(sender As Object, e As EventArgs) Handles dgvMolMaq.SelectionChanged

        ' datosCargados is 0 while a filter is applied, so selection changes raised by the grid
        ' rebinding don't redraw the panel; the filter routines call MostrarDatos themselves
        ' afterwards.
        If datosCargados = 1 Then
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
            MostrarDatos(Trim(dgvMolMaq.CurrentRow.Cells("nprod").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("nmol").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("nmaq").Value.ToString),
                         Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value.ToString),
                         Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value.ToString),
                         Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value.ToString),
                         Trim(dgvMolMaq.CurrentRow.Cells("n_cav").Value.ToString),
                         Trim(dgvMolMaq.CurrentRow.Cells("v_inef").Value.ToString),
                         dgvMolMaq.CurrentRow.Cells("ftrabajo").Value.ToString,
                         CBool(dgvMolMaq.CurrentRow.Cells("activo").Value), CStr(dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value))

        End If
    End Sub


    Private Sub txtDatBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtDatBuscar.TextChanged
        FiltrarDatos()
    End Sub
    Private Sub FiltrarDatos()
        Dim Filtro As String = ""
        ' Single quotes are doubled so the text stays a literal inside the filter expression;
        ' searching O'Neil yields like '%O''Neil%'.
        Dim buscar As String = txtDatBuscar.Text.Replace("'", "''")
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        datosCargados = 0

        If rdoProducto.Checked Then
            ' Each mode matches the search text anywhere in either the code column or the name
            ' column of its entity.
            Filtro = "cprod like '%" + buscar + "%' Or nprod like '%" + buscar + "%' "
        ElseIf rdoMolde.Checked Then
            Filtro = "cmol like '%" + buscar + "%' Or nmol like '%" + buscar + "%' "
        Else
            Filtro = "cmaq like '%" + buscar + "%' Or nmaq like '%" + buscar + "%' "
        End If


        If chkVerDesactivados.Checked = False Then
            ' The parentheses matter because And binds tighter than Or; without them an inactive
            ' row whose name matched would still pass.
            Filtro = "activo=True And (" + Filtro + ")"
        End If

        FiltrarDGV(Filtro, Me.dgvMolMaq, bsDatosMolMaq)

        ' Row 0 is selected while datosCargados is still 0, so its selection event is ignored and
        ' MostrarDatos runs once, explicitly, with that row.
        If Me.dgvMolMaq.Rows.Count > 0 Then
            Me.dgvMolMaq.Rows(0).Selected = True
            datosCargados = 1
            MostrarDatos(Trim(Me.dgvMolMaq.SelectedRows(0).Cells("nprod").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("nmol").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("nmaq").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("ciclo").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("p_hora").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("l_ensamble").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("n_cav").Value.ToString), _
                         Trim(Me.dgvMolMaq.SelectedRows(0).Cells("v_inef").Value.ToString), _
                         Me.dgvMolMaq.SelectedRows(0).Cells("ftrabajo").Value.ToString, _
                         CBool(Me.dgvMolMaq.SelectedRows(0).Cells("activo").Value), _
                         CStr(Me.dgvMolMaq.SelectedRows(0).Cells("pzas_fabri").Value))

        Else
            ' With no matching rows the panel is cleared; the empty branch never reads the "-1"
            ' work mode, and activo False shows the Activar button.
            MostrarDatos("", "", "", "0", "0", "False", "0", "0", -1, False, "0")
        End If

    End Sub


    ''' <summary>
    ''' Applies the filter to the binding source; an invalid filter expression raises an exception
    ''' that is shown in a message box instead of reaching the text-change handler.
    ''' </summary>
    Private Sub FiltrarDGV(filtro As String, ByRef GridV As DataGridView, ByRef bs As BindingSource)
        Try
            bs.Filter = filtro
            GridV.DataSource = bs.DataSource

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub QuitarFiltro(ByRef GridV As DataGridView, ByRef bs As BindingSource)

        Try
            ' Clearing the search box fires txtDatBuscar_TextChanged, so FiltrarDatos runs first;
            ' the filter it set is then replaced by the active-only filter, or removed when
            ' deactivated rows are shown.
            txtDatBuscar.Text = ""
            ' Reset again here because FiltrarDatos, run when the search box was cleared, leaves
            ' it at 1 whenever rows exist.
            datosCargados = 0
            If chkVerDesactivados.Checked Then
                bs.RemoveFilter()
            Else
                bs.Filter = "activo=True"
            End If
            rdoBajaMolde.Checked = False

            If dgvMolMaq.Rows.Count > 0 Then
                dgvMolMaq.Rows(0).Selected = True
                datosCargados = 1
                MostrarDatos(Trim(dgvMolMaq.CurrentRow.Cells("nprod").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("nmol").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("nmaq").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("ciclo").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("p_hora").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("l_ensamble").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("n_cav").Value.ToString), _
                         Trim(dgvMolMaq.CurrentRow.Cells("v_inef").Value.ToString), _
                         dgvMolMaq.CurrentRow.Cells("ftrabajo").Value.ToString, _
                         CBool(dgvMolMaq.CurrentRow.Cells("activo").Value), _
                         CStr(dgvMolMaq.CurrentRow.Cells("pzas_fabri").Value))

            Else
                ' Unlike FiltrarDatos, an empty result here passes activo True, so the Baja button
                ' is shown.
                MostrarDatos("", "", "", "0", "0", "False", "0", "0", 0, True, "0")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub rdoProducto_CheckedChanged(sender As Object, e As EventArgs) Handles rdoProducto.CheckedChanged

        ' Only this handler waits for frmCargado; the mold and machine handlers reset the filter
        ' whenever their check state changes.
        If frmCargado = 1 Then
            QuitarFiltro(Me.dgvMolMaq, bsDatosMolMaq)
        End If

    End Sub

    Private Sub rdoMolde_CheckedChanged(sender As Object, e As EventArgs) Handles rdoMolde.CheckedChanged

        QuitarFiltro(Me.dgvMolMaq, bsDatosMolMaq)


    End Sub

    Private Sub rdoMaquina_CheckedChanged(sender As Object, e As EventArgs) Handles rdoMaquina.CheckedChanged
        QuitarFiltro(Me.dgvMolMaq, bsDatosMolMaq)
    End Sub

    Private Sub txtCiclo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCiclo.KeyPress
        ICLSLlenaControl.numeros(e, Me.txtCiclo, 1)
    End Sub

    Private Sub txtCiclo_TextChanged(sender As Object, e As EventArgs) Handles txtCiclo.TextChanged
        ' frmCargado is 0 until the form is loaded, so values written into txtCiclo during setup
        ' don't trigger a recalculation.
        If frmCargado = 0 Then
            Exit Sub
        End If

        ' An empty box, a lone decimal point or user-time mode leave txtPxH unchanged.
        If txtCiclo.Text <> "" And txtCiclo.Text.Trim <> "." And rdoTiempoUser.Checked = False Then

            If rdoTiempoFijo.Checked Then
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
                If txtCiclo.Text.Trim <> "" And txtPzaFab.Text.Trim <> "" Then
                    If CDec(txtCiclo.Text) > 0 And CDec(txtPzaFab.Text) > 0 And rdoTiempoFijo.Checked Then
                        If txtMolde.Text <> "" Then
                            If rdoCiclos.Checked Or rdoTiempoUser.Checked Then
                                txtPxH.Text = "0"
                            Else
                                If txtCiclo.Text <> "" And txtCiclo.Text <> "." And txtPzaFab.Text <> "" And txtPzaFab.Text <> "." Then
                                    If CDbl(txtCiclo.Text) <> 0 And CDbl(txtPzaFab.Text) <> 0 Then
                                        Console.WriteLine(v_inef)
                                        ' Fixed-time formula: Truncate(v_inef × pieces ÷ (cycle ×
                                        ' 3600)) ÷ pieces, with the text boxes converted to
                                        ' numbers implicitly. For example, v_inef 5000, 10 pieces
                                        ' and cycle 1 give 50000 ÷ 3600 = 13.88, truncated to 13,
                                        ' then 13 ÷ 10 = 1.3.
                                        txtPxH.Text = Math.Truncate(CDbl(v_inef) * txtPzaFab.Text / (txtCiclo.Text * 3600))
                                        txtPxH.Text = CDbl(txtPxH.Text) / txtPzaFab.Text
                                    Else
                                        txtPxH.Text = "0"
                                    End If
                                Else
                                    txtPxH.Text = "0"
                                End If

                            End If
                        Else
                            ' Without a mold the entered cycle is discarded; clearing the box
                            ' re-enters this handler, which stops at the empty-text check.
                            txtCiclo.Text = ""
                            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Falta por seleccionar la operación", 3)
                            txtCMolde.Focus()
                        End If
                    ElseIf CDec(txtCiclo.Text) <= 0 And rdoCiclos.Checked Then
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No se puede poner un número menor o igual a cero para el calculo con ciclos" & vbCr, 3)
                    End If

                End If
            Else

                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
                If CDec(txtCiclo.Text) > 0 And rdoCiclos.Checked Then
                    If txtMolde.Text <> "" Then
                        If rdoTiempoFijo.Checked Or rdoTiempoUser.Checked Then
                            txtPxH.Text = "0"
                        Else
                            If txtCiclo.Text <> "" And txtCiclo.Text <> "." Then
                                If CDbl(txtCiclo.Text) <> 0 Then
                                    Console.WriteLine(v_inef)
                                    ' Cycle formula: v_inef ÷ cycle × cavities, truncated to three
                                    ' decimals. For example, v_inef 3600, cycle 7 and 2 cavities
                                    ' give 514.2857 × 2 = 1028.5714, shown as 1028.571.
                                    txtPxH.Text = Math.Truncate(CDbl(v_inef) / txtCiclo.Text * CDec(n_cav) * 1000) / 1000
                                Else
                                    txtPxH.Text = "0"
                                End If
                            Else
                                txtPxH.Text = "0"
                            End If
                        End If
                    Else
                        ' Same discard as in fixed-time mode; the handler re-entered by this
                        ' assignment exits on the empty text.
                        txtCiclo.Text = ""
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Falta por seleccionar la operación", 40)
                        txtCMolde.Focus()
                    End If
                ElseIf CDec(txtCiclo.Text) <= 0 And rdoCiclos.Checked Then
                    ' A zero or negative cycle in cycle mode only shows a warning and leaves
                    ' txtPxH as it was.
                    ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No se puede poner un número menor o igual a cero para el calculo con ciclos" & vbCr, 2)
                End If
            End If
        End If

    End Sub


End Class
End Namespace
