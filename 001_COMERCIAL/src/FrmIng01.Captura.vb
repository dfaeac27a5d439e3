' Drives the product-structure capture form: looking up products and raw materials, picking a mold
' structure, and setting field defaults. Raw-material lookup first writes per-system column, table
' and filter names into shared OdbConnection fields. It then calls BuscaF3 and reads the selection
' back from FrmGen002_Busquedas's shared fields. The result is checked against SAT product and
' unit keys (ValidaAnexo20) before units are loaded. Product and mold lost-focus handlers resolve
' ids according to the shared BbanderaF3 flag, then call DevuelveEstructura and
' preparaModificaEstructura.
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the raw-material search and accepts the pick only if it has both SAT keys. It then
    ''' optionally shows the product's process structure and loads its units of measure.
    ''' </summary>
    Private Sub ConProductoMP()
        Try

            ' The field, table and filter names written here depend on sTipoSistema. Each filter
            ' is left open with a trailing "and ". Any value that is not one of the two named
            ' systems falls to the last branch.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01" ' Codigo
                OdbConnection.GCampo2 = "Cnombrep01" 'Descripcion
                OdbConnection.GCampo3 = "Cidprodu01" 'Identificador
                OdbConnection.Gtabla = "Mgw10005" 'Tabla
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO" ' Codigo
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO" 'Descripcion
                OdbConnection.GCampo3 = "CIDPRODUCTO" 'Identificador
                OdbConnection.Gtabla = "admProductos" 'Tabla
                OdbConnection.GCondicion = "Where CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 and "
            Else 'LorlerelAspel
                OdbConnection.GCampo1 = "ProductKey" ' Codigo
                OdbConnection.GCampo2 = "ProductName" 'Descripcion
                OdbConnection.GCampo3 = "ProductID" 'Identificador
                OdbConnection.Gtabla = "orgProduct" 'Tabla
                OdbConnection.GCondicion = "where ProductTypeID<>4 and "
            End If
            ' After the search, the chosen code, description and id are copied from
            ' FrmGen002_Busquedas's shared fields, so they reflect the latest search.
            ICLSConfiguraControl.BuscaF3(TxtCodigoMP, 1, 0, Nothing)
            TxtCodigoMP.Text = FrmGen002_Busquedas.GCodigo
            TxtNombreMP.Text = FrmGen002_Busquedas.GDescripcion
            txtidMP.Text = FrmGen002_Busquedas.Gidentificador
            ' String comparison with "" is true for any non-empty code. An empty code skips the
            ' SAT check, and because the name also comes from the search it usually skips the
            ' steps below too.
            If TxtCodigoMP.Text > "" Then
                ' The implicit conversion throws on a non-numeric id. The Catch below then shows
                ' the message and leaves the fields filled.
                Dim idproducto As Integer = txtidMP.Text.Trim
                Dim msg As String = ValidaAnexo20(idproducto)
                ' A non-empty result is the product code of a product lacking a SAT key. All three
                ' fields are cleared so the rejected product cannot be used.
                If msg > "" Then
                    MessageBox.Show("El producto " & msg & " no tiene relación con los Códigos o UM del SAT.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtCodigoMP.Text = ""
                    TxtNombreMP.Text = ""
                    txtidMP.Text = ""
                    Exit Sub
                End If
            End If

            'Si tiene informacion hace la validacion, si es necesario añadir mas validaciones , copia seguida de las ya establecidas dejando un espacio y en la misma linea añades la consulta
            If TxtNombreMP.Text <> "" Then

                ' Configuration row ident 39 / ctipodoc 102 turns the multi-structure view on. The
                ' "S" is passed along with the lookup.
                Dim bRg As Boolean = ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=39 AND ctipodoc=102", "S").Trim
                If bRg = True Then
                    'Consultamos el estrucutura details de cad anotacion 
                    Dim dtsEstructuraProducto As DataTable = ICLSdevuelveDts.DevuelveDTS("procesos.nombre,N_optimo", "estruc_producto INNER JOIN procesos ON estruc_producto.proceso = procesos.clave", "WHERE idprodu01=" & CLng(Val(txtidMP.Text)) & " ORDER BY n_optimo desc", 1).Tables(0)
                    ' When any process row exists, the structure panel is shown and the main
                    ' panel, grid and toolbar are disabled. This confines input to the structure
                    ' panel while it is open.
                    If dtsEstructuraProducto.Rows.Count > 0 Then
                        PnlEstructuraMult.Visible = True
                        Panel1.Enabled = False
                        pnlEstructura.Enabled = True
                        grdContDatos.Enabled = False
                        tlsMenu.Enabled = False
                        ' The grid is cleared before refilling, so a repeated lookup does not
                        ' stack duplicate rows.
                        dgvEstruturaMulti.Rows.Clear()
                        Dim numero As Integer
                        For numero = 0 To dtsEstructuraProducto.Rows.Count - 1
                            dgvEstruturaMulti.Rows.Add(dtsEstructuraProducto(numero)(0).ToString.Trim(), dtsEstructuraProducto(numero)(1).ToString.Trim)
                        Next

                    End If
                End If

                ' Runs whenever a name was returned, whether or not the structure view was shown.
                ' The argument 1 is also used by lostFocus_txtCodigoP, while TxtCodigoMP_LostFocus
                ' uses 3.
                ConUnidadMedida(1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked structure's mold code, id, name and process into the edit fields. It then
    ''' rebuilds the tree and adds a grid row.
    ''' </summary>
    Private Sub lstEstructuras_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEstructuras.Click
        ' The list is disabled while this runs so a second click cannot start while the fields are
        ' being filled.
        If lstEstructuras.Items.Count > 0 Then
            lstEstructuras.Enabled = False
            ICLSLlenaControl.Mensaje(Mensajes, picMsj, "Espere un momento... Proceso activo", 2)
            Refresh()
            txtCodigoM.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "ID_MOLDE"
            txtIdMolde.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "NOMBRE"
            txtNombreM.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "PROCESO"
            cboProcesos.SelectedValue = Trim(lstEstructuras.SelectedValue)
            TreeGridView1.Nodes.Clear()
            ' Restoring CODIGO_M here makes the next click read the mold code first again.
            lstEstructuras.ValueMember = "CODIGO_M"
            ' The tree is cleared above and restarted with the product as its first node before
            ' the mold is resolved.
            AgregarNodo(1, txtCodigoP.Text, txtNombreP.Text)
            Dim lmod As Byte = 0
            If lmod = 0 Then
                lmod = 1
                Call losFocus_txtCodigoM()
                lmod = 0
            End If
            lstEstructuras.Enabled = True
            ' The new grid row starts with a formula value of "0".
            grdContDatos.Rows.Add()
            grdContDatos(cFormula.Index, grdContDatos.RowCount - 1).Value = "0"
        End If
    End Sub
    ''' <summary>
    ''' Returns the product's code when SAT validation is enabled and the active product has no SAT
    ''' key or no unit key; otherwise returns "". It also returns "" when the product is not found
    ''' or the system is neither AdminPAQ nor the Comercial variant.
    ''' </summary>
    Function ValidaAnexo20(ByRef cidproducto As Integer) As String
        Dim string1 As String = ""
        Dim string2 As String = ""
        Dim string3 As String = ""
        Dim dtsResults As New DataTable
        ' Configuration row ident 49 / ctipodoc 101 enables the check, and its value is used
        ' directly as the condition.
        Dim anexo20 As String = ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident = 49 and ctipodoc = 101", "S")
        If anexo20 Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Column order matters below: 1 = code, 2 = stock control, 4 = XML unit id, 5 =
                ' SAT key, 6 = unit SAT key.
                dtsResults = ICLSdevuelveDts.DevuelveDTS("p.cidprodu01, p.ccodigop01, p.ccontrol01, p.cidunida01, p.cidunixml, p.cclavesat, um.cclaveint", "MGW10005 p left join MGW10026 um on p.cidunida01 = um.cidunidad and um.cidunidad <> 0", "where p.cidprodu01 = " & cidproducto & " and p.cstatusp01 = 1", 0).Tables(0)
                If dtsResults.Rows.Count > 0 Then
                    ' For stock-control type 4 with an XML unit id other than 1, the unit key is
                    ' replaced by the key of that XML unit.
                    If dtsResults.Rows(0)(2) = 4 And dtsResults.Rows(0)(4) <> 1 Then 'Se toma el valor de la relación existente entre la clave de unidad a pesos kg del comercial con la clave de SAT (PzaL) de no tenerla definida o no establecidad un SAT se marcara error de no compatibilidad
                        dtsResults(0)(6) = ICLSdevuelveDts.DevuelveValor("cclaveint", "MGW10026", "where cidunidad = " & dtsResults(0)(4), "S").ToString
                    End If
                End If
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                ' The same type-4 substitution is done inside the SQL. Here it applies when the
                ' XML unit id is non-zero, so no follow-up lookup is needed.
                dtsResults = ICLSdevuelveDts.DevuelveDTS("p.cidproducto, p.ccodigoproducto, p.ccontrolexistencia, p.cidunidadbase, p.cidunixml, p.cclavesat, case when p.ccontrolexistencia = 4 And p.cidunixml <> 0 then (select cclaveint from admUnidadesMedidaPeso where cidunidad = p.cidunixml) Else um.cclaveint End As cclaveint", "admProductos p left join admUnidadesMedidaPeso um On p.cidunidadbase = um.cidunidad And um.cidunidad <> 0", "where p.cidproducto = " & cidproducto & " And p.cstatusproducto = 1", 0).Tables(0)
            Else
            End If
            If dtsResults.Rows.Count > 0 Then 'Se verifica la existencia de datos para realizar la consulta primer condición
                string2 = dtsResults(0)(5).ToString.Trim ' Clave SAT
                string1 = dtsResults(0)(6).ToString.Trim ' Clave Unidad Medida
                string3 = dtsResults(0)(1).ToString.Trim 'Codigo 
                ' An empty value or the literal text "NULL" in either key counts as missing.
                ' Example: a SAT key "01010101" with a unit key "" returns the product code.
                If string2 = "" Or string2 = "NULL" Or (string1 = "" Or string1 = "NULL") Then 'Reglas para mostrar alerta en vista
                    Return string3
                End If
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Resolves the finished product typed in txtCodigoP, then either resets the structure list or
    ''' loads units and opens the structure for editing.
    ''' </summary>
    Private Sub lostFocus_txtCodigoP()
        Try
            If Len(Trim(txtCodigoP.Text)) > 0 Then
                ' The id lookup runs only when BbanderaF3 is 1. The raw-material and mold handlers
                ' instead run theirs when it is 0.
                If BbanderaF3 = 1 Then
                    DevuelveIdProducto()
                End If
                ' An unresolved product shows as empty or "NULL". The list is then reloaded with
                ' the filter idprodu01=0, the same query tstNuevo_Click uses.
                If txtNombreP.Text = "NULL" Or txtNombreP.Text = "" Then
                    txtNombreP.Text = ""
                    ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=0 order by ml.codigo_m ASC")
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, picMsj, "", 1)
                    If txtNombreP.Text <> "" Then
                        ConUnidadMedida(1)
                    End If
                    preparaModificaEstructura()
                End If

            Else
                txtNombreP.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Resolves the mold in txtCodigoM, loads its structure and prepares editing.
    ''' lstEstructuras_Click calls it after filling the mold fields.
    ''' </summary>
    Private Sub losFocus_txtCodigoM()
        Try
            If Len(Trim(txtCodigoM.Text)) > 0 Then
                If BbanderaF3 = 0 Then
                    DevuelveIdmolde()
                End If
                ' Blank is tested on the mold name while "NULL" is tested on the code; either one
                ' stops the structure load.
                If txtCodigoM.Text = "NULL" Or txtNombreM.Text = "" Then
                    txtNombreM.Text = ""
                Else
                    DevuelveEstructura()
                    preparaModificaEstructura()
                    ICLSLlenaControl.Mensaje(Mensajes, picMsj, "", 3)
                End If
            Else
                txtNombreM.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' On leaving the raw-material code, resolves its id when BbanderaF3 is 0 and loads units with
    ''' mode 3 once a name is present.
    ''' </summary>
    Private Sub TxtCodigoMP_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCodigoMP.LostFocus

        Try
            If Len(Trim(TxtCodigoMP.Text)) > 0 Then
                If BbanderaF3 = 0 Then
                    DevuelveIdProductoMP()
                End If
                If TxtCodigoMP.Text = "NULL" Or TxtCodigoMP.Text = "" Then
                    TxtCodigoMP.Text = ""
                Else
                    ICLSLlenaControl.Mensaje(Mensajes, picMsj, "", 4)
                    If TxtNombreMP.Text <> "" Then
                        ConUnidadMedida(3)
                    End If

                End If
            Else
                TxtNombreMP.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only integer keystrokes are accepted.
    ''' </summary>
    Private Sub txtNivelOptimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNivelOptimo.KeyPress
        ICLSLlenaControl.Enteros(e, txtNivelOptimo, 4)
    End Sub

    Private Sub txtNivelOptimo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNivelOptimo.LostFocus
        Try
            ' Blank or zero is forced to 1, so the optimum level is never left at 0.
            If (txtNivelOptimo.Text = "" Or txtNivelOptimo.Text = "0") Then
                txtNivelOptimo.Text = "1"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtRH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRH.KeyPress
        ICLSLlenaControl.numeros(e, txtRH, 22, 2)
    End Sub

    Private Sub txtRH_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRH.LostFocus
        If txtRH.Text = "" Then
            ' Assigning the number 0 to Text stores "0". The same pattern sets "1" in the weight
            ' handler below.
            txtRH.Text = 0
        End If
    End Sub

    Private Sub txtLineasP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLineasP.KeyPress
        ICLSLlenaControl.Enteros(e, txtLineasP, 23)
    End Sub
    Private Sub txtLineasP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLineasP.LostFocus
        If txtLineasP.Text = "" Then
            ' Production lines default to 1 when left blank.
            txtLineasP.Text = "1"
        End If
    End Sub

    Private Sub txtPesoUnitario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPesoUnitario.KeyPress
        ' The allowed decimal places come from OdbConnection.iDecimalesUnidades, as in the weight,
        ' range and quantity handlers below.
        ICLSLlenaControl.numeros(e, txtPesoUnitario, 17, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub txtPesoUnitario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPesoUnitario.LostFocus
        If txtPesoUnitario.Text = "" Then
            ' Unit weight defaults to 1 rather than 0.
            txtPesoUnitario.Text = 1
        End If
    End Sub

    Private Sub txtPesoColada_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPesoColada.KeyPress
        ICLSLlenaControl.numeros(e, txtPesoColada, 8, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub txtPesoColada_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPesoColada.LostFocus
        ' Pour weight defaults to 0 when blank.
        If txtPesoColada.Text = "" Then
            txtPesoColada.Text = 0
        End If
    End Sub

    Private Sub txtRangoD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRangoD.KeyPress
        ICLSLlenaControl.numeros(e, txtRangoD, 24, OdbConnection.iDecimalesUnidades)
    End Sub
    Private Sub txtRangoD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRangoD.LostFocus
        ' The range defaults to 0 when blank.
        If txtRangoD.Text = "" Then
            txtRangoD.Text = 0
        End If
    End Sub

    Private Sub TxtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCantidad.KeyPress
        ICLSLlenaControl.numeros(e, TxtCantidad, 25, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub TxtCantidad_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCantidad.LostFocus
        Try
            ' Quantity defaults to 0 when blank, so later numeric reads of the field see a number.
            If TxtCantidad.Text = "" Then
                TxtCantidad.Text = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new capture: clears the screen and the product fields, reloads the list with the
    ''' idprodu01=0 filter, and clears the tree. Both branches perform the same steps, so the
    ''' outcome does not depend on the grid's row count.
    ''' </summary>
    Private Sub tstNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstNuevo.Click
        Try
            If grdContDatos.Rows.Count > 0 Then
                LimpiaPantalla()
                txtCodigoP.Text = ""
                txtNombreP.Text = ""
                txtIdProd.Text = ""
                ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=0 order by ml.codigo_m ASC")
                txtCodigoP.Focus()
            Else
                LimpiaPantalla()
                txtCodigoP.Text = ""
                txtNombreP.Text = ""
                txtIdProd.Text = ""
                ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=0 order by ml.codigo_m ASC")
                txtCodigoP.Focus()
            End If
            TreeGridView1.Nodes.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the current element through AgregarElemento. All field checks happen there.
    ''' </summary>
    Private Sub tstAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click
        AgregarElemento()
    End Sub

End Class
End Namespace
