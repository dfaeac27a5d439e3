' Turns the checked rows of the summary grid into purchase records, one for each supplier price
' found for a material, and keeps them in shared lists on OdbConnection. On tstCompras click, each
' checked row with a positive suggested quantity is looked up in one of two database schemas
' chosen by sTipoSistema. New supplier codes go into sCodProv through busca, and every price row
' becomes a ClsCompMRP in lDatosComp, which is then sorted by supplier and the form closes. Other
' handlers keep the date and folio filters exclusive, fill the end-order combo from the start
' order, format and restrict quantity input, and export the grid to Excel.
Imports LORLEREL.Distribuidores
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports galtafen

Namespace COMERCIAL
Partial Public Class FrmCmp02
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Varables"

#End Region

#Region "Inicio"

    Private Sub tstImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstCompras.Click
        Dim sxMensajeErr As String = Nothing

        Try

            ' Commits the cell still being edited, so a quantity typed just before the click is
            ' part of the grid values read below.
            dgvResumen.EndEdit()

            For Each Fila As DataGridViewRow In dgvResumen.Rows
                If (CBool(Fila.Cells(Cselec.Index).Value)) Then
                    If Fila.Cells(cSugerido.Index).Value <> Nothing Or Fila.Cells(cSugerido.Index).Value <> "" Then
                        ' CDbl on text that is not a number throws, so the Catch shows the message
                        ' and the form stays open with whatever records were already added.
                        If (CDbl(Fila.Cells(cSugerido.Index).Value) > 0) Then
                            ' Column 0 is the product code used as the lookup key, with single
                            ' quotes doubled before it goes into the WHERE text.
                            Dim xKey As String = Fila.Cells(0).Value.ToString.Trim()

                            Dim dTablaProv As DataTable


                            ' Both branches alias their columns the same way, supplier code first
                            ' and purchase price second, so the loop below reads Item(0) and
                            ' Item(1) identically for either schema.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                dTablaProv = ICLSdevuelveDTS.DevuelveDTS("mgw10002.ccodigoc01,mgw10014.Cprecioc01", "mgw10014 INNER JOIN mgw10005 ON mgw10014.cidprodu01 = mgw10005.cidprodu01 INNER JOIN mgw10002 ON mgw10014.cidprove01 = mgw10002.cidclien01", "WHERE mgw10005.ccodigop01 ='" & xKey.Trim().Replace("'", "''") & "'", 0).Tables(0)
                            Else
                                dTablaProv = ICLSdevuelveDTS.DevuelveDTS("CCODIGOCLIENTE ccodigoc01,CPRECIOCOMPRA Cprecioc01", "admPreciosCompra INNER JOIN admproductos ON admPreciosCompra.CIDPRODUCTO = admproductos.CIDPRODUCTO INNER JOIN admClientes ON admPreciosCompra.CIDPROVEEDOR = admClientes.CIDCLIENTEPROVEEDOR", "WHERE admproductos.CCODIGOPRODUCTO ='" & xKey.Trim().Replace("'", "''") & "'", 0).Tables(0)
                            End If


                            If dTablaProv.Rows.Count > 0 Then
                                ' One record is added per supplier price row, so a material priced
                                ' by three suppliers yields three records with the same quantity.
                                For i = 0 To dTablaProv.Rows.Count - 1

                                    Dim codProv As String = dTablaProv(i).Item(0).ToString.Trim()
                                    ' busca returns 0 when the code is absent, so each supplier
                                    ' code is added to sCodProv once even when it supplies many
                                    ' materials.
                                    If (busca(codProv) = 0) Then
                                        OdbConnection.sCodProv.Add(codProv)
                                    End If
                                    Dim ClsCompMRP As New ClsCompMRP

                                    ClsCompMRP.sCodPro_CompMRP = dTablaProv(i).Item(0).ToString.Trim()
                                    ClsCompMRP.sCodigo_CompMRP = Fila.Cells(0).Value.ToString.Trim()
                                    ClsCompMRP.sDescrip_CompMrp = Fila.Cells(1).Value.ToString.Trim()
                                    ClsCompMRP.dCantidad_CompMRP = Fila.Cells(cSugerido.Index).Value

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        ' The warehouse code is looked up from the name shown in
                                        ' cmbAlmacen, so every record created in this pass gets
                                        ' the same warehouse.
                                        ClsCompMRP.sCodAlm_CompMRP = ICLSdevuelveDTS.DevuelveValor("ccodigoa01", "MGW10003", "WHERE cnombrea01='" & cmbAlmacen.Text.Replace("'", "''") & "'", "S").Trim()
                                    Else
                                        ClsCompMRP.sCodAlm_CompMRP = ICLSdevuelveDTS.DevuelveValor("ccodigoalmacen", "admalmacenes", "WHERE cnombrealmacen='" & cmbAlmacen.Text.Replace("'", "''") & "'", "S").Trim()
                                    End If


                                    ' A price whose text is "NULL" becomes 0; any other value must
                                    ' parse with CDbl or the Catch is reached.
                                    Dim xPrecio As String = dTablaProv(i).Item(1)
                                    If xPrecio <> "NULL" Then
                                        ClsCompMRP.dPrecio_CompMRP = CDbl(xPrecio)
                                    Else
                                        ClsCompMRP.dPrecio_CompMRP = 0
                                    End If

                                    OdbConnection.lDatosComp.Add(ClsCompMRP)
                                Next
                            Else
                                ' Materials with no supplier price row are collected by the name
                                ' in column 1, one per line, and listed together after the loop.
                                sxMensajeErr = sxMensajeErr & Fila.Cells(1).Value.ToString.Trim() & Chr(13)
                            End If
                        End If
                    End If
                End If
            Next

            ' sxMensajeErr starts as Nothing, and in Visual Basic Nothing equals "", so the
            ' warning appears only if at least one material lacked a price row.
            If sxMensajeErr <> "" Then
                MsgBox("Las siguientes Materias primas no cuentan con precio de compra:" & Chr(13) & sxMensajeErr, MsgBoxStyle.Exclamation)
            End If

            ' Sorting by supplier code puts each supplier's records next to each other; records
            ' already in lDatosComp before this click are sorted along with the new ones.
            Dim lOrdenados As List(Of ClsCompMRP) = OdbConnection.lDatosComp.OrderBy(Function(ClsCompMRP) ClsCompMRP.sCodPro_CompMRP).ToList()
            OdbConnection.lDatosComp.Clear()
            ' The sorted items are copied back into the same list instance held by OdbConnection
            ' instead of replacing the reference.
            OdbConnection.lDatosComp.AddRange(lOrdenados)
            ' Reached only when no exception occurred, so the form closes only after both shared
            ' lists are filled.
            Me.Close()


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Linear scan that returns 1 when codProv matches an entry in sCodProv and 0 otherwise,
    ''' including when the list is Nothing; for example, with sCodProv holding "P1" and "P2", "P2"
    ''' gives 1 and "P3" gives 0.
    ''' </summary>
    Public Function busca(ByRef codProv As String) As Byte
        Dim x As Byte = 0
        If Not OdbConnection.sCodProv Is Nothing Then
            For i = 0 To OdbConnection.sCodProv.Count - 1
                If codProv = OdbConnection.sCodProv(i) Then
                    x = 1
                End If
            Next
        End If
        Return x
    End Function


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
    End Sub

    Private Sub chkSelec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelec.CheckedChanged
        ' A CheckState of 1 is Checked, so only checking the box writes to the rows; unchecking it
        ' leaves each row's value as it is.
        If chkSelec.CheckState = 1 Then
            For Each Deta_Row As DataGridViewRow In dgvResumen.Rows
                Deta_Row.Cells(0).Value = chkSelec.CheckState
            Next
        End If

    End Sub

    ''' <summary>
    ''' Setting the opposite radio button fires its handler in turn, so the pair settles with
    ''' exactly one option checked and the other option's panel disabled; only this handler clears
    ''' the grid.
    ''' </summary>
    Private Sub rdbFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFecha.CheckedChanged
        If rdbFecha.Checked = True Then
            rdbFolio.Checked = False
            pnlFolio.Enabled = False
        Else
            rdbFolio.Checked = True
            pnlFolio.Enabled = True
        End If
        dgvResumen.Rows.Clear()
    End Sub

    Private Sub rdbFolio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbFolio.CheckedChanged
        If rdbFolio.Checked = True Then
            rdbFecha.Checked = False
            pnlFecha.Enabled = False
        Else
            rdbFecha.Checked = True
            pnlFecha.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The end-order list holds only orders whose ident is at least the start order's ident, so the
    ''' chosen range cannot end before it begins. Both branches filter on state 21 or higher,
    ''' bcierrecos 0 and padre '0', and append the series to the display text only when it is not
    ''' empty.
    ''' </summary>
    Private Sub CmbOrdProdIni_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOrdProdIni.SelectedIndexChanged
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Me.CmbOrdProdFin.DataSource = ICLSdevuelveDTS.DevuelveDTS("IIF(seriedoc='',LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)),LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc))) orden,ident", "planea_produccion inner join seguimiento on planea_produccion.orden=seguimiento.cfolio and planea_produccion.tipodoc=seguimiento.tipodoc", "where seguimiento.estado>=21 and bcierrecos=0 and padre='0' and ident>=" & CmbOrdProdIni.SelectedValue, 0).Tables(0)
        Else
            ' This schema also matches the series, and the partida against the folio with its
            ' first character removed and converted to an integer.
            Me.CmbOrdProdFin.DataSource = ICLSdevuelveDTS.DevuelveDTS("CASE WHEN (seriedoc='' or seriedoc IS NULL) THEN LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc)) ELSE LTRIM(RTRIM(str(orden)+folio+'->'+planea_produccion.tipodoc+'_'+seriedoc)) END orden,ident", "planea_produccion inner join seguimiento on (planea_produccion.orden=seguimiento.cfolio and planea_produccion.tipodoc=seguimiento.tipodoc and planea_produccion.SERIEDOC=seguimiento.SERIE and CAST(SUBSTRING(planea_produccion.folio,2,LEN(planea_produccion.folio)) as int)=seguimiento.partida )", "where seguimiento.estado>=21 and bcierrecos=0 and padre='0' and ident>=" & CmbOrdProdIni.SelectedValue, 0).Tables(0)
        End If


    End Sub

    Private Sub dgvResumen_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResumen.CellEndEdit
        If e.ColumnIndex = Me.cSugerido.Index Then
            ' FormatNumber rounds to iDecimalesUnidades places without grouping digits or using
            ' parentheses for negatives; with 2 decimals, 1234.5 becomes "1234.50".
            Me.dgvResumen.Item(e.ColumnIndex, e.RowIndex).Value = FormatNumber(Me.dgvResumen.Item(e.ColumnIndex, e.RowIndex).Value, OdbConnection.iDecimalesUnidades, , 0, 0)
        End If
    End Sub

    Private Sub Panel4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint
    End Sub

    Private Sub tstExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstExcel.Click
        Try
            Dim ClsExportOffice As New ClsAutomatizacionOffice

            Dim ixResul As Integer
            If dgvResumen.Rows.Count > 0 Then
                ixResul = ClsExportOffice.ExportarGridAExcel(dgvResumen, "Proyección de compra", "", "", "")

                ' Return codes from the export: 0 clears the message area, 1 reports a failed
                ' export and 2 reports that Excel is not installed.
                Select Case ixResul
                    Case 0
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "", 0)
                    Case 1
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Error al tratar de exportar a MS Excel", 2)
                    Case 2
                        ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "Esta computadora no tiene instalado MS Excel", 3)
                End Select
            Else
                ICLSLlenaControl.Mensaje(Me.lblMensajes, Me.picMensajes, "No hay datos para mostrar", 4)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgvResumen_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvResumen.EditingControlShowing
        ' Removing before adding keeps a single Valid subscription when the grid reuses its
        ' editing control for another cell.
        RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
        AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf Valid)
    End Sub

    Private Sub Valid(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim Car As Char = e.KeyChar

        ' Only the column at index 6 is filtered; there, digits, the period and backspace (Chr(8))
        ' pass and every other key is discarded.
        If dgvResumen.CurrentCell.ColumnIndex = 6 Then
            If Char.IsDigit(Car) Or (Car = ".") Or Car = Chr(8) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub


#End Region


End Class
End Namespace
