' Holds event handlers of a configuration form with several catalog grids. Code lists ticked in
' dttCatAConcep are joined into the current warehouse row. Keyboard input for the company
' identifier is limited, and grid edits left blank are cancelled. Mouse and click handlers record
' the last grid pressed in Activa and the clicked row in Tupla. The warehouse search first loads
' query settings into shared OdbConnection fields, then calls BuscaF3 and reads the choice back
' from FrmGen002_Busquedas, so that order must be kept.
Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joins the trimmed "codigo" of every row whose "selec" reads "True", each followed by a
    ''' comma. For example, ticked rows "A1" and "B2" give "A1,B2,". The result is written to
    ''' "clave" of the warehouse row, and no ticked rows store an empty string.
    ''' </summary>
    Private Sub AgregarCodigos()

        Dim pasacodigo As String = ""
        Dim i As Integer
        For i = 0 To dttCatAConcep.Rows.Count - 1
            Dim seleccion As String = ""
            seleccion = dttCatAConcep.Rows(i)("selec").ToString
            ' A Boolean column's ToString yields "True", while DBNull or False yields other text,
            ' so those rows are skipped.
            If seleccion = "True" Then
                If pasacodigo = "" Then
                    pasacodigo = Trim(dttCatAConcep.Rows(i)("codigo").ToString) & ","
                Else
                    pasacodigo = pasacodigo & Trim(dttCatAConcep.Rows(i)("codigo").ToString) & ","
                End If


            End If


        Next
        ' The grid's current row index is used directly as the row index in dtCatAlmacenes, so the
        ' grid must have a current row and list the table's rows in the same order.
        dtCatAlmacenes.Rows(dgvCatAlmacenes.CurrentRow.Index)("clave") = pasacodigo
    End Sub
    Private Sub txtIdEmpresa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdEmpresa.KeyPress
        ' Every keystroke first refreshes the message area through Mensaje, before any filtering
        ' happens.
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, , 2)

        ' Enter also simulates Tab to move focus, and processing then continues. Chr(13) is not a
        ' letter, so the checks below always mark it as handled and it never reaches the text.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

        ' A null character is replaced by a simulated Delete and skips the length and letter
        ' checks.
        If e.KeyChar = Chr(0) Then
            SendKeys.Send("{delete}")
            Exit Sub
        End If

        ' Backspace is always let through so the text can be corrected.
        If e.KeyChar = Chr(8) Then Exit Sub

        ' Once the text holds four characters, every key that reaches this point is swallowed.
        If Len(Me.txtIdEmpresa.Text) >= 4 Then
            e.Handled = True
            Exit Sub
        End If

        ' Below four characters, letters are accepted in upper case and every other key is
        ' discarded.
        If Char.IsLetter(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        Else
            e.Handled = True
        End If

    End Sub


    Private Sub dgvCatVentas_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatVentas.CellValidating
        ' FormattedValue is an Object that Trim converts to text. A blank or all-space entry makes
        ' CancelEdit restore the cell's previous value. The validation itself is not cancelled, so
        ' the user can still leave the cell.
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            Me.dgvCatVentas.CancelEdit()
        End If
    End Sub

    Private Sub txtDiasLT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiasLT.KeyPress
        ICLSLlenaControl.Enteros(e, txtDiasLT)
    End Sub

    Private Sub dgvCatVCierreP_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatVCierreP.CellValidating
        ' Same blank-entry rule as the sales grid: an empty entry reverts to the stored value.
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            Me.dgvCatVCierreP.CancelEdit()
        End If
    End Sub

    Private Sub dgvCatPlaneacion_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatPlaneacion.CellValidating
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            dgvCatPlaneacion.CancelEdit()
        End If
    End Sub

    Private Sub dgvCatIngenieria_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatIngenieria.CellValidating


    End Sub

    Private Sub dgvCatIMoldes_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatIMoldes.CellValidating
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            dgvCatIMoldes.CancelEdit()
        End If
    End Sub

    Private Sub dgvCatTesoreria_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatTesoreria.CellValidating
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            dgvCatTesoreria.CancelEdit()
        End If
    End Sub

    Private Sub dgvCatGenerales_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatGenerales.CellValidating
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            Me.dgvCatGenerales.CancelEdit()
        End If
    End Sub

    Private Sub dgvCatGDNLaborales_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvCatGDNLaborales.CellValidating
        Dim s As String = Trim(e.FormattedValue)
        If s = "" Then
            dgvCatGDNLaborales.CancelEdit()
        End If
    End Sub

    Private Sub tstMenu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstMenu.LostFocus
        ' The message area is refreshed on leaving the menu only after datCargados has been set to
        ' 1.
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        End If
    End Sub


    ''' <summary>
    ''' KeyUp fires after the edit is applied. With "ABCD" and Backspace, the text read here is
    ''' "ABC".
    ''' </summary>
    Private Sub txtIdEmpresa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdEmpresa.KeyUp
        Dim ss As String = txtIdEmpresa.Text
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Left Then
            If ss <> "" Then
                ' band at 0 lets only the first qualifying key save the text into identifAnt.
                ' Setting band to 2 keeps later keys from overwriting it until other code resets
                ' band.
                If band = 0 Then
                    identifAnt = ss

                    band = 2
                End If
            End If
        End If
    End Sub


    Private Sub dgvCatVCierreP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatVCierreP.MouseDown
        ' Each grid writes its own code into Activa (1, 2, 3, 6, 7 or 10) on a mouse press, so
        ' Activa names the grid last pressed.
        Activa = 1
    End Sub

    Private Sub dgvCatVentas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatVentas.MouseDown
        Activa = 2
    End Sub

    Private Sub dgvCatPlaneacion_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatPlaneacion.MouseDown
        Activa = 3
    End Sub

    Private Sub dgvCatIMoldes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatIMoldes.MouseDown
        Activa = 6
    End Sub

    Private Sub dgvCatTesoreria_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatTesoreria.MouseDown
        Activa = 7
    End Sub

    Private Sub dgvCatGDNLaborales_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCatGDNLaborales.MouseDown
        Activa = 10
    End Sub

    Private Sub dgvCatVCierreP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatVCierreP.CellClick
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        ' Tupla keeps the clicked row index. A header click gives -1.
        Tupla = e.RowIndex
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        Try
            ' Each branch names the code, name and id columns and the table for the active
            ' administrative system. Each condition is left ending in "and " so a further
            ' condition can follow.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                OdbConnection.GCampo1 = "Ccodigoa01"
                OdbConnection.GCampo2 = "Cnombrea01"
                OdbConnection.GCampo3 = "Cidalmacen"
                OdbConnection.Gtabla = "Mgw10003"
                OdbConnection.GCondicion = "WHERE Cidalmacen<>0 and "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then


                OdbConnection.GCampo1 = "CCODIGOALMACEN"
                OdbConnection.GCampo2 = "CNOMBREALMACEN"
                OdbConnection.GCampo3 = "CIDALMACEN"
                OdbConnection.Gtabla = "admAlmacenes"
                OdbConnection.GCondicion = "WHERE CIDALMACEN>0 and "
            Else
                OdbConnection.GCampo1 = "DepotID"
                OdbConnection.GCampo2 = "DepotName"
                OdbConnection.GCampo3 = "DepotID"
                OdbConnection.Gtabla = "orgDepot"
                ' The depot query is restricted to the current company by concatenating iIdEmpresa
                ' into the condition.
                OdbConnection.GCondicion = "WHERE OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " and "
            End If
            ' BuscaF3 runs only after all the OdbConnection fields above are set.
            Me.ICLSConfiguraControl.BuscaF3(txtAlm, 0, 3)
            ' An empty GCodigo means nothing was chosen, so txtAlm and iIdAlm keep their values. A
            ' non-numeric identifier makes CInt throw, which the Catch shows.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                Me.txtAlm.Text = FrmGen002_Busquedas.GDescripcion
                iIdAlm = CInt(FrmGen002_Busquedas.Gidentificador)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnF3CA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3CA.Click

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkDecimalProd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDecimalProd.CheckedChanged

        ' When checked, the decimal count comes from tblconfiguraciontk (ident 26, ctipodoc 120)
        ' and can be edited.
        If chkDecimalProd.Checked = True Then
            Me.lbldecimal.Enabled = True
            Me.nuddecimales.Enabled = True
            Me.nuddecimales.Value = Me.ICLSDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "where ident= 26 and ctipodoc=120")
            Me.lblTexto.Text = "Nota: El uso de esta opción solo aplica para ingeniería. Esta opción podría causar diferencias en sus costos e inventarios"
        Else
            ' When unchecked, the spinner is locked and shows the decimals of the administrative
            ' system's own parameter table.
            Me.lbldecimal.Enabled = False
            Me.nuddecimales.Enabled = False
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Assigning a Value outside the NumericUpDown's Minimum and Maximum raises
                ' ArgumentOutOfRangeException, and nothing here catches it.
                Me.nuddecimales.Value = Me.ICLSDevuelveDts.DevuelveValor("Cdecimal01", "MGW10000")
            Else
                Me.nuddecimales.Value = Me.ICLSDevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros")
            End If


            Me.lblTexto.Text = "Nota: Los cálculos de costos e inventario se tomarán en base a los decimales del Sistema Administrativo"

        End If

    End Sub

    Private Sub dgvCatVentas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatVentas.CellClick
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        ' Same as the closing-grid click: the message is refreshed and the clicked row index is
        ' kept in Tupla.
        Tupla = e.RowIndex
    End Sub

    Private Sub TxtFolCupones_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFolCupones.KeyPress
        ' Filtering for the coupon folio box is done entirely by Valida_numeros.
        Valida_numeros(sender, e)
    End Sub

    Private Sub dgvCatPlaneacion_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatPlaneacion.CellClick
        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        Tupla = e.RowIndex
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntregas.CellContentClick

    End Sub

    ''' <summary>
    ''' One handler serves four grids, and the grid clicked is taken from sender.
    ''' </summary>
    Private Sub dgvPedidos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntregas.CellContentClick, dgvConsumos.CellContentClick, dgvPedidos.CellContentClick, dgvDevoluciones.CellContentClick
        Dim dgv As DataGridView : dgv = sender
        ' A user code is required. Without one, only a message is shown and focus moves to
        ' txtCodUser, leaving the grid unchanged.
        If txtCodUser.Text <> "" Then
            ' If column 0 holds "0", the tick image goes in column 1 and "1" in column 6.
            ' Otherwise the blank image goes in column 7 and "0" in column 8.
            If (dgv.CurrentRow.Cells.Item(0).Value = "0") Then
                dgv.CurrentRow.Cells.Item(1).Value = My.Resources.tick
                dgv.CurrentRow.Cells.Item(6).Value = "1"
            Else
                dgv.CurrentRow.Cells.Item(7).Value = My.Resources.nada
                dgv.CurrentRow.Cells.Item(8).Value = "0"
            End If
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes)
        Else
            ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Debe seleccionar un usuario")
            txtCodUser.Focus()
        End If
    End Sub
End Class
End Namespace
