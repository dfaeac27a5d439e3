' Handles part of the product-structure form: the documents attached to a structure, the component
' grid, and the panel that adds a service line to that grid. Attached files sit in the company's
' Documentos\EstrucProducto folder, so deleting or opening one works on that file and on the
' matching list item. A service is added in three steps: agregaServicio sets the panel's caption
' and clears its fields, btnConcepto_Click looks up the chosen concept's unit and cost, and
' ToolStripButton2_Click writes the service into the grid's last empty row. The caption left in
' lblServicio decides which amount is checked, which movement kind is recorded and how the
' quantity is formatted. The grid always keeps one empty row at its end for the next entry.
Imports System.Data.SqlClient
Imports comlorlereli
Imports System.DateTime
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Delete is pressed with an item selected, and the user confirms, the attached file is
    ''' removed from disk before the list item, so the item leaves the list only after Kill has
    ''' returned.
    ''' </summary>
    Private Sub ListView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        If e.KeyCode = Keys.Delete AndAlso ListView1.SelectedItems.Count > 0 Then
            If MsgBox("¿Desea eliminar el documento adjunto a la estructura?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' With AdminPAQ the company path is used as a full folder; otherwise it is taken
                ' as relative to Application.StartupPath. For example, startup "C:\App", company
                ' path "Emp1" and item "plano.pdf" give
                ' "C:\App\Emp1\Documentos\EstrucProducto\plano.pdf".
                If sTipoSistema = "AdminPAQ" Then
                    Kill(FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text)
                Else
                    Kill(Application.StartupPath & "\" & FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text)
                End If
                ListView1.SelectedItems(0).Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same path as the Delete handler and passes it to Process.Start, which opens the
    ''' file with its associated program; with nothing selected, SelectedItems(0) throws and the
    ''' message is shown.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            Dim sDocum As String
            If sTipoSistema = "AdminPAQ" Then
                sDocum = FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text
            Else
                sDocum = Application.StartupPath & "\" & FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\" & ListView1.SelectedItems(0).Text
            End If
            Process.Start(sDocum)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Try
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Hides the attached-files panel.
        pnlArchivos.Visible = False
    End Sub

    Private Sub grdContDatos_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContDatos.CellContentClick
        Try
            ' Clicks on the header row (RowIndex -1) or on the first column are ignored.
            If e.RowIndex < 0 Or e.ColumnIndex = 0 Then Exit Sub
            ' Flips the row's RetirarMP flag; Convert.ToBoolean turns an empty (Nothing) cell into
            ' False, so such a cell becomes True.
            If Convert.ToBoolean(grdContDatos.Rows(e.RowIndex).Cells("RetirarMP").Value) Then
                grdContDatos.Rows.Item(e.RowIndex).Cells("RetirarMP").Value = (False)
            Else
                grdContDatos.Rows.Item(e.RowIndex).Cells("RetirarMP").Value = (True)
            End If
            ' Makes a cell that is being edited show the value just set in code.
            grdContDatos.RefreshEdit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the whole form back to its starting values: level 1, numeric fields "0", the structure
    ''' checkbox on and the other two off, empty grid, name fields and conditions enabled.
    ''' </summary>
    Private Sub LimpiaPantalla()
        Try
            txtIdMolde.Text = ""
            txtcve_Molde.Text = ""
            txtCodigo.Text = ""
            chkBEstruc.Checked = True
            chkEstructuraExistente.Checked = False
            chkDuplicaEstruc.Checked = False
            txtCodigoM.Text = ""
            txtNombreM.Text = ""
            txtNivelOptimo.Text = "1"
            txtRH.Text = "0"
            txtLineasP.Text = "0"
            txtPesoUnitario.Text = "0"
            txtPesoColada.Text = "0"
            txtRangoD.Text = "0"
            TxtCodigoMP.Text = ""
            TxtNombreMP.Text = ""
            TxtCantidad.Text = ""
            grdContDatos.Rows.Clear()
            txtNombreP.Enabled = True
            txtNombreM.Enabled = True
            pnlContCondiciones.Enabled = True
            TxtNombreMP.Enabled = True
            ' Reloads lstEstructuras with mold code, product, optimum level, process, mold id and
            ' name, keeping only rows whose structure has idprodu01 = 0, ordered by mold code.
            ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=0 order by ml.codigo_m ASC")
            ' An empty text clears the message area.
            ICLSLlenaControl.Mensaje(Mensajes, picMsj, "", 0)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the structure's values and its grid, leaving the mold, product and structure
    ''' list as they are.
    ''' </summary>
    Private Sub Limpiaestruc()
        txtRH.Text = "0"
        txtLineasP.Text = "0"
        txtPesoUnitario.Text = "0"
        txtPesoColada.Text = "0"
        txtRangoD.Text = "0"
        TxtCodigoMP.Text = ""
        TxtNombreMP.Text = ""
        TxtCantidad.Text = ""
        grdContDatos.Rows.Clear()
    End Sub

    Private Sub tstAsociar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAsociar.Click
        FrmIng18.ShowDialog()
    End Sub

    Private Sub lstEstructuras_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEstructuras.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Closes the multi-structure panel and enables the parts of the form it had blocked.
    ''' </summary>
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        PnlEstructuraMult.Visible = False
        Panel1.Enabled = True
        pnlEstructura.Enabled = True
        grdContDatos.Enabled = True
        tlsMenu.Enabled = True
        ' Column 1 of the chosen row gives iNivelOp; focus then moves to the quantity for the next
        ' component.
        iNivelOp = dgvEstruturaMulti.Item(1, dgvEstruturaMulti.CurrentRow.Index).Value
        Me.TxtCantidad.Focus()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' chkBEstruc is False only while eliminar runs and is left True afterwards, whatever its
        ' state was before.
        chkBEstruc.Checked = False
        eliminar()
        chkBEstruc.Checked = True
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Enables the form's controls and shows the services panel.
        activa_desactiva(True)
        pnlServicios.Visible = True
    End Sub

