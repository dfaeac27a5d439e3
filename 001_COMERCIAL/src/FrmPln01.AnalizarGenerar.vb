Namespace COMERCIAL
Partial Public Class FrmPln01
    Inherits System.Windows.Forms.Form

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try
            Dim lp As Process = Process.GetCurrentProcess
            ' Passing -1 for both sizes asks Windows to trim this process's working set before the
            ' explosion runs.
            OdbConnection.SetProcessWorkingSetSize(lp.Handle, -1, -1)

            If grdPartidas.RowCount > 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", 1)
                ' Only status 20 (en planeación) is analysed; any other status replaces the wait
                ' message with the out-of-area notice.
                If IestadoPedido = 20 Then
                    cargarExplosion()
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 2)
                End If
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un producto a explosionar ...", 2)
            End If

            grdExplosion.Refresh()
        Catch ex As Exception
            ' Errors end here as a message box, so the click never throws.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the row and the reserved quantity that an edit of the explosion starts from, for
    ''' grdExplosion_CellValidated.
    ''' </summary>
    Private Sub grdExplosion_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdExplosion.CellBeginEdit
        iRenglonRes = e.RowIndex
        dCantidadResev = Val(Replace(grdExplosion.Rows(e.RowIndex).Cells("GrdReservado").Value & "", ",", ""))
    End Sub

    ''' <summary>
    ''' A reserved quantity changed on a component recalculates what its structure still needs for
    ''' the quantity not reserved (cargarRecalcularExplosion, the recalculation the lots panel
    ''' runs); a reserved quantity that is not a number goes back to the one it had.
    ''' </summary>
    Private Sub grdExplosion_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdExplosion.CellValidated
        Try
            If e.RowIndex <> iRenglonRes OrElse e.ColumnIndex <> GrdReservado.Index Then Exit Sub
            iRenglonRes = -1
            With grdExplosion.Rows(e.RowIndex)
                If Not IsNumeric(.Cells("GrdReservado").Value) Then
                    .Cells("GrdReservado").Value = FormatNumber(dCantidadResev, OdbConnection.iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.UseDefault)
                    Exit Sub
                End If
                If CDbl(.Cells("GrdReservado").Value) = dCantidadResev Then Exit Sub
                sidproduRe = CDbl(.Cells("GrdIdprodu01").Value)
                icantidad_movre = CDbl(.Cells("grdCantidad").Value) - CDbl(.Cells("GrdReservado").Value)
            End With
            cargarRecalcularExplosion()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Generar: the analysed material list of the selected line becomes its production planning,
    ''' one planea_produccion row a component from the explosion grid's columns (which bear the
    ''' table's names), under the line's order and folio (company key and line, as in GrdOrden), as
    ''' its first series, neither cancelled nor closed (serie 1, cancel_vir and bcierrecos 0: what the
    ''' planning and the warehouse screens' order searches list), nothing entered yet (ent_prod 0, from
    ''' which those screens count what is still required);
    ''' the line then leaves the lines to analyse: its tracking goes to state 21 and exploded
    ''' (explo 1) and an order line's movement is marked exploded, what Reactivar
    ''' (ToolStripButton4_Click) undoes. The list is read again.
    ''' </summary>
    Private Sub tstprogramar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstprogramar.Click
        Try
            If grdExplosion.Rows.Count = 0 OrElse grdPartidas.CurrentRow Is Nothing Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No hay datos para mostrar", 1)
                Exit Sub
            End If
            Dim linea As DataGridViewRow = grdPartidas.CurrentRow
            Dim sOrden As String = Trim(linea.Cells("GrdOrden").Value & "")
            Dim iClave As Integer = sOrden.IndexOf(etiquetaEmpresa)
            Dim lFolio As Long = CLng(Val(sOrden.Substring(0, iClave)))
            Dim sFolioPlan As String = sOrden.Substring(iClave)
            Dim iPartida As Integer = CInt(Val(sOrden.Substring(iClave + 1)))
            Dim sTipo As String = "P"
            Dim sSerie As String = ""
            If grdFolios.CurrentRow IsNot Nothing Then
                Dim sFolioDoc As String = Trim(grdFolios.CurrentRow.Cells("grdfolio").Value & "")
                sTipo = sFolioDoc.Substring(sFolioDoc.IndexOf(">") + 1)
                sSerie = Trim(grdFolios.CurrentRow.Cells("cSerie").Value & "")
            End If
            For Each fila As DataGridViewRow In grdExplosion.Rows
                ConsultaParametros.Ejecuta("INSERT INTO planea_produccion (orden, folio, tipodoc, seriedoc, padre, codigo, producto, idprodu01, proceso, Cnombrep01, seccion, grupo, subgrupo, " _
                                           & "CANTIDAD, RESERVADO, TOTALPROD, CANTIDAD_U, UNIDAD, RECHUMANO, SUFIJO, SALIDA_ACT, MpReserva, cidmovim01, idprodu01b, CFECHAEX01, movdestino, estado, Mrp, serie, cancel_vir, bcierrecos, ent_prod) " _
                                           & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, 0, 0, 1, 0, 0, 0)",
                                           lFolio, sFolioPlan, sTipo, sSerie, Trim(fila.Cells("GrdPadre").Value & ""), Trim(fila.Cells("Grd_Codigo").Value & ""),
                                           Trim(fila.Cells("GrdProducto").Value & ""), CInt(Val(fila.Cells("GrdIdprodu01").Value & "")), Trim(fila.Cells("grdProceso").Value & ""),
                                           Trim(fila.Cells("grdNombreP").Value & ""), CInt(Val(fila.Cells("GrdComp_mt").Value & "")), CInt(Val(fila.Cells("cContSecuencia").Value & "")),
                                           Trim(fila.Cells("cSubSec").Value & ""), ValorCelda(fila.Cells("grdCantidad").Value), ValorCelda(fila.Cells("GrdReservado").Value),
                                           ValorCelda(fila.Cells("GrdSaldo").Value), ValorCelda(fila.Cells("GrdCantidad_u").Value), ValorCelda(fila.Cells("Grd_unidad").Value),
                                           ValorCelda(fila.Cells("GrdRH").Value), ValorCelda(fila.Cells("GrdSufijo").Value), ValorCelda(fila.Cells("SALIDA_ACT").Value),
                                           ValorCelda(fila.Cells("MPRESERVA").Value), CInt(Val(linea.Cells("CIDMOVIM01").Value & "")), CInt(Val(linea.Cells("CIDPRODU01").Value & "")),
                                           If(IsDate(linea.Cells("GrdFechaE").Value), CDate(linea.Cells("GrdFechaE").Value), CType(DBNull.Value, Object)))
            Next
            IClsManttoTablas.mtoSeguimientoLog(lFolio, 21, 1, 0, "", ".F.", ".F.", sTipo, sSerie, iPartida)
            ConsultaParametros.Ejecuta("UPDATE seguimiento SET explo=1 WHERE cfolio=? AND tipodoc=? AND serie=? AND partida=?", lFolio, sTipo, sSerie, iPartida)
            If sTipo = "P" Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ConsultaParametros.Ejecuta("UPDATE mgw10010 SET cimporte01=1 WHERE cidmovim01=?", CInt(Val(linea.Cells("CIDMOVIM01").Value & "")))
                Else
                    ConsultaParametros.Ejecuta("UPDATE admMovimientos SET CIMPORTEEXTRA1=1 WHERE CIDMOVIMIENTO=?", CInt(Val(linea.Cells("CIDMOVIM01").Value & "")))
                End If
            End If
            LimpiaPantalla()
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo")
            ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A quantity of the explosion grid as a number (its shown format, with digit grouping, read
    ''' back); an empty cell is 0.
    ''' </summary>
    Private Shared Function ValorCelda(ByVal valor As Object) As Double
        If IsNumeric(valor) Then Return CDbl(valor)
        Return 0
    End Function

    ''' <summary>
    ''' Suspender Pedido: the selected line is suspended with the motive chosen (CboMotivoS) once
    ''' the user confirms it and gives his password (mskAcceso), as FrmPln02 suspends an order: its
    ''' tracking keeps its state and takes the motive as its observation, with its log entry
    ''' (mtoSeguimientoLog).
    ''' </summary>
    Private Sub cmdSuspender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuspender.Click
        Try
            If grdPartidas.CurrentRow Is Nothing Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un producto a explosionar ...", 2)
                Exit Sub
            End If
            If CboMotivoS.SelectedValue Is Nothing Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Debes de selecionar un motivo para la suspensión del documento", 2)
                Exit Sub
            End If
            If MessageBox.Show("¿El motivo de Suspensión es el correcto?", "Petición de Suspensión", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            If ValidaUsuario(Trim(mskAcceso.Text)) = 0 Then Exit Sub

            Dim sOrden As String = Trim(grdPartidas.CurrentRow.Cells("GrdOrden").Value & "")
            Dim iClave As Integer = sOrden.IndexOf(etiquetaEmpresa)
            Dim lFolio As Long = CLng(Val(sOrden.Substring(0, iClave)))
            Dim iPartida As Integer = CInt(Val(sOrden.Substring(iClave + 1)))
            Dim sTipo As String = "P"
            Dim sSerie As String = ""
            If grdFolios.CurrentRow IsNot Nothing Then
                Dim sFolioDoc As String = Trim(grdFolios.CurrentRow.Cells("grdfolio").Value & "")
                sTipo = sFolioDoc.Substring(sFolioDoc.IndexOf(">") + 1)
                sSerie = Trim(grdFolios.CurrentRow.Cells("cSerie").Value & "")
            End If
            Dim estado As DataTable = ConsultaParametros.Consulta("SELECT estado FROM seguimiento WHERE cfolio=? AND tipodoc=? AND serie=? AND partida=?", lFolio, sTipo, sSerie, iPartida)
            If estado.Rows.Count = 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", 2)
                Exit Sub
            End If
            IClsManttoTablas.mtoSeguimientoLog(lFolio, CInt(estado.Rows(0)(0)), 1, CShort(CboMotivoS.SelectedValue), "", ".F.", ".F.", sTipo, sSerie, iPartida)
            mskAcceso.Text = ""
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Se suspendió la partida " & iPartida & " del pedido " & lFolio, 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 1 when the password is the signed-in user's (tbl00001tk, read from the users' store as
    ''' FrmGen23 reads it), 0 otherwise with the message; the company connection is set back.
    ''' </summary>
    Private Function ValidaUsuario(ByVal sUsuario As String) As Byte
        Dim bAcceso As Byte = 0
        Dim sNombrEmpresa As String = FrmPrincipal.PRutaEmpresa
        Dim ibases As String
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ibases = Mid(sNombrEmpresa, 1, sNombrEmpresa.LastIndexOf("\"))
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            ibases = "CompacWAdmin"
        Else
            ibases = OdbConnection.sBaseDatos
        End If
        OdbConnection.CreaConnection(ibases, OdbConnection.sTipoSistema)
        If sUsuario <> Trim(ICLSDevuelveDts.DevuelveValor("clave", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S")) Then
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Contraseña incorrecta", 3)
            mskAcceso.Focus()
            mskAcceso.SelectAll()
        Else
            bAcceso = 1
        End If
        OdbConnection.CreaConnection(sNombrEmpresa, OdbConnection.sTipoSistema)
        Return bAcceso
    End Function


    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the material list of the analysed line to Excel; the result is told in the message line.
    ''' </summary>
    Private Sub tstExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstExcel.Click
        Try
            If grdExplosion.Rows.Count > 0 Then
                Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice
                Select Case IClsAutomatizacionOffice.ExportarGridAExcel(grdExplosion, "Requerimientos de Material", "", "Orden: " & Trim(grdPartidas.CurrentRow.Cells("GrdOrden").Value), "")
                    Case 0
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 0)
                    Case 1
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Error al tratar de exportar a MS Excel", 2)
                    Case 2
                        ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Esta computadora no tiene instalado MS Excel", 2)
                End Select
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No hay datos para mostrar", 1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
