' Drives the purchase-order navigator of FrmCmp01. A toolbar button opens FrmCmp02, and the form
' then steps through the supplier codes in sCodProv, one purchase document per supplier. At each
' position the supplier's name and currency are loaded, and llenarDocto fills DgvCompras from the
' shared _lDatosComp list. It keeps only that supplier's rows and, for products listed in
' dgvResumen, only those whose selection is above 0. Each lookup picks the AdminPAQ table names or
' the adm* table names from sTipoSistema and quotes its values with comillas, while lblContDoctos
' holds the 1-based position into sCodProv and txtFolio moves with it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

#Region "Campos de memobox"
    ''' <summary>
    ''' Rewrites sCadena in place. Text with carriage returns becomes quoted lines joined by " +
    ''' chr(13) + ", so "ab", CR, LF, "cd" gives "ab" + chr(13) + "cd" with quotes around each part.
    ''' The result is then cut into 300-character pieces, each followed by '+'.
    ''' </summary>
    Private Sub campoMemo(ByRef sCadena As String)
        Dim cadenaNew() As String
        Dim sLinea As String
        Dim sTexto As String
        ' Only text that holds a CR is split. The LF of a CRLF pair stays at the start of the next
        ' piece, and Trim removes it along with spaces at the edges.
        If sCadena.Contains(Chr(13)) Then
            cadenaNew = sCadena.Split(Chr(13))
            sCadena = ""
            For iIndice As Integer = 0 To cadenaNew.Length - 1
                sCadena &= String.Format("{0}" + cadenaNew(iIndice).Trim + "{0}", ControlChars.Quote) + " + chr(13) + "
            Next
            ' " + chr(13) + " is 13 characters long, so this drops the joiner left after the last
            ' piece; Mid is 1-based.
            sCadena = Mid(sCadena, 1, sCadena.Length - 13)
        Else

        End If
        sLinea = vbNullString
        sTexto = vbNullString
        With sCadena
            ' Step 300 with Mid(…, i, 300) takes characters 1–300, 301–600 and so on, so a
            ' 650-character string gives three pieces and ends with '+'.
            For i As Integer = 1 To .Length Step 300
                sLinea = Mid(sCadena, i, 300)
                sTexto &= sLinea & "'+'"
            Next
            sCadena = sTexto
            If sCadena.Length = 0 Then sCadena = ""
        End With
    End Sub
#End Region
#Region "Barra Auxiliar"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' _lDatosComp is emptied before the modal FrmCmp02 dialog; once the dialog closes,
            ' sCodProv and _lDatosComp are read as the work list.
            _lDatosComp.Clear()
            FrmCmp02.ShowDialog()
            If sCodProv.Count > 0 Then
                grpNavegador.Visible = True
                ' The navigator starts at position 1 of sCodProv.Count, showing the first supplier
                ' code and its business name.
                lblContDoctos.Text = "1"
                lblTotalDoctos.Text = sCodProv.Count
                TxtCodigo.Text = sCodProv.Item(0).Trim
                ' AdminPAQ reads the name from mgw10002 by its code column; any other sTipoSistema
                ' reads admClientes.
                If sTipoSistema = "AdminPAQ" Then
                    TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("CRAZONSO01", "mgw10002", "WHERE CCODIGOC01='" & comillas(sCodProv.Item(0).Trim) & "'", "S").Trim
                Else
                    TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("CRAZONSOCIAL", "admClientes", "WHERE CCODIGOCLIENTE='" & comillas(sCodProv.Item(0).Trim) & "'", "S").Trim
                End If
                obtenMoneda()
                grbDetalle.Enabled = True
                ' cont works as a flag: it becomes 1 at the first product with two or more
                ' matching purchase-price rows, and the loop stops there.
                Dim cont As Byte = 0
                For Each mov As ClsCompMRP In _lDatosComp
                    If sTipoSistema = "AdminPAQ" Then
                        ' The count comes back as text; comparing it with 2 makes VB convert it to
                        ' a number.
                        If ICLSdevuelveDts.DevuelveValor("count(MGW10014.cidprodu01) proveedor", "MGW10014 inner join MGW10005 on MGW10014.cidprodu01=MGW10005.cidprodu01", "WHERE MGW10005.CCODIGOP01='" & comillas(mov.sCodigo_CompMRP) & "'", "S").Trim >= 2 Then
                            cont = 1
                            Exit For
                        End If
                    Else
                        If ICLSdevuelveDts.DevuelveValor("count(admPreciosCompra.CIDPRODUCTO) proveedor", "admPreciosCompra inner join admProductos on admPreciosCompra.CIDPRODUCTO=admProductos.CIDPRODUCTO", "where CCODIGOPRODUCTO='" & comillas(mov.sCodigo_CompMRP) & "'", "S").Trim >= 2 Then
                            cont = 1
                            Exit For
                        End If
                    End If

                Next
                ' When some product has more than one supplier row, options and header are locked,
                ' Panel7 is hidden and llenarSelec runs instead of the document being built
                ' directly; ToolStripButton4_Click later lifts this lock.
                If cont > 0 Then
                    pnlOpciones.Enabled = False
                    grbEncabezado.Enabled = False
                    grbDetalle.Enabled = True
                    Panel7.Visible = False
                    llenarSelec()
                Else
                    llenarDocto()
                End If
            Else
                MsgBox("No se encontraron elementos para generar las ordenes de compra", 48)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ptbAdelante.Click
        ' Moves forward only while the position is below the total. Going from 2 of 3 to 3 of 3
        ' reads sCodProv(2), because the label is 1-based.
        If CInt(lblContDoctos.Text) < CInt(lblTotalDoctos.Text) Then
            lblContDoctos.Text = CInt(lblContDoctos.Text) + 1
            TxtCodigo.Text = sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim
            If sTipoSistema = "AdminPAQ" Then
                TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("crazonso01", "Mgw10002", "WHERE ccodigoc01='" & comillas(sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim) & "'", "S").Trim
            Else
                TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("CRAZONSOCIAL", "admClientes", "WHERE CCODIGOCLIENTE='" & comillas(sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim) & "'", "S").Trim
            End If
            ' The folio rises by one per step forward and falls by one per step back in
            ' ptbAtras_Click, so each supplier position keeps its own folio number.
            txtFolio.Text = CInt(txtFolio.Text) + 1
            obtenMoneda()
            llenarDocto()
            ' An empty grid after llenarDocto means none of this supplier's products passed its
            ' filters, and the user is told no document was created for it.
            If DgvCompras.RowCount = 0 Then
                btnGrid.Visible = 1
                MsgBox("Este documento de orden de compra no se creo ya que el proveedor no tiene más articulos asociados", 64)
            Else
                btnGrid.Visible = 1
            End If

        End If
    End Sub
    Private Sub ptbAtras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ptbAtras.Click
        ' Stops at position 1 and otherwise mirrors the forward button, with the folio
        ' decremented.
        If CInt(lblContDoctos.Text) > 1 Then
            lblContDoctos.Text = CInt(lblContDoctos.Text) - 1
            TxtCodigo.Text = sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim
            If sTipoSistema = "AdminPAQ" Then
                TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("crazonso01", "Mgw10002", "WHERE ccodigoc01='" & comillas(sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim) & "'", "S").Trim
            Else
                TxtNombre.Text = ICLSdevuelveDts.DevuelveValor("CRAZONSOCIAL", "admClientes", "WHERE CCODIGOCLIENTE='" & comillas(sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim) & "'", "S").Trim
            End If
            txtFolio.Text = CInt(txtFolio.Text) - 1
            obtenMoneda()
            llenarDocto()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds DgvCompras for the supplier at the current position. Desc01 is the discount read
    ''' through idcliente, and sCodigoAlm is the code of the warehouse tied to the concept chosen in
    ''' cmbConceptoCom.
    ''' </summary>
    Private Sub llenarDocto()
        Try
            Dim cont As Integer = 0
            Dim Desc01, sCodigoAlm As String
            If sTipoSistema = "AdminPAQ" Then
                Desc01 = ICLSdevuelveDts.DevuelveValor("cdescuen02", "mgw10002", "WHERE cidclien01=" & idcliente, "S")
                sCodigoAlm = ICLSdevuelveDts.DevuelveValor("Ccodigoa01", "mgw10006 INNER JOIN mgw10003 ON mgw10006.cidalmasum = mgw10003.cidalmacen", "WHERE ccodigoc01='" & comillas(cmbConceptoCom.SelectedValue.ToString.Trim) & "'", "S").Trim
            Else
                Desc01 = ICLSdevuelveDts.DevuelveValor("CDESCUENTOMOVTO", "admClientes", "WHERE CIDCLIENTEPROVEEDOR=" & idcliente, "S")
                sCodigoAlm = ICLSdevuelveDts.DevuelveValor("CCODIGOALMACEN", "admConceptos INNER JOIN admAlmacenes ON admConceptos.CIDALMASUM = admAlmacenes.cidalmacen", "WHERE CCODIGOCONCEPTO='" & comillas(cmbConceptoCom.SelectedValue.ToString.Trim) & "'", "S").Trim
            End If
            DgvCompras.Rows.Clear()
            For i = 0 To _lDatosComp.Count - 1
                ' Only items whose supplier code equals the current supplier become rows; cont
                ' counts the rows added and is the row index written to.
                If sCodProv.Item(CInt(lblContDoctos.Text) - 1) = _lDatosComp(i).sCodPro_CompMRP Then
                    ' Products absent from dgvResumen always get a row. Products present there get
                    ' one only when eleccion returns above 0 for this supplier name and product.
                    If bBuscaComp(_lDatosComp(i).sDescrip_CompMrp.ToString.Trim) = 0 Then
                        DgvCompras.Rows.Add()
                        ' Desc01 is text, and comparing it with 0 makes VB convert it, so a value
                        ' such as "0.00" also takes this branch and sets both discount columns to
                        ' zero.
                        If Desc01 = 0 Then
                            DgvCompras.Item(Cdescuento1.Index, cont).Value = "0.00%"
                            DgvCompras.Item(Cdescuento2.Index, cont).Value = "0.00"
                        Else
                            ' A non-zero discount is shown with decPrecio decimals and a percent
                            ' sign, so 5 with 2 decimals gives "5.00%"; the second discount column
                            ' is left unset here.
                            DgvCompras.Item(Cdescuento1.Index, cont).Value = FormatNumber(Desc01, decPrecio, , , 0) & "%"
                        End If

                        DgvCompras.Item(Ccodigo.Index, cont).Value = _lDatosComp(i).sCodigo_CompMRP.ToString.Trim
                        DgvCompras.Item(Cnombre.Index, cont).Value = _lDatosComp(i).sDescrip_CompMrp.ToString.Trim
                        DgvCompras.Item(Ccantidad.Index, cont).Value = FormatNumber(_lDatosComp(i).dCantidad_CompMRP, iDecimalesUnidades)
                        ' Quantity and price are both formatted with iDecimalesUnidades.
                        DgvCompras.Item(Cprecio.Index, cont).Value = FormatNumber(_lDatosComp(i).dPrecio_CompMRP, iDecimalesUnidades)
                        ' When the concept's warehouse is "(Ninguno)", the item's own warehouse
                        ' code is used; any other concept warehouse applies to every row.
                        If sCodigoAlm = "(Ninguno)" Then
                            DgvCompras.Item(Calmacen.Index, cont).Value = _lDatosComp(i).sCodAlm_CompMRP.ToString.Trim
                        Else
                            DgvCompras.Item(Calmacen.Index, cont).Value = sCodigoAlm
                        End If
                        If sTipoSistema = "AdminPAQ" Then
                            DgvCompras.Item(Cunidad.Index, cont).Value = ICLSdevuelveDts.DevuelveValor("cnombreu01", "mgw10005 INNER JOIN Mgw10026 ON mgw10005.cidunida01 = mgw10026.cidunidad", "WHERE ccodigop01= '" & comillas(_lDatosComp(i).sCodigo_CompMRP.ToString.Trim) & "'", "S").Trim
                        Else
                            DgvCompras.Item(Cunidad.Index, cont).Value = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.cidunidad", "WHERE CCODIGOPRODUCTO= '" & comillas(_lDatosComp(i).sCodigo_CompMRP.ToString.Trim) & "'", "S").Trim
                        End If
                        ' calculo gets the row index right after that row's cells are set, and
                        ' totalProd runs once after all rows.
                        calculo(cont)
                        cont += 1
                    Else
                        ' Fills a row exactly as the branch above does; only the condition for
                        ' adding it differs.
                        If eleccion(TxtNombre.Text, _lDatosComp(i).sDescrip_CompMrp.ToString.Trim) > 0 Then
                            DgvCompras.Rows.Add()
                            If Desc01 = 0 Then
                                DgvCompras.Item(Cdescuento1.Index, cont).Value = "0.00%"
                                DgvCompras.Item(Cdescuento2.Index, cont).Value = "0.00"
                            Else
                                DgvCompras.Item(Cdescuento1.Index, cont).Value = FormatNumber(Desc01, decPrecio, , , 0) & "%"
                            End If

                            DgvCompras.Item(Ccodigo.Index, cont).Value = _lDatosComp(i).sCodigo_CompMRP.ToString.Trim
                            DgvCompras.Item(Cnombre.Index, cont).Value = _lDatosComp(i).sDescrip_CompMrp.ToString.Trim
                            DgvCompras.Item(Ccantidad.Index, cont).Value = FormatNumber(_lDatosComp(i).dCantidad_CompMRP, iDecimalesUnidades)
                            DgvCompras.Item(Cprecio.Index, cont).Value = FormatNumber(_lDatosComp(i).dPrecio_CompMRP, iDecimalesUnidades)
                            If sCodigoAlm = "(Ninguno)" Then
                                DgvCompras.Item(Calmacen.Index, cont).Value = _lDatosComp(i).sCodAlm_CompMRP.ToString.Trim
                            Else
                                DgvCompras.Item(Calmacen.Index, cont).Value = sCodigoAlm
                            End If
                            If sTipoSistema = "AdminPAQ" Then
                                DgvCompras.Item(Cunidad.Index, cont).Value = ICLSdevuelveDts.DevuelveValor("cnombreu01", "mgw10005 INNER JOIN Mgw10026 ON mgw10005.cidunida01 = mgw10026.cidunidad", "WHERE ccodigop01= '" & comillas(_lDatosComp(i).sCodigo_CompMRP.ToString.Trim) & "'", "S").Trim
                            Else
                                DgvCompras.Item(Cunidad.Index, cont).Value = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.cidunidad", "WHERE CCODIGOPRODUCTO= '" & comillas(_lDatosComp(i).sCodigo_CompMRP.ToString.Trim) & "'", "S").Trim
                            End If
                            calculo(cont)
                            cont += 1
                        End If
                    End If
                End If
            Next
            totalProd()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 64 when sProd equals column 1 of any summary row (its supplier is chosen there),
    ''' and 0 otherwise.
    ''' </summary>
    Private Function bBuscaComp(ByRef sProd As Object) As Byte
        bBuscaComp = 0
        For i = 0 To dgvResumen.RowCount - 1
            ' Matching is by product description, since llenarDocto passes sDescrip_CompMrp.
            If dgvResumen.Item(1, i).Value = sProd Then
                bBuscaComp = 64
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Doubles every single quote so the value fits inside a quoted SQL literal, so a'b becomes
    ''' a''b; Nothing gives an empty string.
    ''' </summary>
    Private Function comillas(ByVal sValor As String) As String
        If sValor Is Nothing Then Return String.Empty
        Return sValor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the selection column of the last summary row whose column 0 matches the supplier and column 1
    ''' matches the product. It returns 0 when no row matches.
    ''' </summary>
    Private Function eleccion(ByRef sProv As String, ByRef sProd As String) As Byte
        For i = 0 To dgvResumen.RowCount - 1
            ' There is no Exit For here, so a later matching row overwrites an earlier result; the
            ' selection cell is converted with CInt before being returned as a Byte.
            If dgvResumen.Item(0, i).Value = sProv And dgvResumen.Item(1, i).Value = sProd Then
                eleccion = CInt(dgvResumen.Item(cSelec2.Index, i).Value)
            End If
        Next
    End Function

