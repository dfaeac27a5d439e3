' Handles deleting rows from the form's catalog grids and picking a stock customer through the F3
' search. A cell click stores the clicked row index in Tupla. The toolbar and menu delete commands
' then call EvaluaSeleccion, which uses Activa to choose the grid, checks that a real row is
' selected and asks for confirmation. EliminarRegistrosSeleccionados either drops an unsaved row
' from the grid or runs the relation checks for saved rows before ProcesoEliminar hands the work
' to BackgroundWorker4. BuscaF3 sets the shared OdbConnection search globals before opening the
' search and copies the chosen customer into txtCS, txtNCS, IDClienteStock and ValorTxtCS.
Namespace COMERCIAL
Partial Public Class FrmGen08
    Inherits System.Windows.Forms.Form

#Region "Variables privadas para la Clase"

#End Region

#Region "Controles"
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Stores the clicked row index for the later delete. A click on the column header gives a
    ''' RowIndex of -1, and EvaluaSeleccion treats that as "nothing selected".
    ''' </summary>
    Private Sub dgvCatTesoreria_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatTesoreria.CellClick
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        Tupla = e.RowIndex
    End Sub

    Private Sub dgvCatGDNLaborales_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCatGDNLaborales.CellClick
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        Tupla = e.RowIndex
    End Sub

    ''' <summary>
    ''' The menu item and the toolbar button run the same path: clear the message area, then
    ''' validate and confirm through EvaluaSeleccion.
    ''' </summary>
    Private Sub ERTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ERTSMI.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        EvaluaSeleccion()
    End Sub

    Private Sub Panel38_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel38.Paint
    End Sub

    Private Sub RdbSinPlaneacion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSinPlaneacion.CheckedChanged
    End Sub

    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        EvaluaSeleccion()
    End Sub

    ''' <summary>
    ''' Maps the active grid (Activa 0 to 5) to a deletion case (1 to 6), so idMensaje is always
    ''' Activa + 1. For example, Activa = 4 with row 2 clicked in dgvCatTesoreria gives idMensaje 5.
    ''' An empty grid, a header click or the new-row placeholder leaves idMensaje at 0, and then
    ''' nothing happens and no dialog appears.
    ''' </summary>
    Private Sub EvaluaSeleccion()
        Dim idMensaje As Integer = 0
        Select Case Activa
            Case 0
                If dgvCatVCierreP.Rows.Count <> 0 Then
                    ' Tupla is -1 after a header click, so this blocks deleting when no data row
                    ' was clicked.
                    If (Tupla = -1) = False Then
                        ' The placeholder row for adding records has no data behind it, so it must
                        ' not count as a selection.
                        If dgvCatVCierreP.CurrentRow.IsNewRow = False Then
                            idMensaje = 1
                        End If
                    End If
                End If
            Case 1
                If dgvCatVentas.Rows.Count <> 0 Then
                    If (Tupla = -1) = False Then
                        If dgvCatVentas.CurrentRow.IsNewRow = False Then
                            idMensaje = 2
                        End If
                    End If
                End If
            Case 2
                If dgvCatPlaneacion.Rows.Count <> 0 Then
                    If (Tupla = -1) = False Then
                        If dgvCatPlaneacion.CurrentRow.IsNewRow = False Then
                            idMensaje = 3
                        End If
                    End If
                End If
            Case 3
                If dgvCatIMoldes.Rows.Count <> 0 Then
                    If (Tupla = -1) = False Then
                        If dgvCatIMoldes.CurrentRow.IsNewRow = False Then
                            idMensaje = 4
                        End If
                    End If
                End If
            Case 4
                If dgvCatTesoreria.Rows.Count <> 0 Then
                    If (Tupla = -1) = False Then
                        If dgvCatTesoreria.CurrentRow.IsNewRow = False Then
                            idMensaje = 5
                        End If
                    End If
                End If
            Case 5
                If dgvCatGDNLaborales.Rows.Count <> 0 Then
                    If (Tupla = -1) = False Then
                        If dgvCatGDNLaborales.CurrentRow.IsNewRow = False Then
                            idMensaje = 6
                        End If
                    End If
                End If
        End Select

        ' AndAlso makes sure the confirmation dialog only appears when a deletable row was found.
        ' Any answer other than Yes leaves the grid unchanged.
        If idMensaje <> 0 AndAlso MessageBox.Show("¿Desea eliminar el registro seleccionado?", "Advertencia", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            EliminarRegistrosSeleccionados(idMensaje)
        End If
    End Sub

    ''' <summary>
    ''' Every case follows the same order. A row whose ident cell is DBNull was never saved and is
    ''' only removed from the grid. A row with ident 0 is refused. A saved row is refused when a
    ''' related record exists. Otherwise ProcesoEliminar starts the background deletion. The DBNull
    ''' test reads the row at Tupla, but the ident and department values are read from CurrentRow.
    ''' </summary>
    Private Sub EliminarRegistrosSeleccionados(ByVal id As Integer)
        Dim BalanceI As Integer = 0
        Select Case id
            Case 1
                ' A DBNull ident means the row exists only in the grid, so no database check is
                ' needed before removing it.
                If IsDBNull(dgvCatVCierreP.Item("VCPident", Tupla).Value) Then
                    dgvCatVCierreP.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatVCierreP.CurrentRow.Cells("VCPident").Value = 0 Then
                        ' A saved row whose ident is zero is never deleted.
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    ElseIf ICLSDevuelveDts.DevuelveBand("estado", "seguimientolog", "WHERE observacio = " & dgvCatVCierreP.CurrentRow.Cells("VCPident").Value & " AND depto = '" & Trim(dgvCatVCierreP.CurrentRow.Cells("VCPdepto").Value) & "'") = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                    Else
                        ' Only the two sales-related cases set eliminarVentasGrid (1 or 2). It is
                        ' assigned before ProcesoEliminar, so the value is already in place when
                        ' the background work starts.
                        eliminarVentasGrid = 1 'eli.POR Grid
                        ProcesoEliminar()
                    End If
                End If
            Case 2
                If IsDBNull(dgvCatVentas.Item("Vident", Tupla).Value) Then
                    dgvCatVentas.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatVentas.CurrentRow.Cells("Vident").Value = 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    ElseIf ICLSDevuelveDts.DevuelveBand("estado", "seguimientolog", "WHERE observacio = " & dgvCatVentas.CurrentRow.Cells("Vident").Value & " AND depto = '" & Trim(dgvCatVentas.CurrentRow.Cells("Vdepto").Value) & "'") = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                    Else
                        eliminarVentasGrid = 2 'eli.POR Grid
                        ProcesoEliminar()
                    End If
                End If
            Case 3
                If IsDBNull(dgvCatPlaneacion.Item("Pident", Tupla).Value) Then
                    dgvCatPlaneacion.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatPlaneacion.CurrentRow.Cells("Pident").Value = 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    ElseIf ICLSDevuelveDts.DevuelveBand("id_log", "log_reprograma", "WHERE motivo = " & dgvCatPlaneacion.CurrentRow.Cells("Pident").Value) = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                    Else
                        ProcesoEliminar()
                    End If
                End If
            Case 4
                If IsDBNull(dgvCatIMoldes.Item("IMident", Tupla).Value) Then
                    dgvCatIMoldes.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatIMoldes.CurrentRow.Cells("IMident").Value = 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    ElseIf ICLSDevuelveDts.DevuelveBand("id_molde", "moldes", "WHERE propiedad = " & dgvCatIMoldes.CurrentRow.Cells("IMident").Value) = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                    Else
                        ProcesoEliminar()
                    End If
                End If
            Case 5
                If IsDBNull(dgvCatTesoreria.Item("Tident", Tupla).Value) Then
                    dgvCatTesoreria.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatTesoreria.CurrentRow.Cells("Tident").Value = 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    ElseIf ICLSDevuelveDts.DevuelveBand("estado", "seguimientolog", "WHERE observacio = " & dgvCatTesoreria.CurrentRow.Cells("Tident").Value & " AND depto = '" & Trim(dgvCatTesoreria.CurrentRow.Cells("Tdepto").Value) & "'") = 1 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                    Else
                        ProcesoEliminar()
                    End If
                End If
            Case 6
                If IsDBNull(dgvCatGDNLaborales.Item("DNident", Tupla).Value) Then
                    dgvCatGDNLaborales.Rows.RemoveAt(Tupla)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
                Else
                    'si no esta en cero lo borra
                    If dgvCatGDNLaborales.CurrentRow.Cells("DNident").Value = 0 Then
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar", 2)
                    Else
                        ' Non-working day groups need a check per date. Each date stored in
                        ' dias_no_laborales for this ident is tested against planea_produccion.
                        Dim idGln As Integer = Me.dgvCatGDNLaborales.Item("DNident", Tupla).Value
                        Dim dts As DataTable = ICLSDevuelveDts.DevuelveDTS(" fecha ", " dias_no_laborales ", " WHERE idtblconce=" & idGln, 0).Tables(0)
                        If dts.Rows.Count <> 0 Then 'tiene objetos
                            For ii As Integer = 0 To dts.Rows.Count - 1
                                Dim sFecha As String
                                ' The date text must match the query dialect. The .T./.F. dialect
                                ' wants yyyy/MM/dd inside a {^...} literal, and the other wants a
                                ' quoted yyyyMMdd string.
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    sFecha = Format(Date.Parse(dts.Rows(ii)(0)), "yyyy/MM/dd")
                                Else
                                    sFecha = Format(Date.Parse(dts.Rows(ii)(0)), "yyyyMMdd")
                                End If
                                Dim diaNoLaborable As String
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    ' Looks for a production plan whose finicial to ffinal range
                                    ' contains the date and that is marked non-working (bnolaboral
                                    ' true).
                                    diaNoLaborable = ICLSDevuelveDts.DevuelveBand(" * ", "planea_produccion", "WHERE BETWEEN({^" & sFecha & "},finicial,ffinal) AND bnolaboral=.T.")
                                Else
                                    diaNoLaborable = ICLSDevuelveDts.DevuelveBand(" * ", "planea_produccion", "WHERE '" & sFecha & "' BETWEEN finicial AND ffinal AND bnolaboral=1")
                                End If
                                ' DevuelveBand's result is stored in a String and compared with 1
                                ' through implicit conversion. Each date that hits a marked plan
                                ' adds one to BalanceI.
                                If diaNoLaborable = 1 Then
                                    BalanceI += 1
                                End If
                            Next ii
                            ' A single hit is enough to block the delete. For example, with three
                            ' stored dates of which one falls inside a marked plan, BalanceI = 1
                            ' and the record is refused.
                            If BalanceI > 0 Then
                                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Este registro no se puede eliminar, se encuentra" & vbCr & " relacionado con movimientos existentes", 2)
                            Else
                                ProcesoEliminar()
                            End If
                        Else
                            ' A group with no stored dates has nothing to conflict with, so it is
                            ' deleted directly.
                            ProcesoEliminar()
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows the wait message and blocks the form before starting the worker. RunWorkerAsync throws
    ''' if BackgroundWorker4 is already busy.
    ''' </summary>
    Private Sub ProcesoEliminar()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 3)
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker4.RunWorkerAsync()
    End Sub

    Private Sub btnF3CS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3CS.Click
        Try
            BuscaF3()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCS.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.F3 Then BuscaF3()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shared OdbConnection globals (three display columns, the source table and a WHERE
    ''' prefix) according to sTipoSistema, then opens the search. The results are read back from the
    ''' FrmGen002_Busquedas default instance.
    ''' </summary>
    Private Sub BuscaF3()
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
            If OdbConnection.sTipoSistema = "AdminPAQ" Then  'modificación en conexión contable 
                OdbConnection.GCampo1 = "ccodigoc01"
                OdbConnection.GCampo2 = "crazonso01"
                OdbConnection.GCampo3 = "cidclien01"

                OdbConnection.Gtabla = "MGW10002"
                ' Each condition ends with a dangling AND, so it only becomes a complete WHERE
                ' clause once more criteria are appended after it.
                OdbConnection.GCondicion = "WHERE ctipocli01=1 AND cestatus=1 AND "
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then  'modificación en conexión contable 
                    OdbConnection.GCampo1 = "CCODIGOCLIENTE"
                    OdbConnection.GCampo2 = "CRAZONSOCIAL"
                    OdbConnection.GCampo3 = "CIDCLIENTEPROVEEDOR"

                    OdbConnection.Gtabla = "admClientes"
                    OdbConnection.GCondicion = "WHERE CTIPOCLIENTE=1 AND CESTATUS=1 AND "
                Else
                    'campos principales heredados en cada formulario
                    OdbConnection.GCampo1 = "be.BusinessEntityKey"
                    OdbConnection.GCampo2 = "be.OfficialName"
                    OdbConnection.GCampo3 = "c.CustomerID"
                    'Tabla principal que se usara en la consulta
                    OdbConnection.Gtabla = "orgCustomer c left join orgBusinessEntity be on c.BusinessEntityID = be.BusinessEntityID left join orgIdentificationKey ik on be.BusinessEntityID = ik.BusinessEntityID"
                    ' Limits results to customers owned by the current company (iIdEmpresa) whose
                    ' business entity is not owned. A NULL BlackListStatusID is treated as 0, so
                    ' such customers are not excluded by the <> 3 test.
                    OdbConnection.GCondicion = "WHERE c.OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " and be.IsOwned = 0 and isnull(c.BlackListStatusID, 0) <> 3 and "
                End If
            End If
            ICLSConfiguraControl.BuscaF3(Me.txtCS, 0, 0, Nothing)
            ' An empty Gidentificador means nothing was chosen, and the current customer fields
            ' stay as they were.
            If My.Forms.FrmGen002_Busquedas.Gidentificador <> "" Then
                Me.txtCS.Text = My.Forms.FrmGen002_Busquedas.GCodigo
                Me.txtNCS.Text = My.Forms.FrmGen002_Busquedas.GDescripcion
                IDClienteStock = My.Forms.FrmGen002_Busquedas.Gidentificador
                ' ValorTxtCS records that a customer was picked. GuardarCatPlaneacion only saves
                ' IDClienteStock when ValorTxtCS is non-empty.
                ValorTxtCS = Me.txtCS.Text
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtIniLinea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIniLinea.KeyPress
        Call ICLSLlenaControl.Enteros(e, Me.txtIniLinea, 2)
    End Sub

    Private Sub txtFinLinea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFinLinea.KeyPress
        Call ICLSLlenaControl.Enteros(e, Me.txtFinLinea, 2)
    End Sub

    Private Sub txtTiempoTolerancia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTiempoTolerancia.KeyPress
        Call ICLSLlenaControl.numeros(e, Me.txtTiempoTolerancia, 3, 2)
    End Sub

    Private Sub txtIdEmpresa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdEmpresa.TextChanged
    End Sub

#End Region


#Region "funciones"
    ''' <summary>
    ''' Copies the ParamArray into a new list in argument order. A call with no arguments returns an
    ''' empty list.
    ''' </summary>
    Private Function crearLista(Of T)(ByVal ParamArray valores() As T) As List(Of T)
        Dim resultado As New List(Of T)
        resultado.AddRange(valores)

        Return resultado
    End Function

#End Region

End Class
End Namespace
