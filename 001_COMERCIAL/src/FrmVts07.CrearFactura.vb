' Creates invoices or remissions from the rows ticked in dgvFacturasP. The click handler resolves
' the series for the chosen concept, builds an OR filter in the shared field cadena, asks the SDK
' for the next folio and shows it in lblFolio. It then starts BackgroundWorker2, whose DoWork
' loads dtTotal with client data for those rows and calls mover with cont. Completion shows Panel3
' with the counts and enables saving. lblFolio and Label5 are read back by the PictureBox4/Button2
' handler, which cancels that folio or, when Label5 reads "Salir", closes the view.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    'DECLARACION DE VARIABLES GLOBALES

    Private Sub TstVerFac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFactura.Click
        Try

            ' Every step below needs at least one listed row; selecting dgvFacturasP(0, 0) on an
            ' empty grid would throw.
            If dgvFacturasP.RowCount > 0 Then
                cmbTipo.Enabled = True
                dgvFacturasP.ClearSelection()
                dgvFacturasP.Focus()
                dgvFacturasP(0, 0).Selected = True
                Dim tipo As Integer
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The trimmed Cverfacele text is implicitly converted to Integer, so
                    ' non-numeric text throws and the Catch shows it. txtserie is set only for the
                    ' values 6 and 2; any other value leaves it as it was.
                    tipo = IClsDevuelveDts.DevuelveValor("Cverfacele", "mgw10006", "WHERE Cidconce01=" & Me.cmbTipo.SelectedValue, "S").Trim
                Else
                    tipo = IClsDevuelveDts.DevuelveValor("Cverfacele", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=" & Me.cmbTipo.SelectedValue, "S").Trim
                End If
                If tipo = 6 Then 'fac e
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cseriepo01", "mgw10006", "WHERE Cidconce01=" & Me.cmbTipo.SelectedValue, "S").Trim
                    Else
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=" & Me.cmbTipo.SelectedValue, "S").Trim
                    End If
                ElseIf tipo = 2 Then 'COTIZACION
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cserie", "Mgw10045", "WHERE Cidcptodoc=" & Me.cmbTipo.SelectedValue, "S").Trim
                    Else
                        txtserie.Text = IClsDevuelveDts.DevuelveValor("Cserie", "admFoliosDigitales", "WHERE Cidcptodoc=" & Me.cmbTipo.SelectedValue, "S").Trim
                    End If
                End If
                ' tipoFactura is "embarques" after Load and after the Salir branch, so this is the
                ' usual path and the rows are shipments.
                If tipoFactura = "embarques" Then
                    Me.Label6.Visible = True
                    Me.Label7.Visible = True
                    Me.Label8.Visible = True
                    Me.Label11.Visible = False
                    PictureBox4.Image = My.Resources.salir
                    Button2.Image = My.Resources.salir
                    ' With Label5 reading "Salir", the PictureBox4/Button2 handler closes the
                    ' invoice view and reloads the list instead of cancelling.
                    Label5.Text = "Salir"
                    If dgvFacturasP.RowCount > 0 Then
                        Me.tsbVer.Enabled = True
                        If OdbConnection.tipoMovimiento = "Facturas" Then
                            Me.lblFecha.Text = "Fecha Facturación " + Format(IClsLlenaControl.FechaServer, "dd/MM/yyyy")
                        Else
                            Me.lblFecha.Text = "Fecha Remisión " + Format(IClsLlenaControl.FechaServer, "dd/MM/yyyy")
                        End If

                        IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "", 1)
                        totalFacturas = 0
                        Dim i As Integer
                        dgvFacturasP.CurrentCell = dgvFacturasP(0, 0)
                        ReDim folioEmb(dgvFacturasP.RowCount + 1)
                        cadena = ""
                        ' cont is 1 on this path and 0 on the other; the worker passes it to mover
                        ' and completion shows it in lblCont.
                        cont = 1
                        For i = 0 To dgvFacturasP.RowCount - 1
                            ' Ticked rows become an OR chain. For shipments 7 and 9 the loop
                            ' leaves "mov_embarque.folio=7 OR mov_embarque.folio=9 OR ", and the
                            ' Mid call below drops the last four characters, " OR ".
                            If dgvFacturasP.Rows(i).Cells(colESTATUS.Index).Value = True Then
                                cadena = cadena + "mov_embarque.folio=" & dgvFacturasP(Cfolio.Index, i).Value & " OR "
                            End If
                        Next
                        If Me.cadena <> "" Then
                            Me.tsbEmbarques.Enabled = True
                            Me.tsbPedido.Enabled = False
                            Me.tsbSalir.Enabled = True
                            Me.tsbFactura.Enabled = True

                            Me.cadena = Mid(Me.cadena, 1, Len(Me.cadena) - 4)
                            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "Espere...", 0)
                            IClsLlenaControl.BloqueaControl(Me, True)
                            panelAux = Panel3
                            Dim codigo As String
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                codigo = IClsDevuelveDts.DevuelveValor("Ccodigoc01", "Mgw10006", "WHERE Cidconce01 =" & Me.cmbTipo.SelectedValue, "S").Trim
                            Else
                                codigo = IClsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO =" & Me.cmbTipo.SelectedValue, "S").Trim
                            End If
                            IClsFuncionesSDK.iniciaSDK()
                            Dim siguienteFolio As Double
                            ' The SDK is opened and closed around this single call, which takes
                            ' the concept code and series. An error only shows a message, so
                            ' lblFolio still receives siguienteFolio and the worker still starts.
                            Dim lError As Integer = SDK_ADMW.fSiguienteFolio(codigo, Me.txtserie.Text, siguienteFolio)
                            If lError <> 0 Then MensajeError(lError)
                            IClsFuncionesSDK.terminaSDK()
                            ' This is the folio the cancel handler later reads from lblFolio to
                            ' find and cancel the document.
                            Me.lblFolio.Text = siguienteFolio
                            ' cadena must be complete before this call, because DoWork reads it on
                            ' the worker thread.
                            BackgroundWorker2.RunWorkerAsync()
                        Else
                            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "Seleccione al menos un embarque", 3)
                        End If
                    Else
                        If OdbConnection.tipoMovimiento = "Facturas" Then
                            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No existen embarques para facturar", 4)
                        Else
                            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No existen embarques para remisionar", 2)
                        End If
                    End If
                Else
                    cadena = ""
                    Dim i As Integer
                    For i = 0 To dgvFacturasP.RowCount - 1
                        Dim select1 As Boolean = dgvFacturasP.Rows(i).Cells(1).Value
                        ' This first pass only checks that some row is ticked; the string is
                        ' cleared once FrmVts10 closes.
                        If dgvFacturasP.Rows(i).Cells(12).Value = True Then
                            cadena = cadena + "Cfolio=" & dgvFacturasP(2, i).Value & " OR "
                        End If
                    Next
                    If Me.cadena <> "" Then
                        FrmVts10.ShowDialog()
                        cadena = ""
                        ' Only an estatusFrm of 2 goes on. The rebuilt filter uses column 3 of
                        ' rows ticked in column 11, and the trim below is guarded because that
                        ' chain may be empty.
                        If FrmVts10.estatusFrm = 2 Then
                            Dim i2 As Integer
                            For i2 = 0 To dgvFacturasP.RowCount - 1
                                If dgvFacturasP.Rows(i2).Cells(11).Value = True Then
                                    cadena = cadena + "pedido=" & dgvFacturasP(3, i2).Value & " OR "
                                End If
                            Next
                            If Me.cadena <> "" Then cadena = Mid(Me.cadena, 1, Len(Me.cadena) - 4)
                            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "Espere...", 1)
                            IClsLlenaControl.BloqueaControl(Me, True)
                            panelAux = Panel3
                            Dim codigo As String
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                codigo = IClsDevuelveDts.DevuelveValor("Ccodigoc01", "Mgw10006", "WHERE Cidconce01 =" & Me.cmbTipo.SelectedValue, "S").Trim
                            Else
                                codigo = IClsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO =" & Me.cmbTipo.SelectedValue, "S").Trim
                            End If
                            IClsFuncionesSDK.iniciaSDK()
                            Dim siguienteFolio As Double
                            Dim lError As Integer = SDK_ADMW.fSiguienteFolio(codigo, Me.txtserie.Text, siguienteFolio)
                            If lError <> 0 Then MensajeError(lError)
                            IClsFuncionesSDK.terminaSDK()
                            Me.lblFolio.Text = siguienteFolio
                            BackgroundWorker2.RunWorkerAsync()
                            ' Unlike the shipment path, exit is disabled here; the completion
                            ' handler enables it again only on error.
                            Me.tsbEmbarques.Enabled = False
                            Me.tsbPedido.Enabled = False
                            Me.tsbSalir.Enabled = False
                            Me.tsbFactura.Enabled = True
                            cont = 0

                        End If
                        ' FrmVts10 is disposed whatever the dialog returned.
                        FrmVts10.Dispose()
                    Else
                        IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "Seleccione al menos un pedido", 6)
                    End If
                End If
            Else
                IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No hay elementos para Facturar", 5)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Both bg and BackgroundWorker2 run this handler. cadena is wrapped in parentheses so its ORs
    ''' do not mix with the ANDs after it. movfinal=0 keeps only shipment movements not yet tied to
    ''' an invoice, the value the cancel handler restores.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bg.DoWork, BackgroundWorker2.DoWork
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' This branch takes the result table by the name "dts"; the other branch takes
            ' Tables(0).
            dtTotal = IClsDevuelveDts.DevuelveDTS("DISTINCT pedido,Mgw10002.Crazonso01,pedido,idclien01,Crfc,Cnombrec01,Ccolonia,Mgw10002.Ccodigoc01,Cidagent01,0 as estatus,Ciddirec01,doc_embarque.folio", "doc_embarque INNER JOIN mov_embarque ON doc_embarque.folio=mov_embarque.folio INNER JOIN Mgw10002 ON Mgw10002.Cidclien01=mov_embarque.idclien01 LEFT JOIN Mgw10011 ON Mgw10002.Cidclien01=Mgw10011.Cidcatal01", "WHERE (" & Me.cadena & ") AND Mgw10002.cestatus =1 AND ctipodir01=0 And Smaquila=0 AND doc_embarque.estatus =1 AND movfinal=0", 0).Tables("dts")
        Else
            dtTotal = IClsDevuelveDts.DevuelveDTS("DISTINCT pedido,M2.CRAZONSOCIAL,pedido,idclien01,Crfc,CNOMBRECALLE,Ccolonia,M2.CCODIGOCLIENTE,CIDAGENTEVENTA,0 as estatus,CIDDIRECCION,doc_embarque.folio", "doc_embarque INNER JOIN mov_embarque ON doc_embarque.folio=mov_embarque.folio INNER JOIN admClientes M2 ON M2.CIDCLIENTEPROVEEDOR=mov_embarque.idclien01 LEFT JOIN admDomicilios M11 ON M2.CIDCLIENTEPROVEEDOR=M11.CIDCATALOGO", "WHERE (" & Me.cadena & ") AND M2.cestatus =1 AND CTIPODIRECCION=0 And Smaquila=0 AND doc_embarque.estatus =1 AND movfinal=0", 0).Tables(0)
        End If
        ' mover runs on the worker thread after dtTotal is set, with the cont chosen by the click
        ' handler.
        mover(cont)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bg.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted
        ' On failure the controls unlock and tsbSalir is enabled again, since the order path
        ' disabled it; Panel3 stays hidden.
        If e.Error IsNot Nothing Then
            IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "", 10)
            IClsLlenaControl.BloqueaControl(Me, False)
            Me.tsbSalir.Enabled = True
            MessageBox.Show(e.Error.Message)
            Exit Sub
        End If
        ' lblCont shows cont and lblTotal the number of rows in dtTotal. tsbFactura stays disabled
        ' until the Salir branch turns it back on.
        lblCont.Text = cont
        lblTotal.Text = dtTotal.Rows.Count
        Panel3.Visible = True
        tsbFactura.Enabled = False
        TsbGuardar.Enabled = True
        IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "", 10)
        IClsLlenaControl.BloqueaControl(Me, False)
    End Sub

End Class
End Namespace
