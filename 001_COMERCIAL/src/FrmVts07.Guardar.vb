' Saves the invoice or delivery note being built on this form. It creates a new document through
' the SDK from the grid rows, then writes the rest straight to the database. It attaches the
' customer's type 1 addresses and, for each grid row, deducts the quantity from the origin
' movement and its document. It then links the new movements back to their origin and shipment
' rows and marks the document as printed. The SDK is opened first, and in the Finally block it is
' closed only if it was opened, so the session is released on every exit path.
Option Explicit On
Imports Interop.SDK_XEngine
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbGuardar.Click
        Dim resultado As Long
        Dim basecliente As String
        Dim dts As DataTable
        ' Becomes True only after iniciaSDK returns, so if startup throws, the Finally block does
        ' not call terminaSDK on a session that never opened.
        Dim sdkIniciado As Boolean = False

        Try
            IClsFuncionesSDK.iniciaSDK()
            sdkIniciado = True
            If cadena <> "" Then
                ' The type combo stays disabled afterwards, even when the folio already exists or
                ' the save fails.
                cmbTipo.Enabled = False
                Dim folioTemp As String
                ' A "NULL" result from this lookup is taken to mean that no document with this
                ' folio, document type (opc) and concept exists yet, so saving can go ahead.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    folioTemp = IClsDevuelveDts.DevuelveValor("Cfolio", "Mgw10008", "Where Cfolio=" + lblFolio.Text + " AND ciddocum02=" & opc & " AND Cidconce01=" & cmbTipo.SelectedValue, "S")
                Else
                    folioTemp = IClsDevuelveDts.DevuelveValor("Cfolio", "admDocumentos", "Where Cfolio=" + lblFolio.Text + " AND CIDDOCUMENTODE=" & opc & " AND CIDCONCEPTODOCUMENTO=" & cmbTipo.SelectedValue, "S")
                End If
                If folioTemp = "NULL" Then
                    Dim precums As Double = 0
                    For a As Integer = 0 To dgvDocumento.RowCount - 1 Step +1
                        precums = precums + dgvDocumento.Item(4, a).Value
                    Next
                    Dim total As String = precums
                    Dim tipoconcepto As String
                    Dim concepto As String
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The concept code is found by the concept name shown in the combo, with
                        ' single quotes doubled for the SQL literal.
                        tipoconcepto = IClsDevuelveDts.DevuelveValor("Ccodigoc01", "Mgw10006", "WHERE Cnombrec01 ='" & Replace(Trim(cmbTipo.Text), "'", "''") & "'", "S").Trim
                    Else
                        tipoconcepto = IClsDevuelveDts.DevuelveValor("CCODIGOCONCEPTO", "admConceptos", "WHERE CNOMBRECONCEPTO ='" & Replace(Trim(cmbTipo.Text), "'", "''") & "'", "S").Trim
                    End If

                    ' The server date is used instead of the client clock.
                    Dim ffact As Date = IClsLlenaControl.FechaServer
                    Dim moneda As String = cmbMonedas.SelectedValue
                    Dim agente As String = cmbAgente.SelectedValue
                    ' Creates the document and its movements from dgvDocumento. The code below
                    ' reads IClsFuncionesSDK.slIdDocumento and idMovimientos as the ids of what
                    ' this call created, so it must run before any of those updates.
                    resultado = IClsFuncionesSDK.documentoAltonivel(IClsFuncionesSDK.FechaSDK(ffact), tipoconcepto, dgvDocumento, "Alta TeknoProd", moneda, txtCodCli.Text, agente, 1, 1, 112, txtserie.Text, 0, 0, 0, 0, "", 0)

                    ' If the SDK returns anything other than SIN_ERROR, nothing below runs and no
                    ' message is shown.
                    If resultado = WS_SERVICIO.SIN_ERROR Then
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            dts = IClsDevuelveDts.DevuelveDTS("*", "mgw10011 INNER JOIN Mgw10002 ON Mgw10011.cidcatal01 = Mgw10002.cidclien01", "WHERE Mgw10002.ccodigoc01 = '" & Replace(txtCodCli.Text, "'", "''") & "' AND mgw10011.ctipocat01 =1", 0).Tables(0)
                        Else
                            dts = IClsDevuelveDts.DevuelveDTS("*", "admDomicilios M11 INNER JOIN admClientes M2 ON M11.CIDCATALOGO=M2.CIDCLIENTEPROVEEDOR", "WHERE M2.CCODIGOCLIENTE = '" & Replace(txtCodCli.Text, "'", "''") & "' AND M11.CTIPOCATALOGO=1", 0).Tables(0)
                        End If

                        Dim ind As Integer = 0

                        ' Only the address calls sit inside this check. The per-line loop and
                        ' Cimpreso run for every customer, with or without a type 1 address.
                        If dts.Rows.Count > 0 Then

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                ' Row 0 is always sent with "0". The next call sends a second
                                ' address with "1".
                                Call IClsFuncionesSDK.altaClienteDir(txtCodCli.Text, dts(0).Item("Cnombrec01").ToString.Trim, dts(0).Item("Cnumeroe01").ToString.Trim, dts(0).Item("Cnumeroi01").ToString.Trim, dts(0).Item("Ccolonia").ToString.Trim, dts(0).Item("Ccodigop01").ToString.Trim, dts(0).Item("Ctelefono1").ToString.Trim, dts(0).Item("Ctelefono2").ToString.Trim, dts(0).Item("Ctelefono3").ToString.Trim, dts(0).Item("Ctelefono4").ToString.Trim, dts(0).Item("Cemail").ToString.Trim, dts(0).Item("Cdirecci01").ToString.Trim, dts(0).Item("Cciudad").ToString.Trim, dts(0).Item("Cestado").ToString.Trim, dts(0).Item("Cpais").ToString.Trim, IClsFuncionesSDK.slIdDocumento, "0", dts(0).Item("Cmunicipio").ToString.Trim)
                            End If

                            ' For example, with one address row ind stays 0, so the same address
                            ' is sent twice. With two or more rows, row 1 is sent with "1" and any
                            ' further rows are ignored.
                            If dts.Rows.Count = 1 Then
                                ind = 0
                            Else
                                ind = 1
                            End If

                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                Call IClsFuncionesSDK.altaClienteDir(txtCodCli.Text, dts(ind).Item("Cnombrec01").ToString.Trim, dts(ind).Item("Cnumeroe01").ToString.Trim, dts(ind).Item("Cnumeroi01").ToString.Trim, dts(ind).Item("Ccolonia").ToString.Trim, dts(ind).Item("Ccodigop01").ToString.Trim, dts(ind).Item("Ctelefono1").ToString.Trim, dts(ind).Item("Ctelefono2").ToString.Trim, dts(ind).Item("Ctelefono3").ToString.Trim, dts(ind).Item("Ctelefono4").ToString.Trim, dts(ind).Item("Cemail").ToString.Trim, dts(ind).Item("Cdirecci01").ToString.Trim, dts(ind).Item("Cciudad").ToString.Trim, dts(ind).Item("Cestado").ToString.Trim, dts(ind).Item("Cpais").ToString.Trim, IClsFuncionesSDK.slIdDocumento, "1", dts(ind).Item("Cmunicipio").ToString.Trim)
                            End If

                        End If

                            ' Each grid row is paired by index with
                            ' IClsFuncionesSDK.idMovimientos(cuentas), so the movement ids must
                            ' come back in the same order as the grid rows.
                            For cuentas As Integer = 0 To dgvDocumento.Rows.Count - 1 Step 1

                                Dim pendientes As Double
                                Dim iddocumento As Long
                                Dim unidadesC As Double
                                Dim idMovOrigen As Long = CLng(dgvDocumento.Item("idmov", cuentas).Value)
                                Dim idMovEmbarque As Long = CLng(dgvDocumento.Item("idemb", cuentas).Value)

                                ' The adm tables are read only when sTipoSistema is exactly
                                ' "LORLEREL I COMERCIAL". Any other value reads the Mgw tables,
                                ' while the writes below branch on "AdminPAQ".
                                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then

                                    pendientes = IClsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admMovimientos", "WHERE CIDMOVIMIENTO=" & idMovOrigen, "S")

                                    iddocumento = IClsDevuelveDts.DevuelveValor("CIDDOCUMENTO", "admMovimientos", "WHERE CIDMOVIMIENTO=" & idMovOrigen, "S")

                                    ' unidadesC is the pending total of the whole origin document,
                                    ' not of this row's movement.
                                    unidadesC = IClsDevuelveDts.DevuelveValor("CUNIDADESPENDIENTES", "admDocumentos", "WHERE CIDDOCUMENTO=" & iddocumento, "S")
                                Else
                                    pendientes = IClsDevuelveDts.DevuelveValor("Cunidade03", "Mgw10010", "WHERE Cidmovim01=" & idMovOrigen, "S")

                                    iddocumento = IClsDevuelveDts.DevuelveValor("Ciddocum01", "Mgw10010", "WHERE Cidmovim01=" & idMovOrigen, "S")

                                    unidadesC = IClsDevuelveDts.DevuelveValor("Cunidade01", "Mgw10008", "WHERE Ciddocum01=" & iddocumento, "S")
                                End If

                                ' When this row takes all the units still pending on its origin
                                ' movement, the new document is linked to that origin document. If
                                ' several rows qualify, the last one wins.
                                If pendientes = CDbl(dgvDocumento.Item("cant", cuentas).Value) = True Then
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        IClsManttoTablas.operacion("UPDATE Mgw10008 SET  Ciddocum03=" & iddocumento & " WHERE  Ciddocum01=" & IClsFuncionesSDK.slIdDocumento)

                                    Else
                                        IClsManttoTablas.operacion("UPDATE admDocumentos SET  CIDDOCUMENTOORIGEN=" & iddocumento & " WHERE  CIDDOCUMENTO=" & IClsFuncionesSDK.slIdDocumento)

                                    End If
                                End If

                                ' Worked example: pending 10 and cant 4 writes 6 back. If the
                                ' origin document had 25 pending, it becomes 21. With cant 10 the
                                ' movement drops to 0 and the link above has already been set.
                                pendientes = pendientes - CDbl(dgvDocumento.Item("cant", cuentas).Value)
                                unidadesC = unidadesC - CDbl(dgvDocumento.Item("cant", cuentas).Value)

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    IClsManttoTablas.operacion("UPDATE Mgw10010 SET Cunidade03=" & pendientes & " WHERE  Cidmovim01=" & idMovOrigen)
                                    IClsManttoTablas.operacion("UPDATE Mgw10008 SET Cunidade01=" & unidadesC & " WHERE  Ciddocum01=" & iddocumento)
                                    ' Links the movement created for this grid row back to the
                                    ' origin movement it consumed.
                                    IClsManttoTablas.operacion("UPDATE Mgw10010 SET Cidmovto02=" & idMovOrigen & " WHERE Cidmovim01=" & IClsFuncionesSDK.idMovimientos(cuentas))

                                Else
                                    IClsManttoTablas.operacion("UPDATE admMovimientos SET CUNIDADESPENDIENTES=" & pendientes & " WHERE  CIDMOVIMIENTO=" & idMovOrigen)
                                    IClsManttoTablas.operacion("UPDATE admDocumentos SET CUNIDADESPENDIENTES=" & unidadesC & " WHERE  CIDDOCUMENTO=" & iddocumento)
                                    IClsManttoTablas.operacion("UPDATE admMovimientos SET CIDMOVTOORIGEN=" & idMovOrigen & " WHERE CIDMOVIMIENTO=" & IClsFuncionesSDK.idMovimientos(cuentas))

                                End If

                                ' Runs for both systems and records the new movement id as the
                                ' final movement of the shipment row.
                                IClsManttoTablas.operacion("UPDATE mov_embarque SET Movfinal=" & IClsFuncionesSDK.idMovimientos(cuentas) & " WHERE  idmov=" & idMovEmbarque)

                            Next
                            ' Cimpreso is set only after every grid row has been processed.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                IClsManttoTablas.operacion("UPDATE Mgw10008 SET  Cimpreso=1 WHERE  Ciddocum01=" & IClsFuncionesSDK.slIdDocumento)
                            Else
                                IClsManttoTablas.operacion("UPDATE admDocumentos SET  Cimpreso=1 WHERE  CIDDOCUMENTO=" & IClsFuncionesSDK.slIdDocumento)
                            End If

                            ' Appears only after all the updates above have been sent without an
                            ' exception.
                            MsgBox("El registro se grabo correctamente", vbOKOnly)

                    End If
                Else
                    ' The folio already exists, so the wording depends on whether this form
                    ' handles invoices or delivery notes.
                    If OdbConnection.tipoMovimiento = "Facturas" Then
                        Call IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "El documento ya esta facturado", 8)
                    Else
                        Call IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "El documento ya esta remisionado", 5)
                    End If

                End If
            Else
                ' An empty cadena means there is nothing loaded to save.
                If OdbConnection.tipoMovimiento = "Facturas" Then
                    Call IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No existen facturas por visualizar", 1)
                Else
                    Call IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No existen remisiones por visualizar", 2)
                End If
            End If

        Catch ex As Exception
            ' Any exception ends the save here. Updates already sent by earlier operacion calls
            ' are not undone in this method.
            MessageBox.Show(ex.Message)
        Finally
            ' Because terminaSDK sits in Finally, it runs after every outcome: success, an
            ' existing folio, an empty cadena or an exception.
            If sdkIniciado Then
                IClsFuncionesSDK.terminaSDK()
            End If
        End Try

    End Sub

End Class
End Namespace
