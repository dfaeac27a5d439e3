' Validates the quantity typed in the first row of dgvCapas and then calls agregar2, adding a lot
' check and a password check where the configuration or the quantity calls for them. Two floating
' panels let the user choose lots with quantities (pnlMovCapasDev) or mark serial numbers
' (pnlSeriesDev). Accepting either panel writes the total into txtCant and, for "Salida"
' movements, adds clsCapas entries to lstCapas. Every path that closes a panel re-enables
' grbDetalle, grbEncabezado and tstMenu. The concept search fills shared G* fields, reads the
' choice back from FrmGen002_Busquedas and then starts bgwMovimientos.
Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Reads the configuration row with ident 67 and ctipodoc 102. When the result is True,
            ' the first row of dgvCapas must have a productive lot before any quantity checks run.
            Dim validaLote As Boolean = iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident = 67 and ctipodoc = 102", "S")
            If validaLote Then
                ' A lot cell that is Nothing or empty stops the handler here. A filled cell clears
                ' the message label and lets the quantity checks continue.
                If dgvCapas(cLoteProd.Index, 0).Value Is Nothing OrElse dgvCapas(cLoteProd.Index, 0).Value = "" Then
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Debe introducir al menos el lote productivo")
                    PicMsg.Focus()
                    Exit Sub
                Else
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "")
                    PicMsg.Focus()
                End If
            End If
            ' Blank text is checked before the comparison with zero. Text that is not a number
            ' makes the comparison throw, and the Catch below shows the conversion message.
            If Convert.ToString(dgvCapas(C05.Index, 0).Value) = "" Then
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Debe introducir cantidad")
                PicMsg.Focus()
            ElseIf dgvCapas(C05.Index, 0).Value = 0 Then
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "La cantidad no puede ser cero")
                PicMsg.Focus()
            Else
                ' An entered quantity below the production quantity needs an authorised password
                ' for process 11. For example, entering 8 against 10 asks for the password, while
                ' entering 10 or 12 goes straight to agregar2.
                If CDbl(dgvCapas(C05.Index, 0).Value) < CDbl(txtCantProd.Text) Then
                    If txtPwd.Text <> "" Then
                        ' Result 1 adds the line, 2 means the user lacks the privilege, and any
                        ' other value is treated as a wrong password.
                        Select Case iclsLlenaControl.AutorizaProceso(txtPwd.Text, 11)
                            Case 1
                                agregar2()
                            Case 2
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El usuario no tiene privilegios para realizar esta operación")
                                PicMsg.Focus()
                            Case Else
                                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Contraseña incorrecta")
                                PicMsg.Focus()
                        End Select
                        ' The password is cleared after every attempt, whatever the result, so
                        ' each short quantity needs the password typed again.
                        txtPwd.Text = ""
                    Else
                        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Introduzca la contraseña")
                        PicMsg.Focus()
                    End If
                ElseIf Not CDbl(dgvCapas(C05.Index, 0).Value) < CDbl(txtCantProd.Text) Then
                    agregar2()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmbOrdPro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOrdPro.SelectedIndexChanged
        Dim OrdPro As String = CmbOrdPro.Text
        If OrdPro.Contains("_") Then
            ' Everything after the first underscore becomes the series. "OP_A12" gives "A12",
            ' "A_B_C" gives "B_C", and text with no underscore clears the series.
            txtSerieDoc.Text = OrdPro.Substring(OrdPro.IndexOf("_") + 1)
        Else
            txtSerieDoc.Text = ""
        End If
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        buscaConcepto()
    End Sub

    ''' <summary>
    ''' Prepares the shared search fields for the active system type, runs the F3 search over
    ''' txtCodConcep and copies the chosen code, description and id back into the form.
    ''' </summary>
    Private Sub buscaConcepto()
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            GCampo1 = "ccodigoc01"
            GCampo2 = "cnombrec01"
            GCampo3 = "cidconce01"
            Gtabla = "mgw10006"
            ' The condition ends in "and " so that the search can append its own filter after it.
            ' Both branches restrict the search to concepts of document type 2.
            GCondicion = "WHERE ciddocum01=2 and "
        Else
            GCampo1 = "CCODIGOCONCEPTO"
            GCampo2 = "CNOMBRECONCEPTO"
            GCampo3 = "CIDCONCEPTODOCUMENTO"
            Gtabla = "admConceptos"
            GCondicion = "where CIDDOCUMENTODE=2 and "
        End If
        ' sTextoF3 seeds the search with the typed text. It is reset right after so that a later
        ' search does not inherit it.
        sTextoF3 = txtCodConcep.Text
        iclsConfiguraControl.BuscaF3(txtCodConcep, iclsConfiguraControl.IIF(cFuenteSize = "", 9, cFuenteSize), iclsConfiguraControl.IIF(cEspaciado = "", 10, cEspaciado))
        sTextoF3 = ""
        txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
        txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
        sIdConcep = FrmGen002_Busquedas.Gidentificador
        ' An empty code means nothing was chosen, so the background load of movements only starts
        ' when a concept was picked. RunWorkerAsync throws if the worker is still busy.
        If txtCodConcep.Text <> "" Then
            bgwMovimientos.RunWorkerAsync()
        End If
    End Sub

    Private Sub ToolStripButton4_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

    End Sub

    Private Sub dgvCapas_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCapas.CellContentClick
    End Sub

