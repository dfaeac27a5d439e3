' Loads and drives a product-structure form. On load it reads configuration rows to show or enable
' some controls. It also fills the section, unit and process lists from tables chosen by
' OdbConnection.sTipoSistema. Product, mould and material codes are picked through one shared
' search: a caller sets OdbConnection.GCampo1-3, Gtabla, GCondicion and sTextoF3, calls
' ICLSConfiguraControl.BuscaF3, then reads GCodigo, GDescripcion and Gidentificador from
' FrmGen002_Busquedas. Each handler that starts a search sets BbanderaF3 to 1 first. ConProducto
' then checks the picked product's unit, mould link and ValidaAnexo20 result, may add the root
' tree node, and selects the product's unit through ConUnidadMedida.
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form



    Private Sub FRMING001_Aestructuras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, " Estructura de productos")
        Me.BackColor = SystemColors.Control

        textGrid = ""

        Refresh()
        'Nivel optimo
        Dim temporalDts As System.Data.DataTable
        ' The "valor" column of the tblconfiguraciontk row with ident=44 and ctipodoc=102 decides
        ' whether the optimum-level label and box are shown. The text is converted to Boolean, so
        ' it must be a Boolean word or a number, or the conversion throws.
        Dim nivelOptimo As Boolean = ICLSDevuelveDTs.DevuelveValor("valor", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S")
        If nivelOptimo = True Then
            Label5.Visible = True
            txtNivelOptimo.Visible = True
        Else
            Label5.Visible = False
            txtNivelOptimo.Visible = False
        End If

        ICLSLlenaControl.llenaCombo(cboProcesos, "Nombre, Clave", "Procesos", "order by nombre ASC")

        'SOLO DAR DE ALTA SI YA HAY RENGLONES E ELMENTO RAIZ
        Dim validaOBJ As Boolean
        Dim i As Integer
        ' This reads the same configuration row, but its "validar" column. When it is true,
        ' tstAsociar starts disabled; otherwise it starts enabled.
        validaOBJ = ICLSDevuelveDTs.DevuelveValor("validar", "tblconfiguraciontk", "where ident=44 and ctipodoc=102", "S").Trim
        If validaOBJ = True Then
            tstAsociar.Enabled = False
        Else
            tstAsociar.Enabled = True

        End If

        grdSeccion.ValueMember = "ident"
        grdSeccion.DisplayMember = "Clave"

        ' Section options are the Clave values of TBLConceptosTK rows with CtipoDoc=90, ident
        ' below 7 and valida=1, sorted by clave. The ident=7 row is read separately and appended
        ' after them without the valida filter. Every item is added as a trimmed plain string.
        temporalDts = ICLSDevuelveDTs.DevuelveDTS("Clave, ident", "TBLConceptosTK", "Where CtipoDoc=90 and ident<7 and valida=1 order by clave ASC", 1).Tables(0)
        For i = 0 To temporalDts.Rows.Count - 1
            grdSeccion.Items.Add(temporalDts(i)(0).ToString.Trim)
        Next
        grdSeccion.Items.Add(ICLSDevuelveDTs.DevuelveValor("LTRIM(RTRIM(clave))", "TblConceptosTK", "WHERE CtipoDoc=90 AND ident=7", "S").Trim)

        grdUnidad.ValueMember = "CIDUNIDAD"
        grdUnidad.DisplayMember = "CnombreU01"

        '***** Inserta unidades de medida de la componente en la grid desde ADMINPAQ ó comercial
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' A system type that uses the MGW tables takes grid units from MGW10026. Any other
            ' type takes them from admUnidadesMedidaPeso, aliased to the same column names, so
            ' this grid has two sources while the unit combos below have three.
            temporalDts = ICLSDevuelveDTs.DevuelveDTS("CnombreU01, Cidunidad", "MGW10026", "order by CnombreU01 ASC", 0).Tables(0)
        Else
            temporalDts = ICLSDevuelveDTs.DevuelveDTS("CNOMBREUNIDAD CnombreU01, CIDUNIDAD", "admUnidadesMedidaPeso", "order by CNOMBREUNIDAD ASC", 0).Tables(0)
        End If
        For i = 0 To temporalDts.Rows.Count - 1
            grdUnidad.Items.Add(temporalDts(i)(0).ToString.Trim)
        Next

        ' CboSeccion uses concept type CtipoDoc=73, not the 90 used for the section grid column.
        ICLSLlenaControl.llenaCombo(CboSeccion, "Clave, ident", "TBLConceptosTK", "Where CtipoDoc=" & 73 & " And valida=1 order by clave ASC")

        ' ConUnidadMedida fills cboUnidadP for the product and CboUnidad for the material. Both
        ' load from the same source for each system type. The two non-MGW branches alias their
        ' columns to CNOMBREUNIDAD/CIDUNIDAD, so SelectedValue takes a unit id the same way in
        ' every case. The last branch reads engRefCombo group 'ProductUnits', the same group that
        ' ConProducto and ConUnidadMedida join against.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ICLSLlenaControl.llenaCombo(CboUnidad, "CnombreU01, Cidunidad", "MGW10026", "order by CnombreU01 ASC")
            ICLSLlenaControl.llenaCombo(cboUnidadP, "CnombreU01, Cidunidad", "MGW10026", "order by CnombreU01 ASC")
        Else
            If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                CboUnidad.DisplayMember = "CNOMBREUNIDAD"
                CboUnidad.ValueMember = "CIDUNIDAD"
                cboUnidadP.DisplayMember = "CNOMBREUNIDAD"
                cboUnidadP.ValueMember = "CIDUNIDAD"
                ICLSLlenaControl.llenaCombo(CboUnidad, "CNOMBREUNIDAD, CIDUNIDAD", "admUnidadesMedidaPeso", "order by CNOMBREUNIDAD ASC")
                ICLSLlenaControl.llenaCombo(cboUnidadP, "CNOMBREUNIDAD, CIDUNIDAD", "admUnidadesMedidaPeso", "order by CNOMBREUNIDAD ASC")
            Else
                CboUnidad.DisplayMember = "CNOMBREUNIDAD"
                CboUnidad.ValueMember = "CIDUNIDAD"
                cboUnidadP.DisplayMember = "CNOMBREUNIDAD"
                cboUnidadP.ValueMember = "CIDUNIDAD"
                ICLSLlenaControl.llenaCombo(CboUnidad, "ItemValue As CNOMBREUNIDAD, ComboID as CIDUNIDAD", "engRefCombo", "where CboGroupName='ProductUnits' order by ItemValue ASC")
                ICLSLlenaControl.llenaCombo(cboUnidadP, "ItemValue as CNOMBREUNIDAD,ComboID as CIDUNIDAD", "engRefCombo", "where CboGroupName='ProductUnits' order by ItemValue ASC")
            End If
        End If


        'DESCONTINUADO
        Dim modoLoteValida As Boolean
        ' The "validar" flag of the row with ident=38 and ctipodoc=101 enables the range label and
        ' box.
        modoLoteValida = ICLSDevuelveDTs.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=38 AND ctipodoc=101", "S").Trim
        If modoLoteValida = True Then
            Label10.Enabled = True
            txtRangoD.Enabled = True
        Else
            Label10.Enabled = False
            txtRangoD.Enabled = False
        End If
    End Sub

    Private Sub txtCodigoP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoP.Click
    End Sub

    Private Sub txtCodigoP_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.Enter
    End Sub

    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
    End Sub

    ''' <summary>
    ''' LimpiaPantallaAE always runs first. Then LimpiaPantalla runs unless chkDuplicaEstruc is
    ''' checked; in that case only the mould code and name are cleared, so the loaded structure is
    ''' kept. After that, lostFocus_txtCodigoP looks up the code.
    ''' </summary>
    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        LimpiaPantallaAE()

        If chkDuplicaEstruc.Checked = False Then
            LimpiaPantalla()
        Else
            txtCodigoM.Text = ""
            txtNombreM.Text = ""
        End If
        lostFocus_txtCodigoP()
    End Sub

    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyDown

    End Sub

    ''' <summary>
    ''' F3 opens the product search as the F3 button beside the box does; any other key marks the
    ''' code as typed, so lostFocus_txtCodigoP looks it up when the box is left.
    ''' </summary>
    Private Sub txtCodigoP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyUp
        If e.KeyCode = Keys.F3 Then
            cmbF3P_Click(sender, e)
        Else
            BbanderaF3 = 1
        End If
    End Sub

    ''' <summary>
    ''' This clears the screen the same way as leaving the box. The code is emptied so the sTextoF3
    ''' passed into ConProducto's search is blank.
    ''' </summary>
    Private Sub cmbF3P_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        LimpiaPantallaAE()
        If chkDuplicaEstruc.Checked = False Then LimpiaPantalla()
        BbanderaF3 = 1
        txtCodigoP.Clear()
        ConProducto()
    End Sub

    Private Sub txtCodigoM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoM.KeyDown
        ' And binds tighter than Or, so the test is F3 or any KeyValue from 33 to 126. That range
        ' also covers arrows, Home/End and function keys. Tab, Enter, Backspace, Shift and Ctrl
        ' fall outside it and reset BbanderaF3 to 0.
        If e.KeyCode = Keys.F3 Or e.KeyValue >= 33 And e.KeyValue <= 126 Then
            ' Emptying the box makes the mould search open unfiltered. If a mould is picked, a
            ' blank row is added to grdContDatos and focus moves to the grid's first cell.
            txtCodigoM.Text = ""
            BbanderaF3 = 1
            ConMoldes()
            losFocus_txtCodigoM()
            If txtCodigoM.Text <> "" Then
                grdContDatos.Rows.Add()
                grdContDatos.Focus()
                grdContDatos.CurrentCell = grdContDatos.Rows(0).Cells(0)
            End If
        Else
            BbanderaF3 = 0
        End If
    End Sub

    Private Sub txtCodigoM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoM.KeyPress
        ICLSLlenaControl.Letras(e, txtCodigoM, 3) 'ONLY ALPHA NUMERIC, SOLO SE USARON 3 NUMEROS POR SER COMPATIBLE CON COMERCIAL. (SOLO COMERCIAL)
    End Sub

    ''' <summary>
    ''' Entering the mould box always clears it, so a previous code never becomes the next search's
    ''' filter text.
    ''' </summary>
    Private Sub txtCodigoM_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigoM.GotFocus
        txtCodigoM.Text = ""
    End Sub

    Private Sub txtCodigoM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoM.LostFocus
    End Sub

    Private Sub cmbF3M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdF3M.Click
        ' This does the same as the key path in txtCodigoM_KeyDown, but it also writes "0" into
        ' cFormula of the newly added row.
        txtCodigoM.Text = ""
        BbanderaF3 = 1
        ConMoldes()
        losFocus_txtCodigoM()
        If txtCodigoM.Text <> "" Then
            grdContDatos.Rows.Add()
            grdContDatos(cFormula.Index, grdContDatos.RowCount - 1).Value = "0"
            grdContDatos.Focus()
            grdContDatos.CurrentCell = grdContDatos.Rows(0).Cells(0)
        End If
    End Sub

    Private Sub TxtCodigoMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigoMP.KeyDown
        ' This uses the same key test as txtCodigoM_KeyDown. After ConProductoMP, the TAB that is
        ' sent moves focus to the next control.
        If e.KeyCode = Keys.F3 Or e.KeyValue >= 33 And e.KeyValue <= 126 Then
            BbanderaF3 = 1
            ConProductoMP()
            SendKeys.Send("{TAB}")
        Else
            BbanderaF3 = 0
        End If
    End Sub

    Private Sub TxtCodigoMP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigoMP.KeyPress
        ICLSLlenaControl.Letras(e, TxtCodigoMP, 30) 'SOLO PERMITE CARACTERES Y NUMEROS SIN SIMBOLOS
    End Sub

    Private Sub cmdF3MP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdF3MP.Click
        BbanderaF3 = 1
        ConProductoMP()
    End Sub

    Private Sub ConProducto()
        Try
            ' Each system type maps the search to its own product table and column names. Each
            ' GCondicion is left open with a trailing "and ". The last branch keeps products not
            ' yet discontinued with ProductTypeID 2.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "Mgw10005"
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and "
            Else
                If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                    OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                    OdbConnection.GCampo3 = "CIDPRODUCTO"
                    OdbConnection.Gtabla = "admProductos"
                    OdbConnection.GCondicion = "Where CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 and "
                Else
                    OdbConnection.GCampo1 = "ProductKey"
                    OdbConnection.GCampo2 = "ProductName"
                    OdbConnection.GCampo3 = "ProductID"
                    OdbConnection.Gtabla = "orgProduct"
                    OdbConnection.GCondicion = "Where (DiscontinuedOn IS NULL or DiscontinuedOn >= GETDATE()) and ProductTypeID = 2 and "
                End If
            End If

            ' sTextoF3 carries the typed text into BuscaF3 and is reset to "" right after, so a
            ' later search does not inherit it. The tree is cleared whether or not a code came
            ' back.
            OdbConnection.sTextoF3 = txtCodigoP.Text

            ICLSConfiguraControl.BuscaF3(txtCodigoP, 15, 1, Nothing)
            OdbConnection.sTextoF3 = "" : txtCodigoP.Text = My.Forms.FrmGen002_Busquedas.GCodigo
            TreeGridView1.Nodes.Clear()

            If txtCodigoP.Text <> "" Then
                'validamos que el producto tenga unidades de medida
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Single quotes in the code are doubled so the value stays inside the SQL
                    ' literal. A product whose unit id is 0 is rejected unless its ccontrol01
                    ' value is 4. Rejection empties the code and exits before the name, id or tree
                    ' are filled.
                    If ICLSDevuelveDTs.DevuelveValor("cidunida01", "mgw10005", "WHERE ccodigop01='" & txtCodigoP.Text.Replace("'", "''") & "'", "I") = 0 Then
                        If ICLSDevuelveDTs.DevuelveValor("ccontrol01", "mgw10005", "where ccodigop01='" & txtCodigoP.Text.Replace("'", "''") & "'", "I").Trim <> 4 Then
                            MsgBox("El producto no cuenta con unidad de medida")
                            txtCodigoP.Text = ""
                            Exit Sub
                        End If
                    End If
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    ' Comercial is checked against admProductos; the system that searches
                    ' orgProduct is checked against its unit in engRefCombo.
                    If ICLSDevuelveDTs.DevuelveValor("CIDUNIDADBASE", "admProductos", "WHERE CCODIGOPRODUCTO='" & txtCodigoP.Text.Replace("'", "''") & "'", "I") = 0 Then
                        ' This applies the same rule as the MGW branch, using CIDUNIDADBASE and
                        ' CCONTROLEXISTENCIA.
                        If ICLSDevuelveDTs.DevuelveValor("CCONTROLEXISTENCIA", "admProductos", "where CCODIGOPRODUCTO='" & txtCodigoP.Text.Replace("'", "''") & "'", "I").Trim <> 4 Then
                            MsgBox("El producto no cuenta con unidad de medida")
                            txtCodigoP.Text = ""
                            Exit Sub
                        End If
                    End If
                Else
                    ' The product's unit text is mapped to a 'ProductUnits' ComboID. An id of 0
                    ' rejects the product, and there is no exception rule in this branch.
                    If ICLSDevuelveDTs.DevuelveValor("ComboID", "orgProduct inner join engRefCombo on orgProduct.Unit=engRefCombo.ItemValue", "where CboGroupName='ProductUnits' and ProductKey='" & txtCodigoP.Text.Replace("'", "''") & "'", "I") = 0 Then
                        MsgBox("El producto no cuenta con unidad de medida")
                        txtCodigoP.Text = ""
                        Exit Sub
                    End If
                End If
                txtNombreP.Text = My.Forms.FrmGen002_Busquedas.GDescripcion
                txtIdProd.Text = My.Forms.FrmGen002_Busquedas.Gidentificador
                Dim idMolde As String = ""

                ' idMolde takes three cases. An empty result always rejects with the SAT warning
                ' and clears code, name and id. "NULL" rejects only when ValidaAnexo20 returned
                ' text. Any other code passes, and the warning is shown if ValidaAnexo20 returned
                ' text. Example: "NULL" with an empty message passes silently and adds the root
                ' node; "M01" with a message warns and keeps the product.
                idMolde = ICLSDevuelveDTs.DevuelveValor("ml.codigo_m", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=" + txtIdProd.Text.Trim, "S")
                ' CInt throws if the id text is not numeric; the Catch below shows the message.
                Dim msgValidaAnexo20 As String = ValidaAnexo20(CInt(txtIdProd.Text.Trim))
                If idMolde = "" Or (idMolde = "NULL" And msgValidaAnexo20 <> "") Then
                    MessageBox.Show("El producto " + msgValidaAnexo20 + " no tiene relación con los Códigos o UM del SAT.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtCodigoP.Text = ""
                    txtNombreP.Text = ""
                    txtIdProd.Text = ""
                    Exit Sub
                Else
                    If msgValidaAnexo20 <> "" Then
                        MessageBox.Show("El producto " + msgValidaAnexo20 + " no tiene relación con los Códigos o UM del SAT.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
                ' Only the "NULL" case with duplication unchecked starts a new tree with a level-0
                ' root node for the product.
                If idMolde = "NULL" Then
                    If chkDuplicaEstruc.Checked = False Then
                        AgregarNodo(0, txtCodigoP.Text, txtNombreP.Text)
                    End If
                End If

            End If

            ' lostFocus_txtCodigoP also runs when nothing was picked. The Exit Sub calls above
            ' skip both it and the unit selection.
            lostFocus_txtCodigoP()

            If txtNombreP.Text <> "" Then
                ConUnidadMedida(1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When banderaCon is 1, the id comes from txtIdProd and the result goes to cboUnidadP. Any
    ''' other value uses txtidMP and CboUnidad. For an id of 0 or less, no query runs and
    ''' SelectedValue is set to 0. Empty id text makes CInt throw, so the message is shown and the
    ''' combo is left unchanged.
    ''' </summary>
    Private Sub ConUnidadMedida(ByRef banderaCon As Byte)
        Dim idP As Integer
        Dim idunidad As Integer
        Try
            If banderaCon = 1 Then
                idP = CInt(txtIdProd.Text)
            Else
                idP = CInt(txtidMP.Text)
            End If

            If idP > 0 Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    idunidad = ICLSDevuelveDTs.DevuelveValor("Cidunida01", "Mgw10005", "Where Cidprodu01=" & idP, "I")
                Else
                    If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        idunidad = ICLSDevuelveDTs.DevuelveValor("CIDUNIDADBASE", "admProductos", "Where CIDPRODUCTO=" & idP, "I")
                    Else
                        idunidad = ICLSDevuelveDTs.DevuelveValor("ComboID", "orgProduct inner join engRefCombo on orgProduct.Unit=engRefCombo.ItemValue", "where CboGroupName='ProductUnits' and ProductID=" + CStr(idP), "I")
                    End If
                End If
            End If
            If banderaCon = 1 Then
                cboUnidadP.SelectedValue = idunidad
            Else
                CboUnidad.SelectedValue = idunidad
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ConMoldes()  'Verifica que el Producto no se encuentre asociado a un molde  y funciona para el campo txtCodigoM
        Try
            'valida que el motlde no este usado en el Treegrid  
            'te asegura  que una vez que haya echo la consulta no le vuelva a dar chance  para buscar ese molde el la estructura. 
            Dim condM As String = Nothing 'nueva validacion 
            ' When chkDuplicaEstruc is checked, no exclusion is built, so moulds already listed in
            ' lstEstructuras can be picked again.
            If chkDuplicaEstruc.Checked = False Then
                Dim i As Integer
                For i = 0 To lstEstructuras.Items.Count - 1
                    lstEstructuras.ValueMember = "ID_MOLDE"
                    ' The built text is one "id_molde<>x AND " piece per list item, to keep moulds
                    ' already in the structure out of the search.
                    condM = condM + "id_molde<>" + Trim(CStr(CType(lstEstructuras.Items(i), DataRowView)(lstEstructuras.ValueMember))) + " AND "
                Next
            End If

            ' Drops the trailing " AND " (5 chars), e.g. "id_molde<>5 AND id_molde<>8 AND " becomes
            ' "id_molde<>5 AND id_molde<>8". In VB an empty string equals Nothing, so an empty list
            ' skips this and the next test.
            If condM <> Nothing Then condM = condM.Substring(0, condM.Length - 5)


            ' Moulds are limited to the process chosen in cboProcesos, compared with both sides
            ' trimmed. With exclusions the condition reads, e.g., "WHERE rtrim(ltrim(Proceso))='P'
            ' and (id_molde<>5 AND id_molde<>8) and ".
            Dim seleccion As String = Trim(CStr(cboProcesos.SelectedValue))
            OdbConnection.GCampo1 = "Codigo_M"
            OdbConnection.GCampo2 = "Nombre"
            OdbConnection.GCampo3 = "id_Molde"
            OdbConnection.Gtabla = "Moldes"

            If condM <> Nothing Then
                OdbConnection.GCondicion = "WHERE rtrim(ltrim(Proceso))='" & seleccion.Replace("'", "''") & "' and (" & condM & ") and "
            Else
                OdbConnection.GCondicion = "WHERE rtrim(ltrim(Proceso))='" & seleccion.Replace("'", "''") & "' and "
            End If


            ' The result fills txtCodigoM, txtNombreM and txtIdMolde. If nothing is picked,
            ' GCodigo leaves the code empty, and callers test that before adding a grid row.
            OdbConnection.sTextoF3 = txtCodigoM.Text
            ICLSConfiguraControl.BuscaF3(txtCodigoM, 0, 0, Nothing)
            OdbConnection.sTextoF3 = ""
            txtCodigoM.Text = My.Forms.FrmGen002_Busquedas.GCodigo
            txtNombreM.Text = My.Forms.FrmGen002_Busquedas.GDescripcion
            txtIdMolde.Text = My.Forms.FrmGen002_Busquedas.Gidentificador
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub


End Class
End Namespace
