' Drives the planning detail for the current line of the orders grid. Choosing a mold fills the
' machine list with machines that have an active link to that mold and product. Choosing a machine
' then loads its shift group and pieces per hour. The day, cycle, hours and quantity boxes accept
' only digits and fix their limits when they lose focus, and most then call CALCULA_TIEMPOS. The
' plan button saves through GuardaPlaneacion, which sends each statement through EjecutaPlaneacion
' and reloads the orders. cboMolde and cboMaquina are shared by all of these methods: each one
' switches ValueMember to a different column just before reading SelectedValue, so it can read
' several fields of the same selected row.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

#Region "Empezamos a programar el detalle de la planeacion"

    ''' <summary>
    ''' Clears the chosen machine and reads the mold name through the NOMBRE_MO column, then
    ''' DatosMaquina refills the machine list for this mold.
    ''' </summary>
    Private Sub cboMolde_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMolde.SelectionChangeCommitted
Inicio:
        Try
            cboMaquina.Text = ""
            txtMaquina.Text = ""
            cboMolde.ValueMember = "NOMBRE_MO"
            txtMolde.Text = Trim(cboMolde.SelectedValue)

            DatosMaquina()
        Catch Err As Exception
            MessageBox.Show(Err.Message)
        End Try
    End Sub

    Private Sub cboMaquina_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMaquina.SelectionChangeCommitted
Inicio:
        Selecciona_Maquina()
    End Sub

    ''' <summary>
    ''' Reads the mold id and the product of the grid's current row, then binds the machines whose
    ''' MOLDES_MAQUINA link matches both and is active. The two branches differ only in the flag
    ''' literal and in trimming the name for the AdminPAQ tables.
    ''' </summary>
    Private Sub DatosMaquina()
Inicio:
        Try
            cboMolde.ValueMember = "ID_MOLDE"
            Dim IDMolde As Integer = cboMolde.SelectedValue

            ' Leaves the mold combo on CODIGO_MO, the column that GuardaPlaneacion later saves as
            ' the mold.
            cboMolde.ValueMember = "CODIGO_MO"
            Dim Idproducto As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value

            ' Set before binding the data source, so the combo's value is the machine key that
            ' Selecciona_Maquina reads.
            cboMaquina.ValueMember = "CLAVE_MAQ"

            If OdbConnection.sTipoSistema = "AdminPAQ" = True Then
                dttMaquinasNomb = ICLSDevuelveDts.DevuelveDTS("DISTINC MA.CLAVE AS CLAVE_MAQ,ALLTRIM(MA.NOMBRE) AS NOMBRE_MAQ, MQ.L_ENSAMBLE, MQ.CICLO, MQ.FTRABAJO", "MAQUINAS MA INNER JOIN MOLDES_MAQUINA MQ ON MQ.CVE_MAQ=MA.CLAVE", " WHERE  MQ.ACTIVA = .T. AND MQ.CVE_MOLDE=" & IDMolde & " AND IDPRODU01=" & Idproducto & "ORDER BY CLAVE ASC").Tables(0)
            Else
                dttMaquinasNomb = ICLSDevuelveDts.DevuelveDTS("distinct MA.CLAVE AS CLAVE_MAQ,MA.NOMBRE AS NOMBRE_MAQ, MQ.L_ENSAMBLE, MQ.CICLO, MQ.FTRABAJO", "MAQUINAS MA INNER JOIN MOLDES_MAQUINA MQ ON MQ.CVE_MAQ=MA.CLAVE", " WHERE  MQ.ACTIVA = 1 AND MQ.CVE_MOLDE=" & IDMolde & " AND IDPRODU01=" & Idproducto & "ORDER BY CLAVE ASC").Tables(0)
            End If
            'Pasamos el dttMaquinasNomb al cboMaquina
            cboMaquina.DataSource = dttMaquinasNomb
        Catch Err As Exception
            MessageBox.Show(Err.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the shift group of the chosen machine, then the pieces per hour for the product, mold
    ''' and machine triple. If no group is found, the times are cleared through LimpiaTiempos and
    ''' nothing more is read. If there are no pieces per hour, that box is emptied and the quantity
    ''' is disabled. Otherwise days, initial cycle and final cycle start at 1 and the quantity is
    ''' enabled.
    ''' </summary>
    Private Sub Selecciona_Maquina()
