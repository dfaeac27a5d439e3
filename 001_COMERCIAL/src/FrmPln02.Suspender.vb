' Suspends the production order line selected in grdPartidas when the user clicks cmdSuspender.
' The handler rejects grouped orders, then parses the document code and series from cboOrdenP and
' finds the line's lot inside sLote. It reads the line's current state from seguimiento and blocks
' the action if MRP has already run. After the user confirms and ValidaUsuario accepts the access
' text, it logs the change to ESTADO_SUSPENDIDO, sets explo to zero and zeroes the line's cost in
' the movement tables chosen by Cod and OdbConnection.sTipoSistema.
Namespace COMERCIAL
Partial Public Class FrmPln02
    Inherits System.Windows.Forms.Form

    Private Sub cmdSuspender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuspender.Click
        Try
            Dim X As Integer
            Dim cEstadoPed As Short
            Dim nOrden As Integer
            Dim Cod, sSerie As String
            Dim IdCOnceptoOP As String
            Dim Lote As Integer
            Dim sTipoOP As String
            Dim nResult As Byte
            ' When SelOrden returns True the handler does nothing else.
            If SelOrden() = True Then
                Exit Sub
            End If
            'Intenta Suspender una orden agrupada
            X = Trim(grdPartidas.CurrentRow.Cells("MOVDESTINO").Value)
            ' MOVDESTINO values at or above this threshold mark a grouped order, which cannot be
            ' suspended; any other value clears the message area.
            If X >= 931249878 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "No se puede Suspender una orden agrupada... ", MENSAJE_ERROR)
                Exit Sub
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", MENSAJE_LIMPIAR)
            End If

            nOrden = grdPartidas.CurrentRow.Cells("orden").Value
            Cod = cboOrdenP.Text.Trim
            sSerie = ""
            ' The text after ">" is the document code, and an optional "_" separates the series.
            ' For example "12AB->PV_A" gives Cod "PV" and sSerie "A". If there is no ">", IndexOf
            ' returns -1, so the whole text is kept.
            Cod = Cod.Substring(Cod.IndexOf(">") + 1)
            If Cod.Contains("_") = True Then
                sSerie = Cod.Substring(Cod.IndexOf("_") + 1)
                Cod = Cod.Substring(0, Cod.IndexOf("_"))
            End If

            ' This concept key is the marker searched for in sLote. The lot is the three
            ' characters that start three positions after it, so a key found at index 5 yields
            ' characters 8 to 10.
            IdCOnceptoOP = ICLSDevuelveDts.DevuelveValor("clave", "tblconceptostk", "where ident=3 and ctipodoc=1000", "S").Trim
            Lote = sLote.Substring(sLote.IndexOf(IdCOnceptoOP) + 3, 3)
            sEstadoPedido = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", " where S.cFolio=" & nOrden & " and ctipodoc=10 and tipodoc='" & Cod.Replace("'", "''") & "' and partida=" & Lote & " and s.serie='" & sSerie.Replace("'", "''") & "'", 0).Tables(0)
            ' If no row matches, cEstadoPed stays 0. After confirmation that value fails the state
            ' check and ends in the "otro estado" message.
            If sEstadoPedido.Rows.Count > 0 Then
                lblEstadoM.Text = Trim(sEstadoPedido.Rows(0)("Clave"))
                cEstadoPed = sEstadoPedido.Rows(0)("Ident")
            End If
            sTipoOP = cboOrdenP.Text.Trim
            'obten estatus de la partida de la OP.
            If cEstadoPed = 1 Or cEstadoPed = 3 Then
                Dim sMrp As String = Nothing
                If (sTipoOP.Contains("_") = True) Then
                    sMrp = "'_'+RTRIM(LTRIM(seriedoc))"

                Else
                    sMrp = "''"
                End If
                nResult = ICLSDevuelveDts.DevuelveBand("mrp", "Planea_Produccion", " Where RTRIM(LTRIM(str(Orden)))+RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+" & sMrp & "='" & sTipoOP.Replace("'", "''") & "' and Mrp>0")
                If nResult = True Then
                    MessageBox.Show("La Orden no se puede borrar, el MRP ya ha sido ejecutado para este pedido, o ya tiene salidas de MP", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Exit Sub
                End If
            End If
            ' Answering No leaves everything unchanged.
            If MessageBox.Show("¿El motivo de Suspensión es el correcto?", "Petición de Suspensión", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' Only states 4 and 1 may be suspended. State 3 passes the MRP check above but is
                ' still rejected here.
                If cEstadoPed = 4 Or cEstadoPed = 1 Then
                    ' If validation fails, nothing is written and no message is shown.
                    If ValidaUsuario(Trim(mskAcceso.Text)) = True Then
                        Dim idmotivS As Integer = Me.CboMotivoS.SelectedValue
                        Dim bndSuspen As Short = cEstadoPed
                        ' Lote, read above, drives the log, the state re-read and the cost updates.
                        IClsManttoTablas.mtoSeguimientoLog(nOrden, cEstadoPed, ESTADO_SUSPENDIDO, idmotivS, "", ".F.", ".F.", Cod, Me.txtSerieDoc.Text, Lote)
                        'Establece lote en cero de la op.
                        IClsManttoTablas.operacion("update seguimiento set explo=0 where cfolio=" & nOrden & " and tipodoc='" & Cod.Replace("'", "''") & "' and SERIE='" & sSerie.Replace("'", "''") & "' and tipodoc='" & Cod.Replace("'", "''") & "'")
                        ' The state is re-read after the log call, and the label shows it only
                        ' after the cost updates below.
                        sEstadoPedido = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", " where S.cFolio=" & nOrden & " and ctipodoc=10 and S.tipodoc='" & Cod.Replace("'", "''") & "' and serie='" & sSerie.Replace("'", "''") & "' and partida=" & Lote, 0).Tables(0)
                        ' A document code other than "P" zeroes the cost in the tables chosen by
                        ' sTipoSistema; "P" zeroes it in transacciomovi. Each branch scales Lote
                        ' differently to match a movement: lot 2 matches 20 in the mgw tables, 2
                        ' in admMovimientos and 200000 in consec.
                        If Cod <> "P" Then
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                'Establecer costo en cero de los productos que no son producidos.
                                IClsManttoTablas.operacion("update mgw10010 set cimporte01=0 where cidmovim01=" & ICLSDevuelveDts.DevuelveValor("M10.cidmovim01", "mgw10008 M08 inner join mgw10010 M10 on M08.ciddocum01=M10.ciddocum01 inner join mgw10006 M06 on M06.cidconce01=m08.cidconce01", "where CFOLIO=" & nOrden & " and CSERIEDO01='" & sSerie.Replace("'", "''") & "' and M06.CCODIGOC01='" & Me.txtCodConcep.Text.Replace("'", "''") & "' and M10.CNUMEROM01=" & (Lote * 10), "I"))
                            Else
                                'Establecer costo en cero de los productos que no son producidos.
                                IClsManttoTablas.operacion("update admMovimientos set CIMPORTEEXTRA1=0 where CIDMOVIMIENTO=" & ICLSDevuelveDts.DevuelveValor("M10.CIDMOVIMIENTO", "admDocumentos M08 inner join admMovimientos M10 on M08.CIDDOCUMENTO=M10.CIDDOCUMENTO inner join admConceptos M06 on M06.CIDCONCEPTODOCUMENTO=m08.CIDCONCEPTODOCUMENTO", "where CFOLIO=" & nOrden & " and CSERIEDOCUMENTO='" & sSerie.Replace("'", "''") & "' and M06.CCODIGOCONCEPTO='" & Me.txtCodConcep.Text.Replace("'", "''") & "' and CNUMEROMOVIMIENTO=" & Lote, "I"))
                            End If
                        Else
                            'Establecer costo en cero.
                            IClsManttoTablas.operacion("update transacciomovi set costo=0 where idmovi=" & ICLSDevuelveDts.DevuelveValor("idmovi", "transacciodocto M08 inner join transacciomovi M10 on M08.iddocto=m10.iddocto", "where M08.concep='OP' and folio=" & nOrden & " and serie='" & sSerie.Replace("'", "''") & "' and consec=" & (Lote * 100000), "I"))
                        End If
                        ' The refreshed state replaces the one shown before suspending.
                        If sEstadoPedido.Rows.Count > 0 Then
                            lblEstadoM.Text = Trim(sEstadoPedido.Rows(0)("Clave"))
                            cEstadoPed = sEstadoPedido.Rows(0)("Ident")
                        End If
                    End If
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El pedido se encuentra en otro estado de responsabilidad", MENSAJE_ERROR)
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception ends the handler and shows only its message text.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
