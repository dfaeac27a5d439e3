' Drives the entry form's input handling: it clears fields, checks product and warehouse codes
' typed by the user, deletes detail rows together with their linked extra rows, and starts the
' save. Product codes are matched first against the in-memory dtMovimientos table and then checked
' for active status in the database. Table and column names in each query switch on
' OdbConnection.sTipoSistema. The selected product and warehouse are kept in idprod and idAlmacen,
' and detail rows are tied to rows in dgvExtra and ldatos through their serie value. Saving
' follows one of three paths, chosen by which grids have rows and by whether the serie matches a
' concept row.
Imports System.Data.Sql
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets only the product-line inputs and leaves the header and grids alone. Both quantity
    ''' boxes get zero formatted with OdbConnection.iDecimalesUnidades decimals, with leading digit,
    ''' parentheses and grouping all turned off.
    ''' </summary>
    Private Sub limpiaCampos()
        TxtProd.Text = "" : txtCant.Text = "" : txtExis.Text = "" : txtLote.Text = "" : txtDescrip.Text = ""
        idprod = "" : MaskedTextBox1.Text = "" : CmbOrdPro.Text = ""
        txtCantProd.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, vbFalse, vbFalse, vbFalse) : txtCantRes.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, vbFalse, vbFalse, vbFalse)
        TxtAlm.Text = "" : mktAlmacen.Text = ""


    End Sub

    ''' <summary>
    ''' The string starts empty and nothing changes it, so callers always get an empty string back.
    ''' </summary>
    Private Function movExtra() As String
        Dim sCadenaAplicarAdicionales As String = ""
        Return sCadenaAplicarAdicionales
    End Function

    Private Sub TxtProd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtProd.KeyPress
        ' Keystroke filtering is handed to iclsLlenaControl.Letras, which is passed this textbox
        ' and the backspace key code.
        iclsLlenaControl.Letras(e, TxtProd, KeyAsciiConstants.vbKeyBack)
    End Sub

    Private Sub TxtProd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProd.KeyUp
        ' The lookup runs only when Enter is released, not on every keystroke.
        If e.KeyCode = Keys.Enter Then
            buscaProducto()
        End If
    End Sub

    Private Sub TxtProd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtProd.LostFocus
        Try
            If TxtProd.Text <> "" Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Checks the code in TxtProd against the movement rows already loaded, then against the
    ''' product's status in the database. On success it fills the description, idprod and the unit.
    ''' </summary>
    Private Sub buscaCod()
        ' The query is deferred, so both Count and CopyToDataTable run it again against
        ' dtMovimientos. The match is exact and case-sensitive.
        Dim query = From o As DataRow In dtMovimientos _
                    Where o.Field(Of String)("CODIGOPRODUCTO") = TxtProd.Text

        If query.Count > 0 Then
            Dim status As Double
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Single quotes are doubled so that the typed code stays inside the SQL string
                ' literal.
                status = iclsDevuelveDts.DevuelveValor("Cstatusp01", "mgw10005", "WHERE Ccodigop01='" & TxtProd.Text.Replace("'", "''") & "'", "S").Trim
            Else
                status = iclsDevuelveDts.DevuelveValor("CSTATUSPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO='" & TxtProd.Text.Replace("'", "''") & "'", "S").Trim
            End If
            ' The trimmed result is converted to Double, and only a value of exactly 1 counts as
            ' active. Any other value shows the inactive message and clears TxtProd so the user
            ' must enter a new code.
            If status = 1 Then

                Dim dt As DataTable = query.CopyToDataTable

                ' If the code appears on more than one movement row, the first matching row
                ' supplies the name, id and unit.
                txtDescrip.Text = dt.Rows(0).Item("NOMBRE").ToString
                idprod = dt.Rows(0).Item("CIDPRODUCTO").ToString
                MaskedTextBox1.Text = dt.Rows(0).Item("UNIDAD").ToString
            Else
                iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Este producto esta Inactivo... favor de llamar al administrador", 3)
                PicMsg.Focus()
                TxtProd.Text = ""
            End If
        Else
            iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El código de producto introducido, no se encuentra en la orden de compra", 4)
            PicMsg.Focus()
        End If


    End Sub

    Private Sub btnAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlmacen.Click
        Try
            buscaAlmacen()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        ' The form is closed before Dispose is called on it.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub TxtTipo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTipo.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The type lookup runs only when Enter is released.
            buscaTipo()
        End If
    End Sub

    Private Sub TxtAlm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAlm.KeyPress
        iclsLlenaControl.Letras(e, TxtAlm, KeyAsciiConstants.vbKeyBack)
    End Sub

    Private Sub TxtAlm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAlm.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The warehouse lookup runs only when Enter is released; leaving the box triggers a
            ' separate validation in TxtAlm_LostFocus.
            buscaAlmacen()
        End If
    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        Try
            nuevo()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a fresh document. It clears all three grids, ldatos and the shared OdbConnection
    ''' lists of layers and characteristics, so data from the previous document cannot carry over.
    ''' The date comes from the local clock, while limpiar uses the server date.
    ''' </summary>
    Private Sub nuevo()

        TxtFecha.Text = Now
        TxtTipo.Enabled = True
        btnConcepto.Enabled = True
        renSelec = Nothing
        TxtTipo.Text = "" : CmbOrdPro.Text = "" : TxtProd.Text = "" : txtDescrip.Text = ""
        TxtAlm.Text = "" : mktAlmacen.Text = ""
        txtCant.Text = "" : txtCosto.Text = ""
        DgvEntradas.Rows.Clear()
        dgvExtra.Rows.Clear()
        dgvMovExtra.Rows.Clear()
        ldatos.Clear()

        ' Adding rows is allowed, but saving stays disabled.
        tsbAgregar.Enabled = True : tsbGuardar.Enabled = False
        txtCantProd.Text = ""
        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "", itwNOERR)
        ' This overwrites the empty value set a few lines above with a formatted zero.
        txtCantProd.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, vbFalse, vbFalse, vbFalse) : txtCantRes.Text = FormatNumber(0, OdbConnection.iDecimalesUnidades, vbFalse, vbFalse, vbFalse)
        OdbConnection.lstCapas.Clear()
        OdbConnection.lstCaracteristicas.Clear()
        txtSerieDoc.Text = "" : txtObservDoc.Text = ""

        TxtTipo.Focus()

    End Sub

    Private Sub DgvEntradas_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DgvEntradas.CellBeginEdit
        PicMsg.Visible = False
        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Editando registro", itwNOERR)
        PicMsg.Focus()
    End Sub

    Private Sub DgvEntradas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvEntradas.Click
        ' Delete is enabled only after a click on a grid that has rows, and tsbEliminar_Click
        ' disables it again.
        If DgvEntradas.RowCount > 0 Then
            tsbEliminar.Enabled = True
        End If
    End Sub

    Private Sub DgvEntradas_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvEntradas.EditingControlShowing
        iclsLlenaControl.editaGrid(DgvEntradas, e)
    End Sub
    ''' <summary>
    ''' Deletes the current detail row after confirmation, together with every dgvExtra row whose
    ''' ISerie equals that row's Serie.
    ''' </summary>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        Try
            Dim lNuevosAdicionales As New List(Of datosCorreo)
            If MsgBox("Desea eliminar el registro seleccionado", MsgBoxStyle.YesNo, "") = vbYes Then
                Dim band As Boolean = True
                ' If no cell is current, this throws, and the outer Catch shows the message.
                Dim serieRenglon As String = DgvEntradas.Item("Serie", DgvEntradas.CurrentCell.RowIndex).Value
                Dim Renglon As Integer = 0
                ' Each pass scans from index 0 and removes at most one match, because removing a
                ' row shifts the indexes after it. The loop ends on the first pass that finds no
                ' match, so for example three linked rows take four passes.
                While band
                    Dim Hay_Adicional As Byte = 0
                    For f As Integer = 0 To dgvExtra.RowCount - 1
                        If dgvExtra.Item("ISerie", f).Value = serieRenglon Then
                            Renglon = f
                            Hay_Adicional = 1
                            Exit For
                        End If
                    Next
                    If Hay_Adicional = 1 Then
                        dgvExtra.Rows.RemoveAt(Renglon)
                    Else
                        band = False
                    End If
                End While
                Dim currentRow As Integer = DgvEntradas.CurrentCell.RowIndex
                ' Matching ldatos entries are kept in the list but have bActivo set to 0; nothing
                ' is removed. The loop variable is added only after it is modified, so the flag
                ' sticks whether datosCorreo is a class or a structure.
                For Each dato As datosCorreo In ldatos
                    ' An entry matches only when both product code and serie are equal to the
                    ' row's values.
                    If dato.sCodigProd = DgvEntradas.Item("Codigo_Producto", currentRow).Value And dato.sSerie = DgvEntradas.Item("Serie", currentRow).Value Then
                        dato.bActivo = 0
                    End If
                    lNuevosAdicionales.Add(dato)
                Next
                ldatos.Clear()
                ldatos = lNuevosAdicionales
                DgvEntradas.Rows.RemoveAt(DgvEntradas.CurrentCell.RowIndex)

            End If
            ' Delete is disabled whether or not the user confirmed.
            tsbEliminar.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            ' With no detail rows, only the administrative movements held in dgvEntradas2 are
            ' applied, and saving is then disabled.
            If DgvEntradas.RowCount = 0 Then
                If dgvEntradas2.RowCount > 0 Then
                    tsbGuardar.Enabled = True
                    cargaMovAdmin()
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Se realizaron movimientos administrativos ocultos", itwWARNING)
                    PicMsg.Focus()
                    tsbGuardar.Enabled = False
                Else
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "No hay datos que guardar", itwERROR)
                    PicMsg.Focus()
                End If
            Else 'que algun producto este sujeto a devolucion
                ' The serie is wrapped in % for a LIKE search among concept rows with ctipodoc
                ' 1000 and ident 6. Any count above zero marks the save as needing authorization.
                Dim lSujetoDev As Boolean = iclsDevuelveDts.DevuelveBand("clave", "tblconceptostk", "WHERE clave like '%" & Replace(serie, "'", "''") & "%' AND ctipodoc=1000 AND ident=6") > 0
                If lSujetoDev Then
                    ' Instead of saving, this shows pnlAutoriza and disables the toolbar, header
                    ' and detail groups.
                    pnlAutoriza.Visible = True
                    tsbGuardar.Enabled = False
                    tstMenu.Enabled = False
                    grbEncabezado.Enabled = False
                    grbDetalle.Enabled = False


                Else
                    tsbGuardar.Enabled = True
                    Me.Refresh()
                    cargar()
                    ' Administrative movements are applied after cargar, and only when
                    ' dgvEntradas2 has rows.
                    If dgvEntradas2.RowCount > 0 Then
                        cargaMovAdmin()
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Resets the whole form after processing. It clears the grids and every control through
    ''' iclsLlenaControl.limpiarControl, sets the date from the server as dd/MM/yyyy, and restores
    ''' the toolbar so only New and Add are enabled.
    ''' </summary>
    Private Sub limpiar()
        limpiaGridEntradas()

        DgvEntradas.Rows.Clear()
        dgvExtra.Rows.Clear()
        dgvMovExtra.Rows.Clear()
        Me.ProgressBar1.Visible = False
        iclsLlenaControl.limpiarControl(Me, True)
        TxtFecha.Text = iclsLlenaControl.FechaServer.ToString("dd/MM/yyyy")
        txtExis.Enabled = False
        tsbNuevo.Enabled = True : tsbAgregar.Enabled = True : tsbEliminar.Enabled = False : tsbGuardar.Enabled = False
        Me.ProgressBar1.Visible = True
        iclsLlenaControl.Mensaje(LblInfo, PicMsg, "Proceso terminado", 5)
        PicMsg.Focus()
    End Sub
    ''' <summary>
    ''' Returns 1 when dgvMovExtra is empty. Otherwise it moves PnlMovAuto to (0,1), shows it and
    ''' returns 0.
    ''' </summary>
    Public Function buscaMov() As Byte
        Dim lNoGuardar As Byte = 1
        If dgvMovExtra.RowCount > 0 Then
            Dim p As New System.Drawing.Point
            p.X = 0 : p.Y = 1
            PnlMovAuto.Location = p
            PnlMovAuto.Visible = True
            lNoGuardar = 0
        End If
        Return lNoGuardar

    End Function



    ''' <summary>
    ''' Checks a typed warehouse code in two queries: first that it exists, then its name and id.
    ''' Only when both succeed does it store idAlmacen and call existencias.
    ''' </summary>
    Private Sub TxtAlm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAlm.LostFocus
        Try
            If TxtAlm.Text <> "" Then
                Dim dtSet As DataTable
                Dim band As Integer
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    band = iclsDevuelveDts.DevuelveBand("Ccodigoa01", "Mgw10003", "WHERE Ccodigoa01 ='" & TxtAlm.Text.Replace("'", "''") & "'")
                Else
                    band = iclsDevuelveDts.DevuelveBand("CCODIGOALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN ='" & TxtAlm.Text.Replace("'", "''") & "'")
                End If
                If band = 0 Then
                    iclsLlenaControl.Mensaje(LblInfo, PicMsg, "El código del Almacén no existe", itwERROR)
                    PicMsg.Focus()

                Else
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtSet = iclsDevuelveDts.DevuelveDTS("Cnombrea01,Cidalmacen", "Mgw10003", " WHERE Ccodigoa01 ='" & TxtAlm.Text.Replace("'", "''") & "'", 0).Tables(0)

                    Else

                        dtSet = iclsDevuelveDts.DevuelveDTS("CNOMBREALMACEN,CIDALMACEN", "admAlmacenes", " WHERE CCODIGOALMACEN ='" & TxtAlm.Text.Replace("'", "''") & "'", vbFalse).Tables(0)

                    End If
                    ' Column positions follow the order in the select list, so 0 is the name and 1
                    ' is the id.
                    mktAlmacen.Text = dtSet.Rows(0).Item(0)
                    idAlmacen = dtSet.Rows(0).Item(1)
                    existencias()

                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub TxtTipo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTipo.LostFocus
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
