' Saves a finished distribution. Each row of dgvDistribucion is copied into DgvEntradas, which is
' recorded as a transaction and, for AdminPAQ and LORLEREL I COMERCIAL, also sent as a document
' through the SDK. When the SDK answers 0, planning and per-lot stock in acumuladolotestk are
' updated. The shared tipoMovimiento is set to "Salida" before the lot updates read it, so they
' subtract. The file also holds the entered-quantity total that the accept step checks, the form
' reset, and the header relabelling for the two quantity modes.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Namespace COMERCIAL
Partial Public Class FrmAlm06
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Column of DgvEntradas that holds the planning id (idplanea): Column23, where Guardar puts the
    ''' distribution line's ident (cMP04).
    ''' </summary>
    Private ReadOnly Property m_siIDPlanea As Short
        Get
            Return Column23.Index
        End Get
    End Property

    ''' <summary>
    ''' Adds up the quantity column of every raw-material row, without filtering.
    ''' tsbAceptarMovEnl_Click refuses to distribute unless this is above 0. For example, rows of 40
    ''' and 60 give 100.
    ''' </summary>
    Private Function totalDistribucion() As Double
        Dim total As Double = 0
        For i = 0 To dgvMateriaPrima.RowCount - 1
            total = total + dgvMateriaPrima.Item(DataGridViewTextBoxColumn3.Index, i).Value
        Next
        Return total
    End Function

    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        Try
            Dim cCodConsumo As Long
            ' Set here so that the lot update below takes the subtraction branch.
            tipoMovimiento = "Salida"

            If txtCodConcep.Text <> "" Then
                If dgvDistribucion.RowCount > 0 Then
                    ' Rebuilt from scratch so that rows from an earlier save attempt are not sent
                    ' again.
                    DgvEntradas.Rows.Clear()
                    For iAre = 0 To dgvDistribucion.RowCount - 1
                        Dim cve As String
                        Dim cUnidad As String = Nothing
                        If sTipoSistema = "AdminPAQ" Then
                            cve = iclsDevuelveDts.DevuelveValor("", "", "", "S").Trim
                            cUnidad = iclsDevuelveDts.DevuelveValor("", "", "", "S").Trim
                        Else
                            ' The inner query finds the padre of the planning row whose ordprod
                            ' text equals this row's codigo and whose idprodu01 matches. The outer
                            ' query returns the product code of the planning row whose codigo is
                            ' that padre and has the same ordprod.
                            cve = ConsultaParametros.Valor("SELECT CCODIGOPRODUCTO FROM planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO where codigo=(select padre from planea_produccion PP where CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+PP.folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END = ? and idprodu01=?) and CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc)) ELSE RTRIM(LTRIM(STR(orden)+folio))+'->'+RTRIM(LTRIM(tipodoc+'_'+seriedoc)) END = ?", "NULL",
                                                                                 dgvDistribucion.Item(codigo.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(cIdMovi.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(codigo.Index, iAre).Value.ToString.Trim)
                            ' Gets the abbreviation of the product's base unit, matched through
                            ' CIDUNIDADBASE.
                            cUnidad = iclsDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos M05 inner join admUnidadesMedidaPeso M26 on M05.CIDUNIDADBASE=M26.CIDUNIDAD", "where CIDPRODUCTO=" & dgvDistribucion.Item(cIdMovi.Index, iAre).Value.ToString.Trim, "S").Trim
                        End If
                        ' Values are positional, so their order must match the DgvEntradas
                        ' columns. The ident appears twice: once with a "0-" prefix and once bare,
                        ' where m_siIDPlanea later reads it as the planning id.
                        DgvEntradas.Rows.Add(dgvDistribucion.Item(cMP05.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(cMP06.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(cMP03.Index, iAre).Value.ToString.Trim, "0-" & dgvDistribucion.Item(cMP04.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(cMP01.Index, iAre).Value.ToString.Trim, cve, cUnidad, dgvDistribucion.Item(cCostoTotal.Index, iAre).Value.ToString.Trim, dgvDistribucion.Item(cMP04.Index, iAre).Value.ToString.Trim, "", "1", "", "")
                    Next

                    Dim dFecha As Date = dtpFecha.Value
                    ' The date is passed as dd/MM/yyyy text, and "/" there becomes the current
                    ' culture's date separator.
                    iclsFuncionesSDK.guardarTransaccion(dFecha.ToString("dd/MM/yyyy"), txtCodConcep.Text, DgvEntradas, "PRODUCCION", 3, "(Ninguno)", "", 1, 15, 19, "", 0, 10, "Salida", "MP", 1, "")
                    ' Taken as the newest transacciodocto row right after the save above, then
                    ' passed to the SDK call.
                    Dim ultimoFolio As Integer = iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim
                    ' For any other system type, cCodConsumo keeps its default of 0, so the
                    ' planning and lot updates below still run.
                    If sTipoSistema = "AdminPAQ" Or sTipoSistema = "LORLEREL I COMERCIAL" Then
                        ' The SDK is started just before the single document call and closed right
                        ' after it.
                        iclsFuncionesSDK.iniciaSDK()
                        cCodConsumo = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(dFecha), txtCodConcep.Text, DgvEntradas, "PRODUCCION", 1, "(Ninguno)", "", 1, 15, 19, "", 0, 3, ultimoFolio, 0, "", 1)
                        iclsFuncionesSDK.terminaSDK()
                    End If

                    ' documentoAltonivel answers 0 once the host document is saved.
                    If cCodConsumo = 0 Then
                        iclsFuncionesSDK.actualizaPlaneacion(DgvEntradas, iDecimalesUnidades)
                        ' Each entry row resolves a product id and a warehouse id for the active
                        ' system before its lot stock is touched.
                        For i = 0 To DgvEntradas.Rows.Count - 1
                            Dim nUnidades As Double = 0
                            Dim cidProducto As String
                            If sTipoSistema = "AdminPAQ" Then
                                cidProducto = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", DgvEntradas.Item(codigo.Index, i).Value & "")
                            ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                                cidProducto = ConsultaParametros.Valor("SELECT CIDPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", DgvEntradas.Item(codigo.Index, i).Value & "")
                            Else
                                cidProducto = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", DgvEntradas.Item(cUnidad.Index, i).Value & "")
                            End If
                            Dim cidAlmacen As String
                            If sTipoSistema = "AdminPAQ" Then
                                cidAlmacen = ConsultaParametros.Valor("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01=?", "NULL", DgvEntradas.Item(cMP04.Index, i).Value & "")
                            ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                                cidAlmacen = ConsultaParametros.Valor("SELECT cidalmacen FROM admAlmacenes WHERE ccodigoalmacen=?", "NULL", DgvEntradas.Item(cId04.Index, i).Value & "")
                            Else
                                cidAlmacen = ConsultaParametros.Valor("SELECT DepotID FROM orgDepot WHERE DepotID=?", "NULL", DgvEntradas.Item(cId01.Index, i).Value & "")
                            End If


                            ' The product id is concatenated into the SQL, while the lot is passed
                            ' as a parameter. The result "NULL" is treated as no stock row for
                            ' that lot.
                            Dim nCunidades As String = ConsultaParametros.Valor("SELECT Cunidades FROM acumuladolotestk WHERE Cidprodu01=" & cidProducto & " and Lote=?", "NULL", DgvEntradas.Item(Column5.Index, i).Value & "")
                            If nCunidades <> "NULL" Then
                                ' With tipoMovimiento at "Salida", 100 units on hand and 30 moved
                                ' leave 70.
                                If tipoMovimiento = "Entrada" Then
                                    nUnidades = CType(nCunidades, Double) + DgvEntradas.Item(cant.Index, i).Value
                                Else
                                    nUnidades = CType(nCunidades, Double) - DgvEntradas.Item(cant.Index, i).Value
                                End If
                                ' Without an expiry date, the lot is set directly to the new
                                ' amount. With one, the reserved lots for this planning id are
                                ' released first.
                                If DgvEntradas.Item(fcaducidad.Index, i).Value = "" Then

                                    If sTipoSistema = "AdminPAQ" Then
                                        ' AdminPAQ receives the date as a bracketed {^yyyy/MM/dd}
                                        ' literal, and the other system receives it as quoted
                                        ' yyyyMMdd text.
                                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & nUnidades & ",Ufentrada=" & dFecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & cidProducto & " and Lote=?", DgvEntradas.Item(Column5.Index, i).Value & "")
                                    Else
                                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & nUnidades & ",Ufentrada='" & dFecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & cidProducto & " and Lote=?", DgvEntradas.Item(Column5.Index, i).Value & "")

                                    End If
                                Else
                                    Dim nCantidadAcumulado As Double = 0
                                    Dim dtAcumulado As DataTable = iclsDevuelveDts.DevuelveDTS("lote,acumulado", "tblreservado", "where idplanea=" & DgvEntradas.Item(m_siIDPlanea, i).Value, 0).Tables(0)
                                    For j = 0 To dtAcumulado.Rows.Count - 1
                                        ' The amount removed from the lot and from the reservation
                                        ' is the reserved amount minus the quantity moved. For
                                        ' example, 50 reserved and 30 moved gives 20.
                                        Dim nCantidadRestar As Double = dtAcumulado(j)(1) - DgvEntradas.Item(cant.Index, i).Value
                                        ConsultaParametros.Ejecuta("update acumuladolotestk set  cunidades = cunidades-" & nCantidadRestar & " where lote=? and Cidprodu01=" & cidProducto, dtAcumulado(j)(0) & "")
                                        iclsManttoTablas.operacion("Update tblreservado set acumulado=acumulado-" & nCantidadRestar & " WHERE idplanea=" & DgvEntradas.Item(m_siIDPlanea, i).Value)
                                        nCantidadAcumulado += dtAcumulado(j)(1)
                                    Next
                                    ' This uses the stock read before the loop. For example, 70
                                    ' stored plus 50 reserved minus 30 moved gives 90.
                                    nUnidades = (nCunidades + nCantidadAcumulado) - DgvEntradas.Item(cant.Index, i).Value
                                    If sTipoSistema = "AdminPAQ" Then
                                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & nUnidades & ",Ufentrada=" & dFecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & cidProducto & " and Lote=?", DgvEntradas.Item(Column5.Index, i).Value & "")
                                    Else
                                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & nUnidades & ",Ufentrada='" & dFecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & cidProducto & " and Lote=?", DgvEntradas.Item(Column5.Index, i).Value & "")

                                    End If

                                End If
                            Else
                                ' When there is no stock row and a planning id is present, each
                                ' reserved lot loses its reserved cantidad.
                                If DgvEntradas.Item(m_siIDPlanea, i).Value <> "" Then
                                    'se actualiza en acumulado usado*******
                                    Dim dtAcumulado As DataTable = iclsDevuelveDts.DevuelveDTS("lote,cantidad", "tblreservado", "where idplanea=" & DgvEntradas.Item(m_siIDPlanea, i).Value, 0).Tables(0)
                                    For j = 0 To dtAcumulado.Rows.Count - 1
                                        ConsultaParametros.Ejecuta("update acumuladolotestk set  cunidades = cunidades-" & dtAcumulado(j)(1) & " where lote=? and Cidprodu01=" & cidProducto, dtAcumulado(j)(0) & "")
                                    Next
                                End If
                            End If
                        Next
                    ElseIf cCodConsumo = 20 Or cCodConsumo = -6 Then
                        ' Codes 20 and -6 offer a retry. Yes re-enables saving and leaves the
                        ' grids untouched, and No resets the form. Any other nonzero code skips
                        ' the updates and reaches the reset below.
                        If MsgBox("Deseas realizar nuevamente la operación de guardar....", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            tsbGuardar.Enabled = True
                            Exit Sub
                        Else
                            nuevo()
                        End If
                    End If
                    ' Runs after a successful save, so the next distribution starts with empty
                    ' grids.
                    nuevo()
                Else
                    ' Focus moves to the label so that leaving it clears the message through
                    ' LblInfo_LostFocus.
                    ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existen movimientos para distribuir", 3)
                    LblInfo.Focus()
                End If
            Else
                ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "No existe el concepto de movimiento de salida", 2)
                LblInfo.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub LblInfo_LostFocus(sender As Object, e As EventArgs) Handles LblInfo.LostFocus
        ICLSLlenacontrol.Mensaje(LblInfo, PicMsg, "", 0)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        nuevo()
    End Sub

    ''' <summary>
    ''' Resets the date, the concept and the distribution and totals grids. dgvMateriaPrima and
    ''' DgvEntradas keep their rows.
    ''' </summary>
    Private Sub nuevo()
        dtpFecha.Value = Now
        txtCodConcep.Clear()
        txtDesConcep.Clear()
        dgvDistribucion.Rows.Clear()
        dgvTotales.Rows.Clear()
    End Sub

    Private Sub FrmAlm06_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Only the header text changes. The accept step reads rdbConsumo itself and uses the planned
    ''' quantity whenever it is unchecked.
    ''' </summary>
    Private Sub rdbConsumo_CheckedChanged(sender As Object, e As EventArgs) Handles rdbConsumo.CheckedChanged
        If rdbConsumo.Checked Then
            cMP02.HeaderText = "Consumo"
            cConsumos.HeaderText = "Consumo"
        End If
    End Sub

    Private Sub rdbExplosion_CheckedChanged(sender As Object, e As EventArgs) Handles rdbExplosion.CheckedChanged
        If rdbExplosion.Checked Then
            cMP02.HeaderText = "Explosión"
            cConsumos.HeaderText = "Explosión"
        End If
    End Sub
End Class
End Namespace
