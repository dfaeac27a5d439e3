' Builds a batch of pending maquila shipment movements and saves it as one document through
' ClsFuncionesSDK, then marks the source movements as done. On load, a BackgroundWorker runs
' llenar, which only fills dtMaquila; RunWorkerCompleted then binds it to dgvDocumento on the UI
' thread. Clicking a row copies its values into text boxes, and tstAgregar moves them, together
' with hidden ids, into DgvMaquila. buscaTipo sets serie, and tstGuardar wraps cargar between
' iniciaSDK and terminaSDK. After that it reruns llenar synchronously so that saved movements drop
' out of the list.
Namespace COMERCIAL
Public Class FrmApt02

    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iclsDevuelveDts As New CLSdevuelveDts
    Dim iclsLlenaControl As New CLSLlenaControl
    Dim iclsFuncionesSDK As New ClsFuncionesSDK
    Dim iclsManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Written by llenar, either on the worker thread at load or synchronously after a save, and
    ''' read only after llenar has finished. If the query fails it keeps its previous value, which
    ''' is Nothing on first load.
    ''' </summary>
    Dim dtMaquila As DataTable
    ''' <summary>
    ''' Set only by buscaTipo from the search form's code and passed to documentoAltonivel; until a
    ''' type is chosen it is Nothing, and tstNuevo does not reset it.
    ''' </summary>
    Dim serie As String
    Dim idMov1 As String
    Dim k As String
    Private Sub FrmApt02_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    Private Sub FrmMaquilas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iclsConfiguraControl.InicializaForm(Me, "Salidas a maquila")
        k = Format(iclsLlenaControl.FechaServer, "dd/MM/yyyy")
        Me.BackColor = SystemColors.Control
        ' The waiting message stays visible until RunWorkerCompleted clears it.
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento… proceso activo", 2)
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        llenar()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread, so binding the grid here avoids touching controls from the
        ' worker.
        dgvDocumento.DataSource = dtMaquila
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 4)
    End Sub

    Private Sub tstAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click
        Dim fila As Integer
        ' Used as a flag: it stays 0 unless a matching Idmov is found.
        Dim registro As Byte = False
        Try
            If TxtCod.Text <> "" Then
                ' The duplicate check is keyed on the IdMovimiento of dgvDocumento's current row,
                ' so the same movement can never enter the batch twice.
                For i = 0 To DgvMaquila.Rows.Count - 1
                    If (DgvMaquila.Item("Idmov", i).Value = dgvDocumento.Item("IdMovimiento", dgvDocumento.CurrentRow.Index).Value) Then
                        registro = True
                        Exit For
                    End If
                Next
                If registro = False Then
                    ' The first six columns are filled by position from the text boxes, and the
                    ' hidden id columns by name from the source row. cargar later reads Idmov from
                    ' these rows.
                    DgvMaquila.Rows.Add()
                    fila = DgvMaquila.RowCount - 1
                    DgvMaquila.Item(0, fila).Value = TxtCod.Text
                    DgvMaquila.Item(1, fila).Value = TxtNombre.Text
                    DgvMaquila.Item(2, fila).Value = TxtidAlm.Text
                    DgvMaquila.Item(3, fila).Value = txtCant.Text
                    DgvMaquila.Item(4, fila).Value = txtLote.Text
                    DgvMaquila.Item(5, fila).Value = txtNomProv.Text
                    DgvMaquila.Item("idAlm1", fila).Value = dgvDocumento.Item("idAlm", dgvDocumento.CurrentRow.Index).Value
                    DgvMaquila.Item("idProd1", fila).Value = dgvDocumento.Item("idProd", dgvDocumento.CurrentRow.Index).Value
                    DgvMaquila.Item("idUnida1", fila).Value = dgvDocumento.Item("idUnida", dgvDocumento.CurrentRow.Index).Value
                    DgvMaquila.Item("Idmov", fila).Value = dgvDocumento.Item("IdMovimiento", dgvDocumento.CurrentRow.Index).Value

                    ' Clearing TxtCod means a second Add without clicking another row hits the "No
                    ' hay datos" branch.
                    TxtCod.Text = ""
                    TxtNombre.Text = ""
                    TxtidAlm.Text = ""
                    txtNomAlm.Text = ""
                    txtIdProv.Text = ""
                    txtNomProv.Text = ""
                    txtCant.Text = ""
                    txtLote.Text = ""
                Else
                    iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "El registro seleccionado ya esta agregado", 0)
                End If
            Else
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No hay datos para agregar", 3)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llenar()

        Try
            Dim campos As String
            Dim relaciones As String
            Dim condicion As String
            ' Each branch joins the same embarque tables to different catalog tables. The
            ' non-AdminPAQ branch aliases its columns to the AdminPAQ names, so the grid columns
            ' bind the same way in both cases.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                campos = "D.Folio,D.Elaboro,M.Cidprodu01,M5.Ccodigop01,M.Cnombrep01,M.Lote,M.Cantidad,M.Cidalmacen,Ccodigoa01,M3.Cnombrea01,M5.Cidunida01,M.Idmov"
                relaciones = "doc_embarque D INNER JOIN mov_embarque M ON D.folio=M.folio INNER JOIN Mgw10003 M3 ON M.Cidalmacen=M3.Cidalmacen INNER JOIN Mgw10005 M5 ON M.Cidprodu01=M5.Cidprodu01"
                ' MovFinal=0 keeps only movements not yet saved; cargar overwrites MovFinal for
                ' saved rows, which removes them from the next load when the written id is
                ' non-zero.
                condicion = "WHERE smaquila=1 and MovFinal=0"
            Else
                campos = "D.Folio,D.Elaboro,M.Cidprodu01,M5.CCODIGOPRODUCTO as Ccodigop01,M.Cnombrep01 ,M.Lote,M.Cantidad,M.Cidalmacen,CCODIGOALMACEN as Ccodigoa01,M3.CNOMBREALMACEN as Cnombrea01,M5.CIDUNIDADBASE Cidunida01,M.Idmov"
                relaciones = "doc_embarque D INNER JOIN mov_embarque M ON D.folio=M.folio INNER JOIN admAlmacenes M3 ON M.Cidalmacen=M3.Cidalmacen INNER JOIN admProductos M5 ON M.Cidprodu01=M5.CIDPRODUCTO"
                condicion = "WHERE smaquila=1 and MovFinal=0"
            End If
            ' Only the first table of the returned DataSet is used.
            dtMaquila = iclsDevuelveDts.DevuelveDTS(campos, relaciones, condicion, 9).Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvDocumento_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDocumento.CellClick
        Try
            ' Guards against clicks on an empty grid, where CurrentRow would be unusable.
            If dgvDocumento.RowCount = 0 Then Exit Sub
            iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 2)
            TxtCod.Text = Trim(dgvDocumento.Item("CodigoP", dgvDocumento.CurrentRow.Index).Value)
            TxtNombre.Text = Trim(dgvDocumento.Item("nombreP", dgvDocumento.CurrentRow.Index).Value)
            TxtidAlm.Text = Trim(Trim(dgvDocumento.Item("CodigoA", dgvDocumento.CurrentRow.Index).Value))
            txtNomAlm.Text = Trim(dgvDocumento.Item("nomAlm", dgvDocumento.CurrentRow.Index).Value)
            txtCant.Text = Trim(dgvDocumento.Item("Cantidad", dgvDocumento.CurrentRow.Index).Value)
            txtLote.Text = Trim(dgvDocumento.Item("Lote", dgvDocumento.CurrentRow.Index).Value)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Try
            If DgvMaquila.RowCount > 0 Then
                ' Only the current row is removed, and only after a Yes answer.
                If MsgBox("Desea eliminar la partida", MsgBoxStyle.YesNo) = vbYes Then
                    DgvMaquila.Rows.RemoveAt(DgvMaquila.CurrentRow.Index)
                End If
            Else
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No existen elementos para borrar", 3)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        buscaprove()
    End Sub

    Private Sub buscaprove()
        Try
            ' These shared OdbConnection fields must be set before BuscaF3 runs. The filter
            ' restricts rows to Ctipocli01=3 and is left ending in "AND ".
            OdbConnection.GCampo1 = "ccodigoc01"
            OdbConnection.GCampo2 = "Crazonso01"
            OdbConnection.GCampo3 = "Cidclien01"
            OdbConnection.Gtabla = "Mgw10002"
            OdbConnection.GCondicion = "WHERE Ctipocli01=3 AND "
            iclsConfiguraControl.BuscaF3(txtIdProv, 9, 0, Nothing)
            ' The chosen code and name are read back from FrmGen002_Busquedas's shared fields
            ' after BuscaF3 returns.
            txtIdProv.Text = FrmGen002_Busquedas.GCodigo
            txtNomProv.Text = FrmGen002_Busquedas.GDescripcion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Dim objConfig As New CLSConfiguraControl
        If DgvMaquila.RowCount > 0 Then
            ' cargar catches its own exceptions, so terminaSDK always runs after it. The grid is
            ' then refreshed synchronously on the UI thread.
            iclsFuncionesSDK.iniciaSDK()
            cargar()
            iclsFuncionesSDK.terminaSDK()
            llenar()
            dgvDocumento.DataSource = dtMaquila
        Else
            iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No existen registros para realizar la carga", 3)
        End If
    End Sub

    Private Sub cargar()
        Try
            Dim respuesta As Long
            Dim fecha As Date = iclsLlenaControl.FechaServer
            ' The whole DgvMaquila grid goes in as the document lines, with the server date
            ' converted by FechaSDK and the concept code held in serie.
            respuesta = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(fecha), serie, DgvMaquila, "Alta RenvoRo", 19, "(Ninguno)", "", 1, 0, 3, "", 0, 0, 0, 0, "", 0)
            ' Rows are only marked and the grid only cleared when the call returns 0 (the document
            ' saved). Otherwise the batch stays in DgvMaquila and can be saved again.
            If respuesta = 0 Then
                ' Grid row i is paired with idMovimientos(i) by index, so both must be in the same
                ' order. For example, if row 0 has Idmov 57 and idMovimientos(0) is 1203, the
                ' statement sent is "UPDATE mov_embarque SET Movfinal=1203 WHERE idmov=57". This
                ' loop has to run before Rows.Clear empties the grid.
                For i = 0 To DgvMaquila.RowCount - 1
                    iclsManttoTablas.operacion("UPDATE mov_embarque SET Movfinal=" & iclsFuncionesSDK.idMovimientos(i) & " WHERE idmov=" & DgvMaquila.Item("Idmov", i).Value)
                Next
                LblInfo.Focus()
                DgvMaquila.Rows.Clear()
                iclsLlenaControl.limpiarControl(Me, False)
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "Proceso terminado", 3)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    Private Sub txtIdProv_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdProv.GotFocus
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 2)
    End Sub

    Private Sub txtIdProv_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIdProv.KeyUp
        ' F3 opens the same supplier search as Button1.
        If e.KeyCode = Keys.F3 Then
            buscaprove()
        End If
    End Sub

    Private Sub txtIdProv_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIdProv.LostFocus
        Try
            If txtIdProv.Text <> "" Then
                ' A True result from DevuelveBand is treated as "code not found". Single quotes in
                ' the typed code are doubled before it is placed in the SQL literal.
                If iclsDevuelveDts.DevuelveBand("Ccodigoc01", "Mgw10002", "WHERE CtipoCli01=3 and Ccodigoc01='" & Replace(txtIdProv.Text, "'", "''") & "'") = True Then
                    iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "El código de proveedor no existe", 5)
                Else
                    ' Only when the code exists is the supplier name looked up and shown.
                    txtNomProv.Text = iclsDevuelveDts.DevuelveValor("Crazonso01", "Mgw10002", "WHERE CtipoCli01=3 and Ccodigoc01='" & Replace(txtIdProv.Text, "'", "''") & "'", "S")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub buscaTipo()
        Try
            OdbConnection.GCampo1 = "Ccodigoc01"
            OdbConnection.GCampo2 = "Cnombrec01"
            OdbConnection.Gtabla = "Mgw10006"
            OdbConnection.GCampo3 = "Cidconce01"
            ' A result of "0" means there is no filter to apply; any other result is prefixed to
            ' the condition. Ciddocum01 = 33 applies in both cases.
            Dim serieactiva As String = iclsLlenaControl.ElaboraFiltro(2, "Ccodigoc01", "'", "")
            If serieactiva <> "0" Then
                OdbConnection.GCondicion = "WHERE " & serieactiva & " AND Ciddocum01 = 33 AND "
            Else
                OdbConnection.GCondicion = "WHERE Ciddocum01 = 33 AND "
            End If
            iclsConfiguraControl.BuscaF3(TxtTipo, 9, 0, Nothing)
            ' The description is shown in TxtTipo, while the code goes to serie for use by cargar.
            TxtTipo.Text = FrmGen002_Busquedas.GDescripcion
            serie = FrmGen002_Busquedas.GCodigo
            idMov1 = FrmGen002_Busquedas.Gidentificador
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 2)
        buscaTipo()
    End Sub

    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 3)
        ' Discards the pending batch without touching the database; dgvDocumento and serie keep
        ' their current values.
        DgvMaquila.Rows.Clear()
        iclsLlenaControl.limpiarControl(Me, True)
        TxtTipo.Text = ""
    End Sub


End Class
End Namespace
