' Lets the user pick a production order, see its product and quantity to produce, and record, edit
' or delete numbered label ranges (start, end, count) saved in tblMarbetes against that order.
' desplegarVentana sets shared search globals, opens the search, fills the header fields and calls
' CalculaPendientes; llenar then loads the order's saved ranges into the grid. The SQL dialect
' follows sTipoSistema: IIF and MGW10005 for "AdminPAQ", CASE and admProductos for "LORLEREL I
' COMERCIAL". TxtIdDocto is the order key that the loading and saving steps read, and whether
' TxtIdMarbete is empty decides if a save inserts or updates.
Imports System.Data.Odbc

Namespace COMERCIAL
Public Class FrmIng21

    ''' <summary>
    ''' Helper instances shared by all handlers: form setup and search, status messages, reading
    ''' data sets and single values, and running SQL statements.
    ''' </summary>
    Dim IClsConfiguraControl As New CLSConfiguraControl
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim iClsDevuelveDts As New CLSdevuelveDts
    Dim IClsManttoTablas As New ClsManttoTablas

    Dim r As Rectangle = New Rectangle
    Dim columna As Integer
    Dim idPedido As Integer
    Dim renglon As Integer
    ''' <summary>
    ''' Start and end numbers last parsed from the range boxes; the total shown to the user lives in
    ''' TxtTotalMarbetes, not in totalMarb.
    ''' </summary>
    Dim marbIni As Double = 0
    Dim marbFin As Double = 0
    Dim totalMarb As Double = 0
    ''' <summary>
    ''' CalculaPendientes overwrites this each time an order is loaded, a range is saved or a range
    ''' is deleted; the save check reads txtPendientes rather than this field.
    ''' </summary>
    Dim Pendientes As Integer = 57300

    ''' <summary>
    ''' Failures during setup are shown in a message box instead of stopping the form from opening.
    ''' </summary>
    Private Sub FrmIng21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            IClsConfiguraControl.InicializaForm(Me, "Marbetes")
            Me.BackColor = SystemColors.Control
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TsbNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbNuevo.Click
        Try
            nuevo()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the counters and every header and detail box, including TxtIdDocto. With no order
    ''' chosen, llenar does nothing, and the save refuses to run.
    ''' </summary>
    Private Sub nuevo()
        Try
            Dim tbl As New DataTable
            marbIni = 0
            marbFin = 0
            totalMarb = 0
            TxtIdMarbete.Clear()
            TxtIdDocto.Clear()
            TxtFolio.Clear()
            TxtIdProd.Clear()
            TxtCodigoProducto.Clear()
            TxtNombreProducto.Clear()
            TxtMarbeteInicio.Clear()
            TxtMarbeteFin.Clear()
            TxtTotalMarbetes.Clear()
            txtObservOp.Clear()
            txtPendientes.Clear()
            TxtTotalProducir.Clear()
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
            If DgvPedidos.RowCount > 0 Then
                For i As Integer = 0 To DgvPedidos.Rows.Count - 1
                    DgvPedidos.Rows.Remove(DgvPedidos.CurrentRow)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the range inputs and counters, keeping the chosen order so another range can be
    ''' entered for it. TxtIdMarbete is left as is, so callers that need the next save to insert
    ''' clear it themselves.
    ''' </summary>
    Private Sub limpiar()
        TxtMarbeteInicio.Focus()
        marbIni = 0
        marbFin = 0
        totalMarb = 0
        TxtMarbeteInicio.Text = ""
        TxtMarbeteFin.Text = ""
        TxtTotalMarbetes.Text = ""
        txtObservOp.Text = ""
    End Sub
    Private Sub TsbSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbSalir.Click
        Me.Close()
        Dispose()
    End Sub
    ''' <summary>
    ''' KeyPress filter shared by both range boxes: digits and Backspace pass, and any other key is
    ''' marked handled and dropped, so no sign, decimal point or letter can be typed.
    ''' </summary>
    Private Sub Valid(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim c As Char = e.KeyChar
            If System.Char.IsDigit(c) = True Or c = Chr(Keys.Back) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the global column, table and filter strings, opens the search with BuscaF3 on
    ''' TxtFolio, and reads back the chosen code and key from FrmGen002_Busquedas.
    ''' </summary>
    Public Sub desplegarVentana()
        Try
            Dim ref As String
            Dim mkey As String = Nothing
            Dim Tbl As DataTable
            If sTipoSistema = "AdminPAQ" = True Then
                ' Display code is order number plus folio, an arrow and the document type, with an
                ' underscore and the series added only when the series is empty-free; e.g. order
                ' 15, folio A, type PED, series X gives 15A->PED_X, and with no series gives
                ' 15A->PED.
                GCampo1 = "IIF (pp.seriedoc='', RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)), RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)))"
                GCampo2 = "pp.cnombrep01"
                GCampo3 = "pp.ident"
                Gtabla = "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident"
                ' Joining seguimiento restricts the list to top-level rows (padre '0') of section
                ' 1 whose tracking state is 22 or higher.
                GCondicion = "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 AND "
            Else
                ' Same code written with CASE for the other dialect; here a NULL series is treated
                ' like an empty one.
                GCampo1 = "CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END"
                GCampo2 = "pp.cnombrep01"
                GCampo3 = "pp.ident"
                Gtabla = "planea_produccion pp inner join seguimiento s on pp.orden = s.cfolio and pp.SERIEDOC = s.SERIE INNER JOIN tblconceptostk ON s.estado = tblconceptostk.ident"
                GCondicion = "WHERE pp.seccion=1 AND pp.padre='0' AND s.estado >= 22 AND "
            End If
            IClsConfiguraControl.BuscaF3(TxtFolio, 0, 0, Nothing)
            ref = Trim(FrmGen002_Busquedas.GCodigo) 'Código del elemento seleccionado en el datagrid.
            mkey = Trim(FrmGen002_Busquedas.Gidentificador)
            ' When no code comes back, nothing below runs and the previously loaded order stays on
            ' screen.
            If ref > "" Then
                ' Clearing the range id makes the next save an insert for the newly chosen order.
                TxtIdMarbete.Text = ""
                TxtIdDocto.Text = mkey
                TxtFolio.Text = ref
                If sTipoSistema = "AdminPAQ" = True Then
                    ' Quantity to produce falls back to the planned cantidad when producir is 0.
                    ' Columns come back as id, code, name, quantity, the order the Item(0..3)
                    ' reads below depend on.
                    Tbl = iClsDevuelveDts.DevuelveDTS("ap.CIDPRODU01, ap.CCODIGOP01, ap.CNOMBREP01, IIF(pp.producir = 0, pp.cantidad, pp.producir) as producir", "planea_produccion pp inner join MGW10005 ap on pp.idprodu01 = ap.CIDPRODU01", "where ident =" & CLng(mkey), 13).Tables(0)
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" = True Then
                    Tbl = iClsDevuelveDts.DevuelveDTS("ap.CIDPRODUCTO, ap.CCODIGOPRODUCTO, ap.CNOMBREPRODUCTO, case when pp.producir = 0 then pp.cantidad else pp.producir end as producir", "planea_produccion pp inner join admProductos ap on pp.idprodu01 = ap.CIDPRODUCTO", "where ident =" & CLng(mkey), 22).Tables(0)
                Else
                    Tbl = iClsDevuelveDts.DevuelveDTS("", "", "", 0).Tables(22)
                End If
                ' With no matching product row the four product fields keep their previous values.
                If Tbl.Rows.Count > 0 Then
                    TxtIdProd.Text = Tbl(0).Item(0).ToString.Trim
                    TxtCodigoProducto.Text = Tbl(0).Item(1).ToString.Trim
                    TxtNombreProducto.Text = Tbl(0).Item(2).ToString.Trim
                    TxtTotalProducir.Text = Tbl(0).Item(3).ToString.Trim
                End If
                CalculaPendientes()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ' Pending equals the total to produce minus the labels already assigned to this order. For
    ' example, 1000 to produce with 300 already labelled gives 700.
    Private Sub CalculaPendientes()
        ' Adds up marb_total over every range saved for the order; the value comes back as text
        ' and is trimmed before it becomes an Integer. CLng and CInt throw when the boxes are
        ' empty or not numeric, and the exception goes to the caller.
        Dim marbetesRestantes As Integer = iClsDevuelveDts.DevuelveValor("sum(marb_total) as sumaMarbetes ", "tblMarbetes ", "where id_docto= " & CLng(TxtIdDocto.Text.Trim), "I").Trim
        Pendientes = CInt(TxtTotalProducir.Text.Trim) - marbetesRestantes
        txtPendientes.Text = Pendientes.ToString
    End Sub
    ''' <summary>
    ''' Order matters: desplegarVentana must set TxtIdDocto before llenar can load that order's
    ''' ranges, and limpiar runs last so the range boxes start empty.
    ''' </summary>
    Private Sub btnFolio_Click(sender As Object, e As EventArgs) Handles btnFolio.Click
        Try
            desplegarVentana()
            llenar()
            limpiar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked range into the inputs, id included, so a later save updates that row and
    ''' delete removes it. Setting start and end fires their TextChanged handlers, whose computed
    ''' total is then replaced by the stored one.
    ''' </summary>
    Private Sub DgvPedidos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPedidos.CellClick
        If DgvPedidos.RowCount > 0 Then
            TxtIdMarbete.Text = DgvPedidos.Item("Id_marbete", DgvPedidos.CurrentRow.Index).Value.ToString.Trim
            TxtMarbeteInicio.Text = DgvPedidos.Item("cmarbeteinicio", DgvPedidos.CurrentRow.Index).Value.ToString.Trim
            TxtMarbeteFin.Text = DgvPedidos.Item("cmarbetefin", DgvPedidos.CurrentRow.Index).Value.ToString.Trim
            TxtTotalMarbetes.Text = DgvPedidos.Item("ctotalmarbete", DgvPedidos.CurrentRow.Index).Value.ToString.Trim
            txtObservOp.Text = DgvPedidos.Item("cobservaciones", DgvPedidos.CurrentRow.Index).Value.ToString.Trim
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
        End If
    End Sub
    ''' <summary>
    ''' Total counts both ends: start 101, end 150 gives 50. It is computed only when both boxes
    ''' hold text; an end below the start gives zero or a negative total, which the save rejects.
    ''' </summary>
    Private Sub TxtMarbeteInicio_TextChanged(sender As Object, e As EventArgs) Handles TxtMarbeteInicio.TextChanged
        Try
            If TxtMarbeteInicio.Text > "" And TxtMarbeteFin.Text > "" Then
                marbIni = Convert.ToDouble(TxtMarbeteInicio.Text)
                marbFin = Convert.ToDouble(TxtMarbeteFin.Text)
                TxtTotalMarbetes.Text = marbFin - marbIni + 1
            End If
        Catch ex As Exception
            ' The "2" prefix tells this error apart from the one in TxtMarbeteFin_TextChanged,
            ' which uses "1".
            MessageBox.Show("2" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the start handler, so the total refreshes whichever box is edited last.
    ''' </summary>
    Private Sub TxtMarbeteFin_TextChanged(sender As Object, e As EventArgs) Handles TxtMarbeteFin.TextChanged
        Try
            If TxtMarbeteFin.Text > "" And TxtMarbeteInicio.Text > "" Then
                marbIni = Convert.ToDouble(TxtMarbeteInicio.Text)
                marbFin = Convert.ToDouble(TxtMarbeteFin.Text)
                TxtTotalMarbetes.Text = marbFin - marbIni + 1
            End If
        Catch ex As Exception
            MessageBox.Show("1" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resting the pointer on the header, toolbar, detail area, message panel or form clears the
    ''' status line, so a result message lasts only until then.
    ''' </summary>
    Private Sub grbEncabezado_MouseHover(sender As Object, e As EventArgs) Handles grbEncabezado.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
    End Sub

    ''' <summary>
    ''' Needs a range picked from the grid; after confirmation the tblMarbetes row with that id is
    ''' removed.
    ''' </summary>
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        If TxtIdMarbete.Text > "" Then
            If MsgBox("Deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = vbYes Then
                IClsManttoTablas.operacion("DELETE FROM tblMarbetes WHERE ID=" & CLng(TxtIdMarbete.Text.Trim))
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Eliminado correctamente", Tipo_Mensaje.Exito)
                ' The grid and the pending count are reloaded from the database after the
                ' delete, then the inputs are cleared and the next save is an insert.
                TxtIdMarbete.Clear()
                llenar()
                CalculaPendientes()
                limpiar()
            End If
        Else
            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No existen datos para eliminar", Tipo_Mensaje.Alerta)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in sequence: an order, a product and both range ends must be present, the range
    ''' must fit within what is pending, the total must be positive, and only then is the row
    ''' inserted or updated.
    ''' </summary>
    Private Sub tsbGuardar_Click(sender As Object, e As EventArgs) Handles tsbGuardar.Click
        Try
            If TxtIdDocto.Text > "" And TxtIdProd.Text > "" And TxtMarbeteInicio.Text > "" And TxtMarbeteFin.Text > "" Then
                ' The new range may not exceed the pending count shown for the order, plus the
                ' old total of the range being edited.
                If CDbl(txtPendientes.Text) + If(TxtIdMarbete.Text = "", 0, CDbl(iClsDevuelveDts.DevuelveValor("marb_total", "tblMarbetes", "where id = " & CLng(TxtIdMarbete.Text.Trim), "I").Trim)) >= CDbl(TxtTotalMarbetes.Text) Then
                    If Convert.ToDouble(TxtTotalMarbetes.Text) > 0 Then
                        Dim mkeyFecha As String = Date.Now.ToShortDateString
                        Dim mkeyFecha2 As String = Date.Now.ToString("yyy/MM/dd")
                        ' An empty id means the inputs did not come from a grid row, so a new row
                        ' is inserted dated today as yyyy-MM-dd; an update leaves the row's date
                        ' and order untouched.
                        If TxtIdMarbete.Text = "" Then
                            ' Numbers pass through CLng before being placed in the SQL, and single
                            ' quotes in the remarks are doubled so the text stays inside its
                            ' string literal.
                            IClsManttoTablas.operacion("INSERT INTO tblMarbetes(Fecha,Id_docto,Id_prod,marb_ini,marb_fin,marb_total,observac)values('" & Date.Now.ToString("yyyy-MM-dd") & "', " & CLng(TxtIdDocto.Text.Trim) & ", " & CLng(TxtIdProd.Text.Trim) & ", " & CLng(TxtMarbeteInicio.Text.Trim) & ", " & CLng(TxtMarbeteFin.Text.Trim) & ", " & CLng(TxtTotalMarbetes.Text.Trim) & ", '" & txtObservOp.Text.Trim.Replace("'", "''") & "')")
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Guardado correctamente", Tipo_Mensaje.Informacion)
                        Else
                            IClsManttoTablas.operacion("UPDATE tblMarbetes set marb_ini = " & CLng(TxtMarbeteInicio.Text.Trim) & ", marb_fin = " & CLng(TxtMarbeteFin.Text.Trim) & ", marb_total = " & CLng(TxtTotalMarbetes.Text.Trim) & ", observac = '" & txtObservOp.Text.Trim.Replace("'", "''") & "' where id = " & CLng(TxtIdMarbete.Text.Trim))
                            ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Actualizado correctamente", Tipo_Mensaje.Modificado)
                        End If
                        ' Reloads the saved ranges and the pending count for the order, then clears
                        ' the inputs for the next entry.
                        llenar()
                        CalculaPendientes()
                        limpiar()
                    Else
                        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Datos incorrectos el total de marbetes no puede ser negativo o 0", Tipo_Mensaje.Error_base)
                    End If
                Else
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se pueden cargar mas marbetes de los pendientes", Tipo_Mensaje.Advertencia)
                End If
            Else
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "Faltan datos necesarios para la operación", Tipo_Mensaje.Informacion_Clara)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint
    End Sub
    Private Sub TxtTotalMarbetes_TextChanged(sender As Object, e As EventArgs) Handles TxtTotalMarbetes.TextChanged
    End Sub
    Private Sub grbEncabezado_Enter(sender As Object, e As EventArgs) Handles grbEncabezado.Enter
    End Sub
    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs)
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)
    End Sub
    Private Sub ToolStrip1_MouseHover(sender As Object, e As EventArgs) Handles ToolStrip1.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
    End Sub
    Private Sub grbDetalle_MouseHover(sender As Object, e As EventArgs) Handles grbDetalle.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
    End Sub
    Private Sub pnlMsg_MouseHover(sender As Object, e As EventArgs) Handles pnlMsg.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
    End Sub
    Private Sub FrmIng21_MouseHover(sender As Object, e As EventArgs) Handles Me.MouseHover
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", Tipo_Mensaje.Bueno)
    End Sub
    ''' <summary>
    ''' Both range boxes share Valid, so only digits reach the total calculation in the TextChanged
    ''' handlers.
    ''' </summary>
    Private Sub TxtMarbeteInicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMarbeteInicio.KeyPress
        Valid(sender, e)
    End Sub

    Private Sub TxtMarbeteFin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMarbeteFin.KeyPress
        Valid(sender, e)
    End Sub
    ''' <summary>
    ''' Loads every saved range of the current order into the grid in id order, joined with the
    ''' order and its product so each row also shows the order code and quantity to produce. With no
    ''' order chosen the grid is left as it was.
    ''' </summary>
    Private Sub llenar()
        Try
            If TxtIdDocto.Text > "" Then
                If sTipoSistema = "AdminPAQ" = True Then
                    ' These column aliases are the names DgvPedidos_CellClick reads, so renaming
                    ' one breaks copying a grid row into the inputs.
                    DgvPedidos.DataSource = iClsDevuelveDts.DevuelveDTS("m.id as Id_marbete, pp.ident as ciddocumento, IIF(pp.seriedoc='', RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)), RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as ccodigodocumento, p.ccodigop01 as ccodigoproducto, p.cnombrep01 as cnombreproducto, IIF(pp.producir = 0, pp.cantidad, pp.producir) as ctotalproducir, m.marb_ini as cmarbeteinicio, m.marb_fin as cmarbetefin, m.marb_total as ctotalmarbete, m.observac as cobservaciones", "planea_produccion pp inner join MGW10005 p on pp.idprodu01 = p.cidprodu01 inner join tblMarbetes m on pp.ident = m.Id_docto", "where pp.ident = " & CLng(TxtIdDocto.Text.Trim) & " order by m.id", 50).Tables(0)
                    Dim FolioMkey = iClsDevuelveDts.DevuelveValor("observac ", "tblmarbetes", "", "S")
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" = True Then
                    DgvPedidos.DataSource = iClsDevuelveDts.DevuelveDTS("m.id as Id_marbete, pp.ident as ciddocumento, CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as ccodigodocumento, p.CCODIGOPRODUCTO as ccodigoproducto, p.CNOMBREPRODUCTO as cnombreproducto, case when pp.producir = 0 then pp.cantidad else pp.producir end as ctotalproducir, m.marb_ini as cmarbeteinicio, m.marb_fin as cmarbetefin, m.marb_total as ctotalmarbete, m.observac as cobservaciones", "planea_produccion pp inner join admProductos p on pp.idprodu01 = p.CIDPRODUCTO inner join tblMarbetes m on pp.ident = m.Id_docto", "where pp.ident = " & CLng(TxtIdDocto.Text.Trim) & "  order by m.id", 23).Tables(0)
                Else
                    DgvPedidos.DataSource = iClsDevuelveDts.DevuelveDTS("", "", "", 0).Tables(21)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmIng21_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
    End Sub

End Class
End Namespace
