' Lets the user pick a product or a client, loads the LISTA_V2 rows that link that product to its
' clients (or that client to its products) into one grid, and lets the user set carta_a, revision
' and fecha_ca per row before writing the changes back. A code is resolved either through the F3
' search form, whose results are read back from FrmGen002_Busquedas, or by a direct query when the
' code box loses focus; BbanderaF3 keeps the two paths from both running for one F3 press. dtLista
' is the grid's source: each load calls AcceptChanges, so only later edits leave rows Modified,
' and saving sends one UPDATE per Modified row on BackgroundWorker1. datCargados stays 0 while a
' list is being bound, so grid events do not read half-loaded rows.
Namespace COMERCIAL
Public Class FrmIng12

    Dim ICLSLlenaControl    As New CLSLlenaControl
    Dim ICLSDevuelveDts     As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas    As New ClsManttoTablas
    ''' <summary>
    ''' Grid data source, replaced on every load. Its Clone (columns only, no rows) is bound to
    ''' empty the grid, and its row states decide which rows GuardarModificaciones writes.
    ''' </summary>
    Dim dtLista             As New DataTable
    ''' <summary>
    ''' Product id as text; it is joined unquoted into the WHERE of CargarListaClientes, so it must
    ''' hold a numeric id.
    ''' </summary>
    Dim idProd              As String
    ''' <summary>
    ''' Client id as text, joined unquoted into CargarListaProductos; set to "0" when a client
    ''' lookup finds nothing.
    ''' </summary>
    Dim idClien             As String
    ''' <summary>
    ''' carta_a value of the row last shown by MostrarDatosLista or last toggled in
    ''' CellContentClick; clicks compare the new checkbox state against it to detect a real change.
    ''' </summary>
    Dim cartaA              As Boolean
    ''' <summary>
    ''' 0 while a list is loading and 1 once it is bound and cleaned; SelectionChanged and
    ''' CellContentClick act only at 1. If a load throws, it stays 0.
    ''' </summary>
    Dim datCargados         As Byte = 0
    ''' <summary>
    ''' Set to 1 by F3 in either code box so the LostFocus caused by the following TAB skips a
    ''' second lookup; any other key resets it to 0.
    ''' </summary>
    Dim BbanderaF3          As Byte = 0
    Dim rutactual           As String
    Dim rutatemp            As String
    Dim bAplicaTodos        As Boolean = False

    ''' <summary>
    ''' Points to the same DataSet whose first table is dtLista, so it sees the same edits rather
    ''' than holding a separate copy.
    ''' </summary>
    Dim dtListaClone        As DataSet 'Respaldo
    ''' <summary>
    ''' Picker text taken at load and again when the apply-to-all box is ticked.
    ''' </summary>
    Dim sfecha              As String
    Private Sub FRMING12_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FRMING12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        ' Keeps everything before the last backslash of the company path; rutactual must contain a
        ' backslash, otherwise Mid gets a negative length and raises an error.
        rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        ' The connection is opened for the company path before any lookup on this form runs.
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Liberación de documento requerido")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeSistema)

        sfecha = dtpFecha.Text
    End Sub
    ''' <summary>
    ''' Runs the F3 product search and, when a product is chosen, loads the clients linked to it.
    ''' The grid is emptied first and the client code cleared, because the grid is about to switch
    ''' to a product-based list.
    ''' </summary>
    Private Sub ConsultaProducto()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeError)

        If dgvListaClientes.Rows.Count > 0 Then
            Dim tempTable As DataTable = dtLista.Clone()
            dgvListaClientes.DataSource = tempTable
            txtCCliente.Text = ""
        End If
        Try

            ' These shared fields tell the search form which columns, table and base condition to
            ' use: product code, name and id from mgw10005.
            OdbConnection.GCampo1 = "CCODIGOP01"
            OdbConnection.GCampo2 = "CNOMBREP01"
            OdbConnection.GCampo3 = "CIDPRODU01"
            OdbConnection.Gtabla = "mgw10005"
            OdbConnection.GCondicion = "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND"
            ICLSConfiguraControl.BuscaF3(txtCProducto, 1, 0, Nothing)
            ' The code is written before the name because TextChanged on the code box clears the
            ' name box; the reverse order would wipe the name just set.
            txtCProducto.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNomProducto.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            idProd = Trim(FrmGen002_Busquedas.Gidentificador)

            ' An empty description means nothing was chosen in the search, so the grid stays
            ' empty.
            If txtNomProducto.Text <> "" Then
                CargarListaClientes()
                txtCCliente.Text = ""

            Else
            End If
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", CLSLlenaControl.cMensajeOK)
            ' Unlocks the form that cmdF3Productos_Click locked; the F3-key path reaches here too
            ' and simply unlocks an already unlocked form.
            ICLSLlenaControl.BloqueaControl(Me, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub txtCProducto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProducto.KeyDown
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeError)

        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 1
            ' The TAB after the search moves focus on; LostFocus then sees BbanderaF3 = 1 and does
            ' not query again.
            ConsultaProducto()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCProducto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProducto.KeyPress
        ' Enter acts as TAB, which raises LostFocus and so the typed-code lookup.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.LostFocus
        Try
            ' Runs only when focus left without F3, i.e. the code was typed.
            If BbanderaF3 = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeOK)

                If txtCProducto.Text <> "" Then
                    Dim dtResultado As New DataSet
                    ' Apostrophes are removed before the code is quoted into the WHERE text; only
                    ' the first returned row is used.
                    dtResultado = ICLSDevuelveDts.DevuelveDTS("DISTINC CNOMBREP01 AS nombre, CIDPRODU01 AS id", "mgw10005", "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND CCODIGOP01 = " & "'" & Replace(Trim(txtCProducto.Text), "'", "") & "'", 0)
                    If dtResultado.Tables(0).Rows.Count > 0 Then

                        idProd = dtResultado.Tables(0).Rows(0).Item("id").ToString()
                        txtNomProducto.Text = Trim(UCase(dtResultado.Tables(0).Rows(0).Item("nombre").ToString()))
                        CargarListaClientes()
                        ' Clearing the client code also clears the client name through its
                        ' TextChanged handler.
                        txtCCliente.Text = ""
                    Else
                        Dim tempTable As DataTable = dtLista.Clone()
                        dgvListaClientes.DataSource = tempTable
                        txtCCliente.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", CLSLlenaControl.cMensajeError)
                    End If
                ElseIf dgvListaClientes.Rows.Count > 0 Then

                    Dim tempTable As DataTable = dtLista.Clone()
                    dgvListaClientes.DataSource = tempTable
                    txtCCliente.Text = ""

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub txtCProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeError)
        ' A typed change invalidates the name; ConsultaProducto relies on this order when it fills
        ' both boxes.
        txtNomProducto.Text = ""

    End Sub
    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Close()
    End Sub

    Private Sub cmdF3Productos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Productos.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", CLSLlenaControl.cMensajeActivo)

        ICLSLlenaControl.BloqueaControl(Me, True)
        ConsultaProducto()
    End Sub
    ''' <summary>
    ''' Loads every LISTA_V2 row for idProd with client code and name. The LEFT JOIN keeps link rows
    ''' even when mgw10002 has no matching client, leaving code and name null.
    ''' </summary>
    Private Sub CargarListaClientes()
        datCargados = 0
        Try

            Dim dtResultado As New DataSet
            dtResultado = ICLSDevuelveDts.DevuelveDTS("M2.ccodigoc01 AS codigo, M2.crazonso01 AS nombre, L.clientepro, L.carta_a, L.revision, L.fecha_ca, L.cidclien01, L.cidprodu01", "LISTA_V2 L LEFT JOIN mgw10002 M2 ON L.cidclien01 = M2.cidclien01", "WHERE CIDPRODU01 = " & idProd & " ORDER BY M2.CCODIGOC01", 0)
            dtListaClone = dtResultado
            dtLista = dtResultado.Tables(0)
            dgvListaClientes.DataSource = dtLista

            If dgvListaClientes.Rows.Count > 0 Then
                'Eliminar espacios en blanco de los campos char(no se eliminan automaticamente)
                ICLSLlenaControl.TrimDataGridView(dgvListaClientes)
                'Reemplazar campos vacios de fecha
                CambiarFechasVacias(dgvListaClientes)
                ' Trimming and blanking dates edit the rows; accepting here resets them to
                ' Unchanged so those cleanups are not treated as user edits and saved.
                dtLista.AcceptChanges()
                ' Setting Checked raises CheckedChanged when the box was ticked, so setCheckBox
                ' then runs over the newly loaded rows.
                chkAplicarModif.Checked = False
                chkAplicarModif.Enabled = True
                ' After binding, CurrentRow is the first row, so its values fill the revision box
                ' and date picker.
                MostrarDatosLista(dgvListaClientes.CurrentRow.Cells("carta_a").Value, dgvListaClientes.CurrentRow.Cells("revision").Value, dgvListaClientes.CurrentRow.Cells("fecha_ca").Value)
            Else
                chkAplicarModif.Checked = False
                chkAplicarModif.Enabled = False
            End If

            datCargados = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as CargarListaClientes but keyed on idClien, with product code and name; the
    ''' INNER JOIN drops link rows whose product is missing from mgw10005.
    ''' </summary>
    Private Sub CargarListaProductos()
        datCargados = 0
        Try

            Dim dtResultado As New DataSet
            dtResultado = ICLSDevuelveDts.DevuelveDTS("P.CCODIGOP01 AS codigo, P.CNOMBREP01 AS nombre, L.clientepro, L.carta_a, L.revision, L.fecha_ca, L.cidclien01, L.cidprodu01", "LISTA_V2 L INNER JOIN mgw10005 P ON P.CIDPRODU01 = L.CIDPRODU01", "WHERE L.CIDCLIEN01 = " & idClien & " ORDER BY CCODIGOP01", 0)
            dtListaClone = dtResultado
            dtLista = dtResultado.Tables(0)
            dgvListaClientes.DataSource = dtLista

            If dgvListaClientes.Rows.Count > 0 Then
                'Eliminar espacios en blanco de los campos char(no se eliminan automaticamente)
                ICLSLlenaControl.TrimDataGridView(dgvListaClientes)
                'Reemplazar campos vacios de fecha
                CambiarFechasVacias(dgvListaClientes)
                dtLista.AcceptChanges()
                chkAplicarModif.Checked = False
                chkAplicarModif.Enabled = True
                MostrarDatosLista(dgvListaClientes.CurrentRow.Cells("carta_a").Value, dgvListaClientes.CurrentRow.Cells("revision").Value, dgvListaClientes.CurrentRow.Cells("fecha_ca").Value)
            Else
                chkAplicarModif.Checked = False
                chkAplicarModif.Enabled = False
            End If

            datCargados = 1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 1
            ' Mirrors the product box: search, then TAB, with BbanderaF3 blocking the duplicate
            ' LostFocus lookup.
            ConsultaCliente()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCliente.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.LostFocus
        Try
            If BbanderaF3 = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeOK)
                If txtCCliente.Text <> "" Then
                    Dim dtResultado As New DataSet
                    ' Only client types 1 and 2 are accepted, the same filter the F3 search uses.
                    dtResultado = ICLSDevuelveDts.DevuelveDTS("DISTINC CRAZONSO01 AS nombre, CIDCLIEN01 AS id", "mgw10002", "WHERE CCODIGOC01 = " & "'" & Replace(Trim(txtCCliente.Text), "'", "") & "' AND (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2)", 0)
                    If dtResultado.Tables(0).Rows.Count > 0 Then

                        idClien = dtResultado.Tables(0).Rows(0).Item("id").ToString()
                        txtNomCliente.Text = Trim(UCase(dtResultado.Tables(0).Rows(0).Item("nombre").ToString()))
                        CargarListaProductos()
                        ' Clearing the product code also clears the product name through its
                        ' TextChanged handler.
                        txtCProducto.Text = ""
                    Else
                        idClien = "0"
                        Dim tempTable As New DataTable
                        tempTable = dtLista.Clone()
                        dgvListaClientes.DataSource = tempTable
                        txtCProducto.Text = ""
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", CLSLlenaControl.cMensajeError)
                    End If
                ElseIf dgvListaClientes.Rows.Count > 0 Then

                    Dim tempTable As DataTable = dtLista.Clone()
                    dgvListaClientes.DataSource = tempTable
                    txtCProducto.Text = ""

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub txtCCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeError)
        txtNomCliente.Text = ""
    End Sub

    Private Sub cmdF3Clientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Clientes.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", CLSLlenaControl.cMensajeActivo)

        ICLSLlenaControl.BloqueaControl(Me, True)
        ConsultaCliente()
    End Sub
    ''' <summary>
    ''' Client counterpart of ConsultaProducto: empties the grid, runs the F3 client search and
    ''' loads that client's products.
    ''' </summary>
    Private Sub ConsultaCliente()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeError)

        If dgvListaClientes.Rows.Count > 0 Then
            Dim tempTable As DataTable = dtLista.Clone()
            dgvListaClientes.DataSource = tempTable
            txtCProducto.Text = ""
        End If

        Try

            OdbConnection.GCampo1 = "CCODIGOC01"
            OdbConnection.GCampo2 = "CRAZONSO01"
            OdbConnection.GCampo3 = "CIDCLIEN01"
            OdbConnection.Gtabla = "mgw10002"
            OdbConnection.GCondicion = "WHERE (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2) AND"
            ICLSConfiguraControl.BuscaF3(txtCCliente, CLSConfiguraControl.cTextoMC, 0, Nothing)
            txtCCliente.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNomCliente.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            ' idClien is reset first and set from the search only when a name came back, so a
            ' cancelled search leaves "0".
            idClien = "0"

            If txtNomCliente.Text <> "" Then
                idClien = Trim(FrmGen002_Busquedas.Gidentificador)
                CargarListaProductos()
                txtCProducto.Text = ""
            End If

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", CLSLlenaControl.cMensajeOK)
            ICLSLlenaControl.BloqueaControl(Me, False)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub dgvListaClientes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvListaClientes.SelectionChanged
        ' Binding raises selection changes before cleanup ends, and CurrentRow is Nothing on an
        ' empty grid; both cases are skipped.
        If datCargados = 1 AndAlso dgvListaClientes.CurrentRow IsNot Nothing Then

            MostrarDatosLista(dgvListaClientes.CurrentRow.Cells("carta_a").Value, dgvListaClientes.CurrentRow.Cells("revision").Value, dgvListaClientes.CurrentRow.Cells("fecha_ca").Value)
        End If
    End Sub
    ''' <summary>
    ''' Copies a row's values into cartaA, the revision box and the picker; the grid values are
    ''' converted to Boolean and String on the call.
    ''' </summary>
    Private Sub MostrarDatosLista(ByVal carta As Boolean, ByVal revision As String, ByVal fecha As String)
        cartaA = carta
        txtRevision.Text = revision
        ' A date whose text is only this midnight time with no date part counts as no date, and
        ' the picker is reset instead. The match is on the exact culture-formatted text.
        If fecha <> "12:00:00 a.m." Then
            dtpFecha.Text = fecha
        Else
            dtpFecha.ResetText()
        End If
    End Sub

    ''' <summary>
    ''' Blanks DateTime cells whose value compares equal to "30/12/1899", a string compared through
    ''' late-bound conversion.
    ''' </summary>
    Sub CambiarFechasVacias(ByRef miDataGrid As DataGridView)
        Dim i, j As Integer

        ' Rows run to Count - 2, so the last grid row is never visited. With the eight selected
        ' columns, j runs 0 to 5, which reaches fecha_ca at index 5 and skips the two id columns.
        For i = 0 To miDataGrid.Rows.Count - 2
            For j = 0 To miDataGrid.Columns.Count - 3
                If Not IsDBNull(miDataGrid.Rows(i).Cells(j).Value) Then
                    If miDataGrid.Rows(i).Cells(j).ValueType.ToString = "System.DateTime" Then
                        If miDataGrid.Rows(i).Cells(j).Value = "30/12/1899" Then
                            miDataGrid.Rows(i).Cells(j).Value = ""
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Writes revision to a row and adjusts fecha_ca from the change in the carta_a check: the
    ''' pending edited value is read as display text into bandera and compared with cartaA, the
    ''' row's earlier state.
    ''' </summary>
    Private Sub GuardarDatosGrid(ByVal indiceRow As Integer, ByVal revision As String, ByVal fecha As DateTime)
        Dim bandera As String = ""

        'Actualiza datos
        bandera = dgvListaClientes.Item("carta_a", indiceRow).GetEditedFormattedValue(indiceRow, DataGridViewDataErrorContexts.Display)
        dgvListaClientes.Item("revision", indiceRow).Value = revision
        If cartaA = True Then
            ' Ticked before and unticked now: the date is cleared.
            If bandera = False Then
                dgvListaClientes.Item("fecha_ca", indiceRow).Value = ""
            Else
                If dgvListaClientes.Item("fecha_ca", indiceRow).Value <> fecha Then
                End If
            End If
        Else
            ' Unticked before and ticked now: the row gets the given date.
            If bandera Then
                dgvListaClientes.Item("fecha_ca", indiceRow).Value = fecha
            End If
        End If
    End Sub


    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", CLSLlenaControl.cMensajeOK)
        tstMenu.Focus()

        ' In VB comparing a String with Nothing matches "", so this reduces to either code box
        ' being non-empty.
        If txtCCliente.Text <> "" Or txtCProducto.Text <> "" Or txtCCliente.Text <> Nothing Or txtCProducto.Text <> Nothing Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", CLSLlenaControl.cMensajeActivo)

            ICLSLlenaControl.BloqueaControl(Me, True)

            If dgvListaClientes.RowCount > 0 Then
                Dim indice As Integer = dgvListaClientes.CurrentRow.Index
                Dim revA As String = txtRevision.Text
                Dim fecha As Date = dtpFecha.Text
                'Finalizar edición de celda para actualizar la DB
                dgvListaClientes.CurrentCell = dgvListaClientes.Item(1, 0)

                ' Saving runs off the UI thread; the form stays locked until RunWorkerCompleted
                ' unlocks it.
                BackgroundWorker1.RunWorkerAsync()
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El cliente o producto no cuenta con al menos una carta de aprobación", CLSLlenaControl.cMensajeError)
                ICLSLlenaControl.BloqueaControl(Me, False)
            End If
        Else
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione un cliente o producto", CLSLlenaControl.cMensajeError)
            ICLSLlenaControl.BloqueaControl(Me, False)
        End If

    End Sub
    ''' <summary>
    ''' Sends one UPDATE to lista_V2 for each Modified row of dtLista, keyed by client and product
    ''' id, using FoxPro literals: .T./.F. for carta_a, {} for an empty date and {^yyyy/MM/dd} for a
    ''' set date.
    ''' </summary>
    Private Sub GuardarModificaciones()
        Try

            For Each row As DataRow In dtLista.Rows
                If row.RowState = DataRowState.Modified Then
                    ' carta_a is compared through its text, so only a value whose text is "True"
                    ' gives .T..
                    Dim carta As String = IIf(row.Item("carta_a") = "True", ".T.", ".F.")
                    Dim cFecha As String = ""
                    cFecha = row.Item("fecha_ca")
                    ' A blanked date becomes the empty date literal; any other text is read back
                    ' as a DateTime to format it.
                    If cFecha = "" Then
                        cFecha = "{}"
                    Else
                        Dim fec As DateTime = row.Item("fecha_ca")
                        cFecha = "{^" & fec.ToString("yyyy/MM/dd") & "}"
                    End If
                    ' Apostrophes are removed from revision before quoting it; both ids are
                    ' trimmed and joined unquoted.
                    ICLSManttoTablas.operacion("UPDATE lista_V2 SET carta_a = " & carta & ", revision = '" & Replace(row.Item("revision").ToString(), "'", "") & "', fecha_ca = " & cFecha & " WHERE CIDCLIEN01 = " & Trim(row.Item("cidclien01")) & " AND CIDPRODU01 = " & Trim(row.Item("cidprodu01")))
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rethrowing hands the error to RunWorkerCompleted through e.Error, so AcceptChanges
            ' is skipped and every Modified row, including ones already written, is sent again on
            ' the next save.
            Throw
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        GuardarModificaciones()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error Is Nothing Then
            ' Only after a full success are row states reset, so the next save sends only newer
            ' edits.
            dtLista.AcceptChanges()
        End If
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", CLSLlenaControl.cMensajeOK)
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' When a carta_a checkbox really changes (its pending value differs from cartaA), records the
    ''' new state and stamps that row's fecha_ca with the picker date.
    ''' </summary>
    Private Sub dgvListaClientes_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvListaClientes.CellContentClick

        If e.RowIndex >= 0 Then

            If datCargados = 1 Then
                ' Clicks in other columns and on headers (RowIndex -1) are ignored, as are clicks
                ' while a list is loading.
                If (e.ColumnIndex = dgvListaClientes.Columns("carta_a").Index) Then

                    If cartaA = False Then
                        ' GetEditedFormattedValue returns the checkbox's pending value before the
                        ' grid commits it, so this is the state the click produces.
                        If cartaA <> dgvListaClientes.CurrentCell.GetEditedFormattedValue(e.RowIndex, DataGridViewDataErrorContexts.Commit) Then
                            cartaA = dgvListaClientes.CurrentCell.GetEditedFormattedValue(e.RowIndex, DataGridViewDataErrorContexts.Commit)
                            dgvListaClientes.Item("fecha_ca", e.RowIndex).Value = Date.Parse(dtpFecha.Text)
                            'revisa si el checkbox est seleccionado.
                        End If

                    Else
                        If cartaA <> dgvListaClientes.CurrentCell.GetEditedFormattedValue(e.RowIndex, DataGridViewDataErrorContexts.Formatting) Then
                            cartaA = dgvListaClientes.CurrentCell.GetEditedFormattedValue(e.RowIndex, DataGridViewDataErrorContexts.Formatting)
                            dgvListaClientes.Item("fecha_ca", e.RowIndex).Value = Date.Parse(dtpFecha.Text)
                            'revisa si el checkbox est seleccionado.
                        End If
                    End If

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Ticked: every unticked row from 0 to Count - 2 gets carta_a True and the picker date.
    ''' Unticked: every row from 0 to Count - 1 gets carta_a False, and its date is also set to the
    ''' picker text.
    ''' </summary>
    Private Sub setCheckBox(sender As Object, e As EventArgs) Handles chkAplicarModif.CheckedChanged
        If dgvListaClientes.Rows.Count > 0 Then
            Dim num As Integer = 0
            If chkAplicarModif.Checked = True Then
                sfecha = dtpFecha.Text
                For num = 0 To dgvListaClientes.Rows.Count - 2
                    If dgvListaClientes.Item("carta_a", num).Value = False Then
                        dgvListaClientes.Item("carta_a", num).Value = True
                        dgvListaClientes.Item("fecha_ca", num).Value = dtpFecha.Text
                    End If
                Next
            Else
                For num = 0 To dgvListaClientes.Rows.Count - 1
                    dgvListaClientes.Item("carta_a", num).Value = False
                    dgvListaClientes.Item("fecha_ca", num).Value = dtpFecha.Text
                Next
            End If
        End If
    End Sub

    Private Sub txtRevision_KeyUp(sender As Object, e As EventArgs) Handles txtRevision.KeyUp

        ' Needs more than one grid row; each key release copies the revision text and the picker
        ' date into the current row, marking it Modified for the next save.
        If dgvListaClientes.Rows.Count > 1 Then
            dgvListaClientes.Item("revision", dgvListaClientes.CurrentRow.Index).Value = txtRevision.Text
            dgvListaClientes.Item("fecha_ca", dgvListaClientes.CurrentRow.Index).Value = dtpFecha.Text
        End If
    End Sub


End Class
End Namespace