#Region "Efecto Botones"
    Private Sub ptbAdelante_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ptbAdelante.MouseDown
        efecto(ptbAdelante, 1)
    End Sub
    Private Sub ptbAdelante_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ptbAdelante.MouseUp
        efecto(ptbAdelante, 2)
    End Sub
    ''' <summary>
    ''' Moves a PictureBox so it looks pressed. Status 1 shifts it 1 pixel right and 4 down, and any
    ''' other value shifts it back by the same amount, so (10,20) goes to (11,24) and back to
    ''' (10,20).
    ''' </summary>
    Private Sub efecto(ByRef ptbBoton As PictureBox, ByRef estatus As Byte)
        If estatus = 1 Then
            ptbBoton.Location = New Point(ptbBoton.Location.X + 1, ptbBoton.Location.Y + 4)
        Else
            ptbBoton.Location = New Point(ptbBoton.Location.X - 1, ptbBoton.Location.Y - 4)
        End If
    End Sub

    Private Sub ptbAtras_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ptbAtras.MouseDown
        ' 0 is not 1, so this takes the shift-back branch of efecto.
        efecto(ptbAtras, 0)
    End Sub
    ''' <summary>
    ''' Unlocks the panels locked in ToolStripButton1_Click, then drops from sCodProv the suppliers
    ''' whose summary rows are marked "0".
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        pnlOpciones.Enabled = True
        grbEncabezado.Enabled = True
        grbDetalle.Enabled = True
        Panel7.Visible = True

        Dim dlist As New List(Of Integer)
        For i = 0 To dgvResumen.Rows.Count - 1
            ' A summary row with "0" in its selection column marks its supplier (code column) for
            ' removal. Every matching position in sCodProv is collected before any removal.
            If dgvResumen.Item(cSelec2.Index, i).Value = "0" Then
                Dim sProv As String = dgvResumen.Item(cCodProv.Index, i).Value
                For ii = 0 To sCodProv.Count - 1
                    If sProv = sCodProv(ii) Then
                        dlist.Add(ii)
                    End If
                Next
            End If
        Next
        ' Removal walks dlist backwards. When indices were collected in ascending order, such as 1
        ' then 3, index 3 goes first, so index 1 still points at the same item.
        For ii = dlist.Count - 1 To 0 Step -1
            sCodProv.RemoveAt(dlist(ii))
        Next
        ' The total label follows the reduced list, and the header and document are refilled for
        ' the supplier now at the current position.
        lblTotalDoctos.Text = sCodProv.Count
        ' The position in lblContDoctos is kept, so it now points at whichever supplier has moved
        ' into that slot.
        TxtCodigo.Text = sCodProv.Item(CInt(lblContDoctos.Text) - 1).Trim
        ' The code box's LostFocus handler is called directly, so its logic runs for the new code
        ' before llenarDocto rebuilds the grid.
        TxtCodigo_LostFocus(TxtCodigo, EventArgs.Empty)
        llenarDocto()
    End Sub
#End Region
#Region "Barra Principal"
    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
    End Sub

    Private Sub tsbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        ' Style 52 is Yes/No with an exclamation icon, and 6 is the Yes answer.
        If MsgBox("Realmente deseas cancelar la Orden de compra", 52) = 6 Then
            ' cancelar runs between the SDK start and end calls.
            iClsFuncionesSDK.iniciaSDK()
            cancelar()
            iClsFuncionesSDK.terminaSDK()
        End If
    End Sub
#End Region
End Class
End Namespace