Inicio:
        Try
            Dim IDproducto As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value
            cboMolde.ValueMember = "ID_MOLDE"
            Dim IDMolde As Integer = cboMolde.SelectedValue
            cboMaquina.ValueMember = "NOMBRE_MAQ"
            txtMaquina.Text = Trim(cboMaquina.SelectedValue)
            cboMaquina.ValueMember = "CLAVE_MAQ"
            ' The key goes into the query text, so each single quote in it is doubled by the
            ' Replace calls.
            Dim CVEMaq As String = Trim(cboMaquina.SelectedValue)

            'Hacemos las consultas de las tablas correspondientes****************************************************************

            Dim dttTurnos As DataTable = ICLSDevuelveDts.DevuelveDTS("TT.NOMBREGRUP, TT.DIACOMPLET, TT.TURNODIARI, TT.DIAADI, TT.TURNOADI, TT.IDTURNO", "TBLTURNOS TT INNER JOIN GRUPOS GP ON TT.IDTURNO=GP.IDTURNO", " WHERE GP.MAQUINA='" & Replace(CVEMaq, "'", "''") & "'").Tables(0)

            If (dttTurnos.Rows.Count < 1) = False Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, vbNullString, MsgBoxStyle.Exclamation)
                ' If several group rows match, each one overwrites the boxes, so the last row's
                ' values remain.
                For Each GTurnos In dttTurnos.Rows
                    txtdSemana.Text = GTurnos.Item("DIACOMPLET")
                    txtturnos.Text = GTurnos.Item("TURNODIARI")
                    txtTurnoE.Text = GTurnos.Item("TURNOADI")
                    txtDiaAdicional.Text = GTurnos.Item("DIAADI")
                    txtGturnos.Text = GTurnos.Item("NOMBREGRUP")
                    txtIdGTurnos.Text = GTurnos.Item("IDTURNO")
                Next
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El Centro de trabajo no tiene asociado un Ciclo en el catalogo de Grupos", MsgBoxStyle.Information)
                LimpiaTiempos()
                Exit Sub
            End If

            'Extraemos los p/h
            Dim Ppieza As String = ICLSDevuelveDts.DevuelveValor("P_hora", "MOLDES_MAQUINA", " WHERE IDPRODU01=" & IDproducto & " AND CVE_MOLDE=" & IDMolde & " AND CVE_MAQ='" & Replace(CVEMaq, "'", "''") & "'", "S")
            ' Both an empty text and the text NULL count as a missing product/mold/machine
            ' relation.
            If Ppieza = "" Or Ppieza = "NULL" Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No se ha creado la relación Producto/Molde/Maquina ...", MsgBoxStyle.Information)
                txtpxHora.Text = ""
                txtCantidadP.Enabled = 0
                Exit Sub
            Else
                txtpxHora.Text = CDbl(Ppieza)
                txtDTotales.Text = 1
                txtTurnoI.Text = 1
                txtTurnoF.Text = 1
                txtCantidadP.Enabled = 1
            End If
        Catch Err As Exception
            MessageBox.Show(Err.Message)
        End Try
    End Sub

    Private Sub txtdSemana_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdSemana.KeyPress
