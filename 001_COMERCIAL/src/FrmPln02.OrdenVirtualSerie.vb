' Three toolbar handlers that change one planned product line of the order chosen in cboOrdenP:
' delete a series (or clear series 1), mark a line as virtually cancelled, and switch the form
' into or out of planning a new partial series. Each one first needs SelOrden, and the first two
' also need ValidaUsuario to return 1 for the user typed in mskAcceso. After writing to the
' database, delete and virtual cancel reload through cargarDatos and CARGARFOLIOS, reselect the
' order by its lot text and restore the grid row before calling SeleccionaReg. AdminPAQ queries
' use .T./.F. logicals and {^...} date literals, while the other system uses 1/0 and quoted date
' strings.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridViewCellStyle
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Series 2 and above are removed completely, but series 1 is kept with its schedule cleared.
    ''' The choice depends on txtSerie.Text, not on the SERIE cell of the grid row.
    ''' </summary>
    Private Sub tstBOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstBOrden.Click
        Try
            Dim BandVenta As Byte = 0
            If SelOrden() = 0 Then Exit Sub
            Dim NomUsuario As String
            NomUsuario = Trim(mskAcceso.Text)
            ' Any result other than 1 ends the handler with no message.
            BandVenta = ValidaUsuario(NomUsuario)
            If BandVenta = 1 Then
                cboOrdenP.ValueMember = "LOTE"
                Dim NumOrden As String = Trim(cboOrdenP.SelectedValue)
                Dim Producto As String = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value)
                Dim IdProducto As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value
                Dim IdentReg As Integer = grdPartidas.CurrentRow.Cells("IDENT").Value
                Dim NumSerie As Integer = grdPartidas.CurrentRow.Cells("SERIE").Value
                ' Server time, not the local clock, decides whether planning has already started.
                Dim Fecha As Date = ICLSLlenaControl.FechaServer
                If MessageBox.Show("¿ Desea borrar el producto: " & Producto & " de la orden " & NumOrden & " Serie=" & NumSerie & "?", "Atención", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = vbOK Then
                    'Verificar el estado de MRP en la planeación
                    Dim RegMRP As Byte
                    If CDbl(txtSerie.Text) = 1 Then
                        ' The lot must equal the trimmed order number followed by the folio, e.g.
                        ' Orden 123 with folio "X" matches lot "123X". The code treats 1 as a row
                        ' found.
                        RegMRP = ICLSDevuelveDts.DevuelveBand("ident", "Planea_Produccion", " Where Rtrim(LTRIM(str(Orden))) + folio='" & NumOrden & "' and IdProdu01=" & IdProducto & " and (Mrp>0 or Salida_act>0) and Serie = " & NumSerie)
                    Else
                        RegMRP = ICLSDevuelveDts.DevuelveBand("ident", "Planeaseries", " Where Ident = " & IdentReg & " and (Mrp>0 or Salida_act>0)")
                    End If
                    'Verificamos que no se pueda eliminar el componente, no debe estar en producción
                    Dim N As Byte
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Refuses when a row for this order, product and series is not reserved,
                        ' not virtually cancelled and has a start date before now. This check runs
                        ' before the MRP check, so its message wins.
                        N = ICLSDevuelveDts.DevuelveBand("ident", "Planea_Produccion", " Where Rtrim(LTRIM(str(Orden))) + folio='" & NumOrden & "' and IdProdu01=" & IdProducto & " and FInicial<" & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & " and MpReserva<>.T. and CANCEL_VIR = .F. and Serie= " & NumSerie)
                    Else
                        N = ICLSDevuelveDts.DevuelveBand("ident", "Planea_Produccion", " Where Rtrim(LTRIM(str(Orden))) + folio='" & NumOrden & "' and IdProdu01=" & IdProducto & " and FInicial<'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "' and MpReserva<>1 and CANCEL_VIR =0 and Serie= " & NumSerie)
                    End If
                    If N = 1 Then
                        MessageBox.Show("La planeación del componente no se puede eliminar, se encuentra en producción" & Chr(13) & "Para poder eliminar el movimiento debe de planear la Orden con una fecha mayor a la Actual", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Exit Sub
                    End If
                    ' With RegMRP 1 nothing is changed, but the reload below still runs.
                    If RegMRP = 1 Then
                        MessageBox.Show("La Orden no se puede borrar, el MRP ya ha sido ejecutado para este pedido, o ya tiene salidas de MP", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        If CDbl(txtSerie.Text) >= 2 Then
                            ' The PlaneaSeries rows are found through identpp, the ident of the
                            ' deleted planning row.
                            IClsManttoTablas.operacion("DELETE FROM Planea_produccion WHERE ident=" & IdentReg)
                            IClsManttoTablas.operacion("DELETE FROM PlaneaSeries WHERE identpp=" & IdentReg)
                        Else
                            'Borramos la serie
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Only series 1 of the product stays, reset to empty dates, no
                                ' machine or mold and zero quantities. AdminPAQ uses {} as its
                                ' empty date.
                                IClsManttoTablas.operacion("UPDATE Planea_produccion SET Finicial={}, Ffinal={}, TInicial=0, TFinal=0, Maquina='', Molde='', PxHora=0, Turnos=0, Turno_Ex=0, Dias=0, BManto=.F., BNoLaboral=.F., Grupo=0, DurHoras=0, Producir=0  WHERE alltrim(str(Orden)) + folio= '" & NumOrden & "' and IdProdu01=" & IdProducto & " and Serie=1")
                            Else
                                IClsManttoTablas.operacion("UPDATE Planea_produccion SET Finicial='', Ffinal='', TInicial=0, TFinal=0, Maquina='', Molde='', PxHora=0, Turnos=0, Turno_Ex=0, Dias=0, BManto=0, BNoLaboral=0, Grupo=0, DurHoras=0, Producir=0  WHERE Rtrim(LTRIM(str(Orden))) + folio= '" & NumOrden & "' and IdProdu01=" & IdProducto & " and Serie=1")
                            End If
                        End If
                    End If
                    ' The lot and row index are read before the reload so the same order and row
                    ' can be selected again afterwards.
                    cboOrdenP.ValueMember = "LOTE"
                    Dim BOrden As String = cboOrdenP.SelectedValue
                    Dim ReglonSelec As Integer = grdPartidas.CurrentRow.Index
                    cargarDatos()
                    CARGARFOLIOS(ESTADO_NINGUNO)
                    cboOrdenP.Text = BOrden
                    SeleccionaOrden()
                    ' Steps back one row when the saved index is now past the end, e.g. deleting
                    ' the last of 5 rows (index 4) leaves 4 rows, so index 3 is selected. It steps
                    ' back only once.
                    If grdPartidas.RowCount <= ReglonSelec AndAlso ReglonSelec > 0 Then
                        ReglonSelec = ReglonSelec - 1
                    End If
                    grdPartidas.CurrentCell = grdPartidas.Item(0, ReglonSelec)
                    SeleccionaReg()
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Proceso Terminado... Puede continuar", ADVERTENCIA)
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the selected planned line as cancelled through Cancel_Vir without deleting the row.
    ''' </summary>
    Private Sub TstEVirtual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEVirtual.Click
        Try
            Dim BandVenta As Byte = 0
            If SelOrden() = 0 Then Exit Sub
            Dim NomUsuario As String
            NomUsuario = Trim(mskAcceso.Text)
            BandVenta = ValidaUsuario(NomUsuario)
            If BandVenta = 1 Then
                cboOrdenP.ValueMember = "LOTE"
                Dim NumOrden As String = Trim(cboOrdenP.SelectedValue)
                ' Trim returns text that is converted implicitly to Integer, so a non-numeric
                ' value throws and ends in the Catch.
                Dim Movdestino As Integer = Trim(grdPartidas.CurrentRow.Cells("MOVDESTINO").Value)
                ' Lines whose MOVDESTINO is below 10022 are treated as grouped orders and refused.
                If Movdestino < 10022 Then
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No se puede Eliminar de forma virtual una orden agrupada... ", ADVERTENCIA)
                    Exit Sub
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", MENSAJE_NINGUNO)
                End If
                Dim Producto As String = Trim(grdPartidas.CurrentRow.Cells("CCODIGOP01").Value)
                Dim IdProducto As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value
                Dim IdentReg As Integer = grdPartidas.CurrentRow.Cells("IDENT").Value
                Dim NumSerie As Integer = grdPartidas.CurrentRow.Cells("SERIE").Value
                Dim Fecha As Date = ICLSLlenaControl.FechaServer
                If MessageBox.Show("¿ Desea dar de baja virtual el producto: " & Producto & " de la Orden " & NumOrden & " Serie " & NumSerie & " ?", "Atención", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = vbOK Then
                    Dim N As Byte
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Refuses while the line's end date is still after now and it is neither
                        ' reserved nor already cancelled. A line whose planned end has already
                        ' passed can be cancelled.
                        N = ICLSDevuelveDts.DevuelveBand("ident", "Planea_Produccion", " Where ident=" & IdentReg & " and Ffinal>" & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & " and MpReserva<>.T. and CANCEL_VIR = .F.")
                    Else
                        N = ICLSDevuelveDts.DevuelveBand("ident", "Planea_Produccion", " Where ident=" & IdentReg & " and Ffinal>'" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "' and MpReserva<>1 and CANCEL_VIR = 0")
                    End If

                    If N = 1 Then
                        MessageBox.Show("La planeación del componente no se puede dar de baja virtual, se encuentra en producción" & Chr(13) & Chr(13) & "Para poder dar de baja el movimiento debe de ajustar su planeación con una fecha de terminación menor a la Actual", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Exit Sub
                    End If
                    'Permitimos para los componentes de produccion o los de manto, a los cuales se les puede pasar el virtual
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        IClsManttoTablas.operacion("UPDATE Planea_produccion SET Cancel_Vir=.T. WHERE ident=" & IdentReg)
                    Else
                        IClsManttoTablas.operacion("UPDATE Planea_produccion SET Cancel_Vir=1 WHERE ident=" & IdentReg)
                    End If
                    cboOrdenP.ValueMember = "LOTE"
                    Dim BOrden As String = cboOrdenP.SelectedValue
                    Dim ReglonSelec As Integer = grdPartidas.CurrentRow.Index
                    cargarDatos()
                    ' Unlike delete, this reload passes ESTADO_LOTE, restores column 1 of the
                    ' saved row and does not adjust the index.
                    CARGARFOLIOS(ESTADO_LOTE)
                    cboOrdenP.Text = BOrden
                    SeleccionaOrden()
                    grdPartidas.CurrentCell = grdPartidas.Item(1, ReglonSelec)
                    SeleccionaReg()
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Proceso Terminado... Puede continuar", 1)
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles on the button text: "Parc. Plan." starts a new series, and any other text cancels it
    ''' and restores the normal state.
    ''' </summary>
    Private Sub tstSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSerie.Click
        Try
            If SelOrden() = 0 Then Exit Sub
            'Validamos que tengamos un producto seleccionado de la Orden
            If grdPartidas.CurrentRow.Selected = False Then 'Productos de la Orden
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un Producto", OPERACION_EFECTUADA)
                Exit Sub
            ElseIf grdPartidas.CurrentRow.Cells("Producir").Value <= 0 Then 'Productos de la Orden
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Es necesario Planear la Serie 1", PRIMERO_SELECIONE)
                Exit Sub
            End If
            cboOrdenP.ValueMember = "ORDEN"
            Dim NumOrden As String = Trim(cboOrdenP.SelectedValue)
            cboOrdenP.ValueMember = "FOLIO"
            Dim NumFolio As String = Trim(cboOrdenP.SelectedValue)
            Dim IdProducto As Integer
            Dim CANCEL_VIR As String
            ' The literal for "not cancelled" differs by system, so the SUM query below works for
            ' both.
            If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                CANCEL_VIR = ".F."
            Else
                CANCEL_VIR = "0"
            End If
            IdProducto = grdPartidas.CurrentRow.Cells("IDPRODU01").Value

            'Validmos que no se esten pasando de las unidades del pedido
            Dim TotProducir As String = ICLSDevuelveDts.DevuelveValor("SUM(PRODUCIR)", "planea_produccion", "where ORDEN=" & NumOrden & " AND RTRIM(LTRIM(FOLIO))='" & NumFolio & "' AND IDPRODU01=" & IdProducto & " AND CANCEL_VIR=" & CANCEL_VIR, "S")
            ' SUM over no rows can come back empty or as "NULL", and both count as 0.
            If TotProducir = "" Or TotProducir = "NULL" Then
                TotProducir = "0"
            End If
            ' Both values are compared as text formatted to 2 decimals, e.g. a total of 200 and a
            ' planned 200 both give the same text, so nothing is left to plan.
            If FormatNumber(TxtTotal.Text, 2) = FormatNumber(TotProducir, 2) Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No se tienen unidades Pendientes por Planear", 2)
                Exit Sub
            End If
            If tstSerie.Text = "Parc. Plan." Then
                tstSerie.Text = "Cancelar"
                grdPartidas.Enabled = False
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Generando la Nueva Serie", ADVERTENCIA)
                Dim IdProdSel As Integer = grdPartidas.CurrentRow.Cells("IDPRODU01").Value
                Dim NumSerie As Integer = grdPartidas.CurrentRow.Cells("SERIE").Value
                ' Finds the highest SERIE of the same product among the scanned rows. The loop
                ' stops at Rows.Count - 3, so the last two rows are not looked at, e.g. scanned
                ' rows with series 1 and 2 give a new series of 3.
                For X As Integer = 0 To grdPartidas.Rows.Count - 3 'reglon 0 y resto (siguiente)
                    If IdProdSel = grdPartidas.Rows(X).Cells("IDPRODU01").Value Then 'Si es el mismo producto compara si tiene una serie mayor, debido a que los otros pueden ser iguales y tener una serie mayor
                        If NumSerie < grdPartidas.Rows(X).Cells("SERIE").Value Then
                            NumSerie = grdPartidas.Rows(X).Cells("SERIE").Value
                        End If
                    End If
                Next
                ' The new series number is written as text and becomes the value the delete
                ' handler branches on.
                txtSerie.Text = NumSerie + 1
                SeleccionaReg()
                ' The grid stays disabled while these panels are open, so the selected row cannot
                ' change during planning of the new series.
                pnlSerie.Enabled = True
                pnlRecursos.Enabled = True
                pnlSemana.Enabled = True
                pnlpxh.Enabled = True
                pnlfechas.Enabled = True
                pnlproduccion.Enabled = True

            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", MENSAJE_NINGUNO)
                tstSerie.Text = "Parc. Plan."
                grdPartidas.Enabled = True
                SeleccionaReg()
                ' On cancel, the planning panels are disabled again only when the restored row is
                ' virtually cancelled.
                If grdPartidas.CurrentRow.Cells("CANCEL_VIR").Value = True Then
                    pnlSerie.Enabled = False
                    pnlRecursos.Enabled = False
                    pnlSemana.Enabled = False
                    pnlpxh.Enabled = False
                    pnlfechas.Enabled = False
                    pnlproduccion.Enabled = False
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
    End Sub
End Class
End Namespace
