' Manages partial deliveries for the selected order detail: it adds them, starts their save,
' deletes them and edits their dates in the dgvEntregasP grid. tstCrearEP_Click reads the current
' rows of dgvDetallesP and dgvPedidos and appends one row to the in-memory table
' dttDatosEntregasP, and tstGuardarCambiosEP_Click starts BackgroundWorker5 while the form is
' locked. The grid handlers share two rules: a row whose embarque is 1 is locked, and dates are
' compared with the server date plus one day. The datCargados flag gates CellEnter and CellLeave,
' and it is set to 0 before the worker starts.
Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Checks the typed partial quantity against the pending quantity, then appends a delivery row
    ''' built from the selected detail and order, unless the box rule below rejects it.
    ''' </summary>
    Private Sub tstCrearEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstCrearEP.Click
        Dim valorParcial As Decimal = 0
        ' A lone "." is excluded because converting it to Decimal would throw; an empty box leaves
        ' the value at 0 and is rejected as zero.
        If txtDCantPar.Text <> "" And txtDCantPar.Text <> "." Then
            valorParcial = txtDCantPar.Text
        End If

        If valorParcial = 0 Then
            txtDCantPar.Text = ""
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad parcial no puede ser cero", 2)
            txtDCantPar.Focus()
        ElseIf valorParcial > CDec(txtDCantSur.Text) Then
            txtDCantPar.SelectAll()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad parcial no puede ser mayor a la cantidad pendiente por surtir", 2)
            txtDCantPar.Focus()
        Else
            ' Both grids must have a current row here, because every value below is read from
            ' those two rows.
            Dim pos As Int16 = dgvDetallesP.CurrentRow.Index, posP As Int16 = dgvPedidos.CurrentRow.Index
            Dim cidDocum As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("CIDDOCUM01").Index, pos).Value)
            Dim cidMovim As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("CIDMOVIM01").Index, pos).Value)
            Dim folioP As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("folioD").Index, pos).Value)
            Dim codigoC As String = Trim(dgvPedidos.Item(dgvPedidos.Columns.Item("CCODIGOC01").Index, posP).Value)
            Dim nombreC As String = Trim(dgvPedidos.Item(dgvPedidos.Columns.Item("nombreP").Index, posP).Value)
            Dim fechaAnt As Date = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("fechaD").Index, pos).Value)
            Dim fReceptor As Date = dtpDFechaEP.Text

            Dim documento As Double = Trim(txtDCantPar.Text)
            Dim fechaActual As Date = ICLSLlenaControl.FechaServer
            ' The old and new price columns both start from the same PRECIO value, so a new row
            ' records no price change.
            Dim precioAnt As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("PRECIO").Index, pos).Value)
            Dim precioNvo As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("PRECIO").Index, pos).Value)
            ' CIMPORTE01 is used as the unit the quantity must be a whole multiple of, and 0 means
            ' no such unit.
            Dim monto As Double = Trim(dgvDetallesP.Item(dgvDetallesP.Columns.Item("CIMPORTE01").Index, pos).Value)

            ' Reads configuration entry 15 for document type 101 and converts it to Boolean, so it
            ' decides whether the multiple check below applies.
            Dim validar As Boolean = ICLSDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident = 15 AND ctipodoc = 101", "S")
            Select Case validar
                Case True
                    If monto = 0 Then
                        ' ident 0 and embarque 0 mark the row as not shipped, so the delete and
                        ' date-edit handlers below still accept it.
                        Dim fila As DataRow = dttDatosEntregasP.NewRow
                        fila("ident") = 0
                        fila("IDDOC") = cidDocum
                        fila("IDMOV") = cidMovim
                        fila("FPEDIDO") = folioP
                        fila("CODIGOC") = codigoC
                        fila("NOMBREC") = nombreC
                        fila("FECHAANT") = fechaAnt
                        fila("FECHANUE") = fReceptor
                        fila("CANTIDAD") = documento
                        fila("LOGACT") = fechaActual
                        fila("PRECIOANT") = precioAnt
                        fila("PRECIONVO") = precioNvo
                        fila("embarque") = 0
                        fila("OBSERVA") = txtDObserva.Text
                        fila("FECHAR") = fReceptor
                        ' CANTIDADR holds the quantity as text with two decimals and a leading
                        ' zero, for example 0.5 becomes "0.50".
                        fila("CANTIDADR") = FormatNumber(documento, 2, TriState.True, TriState.False, TriState.UseDefault)
                        dttDatosEntregasP.Rows.Add(fila)
                        ' Resetting the box to "0" means pressing the button again is rejected as
                        ' zero until a new quantity is typed.
                        txtDCantPar.Text = "0"
                    Else
                        ' Accepts the quantity only when it is an exact multiple of the unit: with
                        ' a unit of 12, 24 passes and 25 leaves 25 mod 12 = 1.
                        If Decimal.Parse(documento) Mod Decimal.Parse(monto) = 0 Then
                            Dim fila As DataRow = dttDatosEntregasP.NewRow
                            fila("ident") = 0
                            fila("IDDOC") = cidDocum
                            fila("IDMOV") = cidMovim
                            fila("FPEDIDO") = folioP
                            fila("CODIGOC") = codigoC
                            fila("NOMBREC") = nombreC
                            fila("FECHAANT") = fechaAnt
                            fila("FECHANUE") = fReceptor
                            fila("CANTIDAD") = documento
                            fila("LOGACT") = fechaActual
                            fila("PRECIOANT") = precioAnt
                            fila("PRECIONVO") = precioNvo
                            fila("embarque") = 0
                            fila("OBSERVA") = txtDObserva.Text
                            fila("FECHAR") = fReceptor
                            fila("CANTIDADR") = FormatNumber(documento, 2, TriState.True, TriState.False, TriState.UseDefault)
                            dttDatosEntregasP.Rows.Add(fila)
                            txtDCantPar.Text = "0"
                        Else
                            txtDCantPar.SelectAll()
                            ' Suggests the next higher multiple, so 25 with a unit of 12 gives
                            ' (Truncate(25/12)+1)*12 = (2+1)*12 = 36.
                            txtDCantPar.Focus() : ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad no cuadra a cajas, cantidad sugerida: " & (System.Math.Truncate(documento / monto) + 1) * monto, 2)
                        End If
                    End If
                ' When the check is off, the row is added exactly as in the accepted cases above,
                ' with no multiple test.
                Case False
                    Dim fila As DataRow = dttDatosEntregasP.NewRow
                    fila("ident") = 0
                    fila("IDDOC") = cidDocum
                    fila("IDMOV") = cidMovim
                    fila("FPEDIDO") = folioP
                    fila("CODIGOC") = codigoC
                    fila("NOMBREC") = nombreC
                    fila("FECHAANT") = fechaAnt
                    fila("FECHANUE") = fReceptor
                    fila("CANTIDAD") = documento
                    fila("LOGACT") = fechaActual
                    fila("PRECIOANT") = precioAnt
                    fila("PRECIONVO") = precioNvo
                    fila("embarque") = 0
                    fila("OBSERVA") = txtDObserva.Text
                    fila("FECHAR") = fReceptor
                    fila("CANTIDADR") = FormatNumber(documento, 2, TriState.True, TriState.False, TriState.UseDefault)
                    dttDatosEntregasP.Rows.Add(fila)
                    txtDCantPar.Text = "0"
            End Select
        End If
        ' This check runs after any of the branches above, so an empty detail date clears the
        ' quantity box even after a row was added.
        If txtDFechaEnt.Text = "" Then
            txtDCantPar.Text = ""
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de seleccionar alguno de los detalles del pedido del cual desea crear entregas parciales", 2)
        End If
    End Sub

    ''' <summary>
    ''' Only checks that the table exists, not that it has rows, before locking the form and
    ''' starting the background save.
    ''' </summary>
    Private Sub tstGuardarCambiosEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardarCambiosEP.Click
        If dttDatosEntregasP IsNot Nothing Then
            ' Setting datCargados to 0 turns off the CellEnter and CellLeave handling until the
            ' flag is set back to 1.
            datCargados = 0
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
            ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker5.RunWorkerAsync()
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existen datos de entrega para guardar", 2)
        End If
    End Sub

    Private Sub tstEliminarEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminarEP.Click
        If dgvEntregasP.Rows.Count > 0 Then
            ' Rows with embarque 1 are skipped with no message; the text is trimmed and compared
            ' with 1 as a number.
            If Trim(dgvEntregasP.Item("embarque", dgvEntregasP.CurrentCell.RowIndex).Value) <> 1 Then
                Dim fechaNuev As String = dgvEntregasP.Item("fechanue", dgvEntregasP.CurrentCell.RowIndex).Value
                ' The delivery date must be strictly after tomorrow: with a server date of the
                ' 10th, a row dated the 12th can be deleted but one dated the 11th cannot.
                If fechaNuev > DateAdd("d", 1, ICLSLlenaControl.FechaServer.Date) Then
                    ' The bound row is deleted from the table (Mono's grid would only drop its own row),
                    ' so the save finds it deleted.
                    CType(dgvEntregasP.CurrentRow.DataBoundItem, DataRowView).Delete()
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se puede eliminar por que la fecha de entrega parcial es menor a la actual.", 2)
                End If
            End If
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Actualmente no tiene entregas parciales activas", 2)
        End If
    End Sub

    ''' <summary>
    ''' Opens the dtpFechaCam picker over the clicked date cell: column 7 is for moving later
    ''' deliveries, column 9 for deliveries due by tomorrow.
    ''' </summary>
    Private Sub dgvEntregasP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntregasP.CellClick
        ' Turns the screen cursor position into form coordinates using fixed offsets, so that py
        ' can be compared with the grid's top edge.
        Dim px As Integer = System.Windows.Forms.Cursor.Position.X - Location.X - 8
        Dim py As Integer = System.Windows.Forms.Cursor.Position.Y - Location.Y - 30
        If e.RowIndex <> -1 Then
            If e.ColumnIndex = 7 Then
                If Trim(dgvEntregasP.Item("embarque", e.RowIndex).Value) <> 1 Then
                    ' Each 22-pixel band below the grid top matches one of the first four rows, so
                    ' py 50 pixels below the top puts the picker at +44. Values exactly on 22, 44,
                    ' 66 or 88, or past 110, leave the picker where it was.
                    If py - dgvEntregasP.Location.Y > 22 And py - dgvEntregasP.Location.Y < 44 Then
                        dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 520, dgvEntregasP.Location.Y + 22)
                    End If
                    If py - dgvEntregasP.Location.Y > 44 And py - dgvEntregasP.Location.Y < 66 Then
                        dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 520, dgvEntregasP.Location.Y + 44)
                    End If
                    If py - dgvEntregasP.Location.Y > 66 And py - dgvEntregasP.Location.Y < 88 Then
                        dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 520, dgvEntregasP.Location.Y + 66)
                    End If
                    If py - dgvEntregasP.Location.Y > 88 And py - dgvEntregasP.Location.Y < 110 Then
                        dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 520, dgvEntregasP.Location.Y + 88)
                    End If
                    ' visibleDTPFecha and fechaOriginal keep, at form level, whether the picker
                    ' was opened and which date the cell held before the edit.
                    visibleDTPFecha = 0
                    fechaOriginal = dgvEntregasP.Item(e.ColumnIndex, e.RowIndex).Value

                    If fechaOriginal > DateAdd("d", 1, ICLSLlenaControl.FechaServer.Date) Then
                        dtpFechaCam.Visible = True
                        ' MinDate is first lowered so that setting Text to an earlier date does
                        ' not fail. Raising it to the original date then allows only later dates.
                        dtpFechaCam.MinDate = "01/01/1753"
                        dtpFechaCam.Text = fechaOriginal
                        dtpFechaCam.MinDate = fechaOriginal
                        visibleDTPFecha = 1
                        dtpFechaCam.Select()
                    Else
                        dtpFechaCam.Visible = False
                    End If

                End If
            End If
            ' Column 9 does not check embarque; it needs a date no later than tomorrow and a
            ' CANTIDADR value other than 0.
            If e.ColumnIndex = 9 Then
                Dim fechaNuev As String = dgvEntregasP.Item("fechanue", e.RowIndex).Value
                If fechaNuev <= DateAdd("d", 1, ICLSLlenaControl.FechaServer.Date) Then
                    If Trim(dgvEntregasP.Item("cantidadr", e.RowIndex).Value) <> 0 Then
                        If py - dgvEntregasP.Location.Y > 22 And py - dgvEntregasP.Location.Y < 44 Then
                            dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 640, dgvEntregasP.Location.Y + 22)
                        End If
                        If py - dgvEntregasP.Location.Y > 44 And py - dgvEntregasP.Location.Y < 66 Then
                            dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 640, dgvEntregasP.Location.Y + 44)
                        End If
                        If py - dgvEntregasP.Location.Y > 66 And py - dgvEntregasP.Location.Y < 88 Then
                            dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 640, dgvEntregasP.Location.Y + 66)
                        End If
                        If py - dgvEntregasP.Location.Y > 88 And py - dgvEntregasP.Location.Y < 110 Then
                            dtpFechaCam.Location = New Point(dgvEntregasP.Location.X + 640, dgvEntregasP.Location.Y + 88)
                        End If

                        visibleDTPFecha = 0
                        fechaOriginal = dgvEntregasP.Item(e.ColumnIndex, e.RowIndex).Value

                        ' The picker shows the original date only if it is after today, otherwise
                        ' today, and it never allows a date before today.
                        If fechaOriginal > ICLSLlenaControl.FechaServer.Date Then
                            dtpFechaCam.MinDate = "01/01/1753"
                            dtpFechaCam.Text = fechaOriginal
                            dtpFechaCam.MinDate = ICLSLlenaControl.FechaServer.Date
                        Else
                            dtpFechaCam.MinDate = "01/01/1753"
                            dtpFechaCam.Text = ICLSLlenaControl.FechaServer.Date
                            dtpFechaCam.MinDate = ICLSLlenaControl.FechaServer.Date
                        End If

                        dtpFechaCam.Visible = True
                        visibleDTPFecha = 1
                        dtpFechaCam.Select()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the whole grid editable only when entering column 0 or 7 of a row that is not shipped
    ''' and is dated after tomorrow; any other cell sets it back to read-only.
    ''' </summary>
    Private Sub dgvEntregasP_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntregasP.CellEnter
        If datCargados = 1 Then
            If e.ColumnIndex = 7 Or e.ColumnIndex = 0 Then
                ' The embarque value comes from the current cell's row, but the date comes from
                ' e.RowIndex.
                If Trim(dgvEntregasP.Item("embarque", dgvEntregasP.CurrentCell.RowIndex).Value) <> 1 Then
                    Dim fechaNuev As String = dgvEntregasP.Item("fechanue", e.RowIndex).Value
                    If (fechaNuev > DateAdd("d", 1, ICLSLlenaControl.FechaServer.Date)) Then
                        dgvEntregasP.ReadOnly = False
                    Else
                        dgvEntregasP.ReadOnly = True
                    End If
                Else
                    dgvEntregasP.ReadOnly = True
                End If
            Else
                dgvEntregasP.ReadOnly = True
            End If
        End If
    End Sub

    Private Sub dgvEntregasP_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEntregasP.CellLeave
        ' Clears the message area each time a cell is left, but only while datCargados is 1.
        If datCargados = 1 Then ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
    End Sub


End Class
End Namespace
