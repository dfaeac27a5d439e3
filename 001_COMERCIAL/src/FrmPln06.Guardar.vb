' Saves a production order in three ordered stages. First it writes the header: in ALTA mode it
' inserts a transacciodocto row and reads back the newest iddocto, and otherwise it updates the
' header found by folio. Next it computes a scheduled date and writes or updates one
' transacciomovi row per filled grid line under that iddocto. Last it writes a seguimiento
' tracking row and a Seguimientolog entry per line, keyed by folio and grid position. No
' transaction is opened here, so an exception stops the remaining stages and the writes already
' made are not undone.
Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

    Private Sub guardar()
        ' The message line is cleared first so a message from an earlier action is not left
        ' showing during this save.
        Call LimpiaError()

        Try

            ' The picker value is read once. The header stores it as dd/MM/yyyy text, and the
            ' scheduling below starts from it.
            Dim Fecha As DateTime = dtpFechaPed.Value
            Dim iDoctoTran As Integer
            Dim nMuestra, iPlazoEntrega, iDiasEntrega As Integer
            Dim FechaReg, FechaProg As Date

            ' Load sets ALTA. Any other value takes the update path, which never creates a header
            ' and relies on the folio already existing.
            If sOperacion = "ALTA" Then
                'Buscamos el folio disponible
                If bBuscaFolio() = False Then
                    ' When bBuscaFolio returns False, the folio box gets dSiguienteFolio's value
                    ' before the insert uses it.
                    txtFolio.Text = dSiguienteFolio()
                End If

                'Recuperar el estado de la muestra en el check "Muestra"
                If chkMuestra.Checked = True Then
                    ' The checkbox is stored as 1 or 0 in the muestra column.
                    nMuestra = 1
                Else
                    nMuestra = 0
                End If

                'Guardamos el encabezado con el estado "0" de la orden de Produccion
                ConsultaParametros.Ejecuta("INSERT INTO transacciodocto(moneda,tipocambio,importe,descuento,descuento2,sistemorig,concepto,serie," & _
                                           "fecha,codcteprov,codagente,referencia,afecta,gasto1,gasto2,gasto3,tipomov,edotrans,concep,folio,observdoc,muestra) " & _
                                           "VALUES(1,1.0,0,0,0,'10','OP99',?,'" & Fecha.ToString("dd/MM/yyyy") & "',?,'','Alta TeknoProd','0',0,0,0,'OrdProd',0,'OP',?,?," & nMuestra & ")", Txtserie.Text, TxtCodigo.Text, Val(txtFolio.Text), txtObservOp.Text)

                'Recuperamos el iddocto maximo de la tabla transacciodocto.
                iDoctoTran = CInt(iClsDevuelveDts.DevuelveValor("TOP 1(iddocto)", "transacciodocto", "ORDER BY iddocto DESC", "S").Trim)
            Else
                'Recuperar el estado de la muestra en el check "Muestra"
                If chkMuestra.Checked = True Then
                    nMuestra = 1
                Else
                    nMuestra = 0
                End If
                ' Only muestra, serie and observdoc change here. The header date, client and folio
                ' stay as they were, and the row is matched on concep 'OP' plus the folio.
                ConsultaParametros.Ejecuta("UPDATE transacciodocto SET muestra=" & nMuestra & ",serie=?,observdoc=? WHERE concep='OP' and folio=?", Txtserie.Text, txtObservOp.Text, Val(txtFolio.Text))
                ' The id is read with the same concep and folio pair, so the movement rows below
                ' attach to this header.
                iDoctoTran = CInt(ConsultaParametros.Valor("SELECT iddocto FROM transacciodocto WHERE concep='OP' and folio=?", "NULL", Val(txtFolio.Text)))
            End If

            'Recupera los dias de entrega configurados.
            iDiasEntrega = CInt(iClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident = 14", "S"))

            ' tienePlaneacion comes from tblconfiguraciontk ident 44 during Load. Without it, the
            ' delivery days are added as plain calendar days.
            If tienePlaneacion = True Then

                'Recuperar el plazo de entrega
                iPlazoEntrega = comboTurnos.SelectedIndex

                ' Load fills comboTurnos in tablaTurnos row order, so the selected index is the
                ' matching row. Its diacomplet value picks the weekday rule below.
                iPlazoEntrega = CInt(tablaTurnos.Rows(iPlazoEntrega).Item("diacomplet").ToString)
                Dim iCont As Integer = 0
                Dim fcont As Date = Fecha


                ' The bound grows each time a day is added, so every excluded weekday widens the
                ' window by one. Case 4 with 3 days from a Thursday: Friday, Saturday and Sunday
                ' raise the bound to 6, and the loop ends at iCont 7. The result is Thursday plus
                ' 6 days, a Wednesday.
                Do While iCont <= iDiasEntrega
                    Select Case iPlazoEntrega
                        Case 1 '5x2
                            ' A literal 0 is DayOfWeek.Sunday. Here only Monday and Tuesday pass
                            ' without adding a day, and case 2 uses the same set. A diacomplet
                            ' value outside 1 to 6 adds nothing.
                            If fcont.DayOfWeek <> DayOfWeek.Saturday And fcont.DayOfWeek <> 0 And fcont.DayOfWeek <> DayOfWeek.Friday And fcont.DayOfWeek <> DayOfWeek.Thursday And fcont.DayOfWeek <> DayOfWeek.Wednesday Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                        Case 2 '6x2
                            If fcont.DayOfWeek <> DayOfWeek.Saturday And fcont.DayOfWeek <> 0 And fcont.DayOfWeek <> DayOfWeek.Wednesday And fcont.DayOfWeek <> DayOfWeek.Thursday And fcont.DayOfWeek <> DayOfWeek.Friday Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                        Case 3 '5x1.5
                            ' Case 3 counts Monday to Wednesday, case 4 Monday to Thursday, case 5
                            ' Monday to Friday, and case 6 every day except Sunday.
                            If fcont.DayOfWeek <> DayOfWeek.Saturday And fcont.DayOfWeek <> 0 And fcont.DayOfWeek <> DayOfWeek.Friday And fcont.DayOfWeek <> DayOfWeek.Thursday Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                        Case 4 '5x1
                            If fcont.DayOfWeek <> DayOfWeek.Saturday And fcont.DayOfWeek <> 0 And fcont.DayOfWeek <> DayOfWeek.Friday Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                        Case 5 '5x0.5
                            If fcont.DayOfWeek <> DayOfWeek.Saturday And fcont.DayOfWeek <> 0 Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                        Case 6 '7x7
                            If fcont.DayOfWeek <> 0 Then
                                ' No se le suma un dia a la fecha
                            Else
                                iDiasEntrega += 1
                            End If
                    End Select

                    fcont = fcont.AddDays(1)
                    iCont += 1
                Loop

                ' Formatting as a short date drops the time part. The resulting text is turned
                ' back into a Date through the current culture.
                FechaProg = FormatDateTime(DateAdd(DateInterval.Day, iDiasEntrega, dtpFechaPed.Value), 2)
            Else
                FechaProg = FormatDateTime(DateAdd(DateInterval.Day, iDiasEntrega, dtpFechaPed.Value), 2)
            End If

            ' Rows whose column 0 is empty are skipped, such as the blank entry row Load and the
            ' quantity edit append.
            For i As Integer = 0 To DgvPedidos.RowCount - 1
                If DgvPedidos.Item(0, i).Value <> "" Then
                    Dim iidproducto, iidalmacen, iidunidad As String
                    ' Each back-end looks up the product, warehouse and unit ids in its own
                    ' tables. The results are placed into the insert below as unquoted numbers.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        iidproducto = iClsDevuelveDts.DevuelveValor("cidprodu01", "mgw10005", "WHERE ccodigop01='" & DgvPedidos.Item(0, i).Value & "'", "S").Trim()
                        iidalmacen = iClsDevuelveDts.DevuelveValor("cidalmacen", "mgw10003", "WHERE ccodigoa01='" & DgvPedidos.Item(Calmacen.Index, i).Value & "'", "S").Trim()
                        iidunidad = iClsDevuelveDts.DevuelveValor("cidunidad", "mgw10026", "WHERE cnombreu01='" & DgvPedidos.Item(Cunidad.Index, i).Value & "'", "S").Trim()
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        iidproducto = iClsDevuelveDts.DevuelveValor("cidproducto", "admproductos", "WHERE CCODIGOPRODUCTO='" & DgvPedidos.Item(0, i).Value & "'", "S").Trim()
                        iidalmacen = iClsDevuelveDts.DevuelveValor("CIDALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN='" & DgvPedidos.Item(Calmacen.Index, i).Value & "'", "S").Trim()
                        iidunidad = iClsDevuelveDts.DevuelveValor("CIDUNIDAD", "admUnidadesMedidaPeso", "WHERE CNOMBREUNIDAD='" & DgvPedidos.Item(Cunidad.Index, i).Value & "'", "S").Trim()
                    Else
                        iidproducto = iClsDevuelveDts.DevuelveValor("ProductID", "orgProduct", "WHERE ProductKey='" & DgvPedidos.Item(Ccodigo.Index, i).Value & "'", "S").Trim()
                        iidalmacen = iClsDevuelveDts.DevuelveValor("DepotID", "orgDepot", "WHERE DepotID=" & DgvPedidos.Item(Calmacen.Index, i).Value, "S").Trim()
                        iidunidad = iClsDevuelveDts.DevuelveValor("ComboID", "engRefCombo", "WHERE ItemValue='" & DgvPedidos.Item(Cunidad.Index, i).Value & "' and CboGroupName='ProductUnits'", "S").Trim()
                    End If
                    ' An empty CidMov cell means the line has no movement yet. Otherwise the
                    ' existing movement is updated by idmovi.
                    If DgvPedidos.Item(CidMov.Index, i).Value = "" Then
                        ' consec is the grid position times 2048, so the third row (i = 2) gets
                        ' 6144. fechaprod receives the scheduled date as dd/MM/yyyy text.
                        ConsultaParametros.Ejecuta("INSERT INTO transacciomovi(iddocto,consec,unidades,precio,costo,codprod,codalm,referen,codclasif,ordprod,idprod,idalm,idunidad,lote,doctoext,series,fechaprod,observmov)" & _
                                                   "VALUES(" & iDoctoTran & "," & ((i + 1) * 2048) & "," & CDbl(DgvPedidos.Item(3, i).Value) & ",0,0,?,?,'','',''," & iidproducto & "," & iidalmacen & "," & iidunidad & ",'','','1','" & FechaProg.ToString("dd/MM/yyyy") & "',?)", "" & DgvPedidos.Item(0, i).Value, "" & DgvPedidos.Item(2, i).Value, "" & DgvPedidos.Item(cObserv1.Index, i).Value)
                    Else
                        ' The update rewrites only codprod, codalm, unidades and observmov. The
                        ' idprod, idalm and idunidad looked up above are not written on this path.
                        ConsultaParametros.Ejecuta("UPDATE transacciomovi SET codprod=?,codalm=?,unidades=" & DgvPedidos.Item(3, i).Value & ",observmov=? WHERE idmovi=" & DgvPedidos.Item(CidMov.Index, i).Value, "" & DgvPedidos.Item(0, i).Value, "" & DgvPedidos.Item(Calmacen.Index, i).Value, "" & DgvPedidos.Item(cObserv1.Index, i).Value)
                    End If

                End If
            Next


            ' FechaReg keeps the picker's full date and time, and every tracking row of this save
            ' shares it.
            FechaReg = dtpFechaPed.Value

            'Guardamos el seguimiento
            For i As Integer = 0 To DgvPedidos.RowCount - 1
                ' partida is the grid position plus one, so the third row is partida 3. Removing
                ' or reordering rows changes which tracking line a row matches.
                If DgvPedidos.Item(Ccodigo.Index, i).Value <> "" Then
                    Dim idProceso As String
                    ' The same concept (ident 20) is fetched for every row and written as depto
                    ' with estado 20.
                    idProceso = iClsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=10 and ident=20", "S").Trim
                    ' The AdminPAQ branch writes .T. booleans and {^yyyy/MM/dd HH:mm:ss} date
                    ' literals. The other branch writes 1 and quoted yyyyMMdd HH:mm:ss text.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The existence check matches on serie. The update it leads to matches on
                        ' folio and partida only, and then overwrites serie.
                        If ConsultaParametros.Consulta("SELECT cfolio FROM seguimiento where cfolio=? and tipodoc='OP' and serie=? and partida=" & (i + 1), Val(txtFolio.Text), Txtserie.Text).Rows.Count = 0 Then

                            ConsultaParametros.Ejecuta("INSERT INTO seguimiento(Cfolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida,explo)" & _
                                                        "VALUES(?,20,'" & idProceso & "',.T.,.T.,0," & FechaReg.ToString("{^yyyy/MM/dd HH:mm:ss}") & ",'OP',?," & (i + 1) & ",0)", Val(txtFolio.Text), Txtserie.Text)

                            ' A log row is added whether the tracking row was inserted or updated,
                            ' so each save adds one log entry per line.
                            ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog(cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)value(?,20,'" & idProceso & "',.T.,.T.,0," & FechaReg.ToString("{^yyyy/MM/dd HH:mm:ss}") & ",'OP',?," & (i + 1) & ")", Val(txtFolio.Text), Txtserie.Text)
                        Else
                            ConsultaParametros.Ejecuta("UPDATE seguimiento set estado=20,depto='" & idProceso & "',serie=?,fecha=" & FechaReg.ToString("{^yyyy/MM/dd HH:mm:ss}") & " WHERE cfolio=? and tipodoc='OP' and partida=" & (i + 1), Txtserie.Text, Val(txtFolio.Text))
                            ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog(cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)value(?,20,'" & idProceso & "',.T.,.T.,0," & FechaReg.ToString("{^yyyy/MM/dd HH:mm:ss}") & ",'OP',?," & (i + 1) & ")", Val(txtFolio.Text), Txtserie.Text)
                        End If
                    Else
                        If ConsultaParametros.Consulta("SELECT cfolio FROM seguimiento where cfolio=? and tipodoc='OP' and serie=? and partida=" & (i + 1), Val(txtFolio.Text), Txtserie.Text).Rows.Count = 0 Then

                            ConsultaParametros.Ejecuta("INSERT INTO seguimiento(Cfolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida,explo)" & _
                                                        "VALUES(?,20,'" & idProceso & "',1,1,0,'" & FechaReg.ToString("yyyyMMdd HH:mm:ss") & "','OP',?," & (i + 1) & ",0)", Val(txtFolio.Text), Txtserie.Text)

                            ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog(cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)VALUES(?,20,'" & idProceso & "',1,1,0,'" & FechaReg.ToString("yyyyMMdd HH:mm:ss") & "','OP',?," & (i + 1) & ")", Val(txtFolio.Text), Txtserie.Text)
                        Else
                            ConsultaParametros.Ejecuta("UPDATE seguimiento set estado=20,depto='" & idProceso & "',serie=?,fecha='" & FechaReg.ToString("yyyyMMdd HH:mm:ss") & "' WHERE cfolio=? and tipodoc='OP' and partida=" & (i + 1), Txtserie.Text, Val(txtFolio.Text))
                            ConsultaParametros.Ejecuta("INSERT INTO Seguimientolog(cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha,tipodoc,serie,partida)VALUES(?,20,'" & idProceso & "',1,1,0,'" & FechaReg.ToString("yyyyMMdd HH:mm:ss") & "','OP',?," & (i + 1) & ")", Val(txtFolio.Text), Txtserie.Text)
                        End If

                    End If
                    ' After the loop, the label shows the concept of the last row processed.
                    lblEstado.Text = idProceso
                End If
            Next
        Catch ex As Exception
            ' Only the exception text is shown, and the steps after the failing one do not run.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the message line before a save reports on it.
    ''' </summary>
    Private Sub LimpiaError()
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
    End Sub
End Class
End Namespace