Inicio:
        ICLSLlenaControl.Enteros(e, txtdSemana)
    End Sub

    ''' <summary>
    ''' An empty or zero day count becomes 1. A value outside the range keeps the focus with its
    ''' text selected. At 7 days the extra cycle is forced to 1 and locked, and any other valid
    ''' count unlocks it.
    ''' </summary>
    Private Sub txtdSemana_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdSemana.LostFocus
Inicio:
        If txtdSemana.Text = "" Or txtdSemana.Text = "0" Then
            txtdSemana.Text = "1"
        End If
        If (txtdSemana.Text < 0 Or txtdSemana.Text > 7) Then
            MessageBox.Show("Los días de la semana no pueden ser menor de 1 ni mayor a 7...", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtdSemana.SelectAll()
            txtdSemana.Focus()
        Else
            If txtdSemana.Text = 7 Then
                txtTurnoE.Text = 1
                txtTurnoE.Enabled = 0
            Else
                txtTurnoE.Enabled = 1
            End If
        End If
    End Sub

    Private Sub txtTurnoE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnoE.KeyPress
Inicio:
        ICLSLlenaControl.Enteros(e, txtTurnoE)
    End Sub

    ''' <summary>
    ''' An empty extra cycle becomes one less than the daily cycles, so 3 daily cycles give 2. A
    ''' value that is not below the daily cycles is reset to the daily count.
    ''' </summary>
    Private Sub txtTurnoE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTurnoE.LostFocus
Inicio:
        If txtTurnoE.Text = "" Then
            txtTurnoE.Text = txtturnos.Text - 1
        Else
            If (txtTurnoE.Text < txtturnos.Text) = False Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El Ciclo Inicial no puede ser mayor a los Ciclos diarios...", MsgBoxStyle.Information)
                txtTurnoE.Text = txtturnos.Text
            End If
        End If
    End Sub

    Private Sub txtTurnoI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnoI.KeyPress
Inicio:
        ICLSLlenaControl.Enteros(e, txtTurnoI)
    End Sub

    Private Sub txtHTotales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHTotales.KeyPress
Inicio:
        ICLSLlenaControl.Enteros(e, txtHTotales)
    End Sub

    Private Sub txtHTotales_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHTotales.LostFocus
Inicio:
        CALCULA_TIEMPOS()
    End Sub

    Private Sub txtTurnoI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTurnoI.LostFocus
Inicio:
        If SelOrden() <> 0 Then
            Exit Sub
        End If
        If txtTurnoI.Text = "" Or txtTurnoI.Text = "0" Then
            txtTurnoI.Text = "1"
        End If
        ' CInt makes this a numeric comparison, so an initial cycle of 5 with 3 daily cycles is
        ' cut back to 3.
        If CInt(txtTurnoI.Text) > CInt(txtturnos.Text) Then
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El Ciclo Inicial no puede ser mayor a los Ciclo diarios...")
            txtTurnoI.Text = txtturnos.Text
        End If
        ' When extra cycles exist, this applies only if the start date falls on the weekday after
        ' the working days, counting Monday as 1. For example, with 5 days, a Saturday start gives
        ' weekday 6, which equals 5 + 1. On that day an initial cycle above the extra cycles goes
        ' back to 1.
        If CInt(txtTurnoE.Text) > 0 Then
            Dim dTmp As Short = txtdSemana.Text + 1
            If Weekday(dtpFechaI.Value, FirstDayOfWeek.Monday) = dTmp Then
                If txtTurnoI.Text > txtTurnoE.Text Then
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El Ciclo Inicial se encuentra fuera del rango permitido...")
                    txtTurnoI.Text = 1
                End If
            End If
        End If
        CALCULA_TIEMPOS()
    End Sub

    Private Sub dtpFechaI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaI.LostFocus
Inicio:
    End Sub

    Private Sub txtCantidadP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidadP.KeyPress
Inicio:
        ICLSLlenaControl.numeros(e, txtCantidadP)
    End Sub

    Private Sub txtCantidadP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidadP.LostFocus
Inicio:
        ' An empty quantity becomes 0 before CALCULA_TIEMPOS reads it. Afterwards it is shown with
        ' iDecimalesUnidades decimals.
        If txtCantidadP.Text = "" Then
            txtCantidadP.Text = "0"
        End If
        CALCULA_TIEMPOS()
        txtCantidadP.Text = FormatNumber(txtCantidadP.Text, iDecimalesUnidades)
    End Sub

    Private Sub tstPlanear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstPlanear.Click
Inicio:
        ' The button stays disabled while the save runs and is enabled again afterwards. This also
        ' happens when the save fails, since GuardaPlaneacion catches its own errors.
        tstPlanear.Enabled = 0
        GuardaPlaneacion()
        tstPlanear.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the plan of the grid's current line: dates and cycles, mold, machine and its group of
    ''' shifts, pieces per hour, hours, dead time, staff and the quantity to produce. A partial plan
    ''' (a new series from Parc. Plan.) is saved on a new line of the same order and product. The
    ''' orders are then read again and the line is shown with its plan.
    ''' </summary>
    Private Sub GuardaPlaneacion()
        Try
            If SelOrden() = False Then Exit Sub
            ' Checks the text boxes filled by the mold and machine choices, not the combos
            ' themselves.
            If txtMolde.Text.Trim = "" Or txtMaquina.Text.Trim = "" Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione el molde y la máquina", ADVERTENCIA)
                Exit Sub
            End If
            If IsNumeric(txtCantidadP.Text) = False OrElse CDbl(txtCantidadP.Text) <= 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Capture la cantidad a producir", ADVERTENCIA)
                Exit Sub
            End If
            ' These are the columns whose SelectedValue is written below as molde and maquina.
            cboMolde.ValueMember = "CODIGO_MO"
            cboMaquina.ValueMember = "CLAVE_MAQ"
            Dim iIdent As Integer = grdPartidas.CurrentRow.Cells("IDENT").Value
            ' Val of an empty or non-numeric series gives 0, which is raised to 1, so an empty
            ' series is saved as 1.
            Dim iSerie As Integer = CInt(Val(txtSerie.Text))
            If iSerie < 1 Then iSerie = 1
            ' A new line is made only in partial plan mode, where the button reads Cancelar, and
            ' only for series 2 or higher. Series 1 always updates the current line.
            Dim bNuevaSerie As Boolean = (tstSerie.Text = "Cancelar" And iSerie >= 2)

            If bNuevaSerie Then
                ' Copies the current line into a new row that carries the new series. RESERVADO,
                ' Mrp, SALIDA_ACT and cancel_vir are reset to 0. The values follow the order
                ' @serie, @ident.
                EjecutaPlaneacion("INSERT INTO planea_produccion (codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, TOTALPROD, CANTIDAD_U, UNIDAD, SUFIJO, PRODUCTO, Cnombrep01, cidmovim01, CFECHAEX01, idprodu01b, movdestino, estado, RESERVADO, Mrp, SALIDA_ACT, cancel_vir, serie) " &
                                  "SELECT codigo, orden, folio, tipodoc, padre, idprodu01, proceso, seriedoc, seccion, CANTIDAD, TOTALPROD, CANTIDAD_U, UNIDAD, SUFIJO, PRODUCTO, Cnombrep01, cidmovim01, CFECHAEX01, idprodu01b, movdestino, estado, 0, 0, 0, 0, @serie FROM planea_produccion WHERE ident=@ident",
                                  New Object() {iSerie, iIdent})
                ' The copy's ident is taken as the largest ident with this series and product.
                ' This makes the UPDATE below write the plan onto the copy rather than onto the
                ' original line.
                iIdent = EjecutaPlaneacion("SELECT MAX(ident) FROM planea_produccion WHERE serie=@serie AND idprodu01=@idprodu01",
                                           New Object() {iSerie, CInt(grdPartidas.CurrentRow.Cells("IDPRODU01").Value)})
            End If

            ' The values in the array must match the order in which the @names first appear in the
            ' statement, ending with @serie and @ident.
            EjecutaPlaneacion("UPDATE planea_produccion SET finicial=@finicial, tinicial=@tinicial, ffinal=@ffinal, tfinal=@tfinal, molde=@molde, maquina=@maquina, grupo=@grupo, pxhora=@pxhora, Dias=@dias, Turnos=@turnos, Turno_Ex=@turnoex, BNoLaboral=@nolaboral, btcambiom=@tcambiom, DurHoras=@durhoras, Tmuerto=@tmuerto, RECHUMANO=@rechumano, producir=@producir, serie=@serie WHERE ident=@ident",
                              New Object() {dtpFechaI.Value.Date, CInt(Val(txtTurnoI.Text)), dtpFechaF.Value.Date, CInt(Val(txtTurnoF.Text)),
                                            Trim(cboMolde.SelectedValue), Trim(cboMaquina.SelectedValue), CInt(Val(txtIdGTurnos.Text)), CDbl(txtpxHora.Text),
                                            CInt(Val(txtdSemana.Text)), CInt(Val(txtturnos.Text)), CInt(Val(txtTurnoE.Text)), chkNoLaboral.Checked, chkTCambioM.Checked,
                                            CDbl(txtHTotales.Text), CDbl(txtTMuerto.Text), CDbl(TxtRecursoHumano.Text), CDbl(txtCantidadP.Text), iSerie, iIdent})

            ' Leaving partial plan mode restores the button caption and unlocks the grid.
            If bNuevaSerie Then
                tstSerie.Text = "Parc. Plan."
                grdPartidas.Enabled = True
            End If
            ' The selected lot and row index are kept before cargarDatos and CARGARFOLIOS reload
            ' the lists. The row is selected again only if the grid still has that many rows.
            cboOrdenP.ValueMember = "LOTE"
            Dim BOrden As String = cboOrdenP.SelectedValue
            Dim ReglonSelec As Integer = grdPartidas.CurrentRow.Index
            cargarDatos()
            CARGARFOLIOS(ESTADO_LOTE)
            cboOrdenP.Text = BOrden
            SeleccionaOrden()
            If grdPartidas.RowCount > ReglonSelec Then
                grdPartidas.CurrentCell = grdPartidas.Item(0, ReglonSelec)
                SeleccionaReg()
            End If
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Planeación guardada... Puede continuar", OPERACION_EFECTUADA)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one statement of the plan on the company's connection, its values as parameters in the
    ''' order in which the statement names them, and returns the first value it reads, if any.
    ''' </summary>
    Private Function EjecutaPlaneacion(ByVal sSql As String, ByVal valores() As Object) As Object
        ' The names are collected in the order they appear, so value i is bound to the i-th @name.
        ' The array therefore needs exactly one value per name occurrence.
        Dim nombres = System.Text.RegularExpressions.Regex.Matches(sSql, "@\w+")
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' OleDb takes positional ? markers, so each @name is replaced with ? and binding
            ' depends only on order. The name given to AddWithValue is just a label.
            Dim cmd As New OleDb.OleDbCommand(System.Text.RegularExpressions.Regex.Replace(sSql, "@\w+", "?"), OdbConnection.getConnection)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue(nombres(i).Value.Substring(1), valores(i))
            Next
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            ' ExecuteScalar returns the first column of the first row. An INSERT or UPDATE that
            ' reads nothing yields Nothing, which callers ignore.
            EjecutaPlaneacion = cmd.ExecuteScalar()
            ' The shared connection is closed after each statement, whether or not it was open on
            ' entry.
            cmd.Connection.Close()
        Else
            ' SqlClient keeps the @names in the text, so each value is bound by its name,
            ' including the @ sign.
            Dim cmd As New SqlClient.SqlCommand(sSql, OdbConnection.getConnectionSQL)
            For i As Integer = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue(nombres(i).Value, valores(i))
            Next
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            EjecutaPlaneacion = cmd.ExecuteScalar()
            cmd.Connection.Close()
        End If
    End Function

#End Region

End Class
End Namespace
