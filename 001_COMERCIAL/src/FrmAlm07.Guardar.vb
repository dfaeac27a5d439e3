' Records a return (devolution) entry from the distribution grid and resets the screen afterwards.
' The save handler checks the totals grid, copies each dgvDistribucion row into DgvEntradas with a
' computed cost, and saves the transaction through iclsFuncionesSDK.guardarTransaccion. For two
' system types it also posts an SDK document. When that result is 0, it updates planning and
' adjusts lot balances row by row before calling nuevo. OdbConnection.tipoMovimiento is shared
' state: it is set to "Entrada" and switched to "EntradaDistri" only around actualizaPlaneacion.
Imports ClaseModulo
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports COMERCIAL
Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        ' A Long starts at 0. When the system type is neither of the two SDK types, it stays 0 and
        ' the planning and lot updates still run.
        Dim lIdreturnSDK As Long
        Try

            ' Set before saving so guardarTransaccion receives "Entrada"; the lot loop below also
            ' tests this value.
            OdbConnection.tipoMovimiento = "Entrada"
            Dim cantidadTotal As Double = 0, cantidadConsumida As Double = 0
            ' Column 2 is summed as the total and column 3 as the consumed amount. A blank or
            ' non-numeric cell makes CDbl throw, and the Catch at the end shows the message.
            For i As Integer = 0 To dgvTotales.RowCount - 1
                cantidadTotal += CDbl(dgvTotales(2, i).Value)
                cantidadConsumida += CDbl(dgvTotales(3, i).Value)
            Next
            ' Totals of 10 and 12 stop here before anything is written; equal totals pass.
            If cantidadConsumida > cantidadTotal Then
                MsgBox("La cantidad a distribuir es mayor a la cantidad consumida", MsgBoxStyle.ApplicationModal)
                Exit Sub
            End If
            If txtCodConcep.Text <> "" Then
                If dgvDistribucion.RowCount > 0 Then
                    ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 0)
                    LblInfo.Focus()
                    ' Cleared so that DgvEntradas holds only the rows of this save, which every
                    ' later step reads.
                    DgvEntradas.Rows.Clear()
                    For i As Integer = 0 To dgvDistribucion.RowCount - 1
                        Dim costoVirtual As Double = 0
                        ' dCostoDir is given the product code, product id and order. FormatNumber
                        ' rounds its result to iDecimalesUnidades places without digit grouping,
                        ' so the text converts back to Double; 3.14159 with 2 decimals gives 3.14.
                        costoVirtual = FormatNumber(iClsFuncionesTK.dCostoDir(dgvDistribucion("codigoProMP", i).Value.ToString.Trim, dgvDistribucion("idProdProMP", i).Value.ToString.Trim, dgvDistribucion("opPro", i).Value.ToString.Trim, ""), OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                        ' Cells are filled by position. The lot loop reads column 0 (code), 2
                        ' (warehouse), 3 (quantity), 9 (lot) and 11 by index, so this order must
                        ' not change. Columns 9 and 11 are added empty here.
                        DgvEntradas.Rows.Add(dgvDistribucion("codigoProMP", i).Value.ToString.Trim, dgvDistribucion("productoProMP", i).Value.ToString.Trim, dgvDistribucion("almacenProMP", i).Value.ToString.Trim, dgvDistribucion("cantidadProMP", i).Value.ToString.Trim, dgvDistribucion("opPro", i).Value.ToString.Trim, dgvDistribucion("idProdProMP", i).Value.ToString.Trim, dgvDistribucion("almacenProMP", i).Value.ToString.Trim, dgvDistribucion("idUMProMP", i).Value.ToString.Trim, dgvDistribucion("identProMP", i).Value.ToString.Trim, "", "1", "", costoVirtual, "", "", "", "DEV")
                    Next
                    ' The date is read once, so the transaction, the SDK document and the lot
                    ' Ufentrada all get the same day.
                    Dim fecha As Date = dtpFecha.Value
                    iclsFuncionesSDK.guardarTransaccion(fecha.ToString("dd/MM/yyyy"), txtCodConcep.Text, DgvEntradas, "PRODUCCION", 1, "(Ninguno)", "", 1, 1, 0, "", 0, 0, OdbConnection.tipoMovimiento, "PT", 1, "")
                    ' The highest iddocto in transacciodocto is taken as the document just saved
                    ' and passed to the SDK call. Text that does not convert to Integer throws.
                    Dim lidDocumento3 As Integer = iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim()
                    ' Only these two system types post through the SDK. Each post is wrapped in
                    ' iniciaSDK and terminaSDK.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Or OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        iclsFuncionesSDK.iniciaSDK()
                        lIdreturnSDK = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(fecha), txtCodConcep.Text, DgvEntradas, "PRODUCCION", 5, "(Ninguno)", "", 1, 1, 0, "", 0, 5, lidDocumento3, 0, "", 5)
                        iclsFuncionesSDK.terminaSDK()
                    End If
                    ' 0 continues with the updates. 50002 or 2 offers a retry. Any other code
                    ' skips the updates but still reaches nuevo.
                    If lIdreturnSDK = 0 Then
                        ' Restored to "Entrada" right after, so the test in the lot loop below
                        ' takes the adding branch.
                        OdbConnection.tipoMovimiento = "EntradaDistri"
                        iclsFuncionesSDK.actualizaPlaneacion(DgvEntradas, OdbConnection.iDecimalesUnidades)
                        OdbConnection.tipoMovimiento = "Entrada"

                        ' For each row, the product and warehouse ids are resolved from the tables
                        ' of the current system type.
                        For k As Integer = 0 To DgvEntradas.RowCount - 1
                            Dim lote As String
                            Dim SALDOLOTE As Double = 0
                            Dim idPro As String

                            Dim idAlm As String
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                idPro = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "WHERE ccodigop01='" & DgvEntradas.Item(0, k).Value & "'", "S")
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                idPro = iclsDevuelveDts.DevuelveValor("CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & DgvEntradas.Item(0, k).Value & "'", "S")
                            Else
                                idPro = iclsDevuelveDts.DevuelveValor("ProductID", "orgProduct", "WHERE ProductKey='" & DgvEntradas.Item(0, k).Value & "'", "S")
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                idAlm = iclsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE ccodigoa01='" & DgvEntradas.Item(2, k).Value & "'", "S")
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                idAlm = iclsDevuelveDts.DevuelveValor("cidalmacen", "admAlmacenes", "WHERE ccodigoalmacen='" & DgvEntradas.Item(2, k).Value & "'", "S")
                            Else
                                idAlm = iclsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "WHERE DepotID='" & DgvEntradas.Item(2, k).Value & "'", "S")
                            End If

                            ' Reads the lot's current units for column 9. The text "NULL" means no
                            ' row matched.
                            lote = iclsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & idPro & " and Lote='" & DgvEntradas.Item(9, k).Value & "'", "S")
                            If lote <> "NULL" Then
                                If OdbConnection.tipoMovimiento = "Entrada" Then
                                    ' With tipoMovimiento set to "Entrada", a lot holding 5 that
                                    ' receives 3 becomes 8.
                                    SALDOLOTE = CDbl(lote) + CDbl(DgvEntradas.Item(3, k).Value)
                                Else
                                    SALDOLOTE = CDbl(lote) - CDbl(DgvEntradas.Item(3, k).Value)
                                End If
                                If DgvEntradas.Item(11, k).Value = "" Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' The date literal differs per system: a braced literal
                                        ' here, a quoted yyyyMMdd text in the other branch.
                                        iclsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & SALDOLOTE & ",Ufentrada=" & fecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & idPro & " and Lote='" & DgvEntradas.Item(9, k).Value & "'")
                                    Else
                                        iclsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & SALDOLOTE & ",Ufentrada='" & fecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & idPro & " and Lote='" & DgvEntradas.Item(9, k).Value & "'")
                                    End If
                                Else
                                    Dim cantidadReservada As Double = 0
                                    ' Reservations are keyed by the planning id held in column 11.
                                    Dim dtsReservado As DataTable = iclsDevuelveDts.DevuelveDTS("lote,acumulado", "tblreservado", "where idplanea=" & DgvEntradas.Item(11, k).Value, 0).Tables(0)
                                    For ka As Integer = 0 To dtsReservado.Rows.Count - 1
                                        ' For a reservation with acumulado 7 and a row quantity of
                                        ' 3, 4 is taken from that lot's units and from the
                                        ' reservation's acumulado.
                                        Dim acumulado As Double = CDbl(dtsReservado(ka).Item(1)) - CDbl(DgvEntradas.Item(3, k).Value)
                                        iclsManttoTablas.operacion("update acumuladolotestk set  cunidades = cunidades-" & CStr(acumulado) & " where lote='" & dtsReservado(ka).Item(0) & "' and Cidprodu01=" & idPro)
                                        iclsManttoTablas.operacion("Update tblreservado set acumulado=acumulado-" & acumulado & " WHERE idplanea=" & DgvEntradas.Item(11, k).Value)
                                        cantidadReservada += CDbl(dtsReservado(ka).Item(1))
                                    Next
                                    ' With quantity 3, lot units 5 and reservations totalling 7,
                                    ' this gives 3 - (5 + 7) = -9.
                                    SALDOLOTE = (CDbl(DgvEntradas.Item(3, k).Value) - (CDbl(lote) + cantidadReservada))
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        iclsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & SALDOLOTE & ",Ufentrada=" & fecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & idPro & " and Lote='" & DgvEntradas.Item(9, k).Value & "'")
                                    Else
                                        iclsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & SALDOLOTE & ",Ufentrada='" & fecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & idPro & " and Lote='" & DgvEntradas.Item(9, k).Value & "'")
                                    End If
                                End If
                            Else
                                ' With no lot row, only the reserved quantities are subtracted
                                ' from their lots.
                                If DgvEntradas.Item(11, k).Value <> "" Then
                                    Dim dtsReserva As DataTable = iclsDevuelveDts.DevuelveDTS("lote,cantidad", "tblreservado", "where idplanea=" & DgvEntradas.Item(11, k).Value, 0).Tables(0)
                                    For ka As Integer = 0 To dtsReserva.Rows.Count - 1
                                        iclsManttoTablas.operacion("update acumuladolotestk set  cunidades = cunidades-" & dtsReserva(ka).Item(1) & " where lote='" & dtsReserva(ka).Item(0) & "' and Cidprodu01=" & idPro)
                                    Next
                                End If
                            End If
                        Next
                    ElseIf lIdreturnSDK = 50002 Or lIdreturnSDK = 2 Then
                        ' 6 is the Yes answer. Leaving here skips nuevo, so the entered data stays
                        ' on screen for another attempt.
                        If MsgBox("Deseas realizar nuevamente la operación de guardar....", MsgBoxStyle.YesNo) = 6 Then
                            tsbGuardar.Enabled = True
                            Exit Sub
                        End If
                    End If

                    ' Reached on success, on other SDK codes, or when retry is declined.
                    nuevo()
                Else
                    ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existen movimientos para distribuir", 6)
                    LblInfo.Focus()
                End If
            Else
                ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existe el concepto de movimiento de entrada", 3)
                LblInfo.Focus()
            End If
        Catch ex As Exception
            ' Writes already made before the exception are not undone here.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' DgvEntradas is left as it is; the next save clears it first.
    ''' </summary>
    Private Sub nuevo()
        dtpFecha.Value = Now
        txtCodConcep.Clear()
        txtDesConcep.Clear()
        dgvDistribucion.Rows.Clear()
        dgvTotales.Rows.Clear()
    End Sub
    Private Sub dgvMateriaPrima_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMateriaPrima.CellEndEdit
        ' Reformats the edited quantity with digit grouping and no leading zero, so 0.5 with 2
        ' decimals shows as ".50".
        dgvMateriaPrima("cantidadMP", e.RowIndex).Value = FormatNumber(dgvMateriaPrima("cantidadMP", e.RowIndex).Value, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
    End Sub
End Class
End Namespace
