' Loads one document from dtTotal into the form's header fields and detail grid, and handles
' clicks on the pending-invoice grid. mover takes a 1-based position and reads the matching
' dtTotal row. It then fetches that row's shipment lines, prices each one from dtDocumento by its
' origin movement, and recomputes the subtotal, tax and total. The navigation handlers call mover
' after changing cont, so dtTotal and dtDocumento must already be filled.
Imports System.Data
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmVts07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' indice is 1-based: position 1 reads dtTotal row 0. Any exception only shows its message, and
    ''' fields set before the failure keep their new values.
    ''' </summary>
    Private Sub mover(ByVal indice As Integer)
        Try
            ' Both systems' queries return the client's name, street, code and address id at the same
            ' places (1, 5, 7 and 10) under their own names.
            txtCli.Text = dtTotal(indice - 1)(1)
            txtrfc.Text = dtTotal(indice - 1)("Crfc")
            txtDir.Text = Trim(dtTotal(indice - 1)(5)) & " " & Trim(dtTotal(indice - 1)("Ccolonia"))
            txtCodCli.Text = Trim(dtTotal(indice - 1)(7))
            idDirec = Trim(dtTotal(indice - 1)(10))
            Dim dtMov As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Shipment lines are matched on the current row's folio and client id, and rows
                ' with smaquila set are left out.
                dtMov = IClsDevuelveDts.DevuelveDTS("Cnombrep01,cantidad,pedido,Movorigen,Cidprodu01,Ccodigoa01,Folio,idmov", "mov_embarque INNER JOIN mgw10003 ON " & _
                                                    "mov_embarque.Cidalmacen=mgw10003.Cidalmacen", "WHERE folio=" & dtTotal(indice - 1)("folio") & " AND idclien01=" & dtTotal(indice - 1)("idclien01") & "AND smaquila=0", 1).Tables(0)
            Else
                dtMov = IClsDevuelveDts.DevuelveDTS("Cnombrep01,cantidad,pedido,Movorigen,Cidprodu01,CCODIGOALMACEN,Folio,idmov", "mov_embarque INNER JOIN admAlmacenes M3 ON " & _
                                                    "mov_embarque.Cidalmacen=m3.Cidalmacen", "WHERE folio=" & dtTotal(indice - 1)("folio") & " AND idclien01=" & dtTotal(indice - 1)("idclien01") & "AND smaquila=0", 1).Tables(0)
            End If

            'Limpia Datagrid
            dgvDocumento.Rows.Clear()
            ' The subtotal is built by adding each line's kilos times its price.
            Dim Total As Double = 0

            For i As Integer = 0 To dtMov.Rows.Count - 1
                dgvDocumento.Rows.Add()
                dgvDocumento.Item(colCont.Index, i).Value = i + 1

                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dgvDocumento.Item(colCodigo.Index, i).Value = Trim(IClsDevuelveDts.DevuelveValor("Ccodigop01", "Mgw10005", "WHERE Cidprodu01=" & dtMov(i)("Cidprodu01").ToString, "S"))
                Else
                    dgvDocumento.Item(colCodigo.Index, i).Value = Trim(IClsDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dtMov(i)("Cidprodu01").ToString, "S"))
                End If

                dgvDocumento.Item(colPedido.Index, i).Value = dtMov(i)("pedido").ToString
                dgvDocumento.Item(colKilos.Index, i).Value = dtMov(i)("cantidad").ToString
                Dim idPed As String = Trim(dtMov(i)("Movorigen").ToString)

                dgvDocumento.Item(IdRef.Index, i).Value = idPed

                ' The price comes from the dtDocumento rows whose movement id equals this line's
                ' Movorigen. If several rows match, the last one wins. If none match, the freshly
                ' added price cell stays empty.
                Dim drDatos = From fila In dtDocumento _
                       Where fila("Cidmovim01").ToString = idPed
                For Each dr As DataRow In drDatos
                    dgvDocumento.Item(colPin.Index, i).Value = FormatNumber(dr("Cprecio"), decPrecio, TriState.True, TriState.True, TriState.True)
                Next

                ' When the quantity cell is empty, the amount column shows zero with decPrecio
                ' decimals.
                If dgvDocumento.Item(colCantidad.Index, i).Value = "" Then dgvDocumento.Item(colImporte.Index, i).Value = FormatNumber(0, decPrecio, TriState.False, TriState.True, TriState.True)

                ' For example, 120 kilos at 15.5 gives 1860. It is formatted with decPrecio
                ' decimals and then parsed back with CDbl before being added to Total.
                dgvDocumento.Item(colTotal.Index, i).Value = FormatNumber(dgvDocumento.Item(colKilos.Index, i).Value * dgvDocumento.Item(colPin.Index, i).Value, decPrecio, TriState.False, TriState.UseDefault, TriState.UseDefault)
                Total += CDbl(dgvDocumento.Item(colTotal.Index, i).Value)

                dgvDocumento.Item(colID.Index, i).Value = dtMov(i)("idmov").ToString
                ' The warehouse's code, as the host's movement takes it (Ccodigoa01 or CCODIGOALMACEN).
                dgvDocumento.Item(colALMA.Index, i).Value = dtMov(i)(5).ToString
                dgvDocumento.Item(colAgente.Index, i).Value = dtMov(i)("Movorigen").ToString
                ' Field 5 also fills the unit column, so that column shows the same warehouse code
                ' as colALMA.
                dgvDocumento.Item(colUMEDIDA.Index, i).Value = dtMov(i)(5).ToString
            Next

            ' txtIdAg first holds the first line's movement id. It is then overwritten with the
            ' agent code found through that movement's document, and the agent combo is selected
            ' by that code.
            txtIdAg.Text = dgvDocumento.Item("idmov", 0).Value
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                txtIdAg.Text = Trim(IClsDevuelveDts.DevuelveValor("Mgw10001.ccodigoa01", "mgw10008 INNER JOIN mgw10001 " & _
                    "ON Mgw10008.cidagente = Mgw10001.cidagente INNER JOIN Mgw10010 ON " & _
                    "Mgw10008.ciddocum01=Mgw10010.ciddocum01", "WHERE cidmovim01=" & txtIdAg.Text, "S"))
            Else
                txtIdAg.Text = Trim(IClsDevuelveDts.DevuelveValor("M1.CCODIGOAGENTE", "admDocumentos M8 INNER JOIN admAgentes M1 " & _
                   "ON M8.cidagente = M1.cidagente INNER JOIN admMovimientos M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO", "WHERE CIDMOVIMIENTO=" & txtIdAg.Text, "S"))
            End If
            cmbAgente.SelectedValue = txtIdAg.Text
            txtSub.Text = FormatNumber(Total, decPrecio, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' Tax is a fixed 16% of the subtotal. For example, 1860 gives 297.60 and a total of
            ' 2157.60. The total is computed by parsing the two formatted boxes back with CDbl.
            txtIva.Text = FormatNumber(Total * 0.16, decPrecio, TriState.True, TriState.True, TriState.True)
            txtTotal.Text = FormatNumber(CDbl(txtSub.Text) + CDbl(txtIva.Text), decPrecio, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only clicks in column 0 do anything. When cell 6 reads true, the status column is set.
    ''' Otherwise cell 8 is cleared for pedido-type invoices and cell 7 for all others.
    ''' </summary>
    Private Sub dgvFacturasP_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFacturasP.CellContentClick
        Dim band As Boolean
        If e.ColumnIndex = 0 Then
            band = Convert.ToBoolean(dgvFacturasP.Rows(e.RowIndex).Cells(6).Value)
            If band = True Then
                dgvFacturasP.Rows(e.RowIndex).Cells(colESTATUS.Index).Value = True
            Else
                If tipoFactura = "pedido" Then
                    dgvFacturasP.Rows(e.RowIndex).Cells(8).Value = False
                Else
                    dgvFacturasP.Rows(e.RowIndex).Cells(7).Value = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any click on the grid clears the info message, using the same two-argument call that the
    ''' navigation handlers make before loading a row.
    ''' </summary>
    Private Sub dgvFacturasP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFacturasP.Click
        IClsLlenaControl.Mensaje(LblInfo, PictureBox2)
    End Sub


End Class
End Namespace
