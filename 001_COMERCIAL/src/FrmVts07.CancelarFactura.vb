' Handles the form's cancel/exit button in one of two modes, chosen by the caption of Label5. In
' exit mode it clears the invoice detail, re-enables the toolbar and reloads the shipment list on
' BackgroundWorker1. Otherwise, after the user confirms, it finds the shown invoice through
' SDK_ADMW by concept code, series and folio, and cancels it. It then walks the invoice's
' movements to undo the billing on the linked Mov_embarque rows: it returns lot stock to
' acumuladolotestk, restores pending units on the originating movement and document, and clears
' the links. Every query comes in an AdminPAQ form and an adm* table form, picked by
' OdbConnection.sTipoSistema.
Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form


    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click, Button2.Click

        Try
            ' A caption of "Salir" means the detail panel is only being closed. Any other caption
            ' means the invoice whose folio is in lblFolio is to be cancelled.
            If Label5.Text = "Salir" Then
                Me.Text = "Embarques para Facturar"

                Me.tsbPedido.Enabled = True
                Me.tsbFactura.Enabled = True
                Me.TsbGuardar.Enabled = True
                Me.tsbVer.Enabled = True

                Me.dgvDocumento.Rows.Clear()
                Me.txtCli.Text = ""
                Me.txtDir.Text = ""

                Me.txtIva.Text = ""
                Me.txtObserv.Text = ""
                Me.txtrfc.Text = ""
                Me.txtSub.Text = ""
                Me.txtTotal.Text = ""

                Me.lblCont.Text = ""
                Me.lblTotal.Text = ""

                Me.tsbEmbarques.Enabled = True
                Me.tsbPedido.Enabled = True
                Me.tsbSalir.Enabled = True
                Me.tsbFactura.Enabled = True

                Me.Panel3.Visible = False

                ' Controls are locked and the status message is shown before the background reload
                ' starts. The worker is expected to release them when it finishes.
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... proceso activo", TiposMensaje.Informacion)
                IClsLlenaControl.BloqueaControl(Me, True)
                Me.BackgroundWorker2.Dispose()
                Me.BackgroundWorker1.RunWorkerAsync()

                tipoFactura = "embarques"
            Else

                ' Choosing No skips the cancellation but still falls through to the panel cleanup
                ' at the end of the Else branch.
                If MsgBox("Deseas cancelar esta Factura", vbYesNo) = vbYes Then
                    Dim idfactura As Long

                    Dim RetDocto As SDK_ADMW.tLlaveDocto
                    RetDocto = New SDK_ADMW.tLlaveDocto

                    Dim iResultado As Integer
                    Dim xEnc As New System.Text.UTF8Encoding()
                    Dim xAux, xAux2 As String
                    Dim cidproducto As String
                    Dim LotePadre As String
                    Dim almacen As String
                    Dim uniades As Double
                    Dim uni As Double
                    Dim unidadesLote As String
                    Dim dtConcepto As DataTable
                    Dim dtMovimientos As DataTable

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtConcepto = IClsDevuelveDts.DevuelveDTS("Ccodigoc01,Cseriedo01", "Mgw10008 INNER JOIN Mgw10006 ON Mgw10008.Cidconce01=Mgw10006.Cidconce01", "WHERE Mgw10008.Cidconce01 =" & Me.cmbTipo.SelectedValue.ToString.Trim & " AND Cfolio=" & Me.lblFolio.Text, 0).Tables(0)
                    Else
                        dtConcepto = IClsDevuelveDts.DevuelveDTS("CCODIGOCONCEPTO,CSERIEDOCUMENTO", "admDocumentos M8 INNER JOIN admConceptos M6 ON M8.CIDCONCEPTODOCUMENTO=M6.CIDCONCEPTODOCUMENTO", "WHERE M8.CIDCONCEPTODOCUMENTO =" & Me.cmbTipo.SelectedValue.ToString.Trim & " AND Cfolio=" & Me.lblFolio.Text, 2).Tables(0)
                    End If
                    ' The first row is read without a check. If the concept and folio match
                    ' nothing, the indexing throws and the Catch block shows the message.
                    xAux = dtConcepto(0).Item(0).ToString
                    xAux2 = dtConcepto(0).Item(1).ToString

                    ' The buffers hold 20 bytes for the concept code and 1 byte for the series.
                    ' UTF-8 text longer than either buffer makes GetBytes throw, and the Catch
                    ' block reports the error.
                    ReDim RetDocto.aCodConcepto(19)
                    ReDim RetDocto.aSerie(0)

                    xEnc.GetBytes(xAux, 0, xAux.Length, RetDocto.aCodConcepto, 0)
                    xEnc.GetBytes(xAux2, 0, xAux2.Length, RetDocto.aSerie, 0)
                    RetDocto.aFolio = CDbl(Me.lblFolio.Text)
                    ' A nonzero result is an SDK error code, shown through MensajeError, and
                    ' nothing is cancelled.
                    iResultado = SDK_ADMW.fBuscaDocumento(RetDocto)

                    If iResultado <> 0 Then
                        Funciones_Globales.MensajeError(iResultado)
                    Else

                        ' fCancelaDocumento takes no arguments, so it acts on the document located
                        ' by the fBuscaDocumento call just before it. That search must succeed
                        ' first.
                        iResultado = SDK_ADMW.fCancelaDocumento()
                        If iResultado = 0 Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' This collects the movement ids of the cancelled invoice:
                                ' document type 4 rows with the same folio and concept. Each id is
                                ' matched against Mov_embarque.Movfinal below.
                                dtMovimientos = IClsDevuelveDts.DevuelveDTS("Mgw10010.Cidmovim01", "mgw10008 INNER JOIN mgw10010 ON mgw10008.ciddocum01=mgw10010.ciddocum01", "WHERE mgw10008.cfolio=" & Me.lblFolio.Text & " AND mgw10008.ciddocum02 =4 AND Mgw10008.Cidconce01=" & Me.cmbTipo.SelectedValue.ToString.Trim, 0).Tables(0)
                            Else
                                dtMovimientos = IClsDevuelveDts.DevuelveDTS("M10.CIDMOVIMIENTO", "admDocumentos M8 INNER JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO", "WHERE M8.cfolio=" & Me.lblFolio.Text & " AND M8.CIDDOCUMENTODE=4 AND M8.CIDCONCEPTODOCUMENTO=" & Me.cmbTipo.SelectedValue.ToString.Trim, 1).Tables(0)
                            End If
                            Dim fechaServidor As Date = IClsLlenaControl.FechaServer
                            For j As Integer = 0 To dtMovimientos.Rows.Count - 1
                                ' Mov_embarque rows record which shipment movement fed each
                                ' invoice movement. Only the first matching row is used per
                                ' invoice movement.
                                Dim mov_embarque As DataTable = IClsDevuelveDts.DevuelveDTS("Cidprodu01,lote,Cantidad,Cidalmacen,Movorigen", "Mov_embarque", "WHERE Movfinal=" & dtMovimientos(j).Item(0), 0).Tables(0)


                                If mov_embarque.Rows.Count > 0 Then
                                    ' By column order, LotePadre receives Cidprodu01 and
                                    ' cidproducto receives the lot text, with single quotes
                                    ' doubled for the SQL literal.
                                    LotePadre = mov_embarque(0).Item(0)
                                    cidproducto = CStr(mov_embarque(0).Item(1)).Replace("'", "''")
                                    almacen = mov_embarque(0).Item(3)

                                    unidadesLote = IClsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & LotePadre & " and Lote='" & cidproducto & "' and Cidalmacen=" & almacen, "S")
                                    ' When the lookup returns the text "NULL", no stock row exists
                                    ' for this product, lot and warehouse, so one is inserted
                                    ' below. Otherwise the shipped quantity is added back. For
                                    ' example, 5 units on hand plus a Cantidad of 3 gives 8.
                                    If unidadesLote <> "NULL" Then
                                        uni = CDbl(unidadesLote) + CDbl(mov_embarque(0).Item(2))
                                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                            ' The AdminPAQ branch writes the date as an unquoted
                                            ' brace literal. The other branch writes a quoted
                                            ' yyyyMMdd string.
                                            IClsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & uni & ",Ufentrada=" & fechaServidor.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & LotePadre & " and Lote='" & cidproducto & "' and Cidalmacen=" & almacen)
                                        Else
                                            IClsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades=" & uni & ",Ufentrada='" & fechaServidor.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & LotePadre & " and Lote='" & cidproducto & "' and Cidalmacen=" & almacen)
                                        End If

                                    ElseIf OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' The new lot row starts with the shipped quantity as its
                                        ' units. Entry, last-in and last-out dates are all set to
                                        ' the server date, and Disponible, Existencia and
                                        ' excedente are set to zero.
                                        IClsManttoTablas.operacion("INSERT INTO acumuladolotestk (Cidprodu01,Cunidades,lote,Fechae,Ufentrada,Ufsalida,Disponible,Existencia,Cidalmacen,excedente) values (" & LotePadre & "," & mov_embarque(0).Item("Cantidad") & ",'" & cidproducto & "'," & fechaServidor.ToString("{^yyyy/MM/dd}") & "," & fechaServidor.ToString("{^yyyy/MM/dd}") & "," & fechaServidor.ToString("{^yyyy/MM/dd}") & ",0,0," & almacen & ",0)")

                                    Else
                                        IClsManttoTablas.operacion("INSERT INTO acumuladolotestk (Cidprodu01,Cunidades,lote,Fechae,Ufentrada,Ufsalida,Disponible,Existencia,Cidalmacen,excedente) values (" & LotePadre & "," & mov_embarque(0).Item("Cantidad") & ",'" & cidproducto & "','" & fechaServidor.ToString("yyyyMMdd") & "','" & fechaServidor.ToString("yyyyMMdd") & "','" & fechaServidor.ToString("yyyyMMdd") & "',0,0," & almacen & ",0)")
                                    End If


                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' Movorigen (column 4) is the originating movement. Its
                                        ' pending units, its document id and that document's
                                        ' pending units are read so the quantity can be restored.
                                        uniades = IClsDevuelveDts.DevuelveValor("Cunidade03", "Mgw10010", "WHERE Cidmovim01=" & mov_embarque(0).Item(4), "S")
                                        idfactura = IClsDevuelveDts.DevuelveValor("Ciddocum01", "Mgw10010", "WHERE Cidmovim01=" & mov_embarque(0).Item(4), "S")
                                        uni = IClsDevuelveDts.DevuelveValor("Cunidade01", "Mgw10008", "WHERE Ciddocum01=" & idfactura, "S")
                                    Else
                                        uniades = IClsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admMovimientos", "WHERE CIDMOVIMIENTO=" & mov_embarque(0).Item(4), "S")
                                        idfactura = IClsDevuelveDts.DevuelveValor("CIDDOCUMENTO", "admMovimientos", "WHERE CIDMOVIMIENTO=" & mov_embarque(0).Item(4), "S")
                                        uni = IClsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admDocumentos", "WHERE CIDDOCUMENTO=" & idfactura, "S")
                                    End If
                                    ' Both pending counts grow by the cancelled quantity. For
                                    ' example, a movement with 2 pending units and a Cantidad of 3
                                    ' goes back to 5, and its document rises by the same 3.
                                    uniades = uniades + CDbl(mov_embarque(0).Item("Cantidad"))
                                    uni = uni + CDbl(mov_embarque(0).Item("Cantidad"))
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        IClsManttoTablas.operacion("UPDATE Mgw10010 SET Cunidade03=" & uniades & " WHERE  Cidmovim01=" & mov_embarque(0).Item(4))
                                        IClsManttoTablas.operacion("UPDATE Mgw10008 SET Cunidade01=" & uni & " WHERE  Ciddocum01=" & idfactura)
                                        ' Resetting the origin link on the source movement lets it
                                        ' be billed again.
                                        IClsManttoTablas.operacion("UPDATE Mgw10010 SET Cidmovto02=0 WHERE Cidmovim01=" & mov_embarque(0).Item(4))
                                    Else
                                        IClsManttoTablas.operacion("UPDATE admMovimientos SET CUNIDADESPENDIENTES=" & uniades & " WHERE  CIDMOVIMIENTO=" & mov_embarque(0).Item(4))
                                        IClsManttoTablas.operacion("UPDATE admDocumentos SET CUNIDADESPENDIENTES=" & uni & " WHERE  CIDDOCUMENTO=" & idfactura)
                                        IClsManttoTablas.operacion("UPDATE admMovimientos SET CIDMOVTOORIGEN=0 WHERE CIDMOVIMIENTO=" & mov_embarque(0).Item(4))
                                    End If

                                    ' Setting Movfinal to 0 unlinks every Mov_embarque row that
                                    ' pointed at this invoice movement, not only the first one
                                    ' read above. This returns the shipment to the list of
                                    ' shipments still to bill.
                                    IClsManttoTablas.operacion("UPDATE mov_embarque SET Movfinal=0 WHERE Movfinal=" & dtMovimientos(j).Item(0))


                                End If


                            Next
                            ' This point is reached after every invoice movement has been
                            ' processed, including ones with no Mov_embarque link, which are
                            ' skipped.
                            MsgBox("La factura " & Me.lblFolio.Text & " ya fue cancelada y el embarque ha sido reactivado")

                            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Espere un momento... proceso activo", TiposMensaje.Informacion)
                            IClsLlenaControl.BloqueaControl(Me, CBool(True))

                            ' The shipment list is reloaded so the reactivated shipment shows up
                            ' again.
                            Me.BackgroundWorker1.RunWorkerAsync()

                        Else
                            Funciones_Globales.MensajeError(iResultado)
                        End If
                    End If
                End If


                ' This cleanup runs whether the user confirmed or declined, and whether the SDK
                ' calls succeeded or failed.
                Me.Panel3.Visible = False
                Me.dgvDocumento.Rows.Clear()
                Me.txtCli.Text = ""
                Me.txtDir.Text = ""

                Me.txtIva.Text = ""
                Me.txtObserv.Text = ""
                Me.txtrfc.Text = ""
                Me.txtSub.Text = ""
                Me.txtTotal.Text = ""

                Me.lblCont.Text = ""
                Me.lblTotal.Text = ""
            End If
        Catch ex As Exception
            ' An exception from a lookup, conversion or SDK buffer stops processing at that point
            ' and is shown as a plain message box.
            MessageBox.Show(ex.Message)
        End Try


    End Sub

End Class
End Namespace