#Region "ACTIVA DESACTIVA BOTONES"
    ''' <summary>
    ''' Turns the menu, both panels, the grid and the three add buttons on or off together.
    ''' </summary>
    Private Sub activa_desactiva(ByVal valor As Boolean)
        tlsMenu.Enabled = valor
        Panel1.Enabled = valor
        pnlEstructura.Enabled = valor
        grdContDatos.Enabled = valor
        btnAgregar.Enabled = valor
        btnServicio.Enabled = valor
        btnServicio2.Enabled = valor
    End Sub
#End Region
    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        Try
            Dim sIdConceptosI As String

            ' Sets the shared search globals: production uses the extra-expense table; otherwise
            ' each system has its own product table, filtered by product type (3, or 4 for the
            ' last system). Each GCondicion ends with "where" or "and", to be completed with more
            ' text.
            If rdbProduccion.Checked = True Then
                GCampo1 = "codgtoext"
                GCampo2 = "nomgtoext"
                GCampo3 = "idgtoext"
                Gtabla = "tblgextras"
                GCondicion = "where "
            Else
                If sTipoSistema = "AdminPAQ" Then
                    GCampo1 = "Ccodigop01"
                    GCampo2 = "cnombrep01"
                    GCampo3 = "cidprodu01"
                    Gtabla = "mgw10005"
                    GCondicion = "WHERE ctipopro01=3 and"
                ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                    GCampo1 = "CCODIGOPRODUCTO"
                    GCampo2 = "CNOMBREPRODUCTO"
                    GCampo3 = "CIDPRODUCTO"
                    Gtabla = "admProductos"
                    GCondicion = "WHERE CTIPOPRODUCTO=3 and"
                Else
                    GCampo1 = "ProductKey"
                    GCampo2 = "ProductName"
                    GCampo3 = "ProductID"
                    Gtabla = "orgProduct"
                    GCondicion = "WHERE ProductTypeID=4 and"
                End If
            End If

            ' The choice is read back from FrmGen002_Busquedas' GCodigo, GDescripcion and
            ' Gidentificador.
            ICLSConfiguraControl.BuscaF3(Me.txtCodMon, 2, 40, Nothing)
            Me.txtCodMon.Text = FrmGen002_Busquedas.GCodigo
            Me.TxtDescrip.Text = FrmGen002_Busquedas.GDescripcion

            ' An empty code means nothing was chosen, so unit, id and cost are left unchanged.
            If Me.txtCodMon.Text <> "" Then
                sIdConceptosI = FrmGen002_Busquedas.Gidentificador
                txtIdProdServ.Text = sIdConceptosI
                Dim sCosto As String

                ' The unit name is looked up through the same branches as the search: the
                ' expense's unit for production, the product's base unit for the commercial
                ' systems.
                If rdbProduccion.Checked = True Then
                    If sTipoSistema = "AdminPAQ" Then
                        TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREU01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext = mgw10026.cidunidad", " WHERE idgtoext=" & sIdConceptosI, "S").Trim
                    Else
                        If sTipoSistema = "LORLEREL I COMERCIAL" Then
                            TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext = admUnidadesMedidaPeso.CIDUNIDAD", " WHERE idgtoext=" & sIdConceptosI, "S").Trim
                        Else
                            TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("ItemValue", "tblgextras INNER JOIN engRefCombo ON tblgextras.iunigtoext = engRefCombo.ComboID", "WHERE CboGroupName='ProductUnits' and idgtoext=" & sIdConceptosI, "S").Trim
                        End If
                    End If
                Else
                    If sTipoSistema = "AdminPAQ" Then
                        TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREU01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01= mgw10026.cidunidad", " WHERE cidprodu01=" & sIdConceptosI, "S").Trim
                    Else
                        If sTipoSistema = "LORLEREL I COMERCIAL" Then
                            TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admProductos inner join admUnidadesMedidaPeso on admProductos.CIDUNIDADBASE=admUnidadesMedidaPeso.CIDUNIDAD", " WHERE CIDPRODUCTO=" & sIdConceptosI, "S").Trim
                        Else
                            TxtUnidMed.Text = ICLSdevuelveDts.DevuelveValor("Unit", "orgProduct", "WHERE ProductID=" & sIdConceptosI, "S").Trim
                        End If
                    End If
                End If

                If rdbProduccion.Checked = True Then
                    ' For production the cost is the amount with the highest idMonto in tblmonext
                    ' for that expense.
                    sCosto = ICLSdevuelveDts.DevuelveValor("top 1 monto", "tblmonext", "where idgtoext=" & sIdConceptosI & "order by idMonto desc", "S").Trim
                Else
                    If sTipoSistema = "AdminPAQ" Then
                        sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOES01", "mgw10005", " WHERE cidprodu01=" & sIdConceptosI, "S").Trim
                    Else
                        If sTipoSistema = "LORLEREL I COMERCIAL" Then
                            sCosto = ICLSdevuelveDts.DevuelveValor("CCOSTOESTANDAR", "admProductos", "where CIDPRODUCTO=" & sIdConceptosI, "S").Trim
                        Else
                            ' The last system reads the cost through the SDK, opening and closing
                            ' the connection around the one call.
                            sdk_pro.ConnectToDatabase(rutaSDkPRO)
                            sCosto = sdk_pro.GetProductCost(sIdConceptosI)
                            sdk_pro.DisconnectToDatabase()
                        End If
                    End If
                End If

                ' A "NULL" result shows as 0.00; anything else gets two decimals, a leading zero
                ' and no grouping, so "1234.5" shows as "1234.50".
                If sCosto = "NULL" Then
                    txtMonto.Text = "0.00"
                Else
                    txtMonto.Text = FormatNumber(sCosto, 2, TriState.True, TriState.False, TriState.False)
                End If
                txtCantidadServ.Focus()
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Try
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServicio.Click
        ' Opens the services panel for a service charged per production order.
        agregaServicio("orden")
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Checks run in order and stop at the first failure, each showing its own message: a
            ' concept is chosen, the per-unit amount is set, the grid has a component, the
            ' per-order amount is set.
            If txtCodMon.Text = "" Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "Debes de Introducir los datos necesario para introducir el servicio a la Estructura...", 2)
                picMsj.Focus()
                Exit Sub
            End If
            ' Only the exact texts "0.00" and "" count as missing; which box is checked follows
            ' the panel's caption.
            If (txtUnidad.Text = "0.00" Or txtUnidad.Text = "") And lblServicio.Text = "Servicio por unidad de producción" Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "La unidad unitaria del servicio debe ser mayor a cero  o no debe de estra en blanco", 5)
                picMsj.Focus()
                Exit Sub
            End If
            ' A RowCount of 1 means the grid holds only its empty entry row, so there is no
            ' component yet.
            If grdContDatos.RowCount = 1 Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "No existe un producto, para agregar el servicio", 1)
                picMsj.Focus()
                Exit Sub
            End If
            If (txtCantidadServ.Text = "0.00" Or txtCantidadServ.Text = "") And lblServicio.Text = "Servicio por orden de producción" Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "El monto del costo debe ser mayor a cero o no debe de estar en blanco", 6)
                picMsj.Focus()
                Exit Sub
            End If

            Dim sUnidadMedida As String
            Dim sIdMov As String
            Dim sKidMov As String
            Dim sCantidad As String
            Dim sTipoMov As String
            ' Long.Parse normalises the id, so " 0012 " becomes "12"; text that is not a number
            ' throws and its message is shown.
            Dim sIdProdServ As String = Long.Parse(txtIdProdServ.Text.Trim).ToString()
            ' The unit id comes from the product's base unit under the commercial option, or from
            ' the expense's unit (iunigtoext) otherwise.
            If rdbComercial.Checked = True Then
                If sTipoSistema = "AdminPAQ" Then
                    sUnidadMedida = ICLSdevuelveDts.DevuelveValor("CIDUNIDA01", "mgw10005", " WHERE CIDPRODU01 = " & sIdProdServ & "", "S")
                Else
                    If sTipoSistema = "LORLEREL I COMERCIAL" Then
                        sUnidadMedida = ICLSdevuelveDts.DevuelveValor("CIDUNIDADBASE", "admProductos", " WHERE CIDPRODUCTO = " & sIdProdServ & "", "S")
                    Else
                        sUnidadMedida = ICLSdevuelveDts.DevuelveValor("ComboID", "orgProduct inner join engRefCombo on orgProduct.Unit=engRefCombo.ItemValue", "Where CboGroupName='ProductUnits' and ProductID = " & sIdProdServ & "", "S")
                    End If
                End If
            Else
                sUnidadMedida = ICLSdevuelveDts.DevuelveValor("iunigtoext", "tblgextras", "WHERE idgtoext=" & sIdProdServ & "", "S")
            End If

            sIdMov = ICLSLlenaControl.IdentUnico                        'Es para el Identificador unico del registro
            ' The row's key joins the product id and mold id texts, so "15" and "3" give "153".
            sKidMov = txtIdProd.Text.Trim & txtIdMolde.Text.Trim

            ' The movement kind is PROD or COM by the selected option, with -1 for per unit and -2
            ' per order.
            If rdbProduccion.Checked = True Then
                If lblServicio.Text = "Servicio por unidad de producción" Then
                    sTipoMov = "PROD-1"
                Else
                    sTipoMov = "PROD-2"
                End If
            Else
                If lblServicio.Text = "Servicio por unidad de producción" Then
                    sTipoMov = "COM-1"
                Else
                    sTipoMov = "COM-2"
                End If
            End If

            ' Per unit keeps a leading zero and groups digits; per order drops the leading zero,
            ' so with two decimals "0.5" becomes ".50".
            If lblServicio.Text = "Servicio por unidad de producción" Then
                sCantidad = FormatNumber(txtUnidad.Text, iDecimalesUnidades, TriState.True, TriState.False, TriState.True)
            Else
                sCantidad = FormatNumber(txtCantidadServ.Text, iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
            End If

            ' The service fills the grid's last, empty row: each value goes to the column that the
            ' save (tstGuardar) reads for it.
            grdContDatos.Item(grdMP.Index, grdContDatos.RowCount - 1).Value = txtCodMon.Text
            grdContDatos.Item(grdNombreMP.Index, grdContDatos.RowCount - 1).Value = Me.TxtDescrip.Text
            ' The section is the key of the concept whose ident is 7, which pairs with the "7"
            ' written as the row's kind (grdComp_mt).
            grdContDatos.Item(grdSeccion.Index, grdContDatos.RowCount - 1).Value = ICLSdevuelveDts.DevuelveValor("LTRIM(RTRIM(clave))", "TblConceptosTK", "WHERE CtipoDoc=90 AND ident=7", "S").Trim
            grdContDatos.Item(grdComp_mt.Index, grdContDatos.RowCount - 1).Value = "7"
            grdContDatos.Item(grdUnidad.Index, grdContDatos.RowCount - 1).Value = TxtUnidMed.Text
            grdContDatos.Item(grdidunidad.Index, grdContDatos.RowCount - 1).Value = sUnidadMedida
            ' CDbl turns the text back into a number and formats it again without grouping:
            ' "1,234.50" is stored as "1234.50", and a per-order ".50" stays ".50".
            grdContDatos.Item(grdCantidad.Index, grdContDatos.RowCount - 1).Value = FormatNumber(CDbl(sCantidad), iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
            grdContDatos.Item(grdcodigo.Index, grdContDatos.RowCount - 1).Value = sIdMov
            grdContDatos.Item(grdProducto.Index, grdContDatos.RowCount - 1).Value = sKidMov
            grdContDatos.Item(grdidprodu01.Index, grdContDatos.RowCount - 1).Value = txtIdProdServ.Text             'Identificador del servicio asociado
            grdContDatos.Item(intGravado.Index, grdContDatos.RowCount - 1).Value = "0"
            grdContDatos.Item(Padre.Index, grdContDatos.RowCount - 1).Value = txtCodigo.Text
            grdContDatos.Item(cTipoServ.Index, grdContDatos.RowCount - 1).Value = sTipoMov

            ' The tree gets the service's line: its kind, code and description.
            AgregarNodo(grdContDatos.Rows(grdContDatos.RowCount - 1).Cells("grdComp_mt").Value, txtCodMon.Text, grdContDatos(grdNombreMP.Index, grdContDatos.RowCount - 1).Value)
            ' A new empty row goes at the end, so the next service or component again fills the
            ' last row.
            grdContDatos.Rows.Add()
            ' The menu stays disabled while lines are still being added; per-order services are
            ' switched off and per-unit services left on.
            tlsMenu.Enabled = False
            Panel1.Enabled = True
            pnlEstructura.Enabled = True
            grdContDatos.Enabled = True
            btnAgregar.Enabled = True
            btnServicio.Enabled = 0
            btnServicio2.Enabled = 1
            pnlServicios.Visible = 0
            grdContDatos.Focus()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Try
        End Try
    End Sub

    Private Sub picMsj_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMsj.LostFocus
        ' Clears the message once its picture loses focus.
        ICLSLlenaControl.Mensaje(Mensajes, picMsj, "", 44)
    End Sub


    ''' <summary>
    ''' Opens the services panel for a service charged per production order ("orden") or per unit
    ''' produced; the panel's caption tells ToolStripButton2_Click which amount to check and keep.
    ''' </summary>
    Private Sub agregaServicio(ByVal sTipo As String)
        If sTipo = "orden" Then
            lblServicio.Text = "Servicio por orden de producción"
        Else
            lblServicio.Text = "Servicio por unidad de producción"
        End If
        txtCodMon.Text = ""
        TxtDescrip.Text = ""
        TxtUnidMed.Text = ""
        txtUnidad.Text = ""
        txtCantidadServ.Text = ""
        ' Both amounts are cleared so an earlier entry does not carry over, and only the box
        ' matching the kind is enabled.
        txtUnidad.Enabled = (sTipo <> "orden")
        txtCantidadServ.Enabled = (sTipo = "orden")
        pnlServicios.Visible = True
        pnlServicios.BringToFront()
    End Sub

    Private Sub btnServicio2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServicio2.Click
        agregaServicio("unidad")
    End Sub

    ' The service's amounts take only numbers with the company's decimals, as the structure's
    ' quantity (TxtCantidad) does: per unit produced (txtUnidad) or per production order
    ' (txtCantidadServ).
    Private Sub txtUnidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad.KeyPress
        ICLSLlenaControl.numeros(e, txtUnidad, 25, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub txtCantidadServ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidadServ.KeyPress
        ICLSLlenaControl.numeros(e, txtCantidadServ, 25, OdbConnection.iDecimalesUnidades)
    End Sub

    ''' <summary>
    ''' Adds one line to the structure tree: the code and description, with the image of its kind
    ''' (the grid's grdComp_mt for a component).
    ''' </summary>
    Private Sub AgregarNodo(ByVal iTipoSec As Integer, ByVal sCodigo As String, ByVal sDescrip As String)
        ' nodoP, a field of the form, holds the newly added line.
        nodoP = TreeGridView1.Nodes.Add(sCodigo, sDescrip)
        ' The image follows the line's kind; a service passes the grid's "7", turned from the
        ' cell's text into an Integer at the call.
        nodoP.ImageIndex = iTipoSec
    End Sub
End Class
End Namespace
