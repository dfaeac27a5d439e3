' Maintains the catalog of expense concepts in tblConcepGastosPrinovio, where estado 0 marks an
' active row and estado 1 a deactivated one. The main grid lists active rows. Selecting one copies
' its code, name and expense type into the edit fields and puts the form in modification mode; the
' clear button puts it back in new mode. The save button inserts, reactivates or updates depending
' on that mode, and each change reloads the grid through llenaGrid. A separate panel lists
' deactivated rows with checkboxes so several can be reactivated at once, and it locks the main
' menu until it is accepted or cancelled.
Imports CLSConfiguraControl

Namespace COMERCIAL
Public Class FrmCos05
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSdevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas
    Dim ICLSLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' Holds either "Nuevo" or "Modificacion". tstAnalizar_Click reads it to choose between
    ''' inserting and updating.
    ''' </summary>
    Public operacion As String = "Nuevo"
    Private Sub FrmCos05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim codidcon As String
        Try
            ' Looks for any deactivated row (estado=1). The text "NULL" is treated as no match, so
            ' the reactivation button shows only when at least one such row exists.
            codidcon = ICLSdevuelveDts.DevuelveValor("idconcepto", "tblConcepGastosPrinovio", "WHERE estado=1", "S").Trim
            If codidcon = "NULL" Then
                tsbActiva.Visible = False
            Else
                tsbActiva.Visible = True
            End If
            IClsConfiguraControl.InicializaForm(Me, "Catálogo de Indirectos")

            ' These texts must match the comparison in tstAnalizar_Click. "Gastos Indirectos" maps
            ' to tipogasto 0, and any other text maps to 1.
            cmbConcepto.Items.Add("Gastos Indirectos")
            cmbConcepto.Items.Add("Gastos de administración")
            llenaGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub llenaGrid()
        ' The AdminPAQ branch uses IIF and the other branch uses CASE, and both build the same
        ' three columns. The indirect label is padded with space(7), and
        ' dgvConcepto_SelectionChanged trims it again, so the combo ends up with exactly "Gastos
        ' Indirectos".
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            dgvConcepto.DataSource = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep,IIF(tipogasto=0,'Gastos Indirectos'+space(7),'Gastos de administración') as gasto", "tblConcepGastosPrinovio", "WHERE estado=0", 0).Tables(0)
        Else
            dgvConcepto.DataSource = ICLSdevuelveDts.DevuelveDTS("Codconcep,Nomconcep,case when tipogasto=0 then 'Gastos Indirectos'+space(7) else 'Gastos de administración' end as gasto", "tblConcepGastosPrinovio", "WHERE estado=0", 0).Tables(0)
        End If

    End Sub

    Private Sub dgvConcepto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvConcepto.SelectionChanged
        If dgvConcepto.RowCount > 0 Then
            ' Columns 0, 1 and 2 follow the select order in llenaGrid: Codconcep, Nomconcep and
            ' the gasto label.
            txtCodConcep.Text = dgvConcepto.Item(0, dgvConcepto.CurrentRow.Index).Value
            txtNombreConcep.Text = dgvConcepto.Item(1, dgvConcepto.CurrentRow.Index).Value
            cmbConcepto.Text = dgvConcepto.Item(2, dgvConcepto.CurrentRow.Index).Value.ToString.Trim
            ' Any selection switches to modification mode, even right after tstFormula_Click set
            ' "Nuevo". Only an empty grid goes back to new mode.
            operacion = "Modificacion"
        Else
            operacion = "Nuevo"
        End If

    End Sub

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Dim TipoGasto As Integer
        Dim idCostoCont As String

        Try
            If Not txtCodConcep.Text = "" Then
                If cmbConcepto.Text = "Gastos Indirectos" Then
                    TipoGasto = 0
                Else
                    TipoGasto = 1
                End If
                If operacion = "Nuevo" Then
                    ' Single quotes are doubled so that the typed code stays inside the SQL string
                    ' literal. The same escaping is used in every statement built from the text
                    ' boxes.
                    idCostoCont = ICLSdevuelveDts.DevuelveValor("Codconcep", "tblConcepGastosPrinovio", "WHERE Codconcep='" & Replace(txtCodConcep.Text, "'", "''") & "'", "S").Trim
                    ' The code does not exist in any state, so it is inserted as active (Estado
                    ' 0).
                    If idCostoCont = "NULL" Then
                        IClsManttoTablas.operacion("INSERT INTO tblConcepGastosPrinovio(Codconcep,Nomconcep,tipogasto,Estado)Values('" & Replace(txtCodConcep.Text, "'", "''") & "','" & Replace(txtNombreConcep.Text, "'", "''") & "'," & TipoGasto & ",0)")
                    Else
                        ' The code already exists. This second lookup, limited to estado=1,
                        ' decides the case: a match means the row is deactivated and can be
                        ' reactivated, while no match means an active duplicate.
                        idCostoCont = ICLSdevuelveDts.DevuelveValor("Codconcep", "tblConcepGastosPrinovio", "WHERE Codconcep='" & Replace(txtCodConcep.Text, "'", "''") & "' and Estado=1", "S").Trim
                        If idCostoCont <> "NULL" Then
                            ' A MsgBox result of 6 is Yes.
                            If MsgBox("El código del concepto ya existe pero esta dado de baja... Deseas reactivarlo", MsgBoxStyle.YesNo) = 6 Then
                                IClsManttoTablas.operacion("UPDATE tblConcepGastosPrinovio SET Estado=0 WHERE Codconcep='" & Replace(txtCodConcep.Text, "'", "''") & "'")
                            End If
                        Else
                            ICLSLlenaControl.Mensaje(LblInfo, Me.picMensajes, "El código del concepto ya existe", 3)
                            Me.picMensajes.Focus()
                        End If
                    End If
                Else
                    ' The row to update is found by the code in the grid's current row, not by the
                    ' text box. This lets the code itself be renamed to whatever was typed.
                    IClsManttoTablas.operacion("UPDATE tblConcepGastosPrinovio SET Codconcep='" & Replace(Me.txtCodConcep.Text, "'", "''") & "',Nomconcep='" & Replace(txtNombreConcep.Text, "'", "''") & "',Tipogasto=" & TipoGasto & " WHERE Codconcep='" & Replace(dgvConcepto.Item(0, dgvConcepto.CurrentRow.Index).Value.ToString, "'", "''") & "'")
                End If
                llenaGrid()
            Else
                ICLSLlenaControl.Mensaje(LblInfo, Me.picMensajes, "No existe el código del concepto", 2)
                Me.picMensajes.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tstFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstFormula.Click
        txtCodConcep.Text = ""
        txtNombreConcep.Text = ""
        operacion = "Nuevo"
        txtCodConcep.Focus()
    End Sub

    Private Sub tstGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGrafico.Click
        Dim siExiste As Boolean
        If Not txtCodConcep.Text = "" Then
            If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = 6 Then

                ' Counts the detail rows in tbldetallecostostk that are joined to this concept
                ' through idconcepto. siExiste is True when that count is zero, meaning nothing
                ' references the concept and it may be deleted.
                siExiste = CDbl(ICLSdevuelveDts.DevuelveValor("count(Codconcep)", "tblConcepGastosPrinovio INNER JOIN tbldetallecostostk ON tblConcepGastosPrinovio.idconcepto = tbldetallecostostk.idconcepto", "WHERE Codconcep= '" & Replace(txtCodConcep.Text, "'", "''") & "'", "S").Trim) = 0
                If siExiste Then
                    IClsManttoTablas.operacion("DELETE FROM tblConcepGastosPrinovio WHERE Codconcep='" & Replace(txtCodConcep.Text, "'", "''") & "'")
                    llenaGrid()
                Else
                    ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No se puede eliminar el registro seleccionado, ya que tiene datos asociados", 3)
                    Me.picMensajes.Focus()
                End If
            End If
        Else
            ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No hay ningun registro seleccionado para eliminar", 2)
            Me.picMensajes.Focus()
        End If

    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
        ' Dispose runs after Close on the same form.
        MyBase.Dispose()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If Not txtCodConcep.Text = "" Then
            If MsgBox("Deseas dar de baja este registro", MsgBoxStyle.YesNo) = 6 Then
                ' This is a soft removal: Estado=1 hides the row from the grid and adds it to the
                ' reactivation list. A deactivated row now surely exists, so the reactivation
                ' button is shown.
                IClsManttoTablas.operacion("UPDATE tblConcepGastosPrinovio SET Estado=1 WHERE Codconcep='" & Replace(txtCodConcep.Text, "'", "''") & "'")
                llenaGrid()
                If tsbActiva.Visible = False Then
                    tsbActiva.Visible = True
                End If
            End If
        Else
            ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No hay ningun registro seleccionado para dar de baja", 8)
            Me.picMensajes.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Mensaje is called with empty text and code 0 when the message picture loses focus. Each
    ''' Focus call after a message therefore keeps that message up until the user moves elsewhere.
    ''' </summary>
    Private Sub picMensajes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMensajes.LostFocus
        ICLSLlenaControl.Mensaje(LblInfo, Me.picMensajes, "", 0)
    End Sub

    Private Sub tsbActiva_Click(sender As System.Object, e As System.EventArgs) Handles tsbActiva.Click
        Dim dtsPorcenta As DataTable
        Dim x As Integer
        Try

            ' The reactivation grid is filled in this column order: 0 is the code, 1 is the name,
            ' 2 is a checkbox that starts False, and 3 is idconcepto, which tsbAceptar_Click uses
            ' as the update key.
            dtsPorcenta = ICLSdevuelveDts.DevuelveDTS("Codconcep,nomconcep,idconcepto", "tblConcepGastosPrinovio", "WHERE estado=1", 0).Tables(0)

            dgvActiva.Rows.Clear()
            For x = 0 To dtsPorcenta.Rows.Count - 1
                dgvActiva.Rows.Add()
                dgvActiva.Item(0, x).Value = dtsPorcenta(x).Item(0).ToString.Trim
                dgvActiva.Item(1, x).Value = dtsPorcenta(x).Item(1).ToString.Trim
                dgvActiva.Item(2, x).Value = False
                dgvActiva.Item(3, x).Value = dtsPorcenta(x).Item(2).ToString.Trim
            Next

            ' While the panel is open, the main menu and the search panel are disabled. Both
            ' tsbCancelar_Click and tsbAceptar_Click re-enable them.
            PnlActiva.Visible = True
            tsMenu.Enabled = False
            pnlBuscaProd.Enabled = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbCancelar_Click(sender As System.Object, e As System.EventArgs) Handles tsbCancelar.Click
        PnlActiva.Visible = False
        tsMenu.Enabled = True
        pnlBuscaProd.Enabled = True
    End Sub

    Private Sub tsbAceptar_Click(sender As System.Object, e As System.EventArgs) Handles tsbAceptar.Click
        Dim fila As String
        For y = 0 To dgvActiva.RowCount - 1
            fila = dgvActiva.Item(2, y).Value
            ' Only checked rows are reactivated, one UPDATE each by idconcepto. For example,
            ' checking two of five rows sends two statements.
            If dgvActiva.Item(2, y).Value = True Then
                IClsManttoTablas.operacion("UPDATE tblConcepGastosPrinovio SET estado=0 WHERE idconcepto=" & dgvActiva.Item(3, y).Value)
            End If
        Next

        PnlActiva.Visible = False
        tsMenu.Enabled = True
        pnlBuscaProd.Enabled = True

        ' Checks again whether any deactivated rows remain, so the reactivation button hides once
        ' the last one has been reactivated.
        If ICLSdevuelveDts.DevuelveValor("idconcepto", "tblConcepGastosPrinovio", "WHERE estado=1", "S").Trim = "NULL" Then
            tsbActiva.Visible = False
        Else
            tsbActiva.Visible = True
        End If

        llenaGrid()

    End Sub

    Private Sub dgvActiva_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles dgvActiva.CurrentCellDirtyStateChanged
        ' Commits a checkbox toggle as soon as it happens. Without this, the last clicked cell can
        ' still be in edit mode when tsbAceptar_Click reads it, and its old value would be used.
        If dgvActiva.IsCurrentCellDirty Then
            dgvActiva.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

End Class
End Namespace