#Region "Capas"

    ''' <summary>
    ''' Closes the lot panel without keeping any choice. It clears its rows and calls limpiaCampos
    ''' so that the next opening starts empty.
    ''' </summary>
    Private Sub tsbCancelarDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarDev.Click
        pnlMovCapasDev.Visible = False
        grbDetalle.Enabled = True
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
        dgvCapasDev.Rows.Clear()
        limpiaCampos()
    End Sub

    Private Sub pnlMovCapasDev_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapasDev.MouseMove
        Me.Cursor = Cursors.Arrow
        ' dragging is set on MouseDown and cleared on MouseUp. While it is set, the panel moves by
        ' the mouse offset from the grab point. For example, a panel at (100,50) grabbed at (10,5)
        ' with the mouse now at (30,5) moves to (120,50).
        If dragging Then
            pnlMovCapasDev.Location = New Point((pnlMovCapasDev.Location.X + e.X) - Me.posicionX, (pnlMovCapasDev.Location.Y + e.Y) - Me.posicionY)
            Me.Refresh()
        End If
    End Sub

    Private Sub pnlMovCapasDev_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapasDev.MouseDown
        dragging = True
        posicionX = e.X
        posicionY = e.Y
    End Sub

    ''' <summary>
    ''' Caps a typed return quantity at the row's CEXISTENCIA. Any conversion error is swallowed,
    ''' which leaves the cell as typed.
    ''' </summary>
    Private Sub dgvCapasDev_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCapasDev.CellEndEdit
        Dim dCantExis As Double = 0
        Dim dCantidad As Double = 0

        Try
            ' Only edits in column index 3 are checked. The comparison itself always reads the
            ' CCANTIDAD and CEXISTENCIA columns by name.
            If e.ColumnIndex = 3 Then
                dCantExis = Convert.ToDouble(dgvCapasDev.Item("CEXISTENCIA", e.RowIndex).Value)
                dCantidad = Convert.ToDouble(dgvCapasDev.Item("CCANTIDAD", e.RowIndex).Value)
                ' A quantity not above the existence is reformatted to iDecimalesUnidades
                ' decimals. A larger one is reset to zero after the warning; with an existence of
                ' 5, typing 7 leaves 0.
                If dCantidad > dCantExis = False Then
                    dgvCapasDev(e.ColumnIndex, e.RowIndex).Value = FormatNumber(dgvCapasDev(e.ColumnIndex, e.RowIndex).Value, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                Else
                    MessageBox.Show("Puedes devolver hasta " & dCantExis & " unidades.", "Devoluciones", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    dgvCapasDev.Item("CCANTIDAD", e.RowIndex).Value = FormatNumber(0.0#, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pnlMovCapasDev_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapasDev.MouseUp
        dragging = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgvCapasDev_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvCapasDev.EditingControlShowing
        ' The editing control can be reused between edits. Removing the Valid handler before
        ' adding it keeps a single subscription, so each key press is checked only once.
        RemoveHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf Valid)
        AddHandler e.Control.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf Valid)
    End Sub

    Private Sub dgvCapasDev_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvCapasDev.CellBeginEdit
        iColum = e.ColumnIndex
    End Sub

    ''' <summary>
    ''' Adds up only the positive CCANTIDAD values. An empty grid or a zero total stops here, and a
    ''' cell that cannot convert to Double is reported by the Catch.
    ''' </summary>
    Private Sub tsbAceptarDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarDev.Click
        Try
            Dim dsuma As Double = 0
            If dgvCapasDev.RowCount = 0 Then
                MsgBox("No hay elemento que agregar", MsgBoxStyle.Information)
            Else
                For i As Integer = 0 To dgvCapasDev.Rows.Count - 1
                    If CDbl(dgvCapasDev.Item("CCANTIDAD", i).Value) > 0 Then
                        dsuma += CDbl(dgvCapasDev.Item("CCANTIDAD", i).Value)
                    End If
                Next
                If dsuma = 0 Then
                    MsgBox("La cantidad no debe ser 0", MsgBoxStyle.Critical)
                Else
                    llenarListaCapas(dsuma)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenarListaCapas(ByRef dsuma As Double)
        Dim t As String = tipoMovimiento
        Dim u As String = sTipoCapa
        ' Lot entries are only built for "Salida" movements of type "LOTES". For anything else,
        ' the total is still written to txtCant and the panel still closes, but lstCapas is left
        ' unchanged.
        If tipoMovimiento = "Salida" And sTipoCapa = "LOTES" Then
            Dim c As clsCapas
            For i As Integer = 0 To dgvCapasDev.RowCount - 1
                ' Rows with a zero quantity are skipped. Each remaining row becomes one clsCapas
                ' entry carrying its lot, dates, layer id and folio, plus the current product,
                ' warehouse and production order.
                If dgvCapasDev.Item("CCANTIDAD", i).Value > 0 Then
                    c = New clsCapas
                    c.sNumeroLote = dgvCapasDev.Item("LOTEPROD", i).Value
                    c.sFechaFabricacion = dgvCapasDev.Item("CFECHAFABRICACION", i).Value
                    c.sFechaCaducidad = dgvCapasDev.Item("CFECHACADUCIDAD", i).Value
                    c.dUnidades = dgvCapasDev.Item("CCANTIDAD", i).Value
                    c.sCodigoP = TxtProd.Text.Trim
                    c.sCodigoA = TxtAlm.Text.Trim
                    c.iIdCapas = dgvCapasDev.Item("CIDCAPA", i).Value
                    c.sOrdProd = CmbOrdPro.Text.Trim
                    c.sFolioDoc = dgvCapasDev.Item("CFOLIO", i).Value
                    lstCapas.Add(c)
                End If
            Next
        End If
        ' The total is formatted with a leading zero, no parentheses and no digit grouping. For
        ' example, 0.5 with 2 decimals shows as "0.50".
        txtCant.Text = FormatNumber(dsuma, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
        pnlMovCapasDev.Visible = False
        grbDetalle.Enabled = True
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
    End Sub

#End Region

#Region "Series"

    ''' <summary>
    ''' Column 3 holds the "1"/"0" selection flag of each serial row. Ds counts the selected rows
    ''' for every movement type, but lstCapas only grows for "Salida", with one unit per serial.
    ''' </summary>
    Private Sub llenarListaSerie()
        Dim Ds As Integer = 0
        Dim c As clsCapas
        For i As Integer = 0 To dgvSeriesDev.RowCount - 1
            If dgvSeriesDev.Item(3, i).Value = "1" Then
                If tipoMovimiento = "Salida" Then
                    c = New clsCapas
                    c.sPedimento = dgvSeriesDev.Item(5, i).Value
                    c.sCodigoP = TxtProd.Text.Trim
                    c.sCodigoA = TxtAlm.Text.Trim
                    c.sOrdProd = CmbOrdPro.Text.Trim
                    c.iIdCapas = dgvSeriesDev.Item(4, i).Value
                    c.sCostoCapa = dgvSeriesDev.Item(12, i).Value
                    c.dUnidades = 1
                    c.sFolioDoc = dgvSeriesDev.Item(6, i).Value
                    lstCapas.Add(c)
                End If
                Ds += 1
            End If
        Next
        ' With nothing selected, txtCant keeps its old value and the panel still closes.
        If Ds = 0 Then
            MsgBox("No existen series para agregar", MsgBoxStyle.Information)
        Else
            txtCant.Text = FormatNumber(Ds, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
        End If
        pnlSeriesDev.Visible = False
        grbDetalle.Enabled = True
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
    End Sub

    Private Sub tsbCancelarSerieDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelarSerieDev.Click
        pnlSeriesDev.Visible = False
        grbDetalle.Enabled = True
        grbEncabezado.Enabled = True
        tstMenu.Enabled = True
    End Sub

    Private Sub dgvSeriesDev_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeriesDev.CellContentClick
        If e.ColumnIndex = 2 Then
            ' The column 2 icon and the column 3 flag are switched together, so the picture always
            ' matches the flag that totalSel and llenarListaSerie read.
            If dgvSeriesDev.CurrentRow.Cells(3).Value = "0" Then
                dgvSeriesDev.CurrentRow.Cells(2).Value = My.Resources.si
                dgvSeriesDev.CurrentRow.Cells(3).Value = "1"
            Else
                dgvSeriesDev.CurrentRow.Cells(2).Value = My.Resources.nada
                dgvSeriesDev.CurrentRow.Cells(3).Value = "0"
            End If
            totalSel()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the selected count from scratch by adding up the "1"/"0" flags, so it stays correct
    ''' however many times a row is toggled.
    ''' </summary>
    Private Sub totalSel()
        Dim s As Integer = 0
        For i As Integer = 0 To dgvSeriesDev.RowCount - 1
            s += CInt(dgvSeriesDev.Item(3, i).Value)
        Next
        txtCantidadSerie.Text = s
    End Sub

    Private Sub dgvSeriesDev_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSeriesDev.KeyDown
        If e.KeyCode = 32 Then 'Tecla Espacio
            If dgvSeriesDev.CurrentCell.ColumnIndex = 2 Then
                If dgvSeriesDev.CurrentRow.Cells(3).Value = "0" Then
                    dgvSeriesDev.CurrentRow.Cells(2).Value = My.Resources.si
                    dgvSeriesDev.CurrentRow.Cells(3).Value = "1"
                Else
                    dgvSeriesDev.CurrentRow.Cells(2).Value = My.Resources.nada
                    dgvSeriesDev.CurrentRow.Cells(3).Value = "0"
                End If
            End If
            ' The count is refreshed on every space press, even when the current cell is outside
            ' column 2.
            totalSel()
        End If
    End Sub

    Private Sub btnSelecTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecTodo.Click
        Try
            Dim conta As Integer = 0
            ' Marks the first rows up to the smaller of txtCantProd and txtExis. For example, 10
            ' against 6 marks rows 0 to 5. Rows past that count keep their previous flags.
            Dim c As Integer = txtCantProd.Text
            Dim x As Integer = txtExis.Text
            If c > x Then
                c = x
            End If
            For i As Integer = 0 To c - 1
                dgvSeriesDev.Item(2, i).Value = My.Resources.si
                dgvSeriesDev.Item(3, i).Value = "1"
                ' The count shown here adds up the column 1 values of the marked rows rather than
                ' the flags. If the grid has fewer rows than the target, the indexer throws and
                ' the Catch shows the message.
                conta += CInt(dgvSeriesDev.Item(1, i).Value)
            Next
            txtCantidadSerie.Text = conta
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tsbAceptarSerieDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarSerieDev.Click
        If dgvSeriesDev.RowCount = 0 Then
            MsgBox("No hay elementos para agregar", MsgBoxStyle.OkOnly)
        Else
            llenarListaSerie()
        End If
    End Sub

#End Region


    Private Sub txtCodConcep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodConcep.KeyDown
        ' Key code 112 is F1 and codes 65 to 90 are the letter keys, so typing a letter in the
        ' concept box also opens the search.
        If e.KeyCode = 112 Or (e.KeyValue >= 65 And e.KeyValue <= 90) Then
            buscaConcepto()
        End If
    End Sub

    Private Sub TxtTipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTipo.KeyDown
        ' For the type, warehouse and product boxes, F1 or a top-row digit key (codes 48 to 57)
        ' opens the search.
        If e.KeyCode = 112 Or (e.KeyValue >= 48 And e.KeyValue <= 57) Then
            OdbConnection.sTextoF3 = TxtTipo.Text
            buscaTipo()
        End If
    End Sub

    Private Sub TxtAlm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAlm.KeyDown
        If e.KeyCode = 112 Or (e.KeyValue >= 48 And e.KeyValue <= 57) Then
            buscaAlmacen()
        End If
    End Sub

    Private Sub TxtProd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProd.KeyDown
        If e.KeyCode = 112 Or (e.KeyValue >= 48 And e.KeyValue <= 57) Then
            ' Reuses the product button's click handler, passing the key event arguments as its
            ' EventArgs.
            btnProd_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Empty handler; searches from this box are started by the KeyDown handler instead.
    ''' </summary>
    Private Sub txtCodConcep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodConcep.TextChanged

    End Sub

    Private Sub TxtTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTipo.TextChanged

    End Sub


End Class
End Namespace
